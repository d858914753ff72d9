' Wraps a late-bound COM security control: it keeps the control's settings as strings (install, CA
' and server certificate, time, random and logo URLs, and the cipher) and forwards calls to the
' object in m_Ini60. IsINI60Installed has to succeed before any forwarding method is used, because
' it is the public path that fills m_Ini60, and every other call goes through that object.
' DecryptPage is the entry point for responses: it picks a private routine by format name, and
' each routine finds encrypted fragments in the text and passes them through INIDecrypt, which
' supplies the stored cipher. Dispose asks the control to reset its session and then releases the
' reference.
Option Explicit On


Public Class cINI60
    Implements IDisposable

    ''' <summary>
    ''' Declared as Object, so every member call on it is resolved at runtime; a wrong member name
    ''' or a Nothing reference only shows up as an error when the call runs.
    ''' </summary>
    Dim m_Ini60 As Object

    ''' <summary>
    ''' Every setting except the logo URL starts as an empty string; the logo URL stays Nothing
    ''' until INISetLogoPath stores one.
    ''' </summary>
    Public Sub New()
        INIInstallURL = ""
        INICaCert = ""
        INIRandomURL = ""
        INISCert = ""
        INITimeURL = ""
        INICipher = ""
    End Sub

    Dim _INIInstallURL As String
    Friend Property INIInstallURL() As String
        Get
            Return _INIInstallURL
        End Get
        Set(ByVal value As String)
            _INIInstallURL = value
        End Set
    End Property

    Dim _INICaCert As String
    Friend Property INICaCert() As String
        Get
            Return _INICaCert
        End Get
        Set(ByVal value As String)
            _INICaCert = value
        End Set
    End Property

    Dim _INIRandomURL As String
    Friend Property INIRandomURL() As String
        Get
            Return _INIRandomURL
        End Get
        Set(ByVal value As String)
            _INIRandomURL = value
        End Set
    End Property

    Dim _INISCert As String
    Friend Property INISCert() As String
        Get
            Return _INISCert
        End Get
        Set(ByVal value As String)
            _INISCert = value
        End Set
    End Property

    Dim _INITimeURL As String
    Friend Property INITimeURL() As String
        Get
            Return _INITimeURL
        End Get
        Set(ByVal value As String)
            _INITimeURL = value
        End Set
    End Property

    Dim _INILogoURL As String
    Friend Property INILogoURL() As String
        Get
            Return _INILogoURL
        End Get
        Set(ByVal value As String)
            _INILogoURL = value
        End Set
    End Property

    Dim _INICipher As String
    Friend Property INICipher() As String
        Get
            Return _INICipher
        End Get
        Set(ByVal value As String)
            _INICipher = value
        End Set
    End Property

    ''' <summary>
    ''' The first ProgID is tried, then the second only if the object is still Nothing; creation
    ''' errors are swallowed, so the result depends only on whether some object was created.
    ''' </summary>
    Friend Function IsINI60Installed() As Boolean

        Try
            m_Ini60 = CreateObject("INISAFEWeb60.INISafe6Ctrl64.1")
        Catch ex As Exception
        End Try

        Try
            If m_Ini60 Is Nothing Then m_Ini60 = CreateObject("INISAFEWeb60.INISafe6Ctrl.1")
        Catch ex As Exception
        End Try
        Return Not m_Ini60 Is Nothing

    End Function

    Friend Sub INIInitCache()
        m_Ini60.InitCache()
    End Sub

    Friend Function INIFilterCert(ByVal strStorage As String, ByVal strSerial As String) As Int64
        Return m_Ini60.FilterCert(strStorage, strSerial)
    End Function

    Friend Function INISetProperty(ByVal strName As String, ByVal strValue As String) As Boolean
        Return m_Ini60.setProperty(strName, strValue)
    End Function

    Friend Function INIExtendMethod(ByVal strName As String, ByVal strValue As String) As String
        Return m_Ini60.ExtendMethod(strName, strValue)
    End Function

    Friend Function INIMakeFileData(ByVal iType As Integer, ByVal strFileTemp As String) As String
        ' The stored cipher is passed between the type and the file argument.
        Return m_Ini60.MakeFileData(iType, INICipher, strFileTemp)
    End Function

    ''' <summary>
    ''' An empty argument keeps the install URL already stored; a non-empty one replaces it for this
    ''' and later calls.
    ''' </summary>
    Friend Function INIInstall(ByVal strURL As String) As Int64
        If strURL <> "" Then INIInstallURL = strURL
        Return m_Ini60.InstallModule(INIInstallURL)
    End Function

    Friend Function INIUrlEncode(ByVal strData As String) As String
        Return m_Ini60.URLEncode(strData)
    End Function

    ''' <summary>
    ''' The control's Boolean result becomes 0 on success or 104 on failure, the same codes
    ''' INILoadCert and INISetLogoPath return.
    ''' </summary>
    Friend Function INILoadCaCert() As Int64

        If Not m_Ini60.LoadCACert(INICaCert) Then
            Return 104
        End If
        Return 0

    End Function

    Friend Function INILoadCert() As Int64

        If Not m_Ini60.LoadCert(INISCert) Then
            Return 104
        End If
        Return 0

    End Function

    Friend Sub INIReSession()

        m_Ini60.ReSession()

    End Sub

    Friend Function INIGetServerTime() As String

        Dim strReturn As String = ""

        If INITimeURL <> "" Then

            ' A random number is appended as a query value, e.g. Rnd() = 0.123456 gives CLng
            ' 123456 and the URL "...?uu=123456".
            Dim strRnd As String = INITimeURL & "?uu=" & Format(CLng(Rnd() * 1000000), "")

            strReturn = m_Ini60.GetServerTime(strRnd)

            ' Only the text before the first underscore is kept, e.g. "abc_def" becomes "abc"; a
            ' reply without an underscore is returned as is.
            If InStr(1, strReturn, "_") > 0 Then strReturn = Left(strReturn, InStr(1, strReturn, "_") - 1)

        End If

        Return strReturn

    End Function

    Friend Sub INIDisableInvalidCert(ByVal bShow As Boolean)

        m_Ini60.DisableInvalidCert(bShow)

    End Sub

    Friend Sub INISetSharedAttribute(ByVal strName As String, ByVal strValue As String)
        m_Ini60.setSharedAttribute(strName, strValue)
    End Sub

    ''' <summary>
    ''' Uses the same GetServerTime member and underscore trimming as INIGetServerTime, but sends
    ''' the random URL unchanged, with no query value added.
    ''' </summary>
    Friend Function INIGetRandomTime() As String

        Dim strReturn As String = ""

        If INIRandomURL <> "" Then

            Dim strRnd As String = INIRandomURL

            strReturn = m_Ini60.GetServerTime(strRnd)

            If InStr(1, strReturn, "_") > 0 Then strReturn = Left(strReturn, InStr(1, strReturn, "_") - 1)

        End If

        Return strReturn

    End Function

    Friend Function INISetLogoPath(ByVal strURL As String) As Int64

        If strURL <> "" Then INILogoURL = strURL

        If Not m_Ini60.SetLogoPath(INILogoURL) Then
            Return 104
        End If
        Return 0

    End Function

    Friend Function INIMakeINIPluginData(ByVal vf As Long, ByVal strData As String, ByVal strRandURL As String) As String

        Dim strURL2 As String = strRandURL
        ' Only the literal "default" is swapped for the time URL; any other value, including an
        ' empty string, is passed on as given.
        If strURL2 = "default" Then strURL2 = INITimeURL

        Return m_Ini60.MakeINIpluginData(vf, INICipher, strData, strURL2)

    End Function

    Friend Function INIPKCS7SignData(ByVal strAlg As String, ByVal strData As String, ByVal strTimeURL As String, ByVal bView As Boolean) As String
        Dim strURL As String = strTimeURL
        ' Here an empty argument falls back to the stored time URL, unlike INIMakeINIPluginData,
        ' which substitutes only for "default".
        If strURL = "" Then strURL = INITimeURL
        Return m_Ini60.PKCS7SignData(strAlg, strData, strURL, bView)
    End Function

    Friend Function INIPKCS7SignDataWithRandom(ByVal strData As String, ByVal strURL As String, ByVal bFlag As Boolean, ByVal strOption As String) As String
        Return m_Ini60.PKCS7SignDataWithRandom(strData, strURL, bFlag, strOption)
    End Function

    Friend Function INISF_CertProcess(ByVal strPN As String, ByVal strURL As String, _
                                      ByVal strData As String, ByVal strCharSet As String, _
                                      ByVal strOverLap As String) As String
        Try
            Return m_Ini60.SF_CertProcess(strPN, strURL, _
                                          strData, strCharSet, _
                                          strOverLap)
        Catch ex As Exception
            ' Any failure of the control call, including m_Ini60 being Nothing, is turned into
            ' error 104 with a localized message; Err.Raise throws, so the Return after it does
            ' not run.
            Err.Raise(104, , "보안모듈이 설치되어 있지 않습니다. 해당 금융기관에 접속하여 보안모듈을 설치하세요.")
            Return ""
        End Try
    End Function

    Friend Function INIDecrypt(ByVal strData As String, Optional ByVal iModuleNumber As Integer = 1) As String
        ' Only module 3 uses the gunzip variant; 1, 2 and any other number all use plain Decrypt.
        Select Case iModuleNumber
            Case 2
                Return m_Ini60.Decrypt(INICipher, strData)
            Case 3
                Return m_Ini60.DecryptWithGunzip(INICipher, strData)
            Case Else
                Return m_Ini60.Decrypt(INICipher, strData)
        End Select
    End Function

    ''' <summary>
    ''' The helpers take strResult ByRef and rewrite it in place; an unknown type returns the source
    ''' unchanged.
    ''' </summary>
    Friend Function DecryptPage(ByVal strSource As String, ByVal strType As String, ByVal iModNumber As Integer) As String
        Dim strResult As String = strSource

        Select Case strType
            Case "html", "utf_html"
                DecryptHTML(strResult, iModNumber)
            Case "all", "utf_msg"
                ' Real line breaks are removed before literal "\n" sequences become CRLF, so
                ' "AB<CRLF>CD\nEF" turns into "ABCD<CRLF>EF".
                strResult = Replace(strResult, vbCrLf, "")
                strResult = Replace(strResult, "\n", vbCrLf)
                DecryptALL(strResult, iModNumber)
            Case "idecrypt"
                DecryptIDecrypt(strResult, iModNumber)
            Case "idecrypt2"
                DecryptIDecrypt2(strResult, iModNumber)
            Case "hanwha"
                DecryptHanWha(strResult, iModNumber)
            Case "linevalue"
                DecryptLineValue(strResult, iModNumber)
        End Select

        Return strResult

    End Function

    Private Function DecryptIDecrypt2(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean

        Dim oPar As New cTxtParser
        ' Double-quoted arguments are changed to single-quoted ones so the delimiters used below
        ' match, and empty Idecrypt('') calls are removed so they are never decrypted.
        strSource = Replace(Replace(Replace(strSource, "(""", "('"), """)", "')"), "Idecrypt('')", "")

        oPar.Source = strSource

        Dim strStr1 As String = ""

        Dim strScript As String
        Dim strStr2 As String
        Dim strStr3 As String

        strScript = oPar.GetParamTypeValue(strSource, "Idecrypt", 0, "'", "')")

        ' The loop runs until the case-sensitive text "Idecrypt" no longer appears, or until the
        ' rebuilt call is not found in the source.
        Do While InStr(1, strSource, "Idecrypt", CompareMethod.Binary) > 0

            strStr3 = "Idecrypt('" & strScript & "')"
            If InStr(1, strSource, strStr3, CompareMethod.Binary) <= 0 Then Exit Do

            ' The ciphertext is the part after the first comma with its double quotes stripped,
            ' e.g. the argument 1,"XYZ" gives XYZ; without a comma, InStr returns 0 and Mid keeps
            ' the whole argument.
            strStr1 = Replace(Trim(Mid(strScript, InStr(1, strScript, ",") + 1)), """", "")

            strStr2 = INIDecrypt(Replace(strStr1, "\n", vbCrLf), iEncModNumber)

            ' The whole call, including "Idecrypt(", is replaced by the bare plaintext, and every
            ' identical call in the text is replaced at once.
            strSource = Replace(strSource, strStr3, strStr2)

            ' The parser gets the rewritten text so the next lookup finds the next remaining call.
            oPar.Source = strSource
            strScript = oPar.GetParamTypeValue(strSource, "Idecrypt", 0, "'", "')")

        Loop

        Return True

    End Function

    Private Function DecryptIDecrypt(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean

        Dim oPar As New cTxtParser
        strSource = Replace(Replace(Replace(strSource, "(""", "('"), """)", "')"), "Idecrypt('')", "")

        oPar.Source = strSource

        Dim strStr1 As String = ""

        Dim strScript As String
        Dim strStr2 As String

        ' Here the whole extracted value is the ciphertext, with no comma splitting.
        strScript = oPar.GetScriptValue("Idecrypt", 0, "'")

        Do While InStr(1, strSource, "Idecrypt", CompareMethod.Binary) > 0

            strStr1 = "Idecrypt('" & strScript & "')"
            If InStr(1, strSource, strStr1, CompareMethod.Binary) <= 0 Then Exit Do

            strStr2 = INIDecrypt(Replace(strScript, "\n", vbCrLf), iEncModNumber)

            ' The plaintext is wrapped in single quotes so the call site becomes a quoted literal
            ' rather than bare text.
            strSource = Replace(strSource, strStr1, "'" & strStr2 & "'")

            oPar.Source = strSource
            strScript = oPar.GetScriptValue("Idecrypt", 0, "'")

        Loop

        Return True

    End Function

    Private Function DecryptHanWha(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean

        ' Splits the text on commas and then on colons, and treats the piece after the first colon
        ' as a value; quotes, braces and brackets are stripped, e.g. "k":"AB\nCD"} yields AB\nCD.
        If strSource = "" Then Return True

        Dim arrStr() As String
        Dim arrStr2() As String
        Dim strStr1 As String
        Dim strStr2 As String
        Dim i As Long

        arrStr = Split(strSource, ",")
        strStr1 = ""
        strStr2 = ""

        For i = 0 To UBound(arrStr)
            arrStr2 = Split(arrStr(i), ":")
            If UBound(arrStr2) >= 1 Then
                strStr1 = Replace(arrStr2(1), """", "")
                strStr1 = Replace(strStr1, "}", "")
                strStr1 = Replace(strStr1, "]", "")

                ' A value is decrypted only if it contains a literal "\n" after its first
                ' character; decryption always uses module 1, and every occurrence of the value in
                ' the text is replaced.
                If InStr(1, strStr1, "\n") > 1 Then
                    strStr2 = INIDecrypt(Replace(strStr1, "\n", vbCrLf), 1)
                    strSource = Replace(strSource, strStr1, strStr2)
                End If
            End If
        Next

        Return True

    End Function

    Private Function DecryptLineValue(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean

        If strSource = "" Then Return True

        Dim arrStr() As String, arrStr2() As String
        Dim strStr1 As String, strStr2 As String
        Dim i As Long

        ' Each line is handled separately; CRLF is appended to it so that trailing padding can be
        ' told apart from the key separator.
        arrStr = Split(strSource, vbLf)

        strStr1 = "" : strStr2 = ""

        For i = 0 To UBound(arrStr)

            arrStr(i) = arrStr(i) & vbCrLf
            ' "==" is masked before "=" so double padding is not split into two markers, e.g.
            ' "name=QUJD==" becomes "name=QUJD@@END@@", splits into "name" and "QUJD@@END@@", and
            ' restores to "QUJD==<CRLF>".
            arrStr(i) = Replace(arrStr(i), "==" & vbCrLf, "@@END@@")
            arrStr(i) = Replace(arrStr(i), "=" & vbCrLf, "@END@")

            arrStr2 = Split(arrStr(i), "=")
            If UBound(arrStr2) >= 1 Then
                strStr1 = Replace(arrStr2(1), "@@END@@", "==" & vbCrLf)
                strStr1 = Replace(strStr1, "@END@", "=" & vbCrLf)
                strStr2 = INIDecrypt(Replace(strStr1, "\n", vbCrLf), 1)

                If strStr2 <> "" Then
                    ' The search text has its CRLF removed so it matches "QUJD==" as it stands in
                    ' the source; an empty decryption leaves the line untouched.
                    strSource = Replace(strSource, Replace(strStr1, vbCrLf, ""), strStr2)
                End If
            ElseIf InStr(1, arrStr(i), "=") <= 0 Then
                strStr1 = Replace(arrStr(i), "@@END@@", "==" & vbCrLf)
                strStr1 = Replace(strStr1, "@END@", "=" & vbCrLf)
                strStr2 = INIDecrypt(Replace(strStr1, "\n", vbCrLf), 1)

                If strStr2 <> "" Then
                    strSource = Replace(strSource, Replace(strStr1, vbCrLf, ""), strStr2)
                End If

            End If
        Next

        ' Each line is wrapped in a table cell, e.g. "a<LF>b" becomes "<td>a</td><LF><td>b</td>".
        strSource = "<td>" & Replace(strSource, vbLf, "</td>" & vbLf & "<td>") & "</td>"

        Return True

    End Function

    Private Function DecryptContents(ByRef pPar As cTxtParser, ByRef strSource As String, ByVal strContents As String, ByVal iSkip As Long, ByVal iEnc As Integer) As Boolean

        Dim strEnc As String
        Dim strTemp As String

        ' Takes the double-quoted value after strContents at the given skip position, decrypts it,
        ' and replaces it only if the result is non-empty, so a failed decryption keeps the
        ' ciphertext.
        strEnc = pPar.GetParamTypeValue(strSource, strContents, iSkip, """", """")
        strTemp = Replace(strEnc, "\n", vbCrLf)

        strTemp = INIDecrypt(strTemp, iEnc)

        If strTemp <> "" Then
            strSource = Replace(strSource, strEnc, strTemp)
        End If

        Return True

    End Function

    ''' <summary>
    ''' The whole text is one ciphertext, and the result replaces it even when it is empty.
    ''' </summary>
    Private Function DecryptALL(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean

        Dim strStr1 As String, strStr2 As String

        strStr1 = strSource

        strStr2 = INIDecrypt(strSource, iEncModNumber)

        strSource = strStr2

        Return True

    End Function

    Private Function DecryptHTML(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean

        Dim oPar As New cTxtParser
        Dim strResult As String
        Dim strTemp As String
        Dim strEnc As String
        Dim iSkip As Long

        strTemp = ""
        ' The rewrites make every fragment read clientenc +="...": empty initialisers are dropped,
        ' single-quote assignments become appends, and the closing \n'; becomes \n"; so one
        ' double-quote delimiter matches all of them.
        strSource = Replace(Replace(Replace(strSource, "clientenc =''", ""), "clientenc = '", "clientenc +=""") _
            , "\n';", "\n"";")

        oPar.Source = strSource

        iSkip = 1
        ' The parser call leaves strTemp holding the text that is later replaced by the plaintext,
        ' and iSkip holding the position of the next search.
        strEnc = oPar.GetEncryptStringINITech(strTemp, "clientenc +=", "document.write(", iSkip, """")
        strEnc = Replace(strEnc, "\n", vbCrLf)

        ' The loop ends on an empty fragment, on an empty decryption result, or when iSkip drops
        ' to zero or below.
        Do
            If strEnc = "" Then
                Exit Do
            Else
                strResult = INIDecrypt(strEnc, iEncModNumber)
                If strResult <> "" Then
                    strSource = Replace(strSource, strTemp, strResult)
                    oPar.Source = strSource
                Else
                    Exit Do
                End If
            End If

            strEnc = oPar.GetEncryptStringINITech(strTemp, "clientenc +=", "document.write(", iSkip, """")
            strEnc = Replace(strEnc, "\n", vbCrLf)

            If iSkip <= 0 Then Exit Do

        Loop

        oPar = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Only the second ProgID is tried; False means creation raised an error.
    ''' </summary>
    Private Function InitIniSafe() As Boolean
        Try
            m_Ini60 = CreateObject("INISAFEWeb60.INISafe6Ctrl.1")
            InitIniSafe = True
        Catch ex As Exception
            InitIniSafe = False
        End Try
    End Function

    ' To detect redundant calls
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' ReSession runs only on an explicit dispose, and its errors are ignored so a missing or
        ' broken object does not stop disposal; the reference is cleared either way.
        If Not Me.disposedValue Then
            If disposing Then
                Try
                    m_Ini60.ReSession()
                Catch ex As Exception

                End Try
            End If
            m_Ini60 = Nothing
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
