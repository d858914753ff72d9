' Stand-in for the IFileDown HTTP download component: real HTTP through HttpWebRequest (honours http_proxy).
Imports System.IO
Imports System.Net

Public Class IFileDown
    Public Enum ENUM_NETSERVICE
        INTERNET_SERVICE_HTTP = 3
    End Enum

    Public ServiceType As ENUM_NETSERVICE
    Public ServerAddr As String = ""
    Public DownLoadPath As String = ""
    ''' <summary>The caller's IEvents object; its FileMsg/DownMsg/StateMsg/DownComplete are called late-bound.</summary>
    Public SetEvents As Object
    Private m_List As String = ""
    Private m_ErrNo As Integer
    Private m_ErrMsg As String = ""

    Public Function HTTPOpen() As Boolean
        Return ServiceType = ENUM_NETSERVICE.INTERNET_SERVICE_HTTP
    End Function

    ''' <summary>True when the server answers at all (any HTTP status).</summary>
    Public Function HTTPConnect() As Boolean
        Return Fetch(ServerAddr & "/", Nothing, "") IsNot Nothing OrElse m_ErrNo >= 100
    End Function

    ''' <summary>Gets ServerAddr+strPath+strFile; saved under DownLoadPath when bSave, else kept for LoadList.</summary>
    Public Function FileDownLoad(ByVal strPath As String, ByVal strFile As String, ByVal bSave As Boolean) As Boolean
        Dim b As Byte() = Fetch(ServerAddr & strPath & strFile, SetEvents, strFile)
        If b Is Nothing Then
            If SetEvents IsNot Nothing Then SetEvents.StateMsg(0, strFile, " : " & m_ErrMsg)
            Return False
        End If
        If bSave Then
            Directory.CreateDirectory(DownLoadPath)
            File.WriteAllBytes(Path.Combine(DownLoadPath, strFile), b)
        Else
            m_List = System.Text.Encoding.Default.GetString(b)
        End If
        If SetEvents IsNot Nothing Then SetEvents.DownComplete(strFile & " 다운로드 완료")
        Return True
    End Function

    Public Function LoadList() As String
        Return m_List
    End Function

    Public Function GetErrorNumber() As Integer
        Return m_ErrNo
    End Function

    Public Function GetErrorMsg() As String
        Return m_ErrMsg
    End Function

    Public Sub http_add(ByRef strUrl As String)
        If Not strUrl.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then strUrl = "http://" & strUrl
    End Sub

    Public Function ReadResponseWithMem(ByVal strUrl As String, ByRef strValue As String) As Boolean
        Dim b As Byte() = Fetch(strUrl, Nothing, "")
        strValue = If(b Is Nothing, "", System.Text.Encoding.Default.GetString(b))
        Return b IsNot Nothing
    End Function

    Private Function Fetch(ByVal strUrl As String, ByVal ev As Object, ByVal strName As String) As Byte()
        m_ErrNo = 0 : m_ErrMsg = ""
        http_add(strUrl)
        Try
            Using resp As HttpWebResponse = CType(WebRequest.Create(strUrl), HttpWebRequest).GetResponse(), s As Stream = resp.GetResponseStream(), ms As New MemoryStream
                Dim buf(8191) As Byte, n As Integer, total As Double = resp.ContentLength
                If ev IsNot Nothing Then ev.FileMsg(strName, total, 1, 1)
                Do
                    n = s.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    ms.Write(buf, 0, n)
                    If ev IsNot Nothing Then ev.DownMsg(CDbl(ms.Length), total)
                Loop
                Return ms.ToArray()
            End Using
        Catch ex As WebException
            Dim r As HttpWebResponse = TryCast(ex.Response, HttpWebResponse)
            m_ErrNo = If(r Is Nothing, CInt(ex.Status), CInt(r.StatusCode))
            m_ErrMsg = ex.Message
        End Try
        Return Nothing
    End Function
End Class
