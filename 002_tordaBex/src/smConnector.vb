' Sends one HTTP request described by the HttpInfo property and exposes the reply through the
' Response and Error properties. Connect clears the results and then picks one of four transports
' from HttpInfo.connectType: a late-bound XMLHTTP COM object, raw XMLHTTP bytes, HttpWebRequest,
' or a priviLio helper object. The header and cookie texts in HttpInfo use lines of the form
' "name:=:value" separated by CrLf, and each transport turns them into its own form. Some paths
' then wait for a window with the title in HttpInfo.WindowName to appear and close, raising
' ShowCertWin while they wait. Dispose aborts or closes whatever request objects are still held.
Imports System.Net
Imports System.IO
Public Class smConnector
    Implements IDisposable

#Region "Open 'wininet' Lib"

    Private Declare Function InternetSetCookie Lib "wininet.dll" Alias "InternetSetCookieA" (ByVal lpszUrlName As String, ByVal lpszCookieName As String, ByVal lpszCookieData As String) As Boolean
#End Region
#Region "Open 'user32' API"
    Private Declare Auto Function FindWindow Lib "user32" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Function GetWindowThreadProcessId Lib "user32" Alias "GetWindowThreadProcessId" (ByVal hwnd As IntPtr, ByRef lpdwProcessId As IntPtr) As UInt32

#End Region
#Region "Declare EventHandler"
    ''' <summary>
    ''' Raised with True once the watched window has been found, just before the polling wait for it
    ''' to close. This class never raises it with False.
    ''' </summary>
    Public Event ShowCertWin(ByVal IsShow As Boolean)
