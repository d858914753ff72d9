#Region "Imports"

Imports ADODB

#End Region

#Region "International Code"

''' <summary>
''' Wraps the server calls for member lookup, permission lookup, sign-up, ID checks and login. Each
''' call sets up a synchronous ixneLia.CxmlConnect request, calls Connect and reads the reply from
''' XMLString. Replies are tab-separated text in which a leading "OK" (or "0" for ID checks) marks
''' success, and the second field usually holds a value or an error message. Login and sign-up have
''' two stages: getLoginValue and getMemberJoinValue fetch the raw reply and return 2 when the
''' connection fails, then IsLoginCheck maps keywords in the reply to a result code. No state is
''' shared between calls apart from the two separator constants.
''' </summary>
Friend Module mdLogin

    'Constants
#Region "Constant"

    ''' <summary>
    ''' The tab splits reply fields. It also separates the header name from its value in every
    ''' conHeader string built below.
    ''' </summary>
    Public Const SPLITLINE As String = ControlChars.Lf
    Public Const SPLITTAB As String = ControlChars.Tab

#End Region

    ''' <summary>
    ''' Sends strData as a form-urlencoded POST body to strPath on the fixed host and blocks until
    ''' the reply arrives. If the connection fails, a notice box is shown and strReturn is not
    ''' touched, so callers must check the returned Boolean before reading strReturn.
    ''' </summary>
    Friend Function WebPostConnect(ByVal strPath As String, ByVal strData As String, ByRef strReturn As String) As Boolean
        Dim IsConn As Boolean = False
        Dim xmlCon As ixneLia.CxmlConnect = New ixneLia.CxmlConnect

        With xmlCon
            .conHost = "http://www.app-service.example"
            .conPath = strPath
            .conMethod = "POST"
            .conPostData = strData
            ' The header is written as name, tab, value, CRLF. The other POST requests in this
            ' module use the same layout.
            .conHeader = "content-type" & SPLITTAB & "application/x-www-form-urlencoded" & vbCrLf
            ' With the request made synchronous, XMLString is already filled when Connect returns.
            .conIsAsync = False
            .IsByteOut = False
            IsConn = .Connect
        End With
        If Not IsConn Then
            MsgBox("잠시 후 다시 시도하세요. 문제가 지속되면 고객센터에 문의 바랍니다.", MsgBoxStyle.Information, "닥터북")
        Else
            strReturn = xmlCon.XMLString
        End If
        xmlCon = Nothing

        Return IsConn
    End Function

    ''' <summary>
    ''' Works like WebPostConnect, except the data is sent through conGetData with GET and no
    ''' content-type header is set.
    ''' </summary>
    Friend Function WebGetConnect(ByVal strPath As String, ByVal strData As String, ByRef strReturn As String) As Boolean
        Dim IsConn As Boolean = False
        Dim xmlCon As ixneLia.CxmlConnect = New ixneLia.CxmlConnect

        With xmlCon
            .conHost = "http://www.app-service.example"
            .conPath = strPath
            .conMethod = "GET"
            .conGetData = strData
            .conIsAsync = False
            .IsByteOut = False
            IsConn = .Connect
        End With
        If Not IsConn Then
            MsgBox("잠시 후 다시 시도하세요. 문제가 지속되면 고객센터에 문의 바랍니다.", MsgBoxStyle.Information, "닥터북")
        Else
            strReturn = xmlCon.XMLString
        End If
        xmlCon = Nothing

        Return IsConn
    End Function

    ''' <summary>
    ''' Connection failures clear strReturn and return False with no second box, because
    ''' WebPostConnect has already shown one. Success requires the reply to start with "OK".
    ''' Otherwise, a reply of exactly two tab fields shows the second field, and any other reply is
    ''' shown whole. strReturn keeps the full raw reply in both cases.
    ''' </summary>
    Friend Function MemberInfo(ByVal strPostData As String, ByRef strReturn As String) As Boolean
        Dim IsRet As Boolean = False
        IsRet = WebPostConnect("/brarovan/brarovan_app_member.php", strPostData, strReturn)
        If IsRet = False Then
            strReturn = ""
            Return False
        End If
        If InStr(1, strReturn, "OK") = 1 Then
            IsRet = True
        Else
            IsRet = False
            Dim strArr() As String = Split(strReturn, SPLITTAB)
            If strArr.Length = 2 Then
                MsgBox(strArr(1), MsgBoxStyle.Critical, "닥터북")
            Else
                MsgBox(strReturn, MsgBoxStyle.Critical, "닥터북")
            End If
        End If

        Return IsRet
    End Function

    ''' <summary>
    ''' Follows the same OK and error-box rules as MemberInfo, but against the permit script.
    ''' </summary>
    Friend Function SubIDInfo(ByVal strPostData As String, ByRef strReturn As String) As Boolean
        Dim IsRet As Boolean = False
        IsRet = WebPostConnect("/brarovan/brarovan_app_permit.php", strPostData, strReturn)
        If IsRet = False Then
            strReturn = ""
            Return False
        End If
        If InStr(1, strReturn, "OK") = 1 Then
            IsRet = True
        Else
            IsRet = False
            Dim strArr() As String = Split(strReturn, SPLITTAB)
            If strArr.Length = 2 Then
                MsgBox(strArr(1), MsgBoxStyle.Critical, "닥터북")
            Else
                MsgBox(strReturn, MsgBoxStyle.Critical, "닥터북")
            End If
        End If

        Return IsRet
    End Function

    ''' <summary>
    ''' Unlike MemberInfo, this overload shows no box. On "OK" it clears strReturn. On an error it
    ''' hands the message back in strReturn for the caller to show. For example,
    ''' "ERR&lt;tab&gt;taken" gives "taken", and "ERR" gives "ERR".
    ''' </summary>
    Friend Function MemberJoin(ByVal strPostData As String, ByRef strReturn As String) As Boolean
        Dim IsRet As Boolean = False
        IsRet = WebPostConnect("/brarovan/brarovan_app_member.php", strPostData, strReturn)
        If IsRet = False Then
            strReturn = "" : IsRet = False : Return False
        End If
        If InStr(1, strReturn, "OK") = 1 Then
            IsRet = True : strReturn = ""
        Else
            IsRet = False
            Dim strArr() As String = Split(strReturn, SPLITTAB)
            Select Case strArr.Length
                Case 0 : strReturn = ""
                Case 1 : strReturn = strArr(0)
                Case Else : strReturn = strArr(1)
            End Select
        End If

