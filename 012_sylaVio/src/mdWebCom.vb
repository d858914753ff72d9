Option Strict Off
Option Explicit On

Module mdWebCom
    ''' <summary>
    ''' Fixed offset shared by EncryptPassword and DecryptPassword; changing it makes strings
    ''' produced earlier decode to different characters.
    ''' </summary>
    Private Const ENCRYPTFIXKEY = 234

    ''' <summary>
    ''' Matching ignores case because of LCase. Any unknown or empty name falls through to the same
    ''' host as "moneybook", so this never returns an empty string.
    ''' </summary>
    Friend Function getHost(ByVal sn As String) As String
        Dim snLCase As String

        snLCase = LCase(sn)

        If snLCase = "1intax" Then
            getHost = "http://www.portal-one.example"
        ElseIf snLCase = "assetbook" Then
            getHost = "http://www.portal-main.example"
        ElseIf snLCase = "boounge" Then
            getHost = "http://www.portal-two.example"
        ElseIf snLCase = "doctorqloo" Then
            getHost = "http://www.portal-main.example"
        ElseIf snLCase = "brarovan" Then
            getHost = "http://www.portal-three.example"
        ElseIf snLCase = "fabook" Then
            getHost = "http://www.portal-four.example"
        ElseIf snLCase = "htms" Then
            getHost = "http://portal-five.example"
        ElseIf snLCase = "moneybook" Then
            getHost = "http://www.portal-main.example"
        ElseIf snLCase = "moneyplan" Then
            getHost = "http://www.portal-main.example"
        ElseIf snLCase = "taxbook" Then
            getHost = "http://www.portal-main.example"
        Else ' 매개변수가 없으면 moneybook로 세팅
            getHost = "http://www.portal-main.example"
        End If
    End Function
    ''' <summary>
    ''' Uses the same names and the same fallback as getHost. "fabook" is the only name that maps to
    ''' an empty path.
    ''' </summary>
    Friend Function getPath_Login(ByVal sn As String) As String
        Dim snLCase As String

        snLCase = LCase(sn)

        If snLCase = "1intax" Then
            getPath_Login = "/1intax/login.php"
        ElseIf snLCase = "assetbook" Then
            getPath_Login = "/web_prgs/ex_login_moneybook_xe.php"
        ElseIf snLCase = "boounge" Then
            getPath_Login = "/boounge/login.php"
        ElseIf snLCase = "doctorqloo" Then
            getPath_Login = "/install/drqloo/login_drqloo.php"
        ElseIf snLCase = "brarovan" Then
            getPath_Login = "/brarovan/brarovan_app_login.php"
        ElseIf snLCase = "fabook" Then
            getPath_Login = ""
        ElseIf snLCase = "htms" Then
            getPath_Login = "/web_prgs/login_htms.php"
        ElseIf snLCase = "moneybook" Then
            getPath_Login = "/web_prgs/ex_login_moneybook_xe.php"
        ElseIf snLCase = "moneyplan" Then
            getPath_Login = "/web_prgs/ex_login_moneybook_xe.php"
        ElseIf snLCase = "taxbook" Then
            getPath_Login = "/web_prgs/ex_login_moneybook_xe.php"
        Else ' 매개변수가 없으면 moneybook로 세팅
            getPath_Login = "/web_prgs/ex_login_moneybook_xe.php"
        End If
    End Function

    ''' <summary>
    ''' Same name list and fallback as getHost. "fabook" again yields an empty string.
    ''' </summary>
    Friend Function getPath_Home(ByVal sn As String) As String
        Dim snLCase As String

        snLCase = LCase(sn)

        If snLCase = "1intax" Then
            getPath_Home = "/"
        ElseIf snLCase = "assetbook" Then
            getPath_Home = "/pages/main"
        ElseIf snLCase = "boounge" Then
            getPath_Home = "/"
        ElseIf snLCase = "doctorqloo" Then
            getPath_Home = "/pages/main"
        ElseIf snLCase = "brarovan" Then
            getPath_Home = "/"
        ElseIf snLCase = "fabook" Then
            getPath_Home = ""
        ElseIf snLCase = "htms" Then
            getPath_Home = "/pages/main"
        ElseIf snLCase = "moneybook" Then
            getPath_Home = "/pages/main"
        ElseIf snLCase = "moneyplan" Then
            getPath_Home = "/pages/main"
        ElseIf snLCase = "taxbook" Then
            getPath_Home = "/pages/main"
        Else ' 매개변수가 없으면 moneybook로 세팅
            getPath_Home = "/pages/main"
        End If
    End Function

    ''' <summary>
    ''' Whatever happens, the caller gets a string back. On any failure it is the local clock
    ''' formatted "yyyy-MM-dd HH:mm"; otherwise it is whatever text the server sent on its second
    ''' line.
    ''' </summary>
    Public Function GetServerTime() As String
        Dim ops As New ixneLia.CxmlConnect
        Dim aryResult() As String = {""}
        Dim result As String = ""

        '2009-06-16
        ' 서버 시간을 요청하여 온다.
        '   실패시는 현재 PC시간을 리턴한다.
        Try
            With ops
                .conHost = "http://www.portal-main.example"
                .conPath = "/web_prgs/getserverdatetime_xe.php"
                .conMethod = "GET"
                .conIsAsync = False
                'sncName 없이 호출하면 로그인 쿠키가 없으므로 로그인 체크 에러가 난다.

                If .Connect() = False Then
                    result = Format(Now, "yyyy-MM-dd HH:mm")
                Else
                    ' A successful reply must be exactly two CRLF-separated lines, "OK" and then
                    ' the time. A trailing CRLF makes three elements and so falls back to local
                    ' time.
                    aryResult = Split(.XMLString, vbCrLf)
                    If aryResult(0) = "OK" Then
                        If aryResult.Length = 2 Then
                            result = aryResult(1)
                        Else
                            '시간 데이타를 주지 않은 경우
                            result = Format(Now, "yyyy-MM-dd HH:mm")
                        End If
                    Else
                        '이전 버전의 Connection인 경우(로그인 체크 오류가 선행된다.)
                        result = Format(Now, "yyyy-MM-dd HH:mm")
                    End If
                End If
            End With
        Catch ex As Exception
            result = Format(Now, "yyyy-MM-dd HH:mm")
        End Try
        ops = Nothing
        Return result
    End Function

    ''' <summary>
    ''' Values are appended as given, so callers must URLEncode them first. Example: starting from
    ''' "", adding ("a","1") gives "a=1", and then ("b","2") gives "a=1&amp;b=2". The return value
    ''' is always True.
    ''' </summary>
    Public Function AddParams(ByRef strData As String, ByVal strName As String, ByVal strValue As String) As Boolean
        If strData.Length > 0 Then
            strData = strData & "&"
        End If
        strData = strData & strName & "=" & strValue
        AddParams = True
    End Function

    ''' <summary>
    ''' Input is trimmed first. If an error occurs, the text encoded so far is returned, because the
    ''' function name itself accumulates the result.
    ''' </summary>
    Public Function URLEncode(ByVal strValue As String) As String
        Dim strChar As String
        Dim i As Integer
        Dim strTemp As String
        Dim strSource As String

        On Error GoTo ERROR_HANDLER
        strSource = Trim(strValue)
        URLEncode = ""
        For i = 1 To Len(strSource)
            strChar = Mid(strSource, i, 1)
            If strChar = "0" Or (strChar >= "1" And strChar <= "9") Or (strChar >= "a" And strChar <= "z") Or (strChar >= "A" And strChar <= "Z") Or (strChar = "-") Or (strChar = "_") Or (strChar = ".") Or (strChar = "*") Then
                URLEncode = URLEncode & strChar
            ElseIf strChar = " " Then
                ' Hex(32) is "20", so a space becomes "%20" rather than "+".
                URLEncode = URLEncode & "%" & Hex(Asc(strChar))
            Else
                ' Asc works in the system ANSI code page. A single-byte character gives one or two
                ' hex digits, which are padded to a single %XX.
                strTemp = Hex(Asc(strChar))
                Select Case Len(strTemp)
                    Case 1
                        URLEncode = URLEncode & "%0" & strTemp
                    Case 2
                        URLEncode = URLEncode & "%" & strTemp
                    Case 4
                        URLEncode = URLEncode & "%" & Left(strTemp, 2) & "%" & Mid(strTemp, 3, 2)
                    ' A double-byte character whose Asc value is negative gives eight hex digits.
                    ' For example, -20319 gives "FFFFB0A1"; stripping "FFFF" leaves "B0A1", which
                    ' is written as "%B0%A1".
                    Case Else
                        strTemp = Replace(strTemp, "FFFF", "")
                        URLEncode = URLEncode & "%" & Left(strTemp, 2) & "%" & Mid(strTemp, 3, 2)
                End Select
            End If
        Next
        Exit Function
ERROR_HANDLER:
        Exit Function
    End Function

    ''' <summary>
    ''' Expects a two-digit hex key followed by four-character groups, as EncryptPassword produces.
    ''' For "0500A4": k=5, the group "00A4" gives j=164, and |164-234+5| = 65, which is "A".
    ''' </summary>
    Public Function DecryptPassword(ByVal strPass As String) As String
        Dim i As Integer, j As Integer, k As Integer
        Dim s As String

        DecryptPassword = ""
        On Error GoTo ERROR_HANDLER

        k = Hex2Int(Left(strPass, 2))
        For i = 3 To Len(strPass) Step 4
            s = Mid(strPass, i, 4)
            j = Hex2Int(Right(s, 2))
            ' An "FF" prefix marks a negative value in EncryptPassword, so the sign is reversed.
            ' For "FF0B" with k=5: 234+11-5 = 240.
            DecryptPassword = DecryptPassword & Chr(Math.Abs(IIf(Left(s, 2) = "FF", ENCRYPTFIXKEY + j - k, j - ENCRYPTFIXKEY + k)))
        Next
        Exit Function
' A bad hex digit makes Hex2Int throw. A message box is shown, and the original input is returned
' unchanged.
ERROR_HANDLER:
        MsgBox(Err.Number & " : " & Err.Description)
        Err.Clear()
        On Error GoTo 0
        DecryptPassword = strPass
    End Function

    Public Function EncryptPassword(ByVal strPass As String) As String
        Dim encPass As String = ""
        Dim i As Integer, j As Integer, k As Integer

        ' k is the hundredths part of the seconds since midnight (0–99), so encrypting the same
        ' text twice usually gives different output.
        k = Int((DateAndTime.Timer - Int(DateAndTime.Timer)) * 100)
        For i = 1 To Len(strPass)
            ' j = 234 - (code + k). It goes negative only when code + k is above 234. Example: "A"
            ' with k=5 gives 164, written as "00A4".
            j = ENCRYPTFIXKEY - (Asc(Mid(strPass, i, 1)) + k)
            encPass = encPass & IIf(j < 0, "FF" & Right("00" & Hex(Math.Abs(j)), 2), "00" & Right("00" & Hex(j), 2))
        Next
        ' The key is prefixed as two hex digits so that DecryptPassword can read it from the first
        ' two characters.
        EncryptPassword = Right("00" & Hex(k), 2) & encPass
    End Function

    ''' <summary>
    ''' Accepts upper- or lower-case hex digits. Example: "A4" gives 10*16 + 4 = 164. Any other
    ''' non-digit character makes CInt throw to the caller.
    ''' </summary>
    Private Function Hex2Int(ByVal strHex As String) As Integer
        Dim i As Long
        Dim j As Integer, k As Integer
        Dim s As String

        For i = 1 To Len(strHex)
            s = Mid(strHex, i, 1)
            Select Case Asc(s)
                Case 65 To 70
                    j = Asc(s) - 55
                Case 97 To 102
                    j = Asc(s) - 87
                Case Else
                    j = CInt(s)
            End Select
            ' 16 ^ n is a Double, and under Option Strict Off it is converted back to Integer
            ' implicitly.
            k = j * 16 ^ (Len(strHex) - i) + k
        Next
        Hex2Int = k
    End Function

End Module