#End Region
#Region "속성 정의"
    ''' <summary>
    ''' Must be set before Connect. A Nothing value fails inside Connect's Try and makes Connect
    ''' return False. ConnectHTTP may write IsHostChanged and NewHost back into it.
    ''' </summary>
    Public Property HttpInfo() As HttpInfo
    ''' <summary>
    ''' These are the results of the last Connect. ErrorNumber and ErrorString are set when a
    ''' transport fails or when the window wait raises an error.
    ''' </summary>
    Public Property ResponseString() As String = ""
    Public Property ResponseByte() As Byte()
    Public Property ResponseHeaders() As String = ""
    Public Property ErrorNumber() As Integer = 0
    Public Property ErrorString() As String = ""
    ''' <summary>
    ''' Kept as fields instead of locals so that EndWork can abort a request or close a response
    ''' that is still open when the object is disposed.
    ''' </summary>
    Private m_Request As HttpWebRequest
    Private m_Response As HttpWebResponse
    ''' <summary>
    ''' Late-bound COM object created in the constructor by setXMLObject. Its members (open, send,
    ''' readyState, responseBody) are resolved at run time, so a wrong member name only fails when
    ''' the call runs.
    ''' </summary>
    Private m_XmL As Object
    ''' <summary>
    ''' Created on the first WININET or IMGBYTEWININET call and reused by later calls on this
    ''' connector. EndWork closes it and releases it.
    ''' </summary>
    Private m_WiniNet As priviLio
#Region "Disposable"
    ' To detect redundant calls
    Private disposedValue As Boolean

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The disposedValue flag makes only the first Dispose call run EndWork. EndWork runs
        ' whatever the value of disposing.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.EndWork()
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Each object is checked for Nothing first, so EndWork works after any mix of transports, or
    ''' after none at all.
    ''' </summary>
    Private Sub EndWork()
        If Not (m_XmL Is Nothing) Then
            m_XmL.Abort()
        End If

        If Not (m_Request Is Nothing) Then
            m_Request.Abort()
        End If

        If Not (m_Response Is Nothing) Then
            m_Response.Close()
        End If

        If Not (m_WiniNet Is Nothing) Then
            m_WiniNet.ConnectClose()
        End If
        m_WiniNet = Nothing
        m_XmL = Nothing
        m_XmL = vbNull
        m_Request = Nothing
        m_Response = Nothing
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
#Region "외부인터페이스"
#Region "연결확인"
    ''' <summary>
    ''' Result fields are reset first, but ResponseByte is not, so it keeps the earlier bytes unless
    ''' the chosen path assigns it. Any exception, including a Nothing HttpInfo, gives False.
    ''' </summary>
    Public Function Connect() As Boolean
        Me.ResponseHeaders = ""
        Me.ResponseString = ""
        Me.ErrorNumber = 0
        Me.ErrorString = ""
        Try
            ' IMGBYTE returns only ResponseByte. HTTP, WININET and any unlisted type fill
            ' ResponseString and ResponseHeaders. IMGBYTEHTTP fills ResponseByte through
            ' HttpWebRequest.
            Select Case Me.HttpInfo().connectType
                Case HttpInfo.enmConnectType.IMGBYTE
                    Return Me.ConnectBYTE()
                Case HttpInfo.enmConnectType.HTTP
                    Return Me.ConnectHTTP()
                Case HttpInfo.enmConnectType.WININET
                    Return Me.ConnectWiniNet()
                ' Takes the same path as WININET, so it fills ResponseByte and ResponseString
                ' together.
                Case HttpInfo.enmConnectType.IMGBYTEWININET
                    Return Me.ConnectWiniNet()
                Case HttpInfo.enmConnectType.IMGBYTEHTTP
                    Return Me.ConnectHTTP(True)
                Case Else
                    Return Me.ConnectXML
            End Select
        Catch ex As Exception
            ' Also catches the errors that IsCertWindows raises from ConnectXML, where the call
            ' sits outside that method's own Try. The codes 103 and 104 then reach ErrorNumber
            ' here.
            Me.ErrorNumber = Err.Number
            Me.ErrorString = ex.Message
            Return False
        End Try
    End Function
#End Region
#Region "헤더 값 가져오기"
    ''' <summary>
    ''' Searches ResponseHeaders for strKey and returns the trimmed text that follows strKey plus
    ''' strValueSplit. With a line separator, the key must start a line. For example, the line
    ''' "Location: /a" with strValueSplit ":" gives intFind = 1 + 8 + 1 = 10, Mid gives " /a", and
    ''' the result is "/a".
    ''' </summary>
    Public Function GetResponseHeader(ByVal strKey As String, Optional ByVal strValueSplit As String = "=", Optional ByVal strContentSplit As String = vbCrLf) As String
        Dim strSource() As String
        Dim intFind, intNextFind As Integer
        intFind = 0
        intNextFind = 0
        Dim strTemp As String = ""
        If strContentSplit = "" Then
            Return ""
        End If
        ' Line mode. Only the first line that begins with strKey is used. The match is
        ' case-sensitive. No match returns "".
        If strContentSplit = vbLf Or strContentSplit = vbCrLf Or strContentSplit = vbCr Then
            strSource = Split(Me.ResponseHeaders, strContentSplit)
            For iPos As Integer = 0 To strSource.Length - 1
                intFind = InStr(1, strSource(iPos), strKey, CompareMethod.Binary)
                ' The separator is not checked, only skipped by its length. With the default "="
                ' and the line "Key: v", the text after "Key:" loses one more character.
                If intFind = 1 Then 'key는 1번째 위치어야 한다.
                    intFind = intFind + Len(strKey) + Len(strValueSplit)
                    strTemp = Mid(strSource(iPos), intFind)
                    Exit For
                End If
            Next
        Else
            ' Other separators, such as ";", treat ResponseHeaders as one run of pairs. For
            ' example, "a=1; sid=XY; p=2" with strKey "sid" finds position 6, skips to 10, finds
            ' the next ";" at 12, and Mid(10, 2) gives "XY". When no separator follows, the rest
            ' of the text is returned.
            intFind = FindPosition(Me.ResponseHeaders, strKey)
            If intFind = 0 Then
                Return ""
            End If
            intFind = intFind + Len(strKey) + Len(strValueSplit)
            intNextFind = InStr(intFind, Me.ResponseHeaders, strContentSplit, CompareMethod.Binary)
            If intNextFind <= 0 Then
                strTemp = Mid(Me.ResponseHeaders, intFind)
            Else
                strTemp = Mid(Me.ResponseHeaders, intFind, intNextFind - intFind)
            End If
        End If
        Return Trim(strTemp)
    End Function

    ''' <summary>
    ''' Returns the 1-based position of strKey only if it starts the text or follows CR, LF, ':',
    ''' ';', space or ','. Only the first occurrence is examined, so a later match that qualifies is
    ''' not found.
    ''' </summary>
    Private Function FindPosition(ByVal strLine As String, ByVal strKey As String) As Integer
        Dim intFind As Integer = 0
        Dim strTemp As Char
        intFind = InStr(1, strLine, strKey, CompareMethod.Binary)
        Select Case intFind
            Case 1
                Return intFind
            Case Is <= 0
                Return 0
            Case Else
        End Select
        ' intFind is at least 2 here, so the character before the match always exists.
        strTemp = Chr(Asc(Mid(strLine, intFind - 1, 1)))
        Select Case strTemp
            Case vbCr, vbLf, ":", ";", " ", ","
                Return intFind
            Case Else
                Return 0
        End Select

    End Function
#End Region

#End Region
#Region "개별연결 객체"

#Region "VBWiniNet"
    ''' <summary>
    ''' Turns the headers into "name:value" form for the priviLio helper and runs its GetHtml. The
    ''' original header text is put back in HttpInfo whatever the result. On failure, the helper's
    ''' error number and message are copied.
    ''' </summary>
    Private Function ConnectWiniNet() As Boolean
        Dim isSuccess As Boolean = False
        Me.ErrorNumber = 0
        Me.ErrorString = ""
        If Me.m_WiniNet Is Nothing Then
            Me.m_WiniNet = New priviLio
        End If
        Try
            Dim strOrgHeaders As String = Me.HttpInfo.headers
            ' EditWininetHeaders must run before WinInetHeaderCheck. The conversion leaves an
            ' empty text empty, and the check then fills in the defaults.
            Call EditWininetHeaders(Me.HttpInfo.headers)
            Call WinInetHeaderCheck(Me.HttpInfo.headers)
            Me.m_WiniNet.HttpInfo = HttpInfo
            Dim strSentHeaders As String = Me.HttpInfo.headers
            Try
                isSuccess = Me.m_WiniNet.GetHtml
            Finally
                ' Without this restore, HttpInfo.headers would keep the converted "name:value"
                ' form. A later call through another transport would then fail to find the ":=:"
                ' separators.
                Me.HttpInfo.headers = strOrgHeaders
            End Try
            If isSuccess = True Then
                Me.ResponseString = Me.m_WiniNet.HTMLSource
                Me.ResponseByte = m_WiniNet.HTMLByte
                Me.DecodeString(Me.ResponseString, Me.HttpInfo.ResponseDataKOREncType)
                ' ResponseHeaders gets the request header text built above, not headers read from
                ' the reply.
                Me.ResponseHeaders = strSentHeaders
            Else
                Me.ResponseString = ""
                Me.ResponseHeaders = ""
                Me.ErrorNumber = m_WiniNet.ErrorNumber
                Me.ErrorString = m_WiniNet.ErrorMessage
            End If
            ' The window wait runs even when GetHtml failed. If IsCertWindows raises an error, it
            ' is caught below, so ErrorNumber becomes 103 or 104 and the GetHtml result is
            ' returned.
            If Me.HttpInfo.WindowName <> "" Then
                If Not Me.IsCertWindows(Me.HttpInfo.WindowName) Then
                    Return False
                End If
            End If
            Return isSuccess
        Catch ex As Exception
            Me.ErrorNumber = Err.Number
            Me.ErrorString = ex.Message
        End Try
        Return isSuccess
    End Function
#End Region
#Region "XML전송"
    ''' <summary>
    ''' Sends the request through the XMLHTTP object and blocks until it completes. The window check
    ''' and the response read come after the wait.
    ''' </summary>
    Private Function ConnectXML() As Boolean
        Dim strUrl As String = Me.MakeURL(Me.HttpInfo)
        Try
            With Me.m_XmL
                .open(Me.HttpInfo().method, strUrl, Me.HttpInfo().isAsynch)
                Me.AddRequestHeaderXML(Me.m_XmL, Me.HttpInfo().headers)
                ' Cookies are set into the WinInet cookie store for HttpInfo.host through
                ' InternetSetCookie. They are not attached to the XMLHTTP object.
                Me.SetXMLCookies(Me.HttpInfo.host, Me.HttpInfo.cookies)
                .send(Me.HttpInfo.postData)
            End With
        Catch ex As Exception
            Me.ErrorString = Err.Description
            Me.ErrorNumber = Err.Number
            Return False
        End Try
        ' readyState 4 means the request is complete. DoEvents keeps the UI thread pumping
        ' messages while it waits, and there is no timeout.
        Do Until m_XmL.readyState = 4
            Application.DoEvents()
        Loop
        If Me.HttpInfo.WindowName <> "" Then
            If Not Me.IsCertWindows(Me.HttpInfo.WindowName) Then
                Return False
            End If
        End If
        ' m_XmL is declared Object, so this binds to the ReadResponseResult overload that takes
        ' Object, not the HttpWebResponse one.
        Me.ReadResponseResult(Me.m_XmL, Me.HttpInfo.isByteOut, Me.HttpInfo.ResponseDataKOREncType)
        Return True
    End Function

#End Region
#Region "XML전송"
    ''' <summary>
    ''' Same send-and-wait steps as ConnectXML. Only the raw response body is kept. No window check
    ''' is made, and ResponseString and ResponseHeaders stay as Connect cleared them.
    ''' </summary>
    Private Function ConnectBYTE() As Boolean
        Dim strUrl As String = Me.MakeURL(Me.HttpInfo)
        Try
            With Me.m_XmL
                .open(Me.HttpInfo().method, strUrl, Me.HttpInfo().isAsynch)
                Me.AddRequestHeaderXML(Me.m_XmL, Me.HttpInfo().headers)
                Me.SetXMLCookies(Me.HttpInfo.host, Me.HttpInfo.cookies)
                .send(Me.HttpInfo.postData)
            End With
        Catch ex As Exception
            Me.ErrorString = Err.Description
            Me.ErrorNumber = Err.Number
            Return False
        End Try
        Do Until m_XmL.readyState = 4
            Application.DoEvents()
        Loop
        Me.ResponseByte = m_XmL.responseBody
        Return True
    End Function
#End Region
#Region "HTTPClass 전송"
    Private Function ConnectHTTP(Optional ByVal isIMAGE As Boolean = False) As Boolean
        Dim strTempDefaultEncoding As String = ""
        Dim strUrl As String
        Dim passData() As Byte
        ' A Static local in an instance method exists once per connector. Cookies gathered from
        ' earlier responses are therefore sent again on later ConnectHTTP calls of the same
        ' instance.
        Static PafCookies As System.Net.CookieContainer
        Try


            strUrl = Me.MakeURL(Me.HttpInfo)
            m_Request = DirectCast(WebRequest.Create(strUrl), HttpWebRequest)
            m_Request.AllowAutoRedirect = True

            If InStr(1, Me.HttpInfo.host, "127.0.0.1") >= 1 Then

            Else

            End If

            If PafCookies Is Nothing Then
                PafCookies = New CookieContainer() ' 쿠키를 담을 임시 장소
            End If

            '    '// 헤더에 쿠키 추가
            m_Request.CookieContainer = PafCookies

            ' The container has to be attached before SetHttpCookies and the "cookie" header case
            ' run, because both write into pReq.CookieContainer.
            Me.SetHttpCookies(Me.m_Request, Me.HttpInfo.cookies)

            '    'http 헤더 설정
            '헤더파일 적용
            '현재 기능에서는 헤더 세팅없이 호출하기 때문에 강제로 넣는다.
            Me.AddReQuestHeaderHTTP(Me.m_Request, Me.HttpInfo.headers)

            ' Any method text other than "get", in any case, is sent as POST with a body.
            If LCase(Me.HttpInfo.method) = "get" Then
                Me.m_Request.Method = "GET"

            Else
                passData = Me.MakePostDataHTTP(HttpInfo.postDataType, Me.HttpInfo.postData)

                ' ContentLength is set from the encoded byte count before GetRequestStream.
                ' HttpWebRequest requires this order, and the length must match the bytes written.
                Me.m_Request.Method = "POST"
                '* 보내는 쿼리의 바이트 수를 지정한다.
                Me.m_Request.ContentLength = passData.Length

                '* 보내는 스트림을 열어서 데이터 전송 & 전송후 닫음
                With Me.m_Request.GetRequestStream
                    .Write(passData, 0, passData.Length)
                    .Close()
                End With

            End If

            '    '* 응답을 받음
            m_Response = DirectCast(m_Request.GetResponse(), HttpWebResponse)
            ' The byte path skips the host comparison, the window check and the text decoding.
            If isIMAGE = True Then
                '    '웹 상의 전자인증서 이미지를 바이너리 형태로 서버 응답에서 바로 읽어온다.
                '    '게시판 글 수정 처럼 일반 웹 요청을 이용하여 특정 쿠키값을 참조하여 
                '    '이미지를 출력하는 경우가 많다. IMGBYTEHTTP를 사용한면 된다.
                Me.ResponseByte = StreamToByte(m_Response.GetResponseStream)
            Else
                If m_Response.ResponseUri.Host <> m_Request.RequestUri.Host Then
                    Me.HttpInfo.IsHostChanged = True
                    Me.HttpInfo.NewHost = m_Response.ResponseUri.Scheme & "://" & m_Response.ResponseUri.Host
                End If
                If Me.HttpInfo.WindowName <> "" Then
                    If Not Me.IsCertWindows(Me.HttpInfo.WindowName) Then
                        Return False
                    End If
                End If
                Me.ReadResponseResult(Me.m_Response, Me.HttpInfo.isByteOut, Me.HttpInfo.ResponseDataKOREncType)

            End If

            ' Stores the reply's cookies in the per-instance container for the next call.
            PafCookies.Add(m_Response.Cookies)

            '    ' 반드시 닫아야 합니다.
            m_Response.Close()
        Catch ex As Exception
            Me.ErrorString = Err.Description
            Me.ErrorNumber = Err.Number
            Return False
        Finally
            ' This also runs after a failed call, where the response is still open.
            If Not (m_Response Is Nothing) Then m_Response.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Copies the body of pResponse into a MemoryStream until Read returns 0, then returns the
    ''' collected bytes.
    ''' </summary>
    Private Function StreamToByte(ByRef pResponse As HttpWebResponse) As Byte()
        Dim strml As System.IO.MemoryStream = New System.IO.MemoryStream()
        ' Dim bytes(16384) gives 16385 elements, because VB array bounds are inclusive.
        Dim bytes(16384) As Byte, count As Integer
        Dim stReader As IO.Stream = pResponse.GetResponseStream

        Do
            count = stReader.Read(bytes, 0, bytes.Length)
            If count = 0 Then Exit Do
            strml.Write(bytes, 0, count)
        Loop
        bytes = Nothing
        Return strml.ToArray
    End Function
#End Region
#End Region
#Region "내부동작"
#Region "wininet"
    ''' <summary>
    ''' Fills strHeader through ByRef with Accept, Accept-Language and User-Agent lines, but only
    ''' when it is empty. A non-empty header text is left unchanged.
    ''' </summary>
    Private Function WinInetHeaderCheck(ByRef strHeader As String) As Boolean
        'wininet일 경우 default Header가 없을 경우 헤더강제 지정
        If strHeader <> "" Then
            Return True
        End If
        strHeader = "Accept:*/*" & vbCrLf
        strHeader = strHeader & "Accept-Language:ko-KR" & vbCrLf
        strHeader = strHeader & "User-Agent:Mozilla/5.0 (Windows NT 6.1; WOW64; Trident/7.0; rv:11.0) like Gecko" & vbCrLf
        Return True
    End Function

#End Region
#Region "XML쿠키 설정"
    ''' <summary>
    ''' Each line "name:=:value" becomes one InternetSetCookie call for strDomain. The result of
    ''' that call is ignored.
    ''' </summary>
    Private Function SetXMLCookies(ByVal strDomain As String, ByVal strCookies As String) As Boolean
        Dim strLine() As String
        Dim strTemp() As String
        If strCookies = "" Then
            Return True
        End If
        strLine = Split(strCookies, vbCrLf)
        For iPos As Integer = 0 To strLine.Length - 1
            strTemp = Split(strLine(iPos), ":=:")
            ' A line without the separator, or a value that itself contains ":=:", splits into a
            ' count other than 2 and is skipped.
            If strTemp.Length = 2 Then
                Call InternetSetCookie(strDomain, strTemp(0), strTemp(1))
            End If
        Next
        Return True
    End Function
#End Region
#Region "HTTP쿠키 설정"
    ''' <summary>
    ''' Uses the same "name:=:value" line format. Each pair is added to the request's container
    ''' under the URI in HttpInfo.host.
    ''' </summary>
    Private Function SetHttpCookies(ByRef pReq As HttpWebRequest, ByVal strCookies As String) As Boolean
        Dim strLine() As String
        Dim strTemp() As String
        If strCookies = "" Then
            Return True
        End If
        strLine = Split(strCookies, vbCrLf)
        For iPos As Integer = 0 To strLine.Length - 1
            strTemp = Split(strLine(iPos), ":=:")
            If strTemp.Length = 2 Then
                Try
                    ' HttpInfo.host must be an absolute URI. Each failing cookie shows its own
                    ' blocking message box.
                    pReq.CookieContainer.Add(New Uri(Me.HttpInfo.host), New Cookie(strTemp(0), strTemp(1)))
                Catch Cex As Exception
                    MsgBox(Cex.Message & vbCrLf & "[" & strTemp(0) & "]=[" & strTemp(1) & "]", MsgBoxStyle.Information, "쿠키설정")
                End Try

            End If
        Next
        Return True
    End Function
#End Region
#Region "HTTP쿠키 설정"
    ''' <summary>
    ''' Takes Set-Cookie style strings and adds each name=value pair to the request's container for
    ''' strHost. Nothing is added when the host text contains 127.0.0.1.
    ''' </summary>
    Private Function SetDefaultCookies(ByRef pReq As HttpWebRequest, ByRef SetCookies() As String, ByVal strHost As String) As Boolean
        Dim Ctn As Net.CookieContainer
        If SetCookies Is Nothing Then
            Return True
        End If
        If SetCookies.Count = 0 Then
            Return True
        End If
        If InStr(1, strHost, "127.0.0.1") >= 1 Then
            Return True
        End If
        '    '//Cookie Container를 근거로 WebClient의 Request 헤더에 추가
        Ctn = pReq.CookieContainer
        Dim split1() As String
        Dim split2() As String
        For i As Integer = 0 To SetCookies.Count - 1
            ' For example, "sid=AB; path=/; HttpOnly" splits into three parts. Only "sid=AB" is
            ' added: "path=/" and "HttpOnly" are skipped by name.
            split1 = Split(SetCookies(i), "; ")
            For j As Integer = 0 To split1.Count - 1
                split2 = Split(split1(j), "=")
                ' The name check ignores case. Parts without "=" or with an empty value are also
                ' skipped below.
                Select Case LCase(split2(0))
                    Case "path"
                        Continue For
                    Case "expires"
                        Continue For
                    Case "httponly"
                        Continue For
                End Select
                If split2.Length = 1 Then
                    Continue For
                End If
                If split2(1) = "" Then
                    Continue For
                End If
                Try
                    ' Errors from a single part are dropped, and the remaining parts are still
                    ' tried.
                    Ctn.SetCookies(New Uri(strHost), split1(j))
                Catch ex As Exception

                End Try
            Next

        Next
        Return True
    End Function
#End Region
#Region "URL 만들기"
    ''' <summary>
    ''' Plain concatenation with no separator checks. For example, host "h", path "/p" and getData
    ''' "a=1" give "h/p?a=1". An empty getData adds no "?".
    ''' </summary>
    Private Function MakeURL(ByRef pInfo As HttpInfo) As String
        '    '호스트 웹 주소 + 동적데이터
        Dim strURL As String = pInfo.host & pInfo.path
        If pInfo.getData <> "" Then
            strURL = strURL & "?" & pInfo.getData
        End If
        Return strURL
    End Function
#End Region
#Region "XML 응답문"
    ''' <summary>
    ''' Reads the reply from the XMLHTTP object. In byte mode, responseBody is decoded with
    ''' Encoding.Default; otherwise responseText is used. The text then goes through DecodeString.
    ''' </summary>
    Private Function ReadResponseResult(ByRef pXML As Object, ByVal bByte As Boolean, ByVal encType As HttpInfo.enmEncType) As Boolean
        If bByte = True Then

            Dim bytValue() As Byte
            Dim chrTemp() As Char
            ' An empty body gives "" without calling GetChars.
            If pXML.responseBody.length <= 0 Then
                Me.ResponseString = ""
            Else
                bytValue = pXML.responseBody
                Dim enc As System.Text.Encoding = System.Text.Encoding.Default
                chrTemp = enc.GetChars(bytValue)
                Me.ResponseString = New String(chrTemp)

            End If
        Else
            Me.ResponseString = pXML.responseText
        End If
        Me.DecodeString(Me.ResponseString, encType)
        ' ResponseHeaders gets the raw header block from the XMLHTTP object, so GetResponseHeader
        ' can search it.
        Me.ResponseHeaders = pXML.getAllResponseHeaders
        Return True
    End Function
#End Region
#Region "HTTP 응답문"
    ''' <summary>
    ''' The text encoding follows the reply's charset. Only "euc-kr" or "euc_kr" selects
    ''' Encoding.Default, and every other value, including an empty one, selects UTF-8.
    ''' </summary>
    Private Function ReadResponseResult(ByRef res As System.Net.HttpWebResponse, ByVal bByte As Boolean, ByVal encType As HttpInfo.enmEncType) As Boolean
        Dim enc As System.Text.Encoding

        Select Case LCase(res.CharacterSet)
            Case "utf-8", "utf_8"
                enc = System.Text.Encoding.UTF8
            Case "euc-kr", "euc_kr"
                enc = System.Text.Encoding.Default
            Case "iso-8859-1"
                enc = System.Text.Encoding.UTF8
            Case Else
                enc = System.Text.Encoding.UTF8
        End Select
        Dim stReader As IO.Stream = res.GetResponseStream
        Me.ResponseString = (New StreamReader(stReader, enc)).ReadToEnd
        Me.DecodeString(Me.ResponseString, encType)
        Dim bytValue() As Byte
        Dim chrTemp() As Char

        ' ToByteArray gives the header collection as text bytes, which are decoded with the same
        ' encoding as the body. This gives GetResponseHeader one CrLf-separated block to search.
        bytValue = res.Headers.ToByteArray
        chrTemp = enc.GetChars(bytValue)
        Me.ResponseHeaders = New String(chrTemp)


        Return True
    End Function
#End Region
#Region "HTTP 바이트응답문"
    ''' <summary>
    ''' Copies the stream into memory in reads of up to 16385 bytes until Read returns 0.
    ''' ConnectHTTP's IMGBYTEHTTP path uses this overload, because it passes a Stream.
    ''' </summary>
    Private Function StreamToByte(ByRef pInstm As System.IO.Stream) As Byte()
        Dim strml As System.IO.MemoryStream = New System.IO.MemoryStream()
        Dim bytes(16384) As Byte, count As Integer
        Do
            count = pInstm.Read(bytes, 0, bytes.Length)
            If count = 0 Then Exit Do
            strml.Write(bytes, 0, count)
        Loop
        bytes = Nothing
        Return strml.ToArray
    End Function
#End Region
#Region "응답 문자열 디코딩"
    ''' <summary>
    ''' Maps the encoding type to a mode text for cConvertString.DecodingString and replaces
    ''' strValue through ByRef. UTF_8 selects "encodeuricomponent". JSON, EucKR and any unlisted
    ''' value, such as UTF_32, keep "urlencode".
    ''' </summary>
    Private Function DecodeString(ByRef strValue As String, ByVal iEncType As HttpInfo.enmEncType) As Boolean
        Dim oConvert As New TalbeRix.cConvertString
        Dim encType As String = "urlencode"

        Select Case iEncType
            Case HttpInfo.enmEncType.UTF_8
                encType = "encodeuricomponent"
            Case HttpInfo.enmEncType.JSON
                encType = "urlencode"
            ' DefEnc and NoEnc return before the converter is used, so the text stays exactly as
            ' received.
            Case HttpInfo.enmEncType.DefEnc
                Return True
            Case HttpInfo.enmEncType.NoEnc
                Return True
            Case HttpInfo.enmEncType.EucKR
                encType = "urlencode"
        End Select
        strValue = oConvert.DecodingString(strValue, encType)
        oConvert = Nothing
        Return True
    End Function

#End Region
#Region "HTTP Request POST Length"
    ''' <summary>
    ''' The chosen encoding decides the body bytes, and ConnectHTTP uses their count for
    ''' ContentLength. For example, "가" is 2 bytes in EUC-KR, 3 in UTF-8 and 4 in UTF-32.
    ''' </summary>
    Private Function MakePostDataHTTP(ByVal encType As HttpInfo.enmEncType, ByVal strPData As String) As Byte()

        Select Case encType
            Case HttpInfo.enmEncType.NoEnc
                ' The ASCII encoding turns characters outside 0–127 into "?".
                Return System.Text.Encoding.ASCII.GetBytes(strPData)
            Case HttpInfo.enmEncType.EucKR
                ' EucKR sends EUC-KR bytes. ContentLength follows this byte count.
                Return System.Text.Encoding.GetEncoding("euc-kr").GetBytes(strPData)
            Case HttpInfo.enmEncType.JSON
                Return System.Text.Encoding.UTF8.GetBytes(strPData)
            Case HttpInfo.enmEncType.UTF_8
                Return System.Text.Encoding.UTF8.GetBytes(strPData)
            Case HttpInfo.enmEncType.UTF_32
                Return System.Text.Encoding.UTF32.GetBytes(strPData)
            Case Else
                Return System.Text.Encoding.ASCII.GetBytes(strPData)
        End Select
    End Function
#End Region
#Region "헤더 작성"
#Region "HTTP 기본 헤더 설정"
    ''' <summary>
    ''' Fills only what is still empty: Accept and UserAgent. It adds no-cache only when the cache
    ''' policy is BypassCache. Errors from the cache check are ignored.
    ''' </summary>
    Private Function AddRequestHeaderHTTPDef(ByRef pReq As HttpWebRequest, ByVal strHeader As String) As Boolean
        If pReq.Accept = "" Then
            pReq.Accept = "*/*"
        End If
        If pReq.UserAgent = "" Then
            pReq.UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.0)"
        End If
        Try
            If pReq.CachePolicy.Level = System.Net.Cache.RequestCacheLevel.BypassCache Then
                pReq.Headers.Add(HttpRequestHeader.CacheControl, "no-cache")
            End If
        Catch ex As Exception

        End Try

        Return True
    End Function