RETURNBLOCK:
        Return IsRet
    End Function

    Friend Function UserIDExists(ByVal strPostData As String, ByRef strReturn As String) As Boolean
        Dim IsRet As Boolean = False
        ' This is True only when "uidtype=m" appears after the first character. For
        ' "uid=a&uidtype=m" it is True. A body that starts with "uidtype=m" gives position 1 and
        ' counts as False.
        Dim IsUserCheck As Boolean = InStr(1, strPostData, "uidtype=m") > 1

        IsRet = WebPostConnect("/brarovan/brarovan_app_member.php", strPostData, strReturn)
        If IsRet = False Then
            IsRet = False : strReturn = ""
        ElseIf InStr(1, strReturn, "0") = 1 Then
            If IsUserCheck Then
                IsRet = False : strReturn = "0"
            Else
                IsRet = True : strReturn = "0"
            End If
        Else
            ' A single field returns True with that field. Two or more fields return True with the
            ' second field only for the uidtype=m check, and False with an empty string otherwise.
            Dim strArr() As String = Split(strReturn, SPLITTAB)
            Select Case strArr.Length
                Case 0
                    IsRet = False : strReturn = ""
                Case 1
                    IsRet = True : strReturn = strArr(0)
                Case Else
                    If IsUserCheck Then
                        IsRet = True : strReturn = strArr(1)
                    Else
                        IsRet = False : strReturn = ""
                    End If
            End Select
        End If

        Return IsRet
    End Function

    ''' <summary>
    ''' Builds the body itself. Only the ID is URL-encoded, while the type and service code are
    ''' inserted exactly as given. strReturn is cleared first, so every failure path leaves it
    ''' empty. Success needs at least two tab fields. For example, "OK&lt;tab&gt;Y" returns True
    ''' with "Y", while "OK" alone returns False.
    ''' </summary>
    Friend Function UserIDExists(ByVal strID As String, ByVal strType As String, ByVal strService As String, ByRef strReturn As String) As Boolean
        Dim IsRet As Boolean = False, strArr() As String

        Dim xmlPost As New ixneLia.CxmlConnect

        strReturn = "" '반환값 = 없음

        With xmlPost
            .conHost = "http://www.app-service.example"
            .conPath = "/brarovan/brarovan_app_member.php"
            .conMethod = "POST"
            .conPostData = "uid=" & mdWebCom.URLEncode(strID) & "&uidtype=" & strType & "&utype=require" & "&servicecode=" & strService
            .conHeader = "content-type" & SPLITTAB & "application/x-www-form-urlencoded" & vbCrLf
            .conIsAsync = False : .IsByteOut = True
            IsRet = .Connect
        End With

        If IsRet = False Then
            MsgBox("아이디 확인 실패. 잠시 후 다시 시도하세요. 문제가 지속되면 고객센터에 문의 바랍니다.", MsgBoxStyle.Information, "닥터북")
        Else
            strArr = Split(xmlPost.XMLString, SPLITTAB)

            If strArr.Length < 2 Then '빈값이면..
                strReturn = "" : IsRet = False
            Else '정상 이면..
                strReturn = strArr(1) : IsRet = True
            End If
        End If

