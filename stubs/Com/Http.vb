' Stand-in for MSXML2 XMLHTTP (ProgId) and the WinINet HTTP wrapper priviLio: real HTTP through HttpWebRequest.
Friend Module HttpCore
    ' One cookie store for the process, as WinINet keeps for XMLHTTP and its own calls.
    Friend ReadOnly Cookies As New CookieContainer
    <DllImport("wininet.dll", CharSet:=CharSet.Ansi)>
    Private Function InternetGetCookieA(ByVal url As String, ByVal name As String, ByVal buf As Text.StringBuilder, ByRef len As Integer) As Boolean
    End Function
    Friend Function Open(ByVal method As String, ByVal url As String) As HttpWebRequest
        Dim r As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        r.Method = UCase(If(method = "", "GET", method)) : r.CookieContainer = Cookies : r.AllowAutoRedirect = True
        Return r
    End Function
    Friend Sub AddHeader(ByVal r As HttpWebRequest, ByVal name As String, ByVal value As String)
        Select Case LCase(Trim(name))
            Case "" : Return
            Case "accept" : r.Accept = value
            Case "content-type" : r.ContentType = value
            Case "referer" : r.Referer = value
            Case "user-agent" : r.UserAgent = value
            Case "host" : r.Host = value
            Case "connection" : r.KeepAlive = LCase(value) <> "close"
            Case "content-length", "expect", "if-modified-since", "range", "transfer-encoding"
            Case "cookie" : Cookies.SetCookies(r.RequestUri, Replace(value, ";", ","))
            Case Else : r.Headers.Set(Trim(name), value)
        End Select
    End Sub
    ' Sends the body and returns the response (error statuses included) with its raw body.
    Friend Function Send(ByVal r As HttpWebRequest, ByVal body As Byte(), ByRef data As Byte()) As HttpWebResponse
        ' Cookies a caller put in the WinINet store (InternetSetCookie) go with the request.
        Dim sb As New Text.StringBuilder(8192), n As Integer = 8192
        Try
            If InternetGetCookieA(r.RequestUri.AbsoluteUri, Nothing, sb, n) Then Cookies.SetCookies(r.RequestUri, Replace(sb.ToString(), "; ", ","))
        Catch ex As Exception
        End Try
        If body IsNot Nothing AndAlso body.Length > 0 AndAlso r.Method <> "GET" Then
            r.ContentLength = body.Length
            Using s = r.GetRequestStream() : s.Write(body, 0, body.Length) : End Using
        End If
        Dim res As HttpWebResponse
        Try
            res = CType(r.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            res = CType(ex.Response, HttpWebResponse)
        End Try
        Using s = res.GetResponseStream(), m As New IO.MemoryStream
            s.CopyTo(m) : data = m.ToArray()
        End Using
        Return res
    End Function
    Friend Function Decode(ByVal res As HttpWebResponse, ByVal data As Byte()) As String
        Dim enc As Text.Encoding = Text.Encoding.UTF8
        Try
            ' HttpWebResponse reports ISO-8859-1 when the Content-Type names no charset, so that
            ' value is skipped and UTF-8 is used; a page that really declares ISO-8859-1 is
            ' therefore decoded as UTF-8 here, unlike in XMLHTTP.
            If res.CharacterSet <> "" AndAlso LCase(res.CharacterSet) <> "iso-8859-1" Then enc = Text.Encoding.GetEncoding(res.CharacterSet)
        Catch
        End Try
        Return enc.GetString(data)
    End Function
End Module

<ProgId("Msxml2.XMLHTTP.3.0"), ComVisible(True)>
Public Class XMLHTTP
    Private m_Req As HttpWebRequest, m_Res As HttpWebResponse
    Public readyState As Integer, status As Integer, statusText As String = ""
    Public responseBody As Byte() = {}, responseText As String = ""
    ''' <summary>
    ''' varAsync, bstrUser and bstrPassword are ignored: the request always runs synchronously
    ''' inside send, whereas XMLHTTP with varAsync True returns from send at once.
    ''' </summary>
    Public Sub open(ByVal bstrMethod As String, ByVal bstrUrl As String, Optional ByVal varAsync As Object = True, Optional ByVal bstrUser As Object = Nothing, Optional ByVal bstrPassword As Object = Nothing)
        m_Req = HttpCore.Open(bstrMethod, bstrUrl) : readyState = 1
    End Sub
    Public Sub setRequestHeader(ByVal bstrHeader As String, ByVal bstrValue As String)
        HttpCore.AddHeader(m_Req, bstrHeader, bstrValue)
    End Sub
    Public Sub send(Optional ByVal varBody As Object = Nothing)
        Dim b As Byte() = If(TypeOf varBody Is Byte(), varBody, Text.Encoding.UTF8.GetBytes(If(varBody, "").ToString()))
        m_Res = HttpCore.Send(m_Req, b, responseBody)
        status = m_Res.StatusCode : statusText = m_Res.StatusDescription
        responseText = HttpCore.Decode(m_Res, responseBody) : readyState = 4
    End Sub
    Public Function getAllResponseHeaders() As String
        If m_Res Is Nothing Then Return ""
        Dim s As String = ""
        For Each k As String In m_Res.Headers.AllKeys : s &= k & ": " & m_Res.Headers(k) & vbCrLf : Next
        Return s
    End Function
    Public Function getResponseHeader(ByVal bstrHeader As String) As String
        Return If(m_Res Is Nothing, "", m_Res.Headers(bstrHeader))
    End Function
    Public Sub abort()
        If m_Req IsNot Nothing AndAlso readyState < 4 Then m_Req.Abort()
        If m_Res IsNot Nothing Then m_Res.Close()
        readyState = 0
    End Sub
End Class

Public Class priviLio
    Public HttpInfo As Object
    Public HTMLSource As String = "", HTMLByte As Byte() = {}
    Public ErrorNumber As Integer, ErrorMessage As String = ""
    ' Sends the request that tordaBex.HttpInfo describes; headers are "name:value" lines.
    Public Function GetHtml() As Boolean
        ErrorNumber = 0 : ErrorMessage = "" : HTMLSource = ""
        Try
            Dim i = HttpInfo, url As String = i.host & i.path
            If i.getData <> "" Then url &= "?" & i.getData
            Dim r = HttpCore.Open(If(LCase(i.method) = "get" Or i.method = "", "GET", "POST"), url)
            For Each l As String In Split(i.headers, vbCrLf)
                Dim p As Integer = InStr(l, ":")
                If p > 1 Then HttpCore.AddHeader(r, Left(l, p - 1), Mid(l, p + 1))
            Next
            For Each l As String In Split(i.cookies, vbCrLf)
                Dim kv = Split(l, ":=:")
                If kv.Length = 2 Then HttpCore.Cookies.Add(r.RequestUri, New Cookie(kv(0), kv(1)))
            Next
            Dim res = HttpCore.Send(r, Text.Encoding.Default.GetBytes(i.postData), HTMLByte)
            HTMLSource = HttpCore.Decode(res, HTMLByte) : res.Close()
            If res.StatusCode >= 400 Then ErrorNumber = res.StatusCode : ErrorMessage = res.StatusDescription : Return False
            Return True
        Catch ex As Exception
            ErrorNumber = 12029 : ErrorMessage = ex.Message
            Return False
        End Try
    End Function
    Public Sub ConnectClose()
        HttpInfo = Nothing
    End Sub
End Class