#End Region
#Region "HTTP 헤더 설정"
    ''' <summary>
    ''' Applies each "name:=:value" line to the request. Restricted headers go through their
    ''' HttpWebRequest properties, because Headers.Add throws for them. Names that are not listed go
    ''' to Headers.Add.
    ''' </summary>
    Private Function AddReQuestHeaderHTTP(ByRef pReq As HttpWebRequest, ByVal strHeader As String) As Boolean
        If strHeader = "" Then
            Return Me.AddRequestHeaderHTTPDef(pReq, "")
        End If
        Dim strHF() As String = Split(strHeader, vbCrLf)
        If strHF.Length = 0 Then
            Return True
        End If
        Dim strKV() As String
        For iPos As Integer = 0 To strHF.Length - 1
            ' A non-empty line without ":=:" has no strKV(1). The resulting exception is caught
            ' below and shown in a message box.
            strKV = Split(strHF(iPos), ":=:")
            If strKV(0) = "" Then
                Continue For
            End If
            Try
                Select Case LCase(strKV(0))
                    Case "accept"
                        pReq.Accept = strKV(1)
                    Case "accept-language"
                        pReq.Headers.Add(HttpRequestHeader.AcceptLanguage, strKV(1))
                    Case "user-agent"
                        pReq.UserAgent = strKV(1)
                    Case "cache-control"
                        pReq.Headers.Add(HttpRequestHeader.CacheControl, strKV(1))
                    Case "connection"
                        Dim sPoint As ServicePoint = pReq.ServicePoint
                        ' Writes the non-public HttpBehaviour property of the ServicePoint through
                        ' reflection. The values depend on whether the Connection value is
                        ' "close".
                        Dim propinfo As Reflection.PropertyInfo = sPoint.GetType.GetProperty("HttpBehaviour", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                        propinfo.SetValue(sPoint, Convert.ToByte(1), Nothing)
                        If LCase(strKV(1)) = "close" Then
                            propinfo.SetValue(sPoint, Convert.ToByte(0), Nothing)
                            pReq.KeepAlive = False
                        Else
                            ' This setting is process-wide, so it affects every later
                            ' HttpWebRequest, not only this one.
                            System.Net.ServicePointManager.Expect100Continue = False
                            pReq.KeepAlive = True
                            pReq.UnsafeAuthenticatedConnectionSharing = True
                            pReq.ServicePoint.ConnectionLimit = 1
                            pReq.ServicePoint.UseNagleAlgorithm = False
                            pReq.ServicePoint.Expect100Continue = False
                            propinfo.SetValue(sPoint, Convert.ToByte(1), Nothing)
                        End If
                    Case "content-type"
                        pReq.ContentType = strKV(1)
                    Case "cookie"
                        ' CookieContainer.SetCookies expects cookies separated by commas. For
                        ' example, "a=1;b=2" becomes "a=1,b=2" and is stored under the request
                        ' URI.
                        pReq.CookieContainer.SetCookies(pReq.RequestUri, Replace(strKV(1), ";", ","))
                    Case "host"
                        pReq.Host = strKV(1)
                    Case "referer"
                        pReq.Referer = strKV(1)
                    Case "x-requested-with"
                        pReq.Headers.Add("X-Requested-With", strKV(1))
                    Case Else
                        pReq.Headers.Add(strKV(0), strKV(1))
                End Select
            Catch ex As Exception
                ' Each failing header shows its own blocking message box, and the loop goes on
                ' with the next line.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "헤더추가")
            End Try

        Next
        ' Runs after the loop, so an Accept or User-Agent that was not supplied still gets its
        ' default.
        Return AddRequestHeaderHTTPDef(pReq, "")
    End Function
#End Region
#Region "WinInet헤더 작성"
    Private Function EditWininetHeaders(ByRef strHeader As String) As Boolean
        If strHeader = "" Then
            Return True
        End If
        Dim strHF() As String = Split(strHeader, vbCrLf)
        Dim strKV() As String
        Dim strTemp As String = ""
        For iPos As Integer = 0 To strHF.Length - 1
            strKV = Split(strHF(iPos), ":=:")
            If strKV(0) = "" Then
                Continue For
            End If
            ' A line without ":=:" throws here. ConnectWiniNet catches the error, and its Finally
            ' still restores the original headers.
            strTemp = strTemp & strKV(0) & ":" & strKV(1) & vbCrLf
        Next
        strHeader = strTemp
        Return True
    End Function
#End Region
#Region "XML헤더 작성"
    Private Function AddRequestHeaderXML(ByRef pXML As Object, ByVal strHeader As String) As Boolean
        If strHeader = "" Then
            Return True
        End If
        Dim strHF() As String = Split(strHeader, vbCrLf)
        Dim strKV() As String
        For iPos As Integer = 0 To strHF.Length - 1
            strKV = Split(strHF(iPos), ":=:")
            If strKV(0) = "" Then
                Continue For
            End If
            ' A line without ":=:" throws here. The exception reaches ConnectXML's Catch, which
            ' returns False before send is called.
            pXML.setRequestHeader(strKV(0), strKV(1))
        Next

        Return True
    End Function
#End Region
#End Region
#End Region


#Region "XMLOBJECTS"
    ''' <summary>
    ''' Tries the versioned MSXML ProgID first and falls back to the older one. The constructor
    ''' calls this, so every new connector has an m_XmL.
    ''' </summary>
    Private Function setXMLObject() As Boolean
        Try
            Me.m_XmL = CreateObject("Msxml2.XMLHTTP.3.0")
        Catch ex As Exception
            Me.m_XmL = CreateObject("Microsoft.XMLHttp")
        End Try
        Return (Not Me.m_XmL Is Nothing)
    End Function

#End Region
#Region "인증서 창"
#Region "And WinNTWindows"
    ''' <summary>
    ''' Waits for a window titled strWinName and then waits for it to close. An empty title (-998)
    ''' or a timeout (-999) raises an error with code 103 or 104. The Return False lines after
    ''' Err.Raise are not reached.
    ''' </summary>
    Private Function IsCertWindows(ByVal strWinName As String) As Boolean
        Dim wndID As New IntPtr(0)
        '인증서 창이 나타날 때까지 대기한다.
        wndID = WaitFindCertWindow(strWinName)
        Select Case wndID
            Case -999
                Me.ErrorNumber = 104
                Me.ErrorString = "모아사인(MoaSign 인증서 모듈이 설치되지 않았습니다. 홈페이지를 방문해서 보안모듈을 설치하세요."
                Err.Raise(Me.ErrorNumber, "certwindowname", Me.ErrorString)
                Return False
            Case -998
                Me.ErrorNumber = 103
                Me.ErrorString = "인증서 창 제목을 지정해야합니다.<certwindowname />"
                Err.Raise(Me.ErrorNumber, "certwindowname", Me.ErrorString)
                Return False
        End Select
        ' Pauses one second after the window appears and before polling for it to close.
        Threading.Thread.Sleep(1000)
        Return Me.WaitCloseCertWindow(wndID)
    End Function