RETURNBLOCK:
        xmlPost = Nothing
        Return IsRet
    End Function

    ''' <summary>
    ''' Returns 2 when the connection failed. In that case strErr holds the first 40 characters of
    ''' any reply text, or a generic failure message when there was none. Otherwise the result is
    ''' IsLoginCheck's code: 0 for success, 1 for a rejection with a message, -1 for EPERR, and 2
    ''' for an unexpected reply. msgServer keeps the raw reply for the caller.
    ''' </summary>
    Friend Function LoginOnLine(ByVal strServiceName As String, ByVal strInputID As String, ByVal strInputPWD As String, ByRef msgServer As String, ByRef strErr As String) As Integer
        Dim intRet As Integer = 0

        intRet = getLoginValue(strServiceName, strInputID, strInputPWD, msgServer)

        If intRet = 2 Then 'Value Connect Error
            If msgServer.Length = 0 Then
                strErr = "알수 없는 이유로 로그인 실패"
                Return 2
            Else
                ' Mid caps the message at 40 characters. A shorter reply passes through whole.
                strErr = Mid(msgServer, 1, 40)
                Return intRet
            End If
        Else  'Value Get.
            Return IsLoginCheck(msgServer, strErr)
        End If
    End Function

    ''' <summary>
    ''' Performs sign-up through getMemberJoinValue and shows failures in a box. It returns True
    ''' only when IsLoginCheck gives 0. Because the login keyword table is reused, an EXIST reply
    ''' here shows the ID-unavailable message.
    ''' </summary>
    Friend Function MemberJoin(ByVal strServiceName As String, ByVal strInputID As String, ByVal strInputPwd As String, ByVal strInputName As String, ByVal strInputHName As String, ByVal strInputTel As String) As Boolean
        Dim intRet As Integer = 0
        Dim strReturn As String = "", strMsg As String = ""

        intRet = getMemberJoinValue(strReturn, strServiceName, strInputID, strInputPwd, strInputName, strInputHName, strInputTel)

        If intRet = 2 Then
            If strReturn.Length = 0 Then
                MsgBox("알수 없는 이유로 회원가입 실패", MsgBoxStyle.Critical, "닥터북")
                Return False
            Else
                MsgBox(Mid(strReturn, 1, 40), MsgBoxStyle.Critical, "닥터북")
                Return False
            End If
        End If

        Dim intMsg As Integer = IsLoginCheck(strReturn, strMsg)

        If intMsg = 0 Then
            Return True
        Else
            MsgBox(strMsg, MsgBoxStyle.Information, "닥터북")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Posts the login fields plus the URL-encoded name, nickname and phone number to the insert
    ''' script, on the host getHost picks for the service. strValue receives XMLString even when
    ''' Connect fails, so the caller can show any text that came back. Returns 2 on failure and 0
    ''' otherwise.
    ''' </summary>
    Friend Function getMemberJoinValue(ByRef strValue As String, ByVal strServiceName As String, ByVal strInputID As String, ByVal strInputPwd As String, ByVal strInputName As String, ByVal strInputHName As String, ByVal strInputTel As String) As Integer
        Dim IsConnect As Boolean = False, intRet As Integer = 0

        Dim xmlReq As New ixneLia.CxmlConnect

        With xmlReq
            .conHost = mdWebCom.getHost(strServiceName)
            .conPath = "/1intax/insert.php"
            .conMethod = "POST"
            .conHeader = "content-type" & SPLITTAB & "application/x-www-form-urlencoded" & vbCrLf
            ' The body starts with getPostData_Login, so the password encryption and servicecode
            ' follow the login rules. For "fabook" that part is empty, and the body begins with
            ' "&user_name=".
            .conPostData = getPostData_Login(strServiceName, strInputID, strInputPwd) & _
                "&user_name=" & mdWebCom.URLEncode(strInputName) & _
                "&nick_name=" & mdWebCom.URLEncode(strInputHName) & _
                "&tel_no=" & mdWebCom.URLEncode(strInputTel)
            .conIsAsync = False
            .IsByteOut = True
            IsConnect = .Connect
        End With

        strValue = xmlReq.XMLString
        If IsConnect = False Then intRet = 2 '회원가입 오류

        xmlReq = Nothing
        Return intRet
    End Function

    ''' <summary>
    ''' Always uses the "boounge" host. strGetData is appended after "?" only when it is non-empty.
    ''' An empty strPostData selects GET; otherwise the request is a POST with conContentType set
    ''' instead of conHeader.
    ''' </summary>
    Friend Function MemberInfo(ByRef strValue As String, ByVal strPostData As String, ByVal strGetData As String) As Boolean
        Dim IsConnect As Boolean = False
        Dim xmlLogin As New ixneLia.CxmlConnect

        With xmlLogin
            .conHost = mdWebCom.getHost("boounge")
            .conPath = "/1intax/userinfo.php" & IIf(strGetData = "", "", "?" & strGetData)
            If strPostData = "" Then
                .conMethod = "GET"
            Else
                .conMethod = "POST"
                .conPostData = strPostData
                .conContentType = "application/x-www-form-urlencoded"
            End If
            .conIsAsync = False
            .IsByteOut = False
            IsConnect = .Connect
        End With

        ' The Connect result is overwritten below, so only the reply text decides the outcome. A
        ' reply starting with "ok" in any letter case succeeds and keeps the four padding spaces.
        ' Any other reply clears strValue.
        strValue = xmlLogin.XMLString & "    "
        xmlLogin = Nothing
        If LCase(Left(strValue, 2)) = "ok" Then
            IsConnect = True
            Return IsConnect
        Else
            strValue = ""
            Return False
        End If
    End Function

    ''' <summary>
    ''' Host and path come from mdWebCom for each service. An exception during setup or Connect is
    ''' shown in a box and swallowed. IsConnect then stays False, so the result is 2 and strValue
    ''' keeps the caller's value. Any completed connection returns 0 whatever the reply says;
    ''' IsLoginCheck interprets the reply afterwards.
    ''' </summary>
    Friend Function getLoginValue(ByVal strServiceName As String, ByVal strInputID As String, ByVal strInputPWD As String, ByRef strValue As String) As Integer
        Dim IsConnect As Boolean = False, xmlLogin As ixneLia.CxmlConnect
        Dim intRet As Integer = 0

        'Login 정보를 http로 받아온다.
        Try
            xmlLogin = New ixneLia.CxmlConnect
            With xmlLogin
                .conHost = mdWebCom.getHost(strServiceName)
                .conPath = mdWebCom.getPath_Login(strServiceName)
                .conMethod = "POST"
                .conPostData = getPostData_Login(strServiceName, strInputID, strInputPWD)
                .conHeader = "content-type" & SPLITTAB & "application/x-www-form-urlencoded" & vbCrLf
                .conIsAsync = False
                .IsByteOut = False
                IsConnect = .Connect
            End With
            strValue = xmlLogin.XMLString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        If IsConnect = False Then intRet = 2 '로그인 오프라인
        xmlLogin = Nothing
        Return intRet
    End Function

    ''' <summary>
    ''' Returns True when at least one userinfo row matches. Single quotes are doubled so the ID
    ''' stays inside the SQL string literal; for example, a'b becomes 'a''b'.
    ''' </summary>
    Friend Function IsUserIDCheck(ByVal con As Connection, ByVal userID As String) As Boolean
        Dim IsRet As Boolean = True
        If mdDB.getRecordCount(con, "SELECT userid FROM userinfo WHERE userid='" & Replace(userID, "'", "''") & "'") = 0 Then IsRet = False
        Return IsRet
    End Function
    ''' <summary>
    ''' Keywords are tested in a fixed order, and the first match wins, so a reply containing both
    ''' EXIST and IDERR reports EXIST. InStr matches anywhere, even after a leading "OK". An "N"
    ''' field between tabs, such as "OK&lt;tab&gt;id&lt;tab&gt;N&lt;tab&gt;", returns 1. EPERR
    ''' returns -1 with an empty message. Anything not starting with uppercase "OK" returns 2. Only
    ''' an OK reply that matches none of the keywords returns 0.
    ''' </summary>
    Private Function IsLoginCheck(ByVal strValue As String, ByRef retMsg As String) As Integer
        retMsg = ""
        If InStr(1, strValue, "EXIST") > 0 Then
            retMsg = "해당 아이디는 사용할수 없습니다. 다른 아이디를 입력하세요."
            Return 1
        ElseIf InStr(1, strValue, "IDERR") > 0 Then
            retMsg = "아이디/비밀번호를 확인하세요."
            Return 1
        ElseIf InStr(1, strValue, "PSERR") > 0 Then
            retMsg = "아이디/비밀번호를 확인하세요."
            Return 1
        ElseIf InStr(1, strValue, "SERVICEERR") > 0 Then
            retMsg = "서비스 정보가 올바르지 않습니다."
            Return 1
        ElseIf InStr(1, strValue, vbTab & "N" & vbTab) > 0 Then
            retMsg = "승인받지 못한 아이디입니다."
            Return 1
        ElseIf InStr(1, strValue, "EPERR") > 0 Then
            Return -1
        ElseIf Left(strValue, 2) <> "OK" Then
            If strValue.Length = 0 Then
                retMsg = "알수 없는 이유로 로그인 실패"
                Return 2
            Else
                retMsg = Mid(strValue, 1, 40)
                Return 2
            End If
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' The service name is matched case-insensitively. Only the ID is URL-encoded; the
    ''' EncryptPassword result is appended as returned. 1intax, boounge and doctorqloo send no
    ''' servicecode, and fabook yields an empty body. brarovan, htms and taxbook send their own name
    ''' as servicecode. assetbook, moneybook, moneyplan and any unlisted name send
    ''' servicecode=moneyplan.
    ''' </summary>
    Private Function getPostData_Login(ByVal sn As String, ByVal inputID As String, ByVal inputPWD As String) As String
        Dim strRet As String = ""
        inputID = mdWebCom.URLEncode(inputID)
        Select Case LCase(sn)
            Case "1intax"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
            Case "assetbook"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=moneyplan"
            Case "boounge"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
            Case "fabook"
                Return ""
            Case "doctorqloo"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
            Case "brarovan"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=brarovan"
            Case "htms"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=htms"
            Case "moneybook"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=moneyplan"
            Case "moneyplan"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=moneyplan"
            Case "taxbook"
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=taxbook"
            Case Else
                strRet = "HASHNAME=" & inputID
                strRet &= "&HASHKEY=" & EncryptPassword(inputPWD)
                strRet &= "&servicecode=moneyplan"
        End Select

        Return strRet
    End Function

End Module

#End Region
