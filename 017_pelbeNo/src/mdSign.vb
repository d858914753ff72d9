' Routes string-keyed requests to a family of signing and encryption module objects, so callers
' choose a module and an operation by name at run time. SetSignModule creates the object for a
' module key and runs its install check, returning Nothing if that check fails. SignInit then
' pushes named settings into the object, SignValue runs named operations whose text output comes
' back through strCipher, and SignDecrypt, SignEncodingString and getSignAttrValue decrypt, encode
' or read settings on the same object. Most entry points branch on the module key and then on an
' operation or setting name, and cast the shared Object to the matching class; Option Strict Off
' allows the implicit casts and the late-bound indexing of argument arrays. Status comes back as
' an integer: 0 for success, 104 for a failed install check or a call that threw, and 1005 for a
' malformed value or an unknown attribute.
Option Strict Off
Option Explicit On


Module mdSign

    '기관서명 서버시간 읽기
    Friend Function IniReadServerTime(ByRef pObj As Object) As String
        ' Dispatch uses the lowercased run-time class name, so an instance whose type is named
        ' cINI60 or cINIEx matches whatever the casing of that name; any other type falls through
        ' to an empty string.
        Select Case LCase(pObj.GetType.Name)
            Case "cini60"
                IniReadServerTime = TryCast(pObj, cINI60).INIGetServerTime()
            Case "ciniex"
                IniReadServerTime = TryCast(pObj, cINIEx).INIGetServerTime()
            Case Else
                ' Unsupported objects get an empty string, not an error, so a caller cannot tell
                ' an unsupported object from an empty reply.
                IniReadServerTime = ""
        End Select
    End Function

    '기관서명 랜덤값 읽기
    Friend Function IniReadRandomTime(ByRef pObj As Object) As String
        ' Same type-name dispatch as IniReadServerTime, but it reads the random value instead of
        ' the server time; other types also get an empty string.
        Select Case LCase(pObj.GetType.Name)
            Case "cini60"
                IniReadRandomTime = TryCast(pObj, cINI60).INIGetRandomTime()
            Case "ciniex"
                IniReadRandomTime = TryCast(pObj, cINIEx).INIGetRandomTime()
            Case Else
                IniReadRandomTime = ""
        End Select
    End Function

    ''' <summary>
    ''' Decrypts xmlString in place for the module key strEncName: the matching helper replaces the
    ''' ByRef string with DecryptPage's output and returns 0. The key match is exact and
    ''' case-sensitive. A key not listed, like the empty key, leaves xmlString untouched and returns
    ''' 0. strDecModuleNum means different things on different branches: a number for the two INI
    ''' keys, a key name for the issacweb keys and a character-set value for upxecure.
    ''' </summary>
    Friend Function SignDecrypt(ByRef pSign As Object, ByRef xmlString As String, ByVal strEncName As String, ByVal strOrganName As String, ByVal strEncType As String, ByVal strDecModuleNum As String, ByRef strErr As String) As Integer
        ' Any run-time error, including a failed conversion of pSign to the branch's class, jumps
        ' to ErrorHandle, so the caller gets Err.Number back instead of an exception.
        On Error GoTo ErrorHandle

        Select Case strEncName
            Case "" 'do nothing
                SignDecrypt = 0
            Case "ini60"
                ' Val turns the module-number text into a number: an empty or non-numeric string
                ' becomes 0, and leading digits such as "2x" become 2.
                SignDecrypt = SignINI60Decrypt(CType(pSign, cINI60), xmlString, strOrganName, strEncType, Val(strDecModuleNum))
            Case "iniex"
                SignDecrypt = SignINIExDecrypt(CType(pSign, cINIEx), xmlString, strOrganName, strEncType, Val(strDecModuleNum))
            Case "issacweb"
                ' pSign is an Object passed to a parameter typed cISacWeb without CType. Option
                ' Strict Off allows this implicit conversion, which fails at run time and lands in
                ' ErrorHandle if the object is of another class.
                SignDecrypt = SignIsSacWebDecrypt(pSign, xmlString, strDecModuleNum, strEncType) '//export value's key name
            Case "issacweb_e2e"
                SignDecrypt = SignIsSacWebDecrypt(pSign, xmlString, strDecModuleNum, strEncType) '//export value's key name
            ' The three TrustN-family keys share one class and one decrypt call; the variant only
            ' matters when the object is created.
            Case "trustn", "unet", "unetdratatia"
                SignDecrypt = SignTrustNDecrypt(pSign, xmlString, strEncType)
            Case "upxecure"
                ' strDecModuleNum is passed here without conversion and becomes the character-set
                ' argument of SignUpXecureDecrypt.
                SignDecrypt = SignUpXecureDecrypt(pSign, xmlString, strOrganName, strEncType, strDecModuleNum)
            Case "xecure"
                SignDecrypt = SignXecureDecrypt(pSign, xmlString, strOrganName, strEncType)
        End Select
        ' Exit Function keeps the success path from running into the handler and overwriting the
        ' result.
        Exit Function
ErrorHandle:
        ' Every decrypt helper below returns 0, so a nonzero result here always comes from a
        ' run-time error, and strErr is written only in that case.
        SignDecrypt = Err.Number
        strErr = Err.Description
        ' Err.Clear resets the error object so the trapped error does not linger into the caller's
        ' own error checks.
        Err.Clear()
    End Function

    ''' <summary>
    ''' Replaces xmlString with DecryptPage's output for the given encryption type and module
    ''' number. The status is always 0, so failures show up only as exceptions that SignDecrypt
    ''' traps.
    ''' </summary>
    Private Function SignINI60Decrypt(ByRef pSign As cINI60, ByRef xmlString As String, ByVal strOrgName As String, ByVal encType As String, ByVal iDecModNum As Integer) As Integer

        xmlString = pSign.DecryptPage(xmlString, encType, iDecModNum)
        SignINI60Decrypt = 0
    End Function

    ''' <summary>
    ''' Same contract as SignINI60Decrypt, but on the cINIEx class.
    ''' </summary>
    Private Function SignINIExDecrypt(ByRef pSign As cINIEx, ByRef xmlString As String, ByVal strOrgName As String, ByVal encType As String, ByVal iDecModNum As Integer) As Integer

        xmlString = pSign.DecryptPage(xmlString, encType, iDecModNum)
        SignINIExDecrypt = 0
    End Function

    ''' <summary>
    ''' The argument order differs from the other helpers: the key name comes before the encryption
    ''' type in this DecryptPage call.
    ''' </summary>
    Private Function SignIsSacWebDecrypt(ByRef pSign As cISacWeb, ByRef xmlString As String, ByVal strKeyName As String, ByVal encType As String) As Integer

        xmlString = pSign.DecryptPage(xmlString, strKeyName, encType)
        SignIsSacWebDecrypt = 0
    End Function

    ''' <summary>
    ''' Only the text and the encryption type reach DecryptPage; no module number or key name is
    ''' used on this path.
    ''' </summary>
    Private Function SignTrustNDecrypt(ByRef pSign As cTrustN, ByRef xmlString As String, ByVal encType As String) As Integer

        xmlString = pSign.DecryptPage(xmlString, encType)
        SignTrustNDecrypt = 0
    End Function

    ''' <summary>
    ''' The character-set value is passed third, after the encryption type.
    ''' </summary>
    Private Function SignUpXecureDecrypt(ByRef pSign As cUpXec, ByRef xmlString As String, ByVal strOrgName As String, ByVal encType As String, ByVal strCharSet As String) As Integer

        xmlString = pSign.DecryptPage(xmlString, encType, strCharSet)
        SignUpXecureDecrypt = 0
    End Function

    ''' <summary>
    ''' Two-argument DecryptPage call, the same shape as the TrustN path; the status is always 0.
    ''' </summary>
    Private Function SignXecureDecrypt(ByRef pSign As cXecWeb, ByRef xmlString As String, ByVal strOrgName As String, ByVal encType As String) As Integer

        xmlString = pSign.DecryptPage(xmlString, encType)
        SignXecureDecrypt = 0
    End Function

    '서명 문자열 인코딩
    Friend Function SignEncodingString(ByRef pSign As Object, ByVal strSignName As String, ByVal strType As String, ByVal strValue As String) As String

        ' strType is checked first and takes priority over strSignName: any of the four special
        ' types picks its encoder whatever the module key is. Matching is exact and
        ' case-sensitive, so "TrustNEncode" falls through to the module-key branch.
        Select Case strType
            Case "sggenciphersymkey"
                ' Both SignGate types go to one helper that dispatches again on the same type
                ' string. LCase changes nothing here, because only lowercase text can reach this
                ' branch.
                SignEncodingString = Encoding_SignGate(CType(pSign, cSignGate), LCase(strType), strValue)
            Case "sgencryptdata"
                SignEncodingString = Encoding_SignGate(CType(pSign, cSignGate), LCase(strType), strValue)
            Case "trustnencode"
                ' The Boolean chooses between the plain and the UTF-8 Base64 encoder of the same
                ' cTrustN object.
                SignEncodingString = Encoding_SignTrustN(CType(pSign, cTrustN), strValue, False)
            Case "trustnencodeutf8"
                SignEncodingString = Encoding_SignTrustN(CType(pSign, cTrustN), strValue, True)
            ' With no special type, the module key decides: the two INI keys URL-encode through
            ' their own object, and every other key, xecure included, gets strValue back
            ' unchanged.
            Case Else
                Select Case strSignName
                    Case "xecure"
                        SignEncodingString = strValue
                    Case "ini60"
                        SignEncodingString = Encoding_INI60(CType(pSign, cINI60), strValue)
                    Case "iniex"
                        SignEncodingString = Encoding_INIEx(CType(pSign, cINIEx), strValue)
                    Case Else
                        SignEncodingString = strValue
                End Select
        End Select
    End Function

    '사인게이트 문자열 인코딩
    Private Function Encoding_SignGate(ByRef pSign As cSignGate, ByVal strType As String, ByVal strValue As String) As String

        ' For sggenciphersymkey, strValue is ignored and the result comes freshly from the object;
        ' sgencryptdata encrypts strValue. Any other type returns the input unchanged, though
        ' SignEncodingString never sends one.
        Select Case strType
            Case "sggenciphersymkey"
                Encoding_SignGate = pSign.sgGenCipherSymKey()
            Case "sgencryptdata"
                Encoding_SignGate = pSign.sgEncryptData(strValue)
            Case Else
                Encoding_SignGate = strValue
        End Select
    End Function

    '트러스트N, yaMAGIC 문자열 base64인코딩
    Private Function Encoding_SignTrustN(ByRef pSign As cTrustN, ByVal strValue As String, ByVal IsUTF As Boolean) As String

        ' IsUTF only chooses between the object's two Base64 methods; the string itself is not
        ' converted here.
        If IsUTF = True Then
            Encoding_SignTrustN = pSign.GetBase64EncodeUTF8(strValue)
        Else
            Encoding_SignTrustN = pSign.GetBase64Encode(strValue)
        End If
    End Function

    '이니텍 문자열 인코딩
    Private Function Encoding_INI60(ByRef pSign As cINI60, ByVal strValue As String) As String

        Encoding_INI60 = pSign.INIUrlEncode(strValue)
    End Function

    '이니텍 문자열 인코딩
    Private Function Encoding_INIEx(ByRef pSign As cINIEx, ByVal strValue As String) As String

        Encoding_INIEx = pSign.INIUrlEncode(strValue)
    End Function

    '서명 모듈 객체생성 함수
    Friend Function SetSignModule(ByVal strModuleName As String, Optional ByVal strEncType As String = "") As Object
        '// 함수 리턴값
        Dim iReturn As Integer
        ' strErr is local, so the install-check message is discarded; callers learn of a failure
        ' only from the Nothing result.
        Dim strErr As String
        ' False converts to 0, so iReturn starts as success. An unknown key never changes it, and
        ' for that key the Nothing assigned in Case Else is the only signal.
        iReturn = False
        strErr = ""
        ' The key match is exact and case-sensitive. Each branch creates a new instance and runs
        ' its install check through the matching Init_ helper with an empty value; the two unet
        ' keys instead pass their own names.
        Select Case strModuleName
            Case "delpino"
                SetSignModule = New cDelfino
                ' SetSignModule is typed Object here, and Option Strict Off lets it convert
                ' implicitly to the cDelfino parameter.
                iReturn = Init_Delpino(SetSignModule, "installcheck", "", strErr)
            Case "ini50"
                SetSignModule = New cINI50
                iReturn = Init_INI50(SetSignModule, "installcheck", "", strErr)
            Case "ini60"
                SetSignModule = New cINI60
                iReturn = Init_INI60(SetSignModule, "installcheck", "", strErr)
            Case "iniex"
                SetSignModule = New cINIEx
                iReturn = Init_INIEx(SetSignModule, "installcheck", "", strErr)
            Case "issacweb"
                SetSignModule = New cISacWeb
                ' issacweb passes the caller's strEncType to the install check, while issacweb_e2e
                ' below always passes "E2E", whatever the caller gave.
                iReturn = Init_IsSacWeb(SetSignModule, "installcheck", "", strErr, strEncType)
            Case "issacweb_e2e"
                SetSignModule = New cISacWeb
                iReturn = Init_IsSacWeb(SetSignModule, "installcheck", "", strErr, "E2E")
            Case "ksign"
                SetSignModule = New cKSign
                iReturn = Init_KSign(SetSignModule, "installcheck", "", strErr)
            Case "magicnts"
                SetSignModule = New cMagicLineNTS
                iReturn = Init_MagicNTS(SetSignModule, "installcheck", "", strErr)
            Case "signgate"
                SetSignModule = New cSignGate
                iReturn = Init_SignGate(SetSignModule, "installcheck", "", strErr)
            Case "signkorea"
                SetSignModule = New cSignK
                iReturn = Init_SignKorea(CType(SetSignModule, cSignK), "installcheck", "", strErr)
            Case "trustn"
                SetSignModule = New cTrustN
                iReturn = Init_TrustN(CType(SetSignModule, cTrustN), "installcheck", "", strErr)
            Case "unet"
                SetSignModule = New cTrustN
                ' unet and unetdratatia share the TrustN class and differ only in the value passed
                ' to its install check.
                iReturn = Init_TrustN(CType(SetSignModule, cTrustN), "installcheck", "unet", strErr)
            Case "unetdratatia"
                SetSignModule = New cTrustN
                iReturn = Init_TrustN(CType(SetSignModule, cTrustN), "installcheck", "unetdratatia", strErr)
            Case "upxecure"
                SetSignModule = New cUpXec
                iReturn = Init_UPXecure(CType(SetSignModule, cUpXec), "installcheck", "", strErr)
            Case "xecure"
                SetSignModule = New cXecWeb
                iReturn = Init_Xecure(SetSignModule, "installcheck", "", strErr)
            Case Else
                ' An unknown key yields Nothing while iReturn stays 0.
                SetSignModule = Nothing
        End Select
        ' Any nonzero install-check code throws the new instance away, so an object that is
        ' returned has passed its install check.
        If iReturn <> 0 Then
            SetSignModule = Nothing
        End If
    End Function '// end Function SetSignModule

    '델피노 초기화
    Private Function Init_Delpino(ByRef pSign As cDelfino, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        ' The setting name is lowercased, so SignInit callers may use any case. Names not listed
        ' are ignored and still return 0.
        Select Case LCase(strVName)
            Case "cipher"
                pSign.Alg = strValue
            Case "installcheck"
                ' Only the install check can fail. On failure this helper returns 104 with a fixed
                ' Korean message, whereas the other Init_ helpers take their text from
                ' SetErrorMessage.
                If (pSign.IsDelpinoInstalled() = True) Then
                    Init_Delpino = 0
                    Exit Function
                Else
                    strErr = "인증서 모듈이 설치되어 있지 않습니다. 이용하려는 은행/카드/증권사 홈페이지에 접속하여 보안모듈을 설치해 주세요."
                    Init_Delpino = 104
                    Exit Function
                End If
            Case "languageurl"
                pSign.LangURL = strValue
            Case "logourl"
                pSign.LogoURL = strValue
            Case "xgateaddr"
                pSign.DelpinoPath = strValue
        End Select
        ' Reached after any setter branch or an unknown name, so every setting other than the
        ' install check reports success.
        Init_Delpino = 0
    End Function

    'INI50 초기화
    Private Function Init_INI50(ByRef pSign As cINI50, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        Select Case LCase(strVName)
            Case "installcheck"
                ' Only the install check is handled, and SignInit has no ini50 branch, so this
                ' helper runs only from SetSignModule.
                If pSign.IsINI50Installed() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_INI50 = 104
                    Exit Function
                End If
        End Select
        Init_INI50 = 0
    End Function

    'INI60 초기화
    Private Function Init_INI60(ByRef pSign As cINI60, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        Select Case LCase(strVName)
            Case "cacert"
                ' cacert appends rather than replaces, so a long certificate can be sent over
                ' several SignInit calls, and each backslash-n pair in a piece becomes a line
                ' feed. Example: the pieces "AAA\nBB" then "B" build "AAA", a line feed, then
                ' "BBB". No branch clears the value.
                pSign.INICaCert = pSign.INICaCert & Replace(strValue, "\n", vbLf)
            Case "cipher"
                pSign.INICipher = strValue
            Case "disableinvalid"
                ' disableinvalid hands the raw value straight to the object.
                pSign.INIDisableInvalidCert(strValue)
            Case "initcatch"
                ' The name initcatch is matched as written; "initcache" is ignored.
                pSign.INIInitCache()
            Case "installcheck"
                If pSign.IsINI60Installed() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_INI60 = 104
                    Exit Function
                End If
            Case "installurl"
                pSign.INIInstallURL = strValue
                ' Setting the install URL also starts INIInstall right away, with an empty
                ' argument.
                pSign.INIInstall("")
            Case "loadcacert"
                ' The three calls run in this order: load the CA certificates, restart the
                ' session, then reset the cache.
                pSign.INILoadCaCert()
                pSign.INIReSession()
                pSign.INIInitCache()
            Case "loadscert"
                pSign.INILoadCert()
            Case "logourl"
                pSign.INILogoURL = strValue
                ' logourl stores the URL and then calls INISetLogoPath with an empty string.
                pSign.INISetLogoPath("")
            Case "randomurl"
                pSign.INIRandomURL = strValue
            Case "scert"
                pSign.INISCert = pSign.INISCert & Replace(strValue, "\n", vbLf)
            Case "setsharedattribute"
                ' The value must contain a comma: the text before the first comma is the attribute
                ' name and everything after it is the value. Example: for "lang,ko,KR", InStr
                ' gives 5, so Left takes "lang" and Mid from position 6 gives "ko,KR".
                pSign.INISetSharedAttribute(Left(strValue, InStr(1, strValue, ",") - 1), Mid(strValue, InStr(1, strValue, ",") + 1))
            Case "setproperty"
                ' Same first-comma split as setsharedattribute, here feeding INISetProperty.
                pSign.INISetProperty(Left(strValue, InStr(1, strValue, ",") - 1), Mid(strValue, InStr(1, strValue, ",") + 1))
            Case "timeurl"
                pSign.INITimeURL = strValue
        End Select
        Init_INI60 = 0
    End Function

    'INIEx 초기화
    Private Function Init_INIEx(ByRef pSign As cINIEx, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        ' Branch for branch the same as Init_INI60, including the appending certificate settings
        ' and the first-comma split, but on cINIEx with its own install check.
        Select Case LCase(strVName)
            Case "cacert"
                pSign.INICaCert = pSign.INICaCert & Replace(strValue, "\n", vbLf)
            Case "cipher"
                pSign.INICipher = strValue
            Case "disableinvalid"
                pSign.INIDisableInvalidCert(strValue)
            Case "initcatch"
                pSign.INIInitCache()
            Case "installcheck"
                If pSign.IsINIExInstalled() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_INIEx = 104
                    Exit Function
                End If
            Case "installurl"
                pSign.INIInstallURL = strValue
                pSign.INIInstall("")
            Case "loadcacert"
                pSign.INILoadCaCert()
                pSign.INIReSession()
                pSign.INIInitCache()
            Case "loadscert"
                pSign.INILoadCert()
            Case "logourl"
                pSign.INILogoURL = strValue
                pSign.INISetLogoPath("")
            Case "randomurl"
                pSign.INIRandomURL = strValue
            Case "scert"
                pSign.INISCert = pSign.INISCert & Replace(strValue, "\n", vbLf)
            Case "setsharedattribute"
                pSign.INISetSharedAttribute(Left(strValue, InStr(1, strValue, ",") - 1), Mid(strValue, InStr(1, strValue, ",") + 1))
            Case "setproperty"
                pSign.INISetProperty(Left(strValue, InStr(1, strValue, ",") - 1), Mid(strValue, InStr(1, strValue, ",") + 1))
            Case "timeurl"
                pSign.INITimeURL = strValue
        End Select
        Init_INIEx = 0
    End Function

    '// KSIGN 초기화
    Private Function Init_KSign(ByRef pSign As cKSign, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Integer

        ' Only the install check is handled. SignInit exits before reaching this helper for ksign,
        ' so it runs only from SetSignModule.
        Select Case LCase(strVName)
            Case "installcheck"
                If pSign.IsKSignInstalled() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_KSign = 104
                    Exit Function
                End If
        End Select
        Init_KSign = 0
    End Function

    ''' <summary>
    ''' encType goes only to the install check. SetSignModule passes the caller's type or "E2E", and
    ''' SignInit passes "" or "E2E" depending on the key.
    ''' </summary>
    Private Function Init_IsSacWeb(ByRef pSign As cISacWeb, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String, Optional ByVal encType As String = "") As Long

        Select Case LCase(strVName)
            Case "installcheck"
                If pSign.IsSacWebInstalled(encType) <> True Then
                    strErr = SetErrorMessage(104)
                    Init_IsSacWeb = 104
                    Exit Function
                End If
            Case "publickey"
                ' publickey and keyname both append, turning each backslash-n pair into CR LF
                ' rather than the bare line feed the INI helpers use.
                pSign.isSacWebPublicKey = pSign.isSacWebPublicKey & Replace(strValue, "\n", vbCrLf)
            Case "keyname"
                pSign.isSacWebKeyName = pSign.isSacWebKeyName & Replace(strValue, "\n", vbCrLf)
        End Select

        Init_IsSacWeb = 0
    End Function

    'MagicLine NOV.NTS 초기화
    Private Function Init_MagicNTS(ByRef pSign As cMagicLineNTS, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        ' buf and nCnt are used only by the init setting.
        Dim buf() As String
        Dim nCnt As Integer

        Select Case LCase(strVName)
            Case "baseurl"
                pSign.BaseURL = strValue
            Case "encalgorism"
                ' Numeric settings treat an empty value as 0. Any other text goes through CInt,
                ' which throws on non-numeric input such as "abc"; the exception reaches
                ' SignInit's Catch and becomes 104.
                pSign.Algorizm = If(strValue = "", 0, CInt(strValue))
            Case "gncerttype"
                pSign.GNCertType = If(strValue = "", 0, CInt(strValue))
            Case "init"
                ' init expects either no comma or exactly nine comma-separated fields. UBound
                ' gives the last index: "a,b,c,d,e,f,g,h,i" gives 8 and fills all nine arguments
                ' in order, while "a,b" gives 1 and fails.
                buf = Split(strValue, ",")
                nCnt = UBound(buf)
                ' With no comma, the single field is discarded, so even a non-empty single value
                ' initialises with nine blanks.
                If nCnt = 0 Then
                    pSign.MagicNTSInit("", "", "", "", "", "", "", "", "")
                ElseIf nCnt = 8 Then
                    pSign.MagicNTSInit(buf(0), buf(1), buf(2), buf(3), buf(4), buf(5), buf(6), buf(7), buf(8))
                Else
                    ' Any other field count returns 1005 without calling MagicNTSInit.
                    strErr = SetErrorMessage(1005)
                    Init_MagicNTS = 1005
                    Exit Function
                End If
            Case "installcheck"
                If pSign.IsMagicNTSInstalled() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_MagicNTS = 104
                    Exit Function
                End If
            Case "keystroketype"
                pSign.KeyStrokeType = If(strValue = "", 0, CInt(strValue))
            Case "logourl"
                pSign.LogoURL = strValue
            Case "phonecertopt"
                pSign.PhoneCertOpt = If(strValue = "", 0, CInt(strValue))
            Case "readcerttype"
                pSign.ReadCertType = If(strValue = "", 0, CInt(strValue))
            Case "scert"
                ' scert appends, turning each backslash-n pair into CR LF, like the IsSacWeb key
                ' settings.
                pSign.ServerCert = pSign.ServerCert & Replace(strValue, "\n", vbCrLf)
            Case "setextraoption"
                ' Same first-comma split as the INI setproperty branch: the option name comes
                ' before the first comma and the rest is its value.
                pSign.MagicNTSSetExtraOption(Left(strValue, InStr(1, strValue, ",") - 1), Mid(strValue, InStr(1, strValue, ",") + 1))
            Case "validcertinfo"
                pSign.ValidCertInfo = strValue
            Case "workdir"
                pSign.WorkDIR = strValue
        End Select
        Init_MagicNTS = 0
    End Function

    '사인게이트 초기화
    Private Function Init_SignGate(ByRef pSign As cSignGate, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        ' Besides the install check, only servercert is handled; it is appended with CR LF line
        ' breaks. Other names are ignored.
        Select Case LCase(strVName)
            Case "installcheck"
                If pSign.IsSignGateInstalled() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_SignGate = 104
                    Exit Function
                End If
            Case "servercert"
                pSign.ServerCert = pSign.ServerCert & Replace(strValue, "\n", vbCrLf)
        End Select
        Init_SignGate = 0
    End Function

    '코스콤사인 초기화
    Private Function Init_SignKorea(ByRef pSign As cSignK, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        ' Only the install check is handled. SignInit has no signkorea branch, so this helper runs
        ' only from SetSignModule.
        Select Case LCase(strVName)
            Case "installcheck"
                If pSign.IsSignKInstalled() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_SignKorea = 104
                    Exit Function
                End If
        End Select
        Init_SignKorea = 0
    End Function

    '트러스트N 초기화
    Private Function Init_TrustN(ByRef pSign As cTrustN, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        Select Case LCase(strVName)
            Case "decipherkey"
                pSign.DecipherKey = strValue
            Case "encalgorism"
                pSign.EncAlg = strValue
            Case "hs"
                pSign.TrustHS = strValue
            Case "installcheck"
                ' strValue picks the variant to check, such as "unet" or "unetdratatia" from
                ' SetSignModule.
                If pSign.IsTrustNInstalled(strValue) <> True Then
                    strErr = SetErrorMessage(104)
                    Init_TrustN = 104
                    Exit Function
                End If
            Case "servercert"
                ' Unlike the other modules, servercert pieces are appended verbatim, with no
                ' backslash-n conversion.
                pSign.ServerCert = pSign.ServerCert & strValue
            Case "trustgeneratehs"
                ' trustgeneratehs and trustrelease act on the object rather than store anything;
                ' strValue is ignored for them.
                pSign.TrustGenerateHS()
            Case "trustrelease"
                pSign.TrustRelease()
        End Select
        Init_TrustN = 0
    End Function

    '유캔시큐어 초기화
    Private Function Init_UPXecure(ByRef pSign As cUpXec, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Long

        ' acceptcert, caname and servercert append with line-feed conversion. setxgateaddr and
        ' xgateaddr are two names for the same assignment here, unlike Init_Xecure, where only
        ' xgateaddr also ends the session.
        Select Case LCase(strVName)
            Case "acceptcert"
                pSign.AcceptCert = pSign.AcceptCert & Replace(strValue, "\n", vbLf)
            Case "caname"
                pSign.CaName = pSign.CaName & Replace(strValue, "\n", vbLf)
            Case "installcheck"
                ' The install check calls IsXecureInstalled on cUpXec, the same method name
                ' Init_Xecure calls on cXecWeb.
                If pSign.IsXecureInstalled() <> True Then
                    strErr = SetErrorMessage(104)
                    Init_UPXecure = 104
                    Exit Function
                End If
            Case "license"
                pSign.XecLicense = strValue
            Case "seckeystrock"
                pSign.XecSecKey = strValue
            Case "secoption"
                pSign.XecSecOption = strValue
            Case "servercert"
                pSign.ServerCert = pSign.ServerCert & Replace(strValue, "\n", vbLf)
            Case "setxgateaddr"
                pSign.XGateAddr = strValue
            Case "xgateaddr"
                pSign.XGateAddr = strValue
        End Select
        Init_UPXecure = 0
    End Function

    '안랩제넥스 초기화
    Private Function Init_Xecure(ByRef pSign As cXecWeb, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Integer

        ' Unlike the other Init_ helpers, this one collects its status in iReturn and never exits
        ' early. A failed install check still falls through to the final assignment and returns
        ' 104.
        Dim iReturn As Integer
        iReturn = 0
        Select Case LCase(strVName)
            Case "acceptcert"
                pSign.XecAcceptCert = pSign.XecAcceptCert & Replace(strValue, "\n", vbLf)
            Case "caname"
                pSign.XecCaname = pSign.XecCaname & Replace(strValue, "\n", vbLf)
            Case "installcheck"
                If pSign.IsXecureInstalled() <> True Then
                    iReturn = 104
                    strErr = SetErrorMessage(104)
                End If
            Case "logourl"
                ' logourl goes to a method call instead of being stored in a property.
                pSign.XecPutBannerURL(strValue)
            Case "seccontext"
                pSign.XecSecContext = strValue
            Case "seckeystrock"
                pSign.XecSecKeyStroke = strValue
            Case "secoption"
                pSign.XecSecOption = strValue
            Case "servercert"
                pSign.XecServerCert = pSign.XecServerCert & Replace(strValue, "\n", vbLf)
            Case "setxgateaddr"
                pSign.XecGateAddr = strValue
            Case "vkeyoption"
                pSign.XecVirKey = strValue
            Case "xgateaddr"
                pSign.XecGateAddr = strValue
                ' Setting xgateaddr also calls XecEndSession with an empty argument straight after
                ' the address changes; setxgateaddr stores the same address without that call.
                pSign.XecEndSession("")
        End Select
        Init_Xecure = iReturn
    End Function '// end Function Init_Xecure

    ''' <summary>
    ''' Applies one named setting to a module object from SetSignModule. The Init_ helper is chosen
    ''' by the exact, case-sensitive module key, while the setting name is matched
    ''' case-insensitively inside the helper. It returns the helper's code (0, 104 or 1005), and 104
    ''' when the helper throws, for example on an object of the wrong class, a comma-less value for
    ''' a split setting or non-numeric text for a numeric one. Keys not listed, such as ini50 or
    ''' signkorea, do nothing and return 0.
    ''' </summary>
    Friend Function SignInit(ByRef pSign As Object, ByVal strSignName As String, ByVal strVName As String, ByVal strValue As String, ByRef strErr As String) As Integer

        Dim iReturn As Integer
        iReturn = 0

        Try
            Select Case strSignName
                Case "delpino"
                    ' pSign is passed without CType; Option Strict Off converts it implicitly to
                    ' cDelfino.
                    iReturn = Init_Delpino(pSign, strVName, strValue, strErr)
                Case "ini60"
                    iReturn = Init_INI60(CType(pSign, cINI60), strVName, strValue, strErr)
                Case "iniex"
                    iReturn = Init_INIEx(CType(pSign, cINIEx), strVName, strValue, strErr)
                Case "issacweb"
                    iReturn = Init_IsSacWeb(CType(pSign, cISacWeb), strVName, strValue, strErr, "")
                Case "issacweb_e2e"
                    iReturn = Init_IsSacWeb(CType(pSign, cISacWeb), strVName, strValue, strErr, "E2E")
                Case "ksign"
                    ' ksign takes no settings: Exit Try leaves iReturn at 0 without touching the
                    ' object.
                    Exit Try
                Case "magicnts"
                    iReturn = Init_MagicNTS(CType(pSign, cMagicLineNTS), strVName, strValue, strErr)
                Case "signgate"
                    iReturn = Init_SignGate(CType(pSign, cSignGate), strVName, strValue, strErr)
                Case "trustn", "unet", "unetdratatia"
                    iReturn = Init_TrustN(CType(pSign, cTrustN), strVName, strValue, strErr)
                Case "upxecure"
                    iReturn = Init_UPXecure(CType(pSign, cUpXec), strVName, strValue, strErr)
                Case "xecure"
                    iReturn = Init_Xecure(CType(pSign, cXecWeb), strVName, strValue, strErr)
            End Select
        Catch ex As Exception
            ' The exception and its message are dropped; strErr keeps whatever the helper set
            ' before throwing, if anything.
            iReturn = 104 'call error;
        End Try

        SignInit = iReturn
    End Function

    ''' <summary>
    ''' Runs one named operation on a module object and returns its text output through strCipher.
    ''' The helpers index vPostData late-bound, as vPostData(0), vPostData(1) and so on, so it must
    ''' hold at least as many elements as the operation reads. strErr is cleared first, so it is
    ''' non-empty only after an exception. Unlisted keys such as signgate, and upxecure, leave
    ''' strCipher as given and return 0.
    ''' </summary>
    Friend Function SignValue(ByRef pSign As Object, ByVal strSignName As String, ByVal strVName As String, ByVal vPostData As Object, _
             ByRef strCipher As String, ByRef strErr As String) As Integer

        Dim iReturn As Integer
        iReturn = 0
        strErr = ""

        Try
            Select Case strSignName
                Case "delpino"
                    ' Each helper returns 0 except where it passes on the module's own status, as
                    ' for delpinosign, filtercert, setproperty and ntsinit.
                    iReturn = SignValueDelpino(pSign, strVName, vPostData, strCipher)
                Case "iniex"
                    iReturn = SignValueINIEx(pSign, strVName, vPostData, strCipher)
                Case "ini60"
                    iReturn = SignValueINI60(pSign, strVName, vPostData, strCipher)
                Case "issacweb", "issacweb_e2e"
                    iReturn = SignValueIsSacWeb(pSign, strVName, vPostData, strCipher)
                Case "ksign"
                    iReturn = SignValueKSign(pSign, strVName, vPostData, strCipher)
                Case "magicnts"
                    iReturn = SignValueMagicNTS(pSign, strVName, vPostData, strCipher)
                Case "trustn", "unet", "unetdratatia"
                    iReturn = SignValueTrustN(pSign, strVName, vPostData, strCipher)
                Case "upxecure"
                    Exit Try
                Case "xecure"
                    iReturn = SignValueXecure(pSign, strVName, vPostData, strCipher)
            End Select
        Catch ex As Exception
            iReturn = Err.Number
            ' On any exception, the message goes to strErr and the function returns 104 at once,
            ' whatever the module reported.
            strErr = ex.Message
            SignValue = 104
            Exit Function
        End Try

        SignValue = iReturn
    End Function

    ''' <summary>
    ''' delpinosign fills strCipher and returns the module's own status; generatepkcs7signeddata
    ''' only clears strCipher. Other names leave strCipher as passed and return 0.
    ''' </summary>
    Private Function SignValueDelpino(ByRef pSign As cDelfino, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer
        SignValueDelpino = 0
        Select Case LCase(strFName)
            Case "delpinosign"
                SignValueDelpino = pSign.DelpinoSign(vValue, strCipher)
            Case "generatepkcs7signeddata"
                strCipher = ""
        End Select
    End Function
    Private Function SignValueKSign(ByRef pSign As cKSign, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer

        ' strCipher defaults to "ok", so callers get "ok" for any name other than signeddata,
        ' which reads three elements from vValue.
        strCipher = "ok"
        Select Case LCase(strFName)
            Case "signeddata"
                strCipher = pSign.KSignSignedData(vValue(0), vValue(1), vValue(2))
        End Select
        SignValueKSign = 0
    End Function

    Private Function SignValueINIEx(ByRef pSign As cINIEx, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer

        ' strCipher is preset to "ok", which stays the output for operations that produce no text
        ' and for unknown names.
        strCipher = "ok"
        Select Case LCase(strFName)
            Case "disableinvalidcert"
                pSign.INIDisableInvalidCert(vValue(0))
            Case "extendmethod"
                strCipher = pSign.INIExtendMethod(vValue(0), vValue(1))
            Case "filtercert"
                ' filtercert and setproperty return the module's own result as the status and skip
                ' the final zero; every other branch reports 0, whatever the module did.
                SignValueINIEx = pSign.INIFilterCert(vValue(0), vValue(1))
                Exit Function
            Case "initcatch"
                pSign.INIInitCache()
            Case "makeiniplugindata"
                strCipher = pSign.INIMakeINIPluginData(vValue(0), vValue(1), vValue(2))
            Case "pkcs7signdata"
                strCipher = pSign.INIPKCS7SignData(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "pkcs7signdatawithrandom"
                strCipher = pSign.INIPKCS7SignDataWithRandom(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "setproperty"
                SignValueINIEx = CInt(pSign.INISetProperty(vValue(0), vValue(1)))
                Exit Function
            Case "setsharedattribute"
                pSign.INISetSharedAttribute(vValue(0), vValue(1))
            Case "sf_certprocess"
                strCipher = pSign.INISF_CertProcess(vValue(0), vValue(1), vValue(2), vValue(3), vValue(4))
            Case "urlencode"
                ' urlencode passes the whole vValue, not one element, so the caller sends a single
                ' string for this operation rather than an array.
                strCipher = pSign.INIUrlEncode(vValue)
        End Select
        SignValueINIEx = 0
    End Function

    Private Function SignValueINI60(ByRef pSign As cINI60, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer

        ' Identical in every branch to SignValueINIEx, but on cINI60.
        strCipher = "ok"
        Select Case LCase(strFName)
            Case "disableinvalidcert"
                pSign.INIDisableInvalidCert(vValue(0))
            Case "extendmethod"
                strCipher = pSign.INIExtendMethod(vValue(0), vValue(1))
            Case "filtercert"
                SignValueINI60 = pSign.INIFilterCert(vValue(0), vValue(1))
                Exit Function
            Case "initcatch"
                pSign.INIInitCache()
            Case "makeiniplugindata"
                strCipher = pSign.INIMakeINIPluginData(vValue(0), vValue(1), vValue(2))
            Case "pkcs7signdata"
                strCipher = pSign.INIPKCS7SignData(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "pkcs7signdatawithrandom"
                strCipher = pSign.INIPKCS7SignDataWithRandom(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "setproperty"
                SignValueINI60 = CInt(pSign.INISetProperty(vValue(0), vValue(1)))
                Exit Function
            Case "setsharedattribute"
                pSign.INISetSharedAttribute(vValue(0), vValue(1))
            Case "sf_certprocess"
                strCipher = pSign.INISF_CertProcess(vValue(0), vValue(1), vValue(2), vValue(3), vValue(4))
            Case "urlencode"
                strCipher = pSign.INIUrlEncode(vValue)
        End Select
        SignValueINI60 = 0
    End Function

    Private Function SignValueIsSacWeb(ByRef pSign As cISacWeb, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer

        ' There is no "ok" default here: unknown names and set_session_key_s leave strCipher
        ' exactly as the caller passed it, and the status is 0 in every case.
        Select Case LCase(strFName)
            Case "get_session_key_with_pubkey"
                strCipher = pSign.IsSacWeb_Get_Session_key_With_PubKey(vValue(0), vValue(1))
            Case "hybrid_encrypt_s"
                strCipher = pSign.isSacWeb_hybrid_encrypt_s(vValue(0), vValue(1))
            Case "hybrid_encrypt_s_utf8"
                strCipher = pSign.isSacWeb_Hybrid_Encrypt_s_utf8(vValue(0), vValue(1))
            Case "set_session_key_s"
                '// nothing
        End Select
        SignValueIsSacWeb = 0
    End Function
    Private Function SignValueMagicNTS(ByRef pSign As cMagicLineNTS, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer

        ' strCipher defaults to "ok" for operations with no text result, such as logout and the
        ' setters.
        strCipher = "ok"
        Select Case LCase(strFName)
            Case "encryptwebdata"
                strCipher = pSign.MagicNTSEncryptWebData(vValue(0))
            Case "genhashvalue"
                strCipher = pSign.MagicNTSgenHashValue(vValue(0), vValue(1))
            Case "gensessionkey"
                strCipher = pSign.MagicNTSgenSessionKey(vValue(0))
            Case "getrandomfromprivatekey"
                strCipher = pSign.MagicNTSgetRandomFromPrivateKey()
            Case "logout"
                pSign.MagicNTSLogout()
            Case "ntscertauth"
                strCipher = pSign.MagicNTSCertAuth(vValue(0))
            Case "ntsinit"
                ' ntsinit reads nine elements, vValue(0) to vValue(8), and returns the init call's
                ' own status. This differs from the Init_MagicNTS init setting, which splits a
                ' comma string.
                SignValueMagicNTS = pSign.MagicNTSInit(vValue(0), vValue(1), vValue(2), vValue(3), vValue(4), vValue(5), vValue(6), vValue(7), vValue(8))
                Exit Function
            Case "ntsstrongauth"
                strCipher = pSign.MagicNTSStrongAuth()
            Case "setextraoption"
                pSign.MagicNTSSetExtraOption(vValue(0), vValue(1))
            Case "sethashoption"
                ' Val reads leading numeric text, so "2" and "2abc" both pass 2, and text with no
                ' leading digits passes 0.
                pSign.MagicNTSSetHashOption(Val(vValue(0)))
            Case "setsessionid"
                pSign.MagicNTSSetSessionID(vValue(0))
            Case "tranx2pem"
                strCipher = pSign.MagicNTSTranx2PEM()
        End Select
        SignValueMagicNTS = 0
    End Function

    Private Function SignValueTrustN(ByRef pSign As cTrustN, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Integer

        ' strCipher defaults to "ok"; generatehs, trustgeneratehs and trustrelease leave it that
        ' way.
        strCipher = "ok"
        Select Case LCase(strFName)
            Case "encipherhs"
                ' encipherhs and trustnencipherhs are two names for the same TrustEncryptHS call,
                ' just as generatehs and trustgeneratehs both call TrustGenerateHS.
                strCipher = pSign.TrustEncryptHS(vValue(0))
            Case "generatehs"
                pSign.TrustGenerateHS()
            Case "getcert"
                strCipher = pSign.TrustGetCert()
            Case "getrandom"
                strCipher = pSign.TrustGetRandom()
            Case "sign"
                ' sign reads four elements from vValue.
                strCipher = pSign.TrustSign(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "trustnbase64encode"
                strCipher = pSign.GetBase64Encode(vValue(0))
            Case "trustnbase64encodeutf8"
                strCipher = pSign.GetBase64EncodeUTF8(vValue(0))
            Case "trustgeneratehs"
                pSign.TrustGenerateHS()
            Case "trustnencipherhs"
                strCipher = pSign.TrustEncryptHS(vValue(0))
            Case "trustnencipherhs2"
                strCipher = pSign.TrustEncryptHS2(vValue(0))
            Case "trustnencipherhsutf8"
                strCipher = pSign.TrustEncryptHSUTF8(vValue(0))
            Case "trustnencipherex"
                strCipher = pSign.TrustEncryptEx(vValue(0))
            Case "trustnencipherexutf8"
                strCipher = pSign.TrustEncryptExUTF8(vValue(0))
            Case "trustrelease"
                pSign.TrustRelease()
        End Select
        SignValueTrustN = 0
    End Function

    ''' <summary>
    ''' There is no "ok" default: unknown names leave strCipher untouched, and the status is 0 in
    ''' every branch.
    ''' </summary>
    Private Function SignValueXecure(ByRef pSign As cXecWeb, ByVal strFName As String, ByVal vValue As Object, ByRef strCipher As String) As Long

        Select Case LCase(strFName)
            Case "blockenc"
                strCipher = pSign.XecBlockEnc(vValue(0), vValue(1), vValue(2))
            Case "blockencex"
                strCipher = pSign.XecBlockEncEx(vValue(0), vValue(1), vValue(2))
            Case "blockencex2"
                ' blockencex2 and signdatawithvid_serial read six elements, the other block and
                ' sign calls read three or four, and getvidinfo reads none.
                strCipher = pSign.XecBlockEncEx2(vValue(0), vValue(1), vValue(2), vValue(3), vValue(4), vValue(5))
            Case "getuserhwinfo"
                strCipher = pSign.XecGetUserHWInfo(vValue(0), vValue(1))
            Case "getvidinfo"
                strCipher = pSign.XecVidInfo()
            Case "setidnum"
                strCipher = pSign.XecSetIDNum(vValue(0))
            Case "signdatacms"
                strCipher = pSign.XecSignDataCMS(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "signdatawithvid"
                strCipher = pSign.XecSignDataWithVID(vValue(0), vValue(1), vValue(2), vValue(3))
            Case "signdatawithvid_serial"
                strCipher = pSign.XecSignDataWithVID_Serial(vValue(0), vValue(1), vValue(2), vValue(3), vValue(4), vValue(5))
        End Select
        SignValueXecure = 0
    End Function

    '객체별 인증서 속성값 읽기
    Friend Function getSignAttrValue(ByRef pSign As Object, ByVal strSignName As String, ByVal strAttrName As String) As String

        ' An empty module key returns an empty string at once, before any cast is tried.
        If strSignName = "" Then
            getSignAttrValue = ""
            Exit Function
        End If

        Dim strValue As String
        Dim iResult As Long
        strValue = ""
        ' Only ini60, iniex and xecure have readable attributes; any other key returns the empty
        ' string set above.
        Select Case strSignName
            Case "ini60"
                iResult = getINI60AttrValue(CType(pSign, cINI60), strAttrName, strValue)
            Case "iniex"
                iResult = getINIExAttrValue(CType(pSign, cINIEx), strAttrName, strValue)
            Case "xecure"
                iResult = getXecWebAttrValue(CType(pSign, cXecWeb), strAttrName, strValue)
        End Select
        ' Only strValue is returned; the status in iResult does not reach the caller, so callers
        ' see an empty string both for an unknown attribute and for an attribute whose value is
        ' empty.
        getSignAttrValue = strValue
    End Function

    '잭세스위캡인증서버 속성읽기
    Private Function getXecWebAttrValue(ByRef pSign As cXecWeb, ByVal strAttrName As String, ByRef strValue As String) As Long

        ' Only xgateaddr is readable. For any other name, strValue keeps its incoming value, which
        ' getSignAttrValue has set to "", and the status stays 0.
        getXecWebAttrValue = 0
        Select Case LCase(strAttrName)
            Case "xgateaddr"
                strValue = pSign.XecGateAddr
            Case Else
                Exit Select
        End Select
    End Function

    '이니텍인증서버 속성읽기
    Private Function getINIExAttrValue(ByRef pSign As cINIEx, ByVal strAttrName As String, ByRef strValue As String) As Long

        getINIExAttrValue = 0
        Select Case LCase(strAttrName)
            Case "cacert"
                ' cacert returns the text built up by the appending cacert setting, with its line
                ' feeds already converted.
                strValue = pSign.INICaCert
            Case "randomurl"
                strValue = pSign.INIRandomURL
            Case "timeurl"
                strValue = pSign.INITimeURL
            ' Unknown names clear strValue and return 1005, unlike the xecure reader, which
            ' returns 0.
            Case Else
                strValue = ""
                getINIExAttrValue = 1005
        End Select
    End Function
    '이니텍인증서버 속성읽기
    Private Function getINI60AttrValue(ByRef pSign As cINI60, ByVal strAttrName As String, ByRef strValue As String) As Long

        getINI60AttrValue = 0
        ' Same attribute set and the same 1005 rule as getINIExAttrValue, but on cINI60.
        Select Case LCase(strAttrName)
            Case "cacert"
                strValue = pSign.INICaCert
            Case "randomurl"
                strValue = pSign.INIRandomURL
            Case "timeurl"
                strValue = pSign.INITimeURL
            Case Else
                strValue = ""
                getINI60AttrValue = 1005
        End Select
    End Function

End Module