#End Region
    ''' <summary>
    ''' Polls FindWindow by title only (class Nothing) every 300 ms. After 60 misses, about 18
    ''' seconds, it returns -999. An empty title returns -998 at once.
    ''' </summary>
    Private Function WaitFindCertWindow(ByVal strWinName As String) As IntPtr
        Dim intLoopCnt As Integer
        If strWinName = "" Then
            Return New IntPtr(-998)
        End If
        Dim wndID As IntPtr
        Do While True
            Threading.Thread.Sleep(300)
            wndID = FindWindow(vbNullString, strWinName)
            If wndID.ToInt32 > 0 Then
                Exit Do
            End If
            intLoopCnt = intLoopCnt + 1
            ' intLoopCnt starts at 0 and counts misses only, so a window found on the 60th poll is
            ' still returned.
            If intLoopCnt >= 60 Then
                Return New IntPtr(-999)
            End If
        Loop

        Return wndID
    End Function

    ''' <summary>
    ''' Polls by title every 300 ms until no window has that title, with no time limit. An empty
    ''' title returns False without raising ShowCertWin.
    ''' </summary>
    Private Function WaitCloseCertWindow(ByVal strWinName As String) As Boolean
        If strWinName = "" Then
            Return False
        End If

        RaiseEvent ShowCertWin(True)
        Do While True
            Application.DoEvents()
            Threading.Thread.Sleep(300)
            If FindWindow(vbNullString, strWinName).ToInt32 <= 0 Then
                Exit Do
            End If
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Polls the handle every 300 ms while pumping messages, with no time limit.
    ''' GetWindowThreadProcessId returns 0 once the handle no longer names a window, which ends the
    ''' wait. A zero handle returns False at once.
    ''' </summary>
    Private Function WaitCloseCertWindow(ByVal iWnd As IntPtr) As Boolean
        If iWnd.ToInt32 = 0 Then
            Return False
        End If
        Dim pId As IntPtr
        Dim intID As UInt32
        RaiseEvent ShowCertWin(True)
        pId = New IntPtr(0)
        Do While True
            Application.DoEvents()
            Threading.Thread.Sleep(300)
            intID = GetWindowThreadProcessId(iWnd, pId)
            If intID <= 0 Then
                Exit Do
            End If
        Loop
        Return True
    End Function

#End Region
#Region "Instance"
    ''' <summary>
    ''' Instance
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        '기본적으로 XMLHTTP기본 생성
        Me.setXMLObject()
    End Sub
#End Region
End Class
