''' <summary>
''' Wraps a late-bound COM security object, created by ProgID, and exposes its certificate, signing,
''' server-time, encoding and decryption calls as Friend methods. String properties hold the URLs,
''' certificate values and cipher value that those calls read. IsINIExInstalled or InitIniSafe must
''' run first to create the object, because every other call goes through m_IniEx at run time.
''' DecryptPage takes page text and a type string and picks a rewriter for it. Each rewriter finds
''' encrypted fragments, runs them through INIDecrypt with INICipher, and splices the plaintext back
''' into the text. Dispose asks the object to reset its session and then drops it.
''' </summary>
Public Class cINIEx
    Implements IDisposable

    ''' <summary>
    ''' Declared As Object, so every member call is late-bound and a missing object or member shows
    ''' up only as a run-time exception. It is set in IsINIExInstalled and InitIniSafe and cleared
    ''' in Dispose.
    ''' </summary>
    Dim m_IniEx As Object

    Public Sub New()
    End Sub

#Region "프로퍼티"
    Friend Property INIInstallURL() As String
        Get
            Return _INIInstallURL
        End Get
        Set(ByVal Value As String)
            _INIInstallURL = Value
        End Set
    End Property
    ''' <summary>
    ''' Most backing fields start as "" so that checks such as INITimeURL &lt;&gt; "" work before
    ''' any value is assigned.
    ''' </summary>
    Private _INIInstallURL As String = ""

    Friend Property INICaCert() As String
        Get
            Return _INICaCert
        End Get
        Set(ByVal Value As String)
            _INICaCert = Value
        End Set
    End Property
    Private _INICaCert As String = ""

    Friend Property INIRandomURL() As String
        Get
            Return _INIRandomURL
        End Get
        Set(ByVal Value As String)
            _INIRandomURL = Value
        End Set
    End Property
    Private _INIRandomURL As String = ""

    Friend Property INISCert() As String
        Get
            Return _INISCert
        End Get
        Set(ByVal Value As String)
            _INISCert = Value
        End Set
    End Property
    Private _INISCert As String = ""

    Friend Property INITimeURL() As String
        Get
            Return _INITimeURL
        End Get
        Set(ByVal Value As String)
            _INITimeURL = Value
        End Set
    End Property
    Private _INITimeURL As String = ""

    Friend Property INILogoURL() As String
        Get
            Return _INILogoURL
        End Get
        Set(ByVal Value As String)
            _INILogoURL = Value
        End Set
    End Property
    ''' <summary>
    ''' Has no initializer, so it starts as Nothing; VB string comparison treats Nothing like "",
    ''' and INISetLogoPath passes it to the object as is when no URL was ever stored.
    ''' </summary>
    Private _INILogoURL As String

    Friend Property INICipher() As String
        Get
            Return _INICipher
        End Get
        Set(ByVal Value As String)
            _INICipher = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to MakeFileData, MakeINIpluginData, Decrypt and DecryptWithGunzip, so it must be set
    ''' before any of them or before any page decryption.
    ''' </summary>
    Private _INICipher As String = ""
#End Region

    ''' <summary>
    ''' Any creation exception is swallowed, and the result is derived only from whether m_IniEx
    ''' holds an object afterward.
    ''' </summary>
    Friend Function IsINIExInstalled() As Boolean
        Try
            m_IniEx = CreateObject("INIExtensionForCS.INIExtensionCOM.1")
        Catch ex As Exception
        End Try

        IsINIExInstalled = False
        If m_IniEx IsNot Nothing Then IsINIExInstalled = True
    End Function

#Region "보안모듈 관련 Method"
    Friend Sub INIInitCache()
        m_IniEx.InitCache()
    End Sub

    ''' <summary>
    ''' The late-bound return value is converted to Long on assignment.
    ''' </summary>
    Friend Function INIFilterCert(ByVal strStorage As String, ByVal strSerial As String) As Long
        INIFilterCert = m_IniEx.FilterCert(strStorage, strSerial)
    End Function

    Friend Function INISetProperty(ByVal strName As String, ByVal strValue As String) As Boolean
        INISetProperty = m_IniEx.setProperty(strName, strValue)
    End Function

    Friend Function INIExtendMethod(ByVal strName As String, ByVal strValue As String) As String
        INIExtendMethod = m_IniEx.ExtendMethod(strName, strValue)
    End Function

    Friend Function INIMakeFileData(ByVal iType As Integer, ByVal strFileTemp As String) As String
        INIMakeFileData = m_IniEx.MakeFileData(iType, INICipher, strFileTemp)
    End Function

    ''' <summary>
    ''' Yields -1 for any URL and does not touch the COM object.
    ''' </summary>
    Friend Function INIInstall(ByVal strURL As String) As Long
        INIInstall = -1
    End Function

    Friend Function INIUrlEncode(ByVal strData As String) As String
        INIUrlEncode = m_IniEx.URLEncode(strData)
    End Function

    ''' <summary>
    ''' Maps the object's Boolean result to 0 on success and 104 on failure, the same code that
    ''' INILoadCert, INISetLogoPath and INISF_CertProcess use.
    ''' </summary>
    Friend Function INILoadCaCert() As Long
        If Not m_IniEx.LoadCACert(INICaCert) Then
            INILoadCaCert = 104
        Else
            INILoadCaCert = 0
        End If
    End Function

    Friend Function INILoadCert() As Long
        If Not m_IniEx.LoadCert(INISCert) Then
            INILoadCert = 104
        Else
            INILoadCert = 0
        End If
    End Function

    Friend Sub INIReSession()
        m_IniEx.ReSession()
    End Sub

    Friend Function INIGetServerTime() As String
        Dim strServerTime As String = ""

        If INITimeURL <> "" Then
            ' The random uu query parameter makes each request URL differ: Rnd gives a value in
            ' [0,1) that is scaled and rounded, e.g. 0.4237 becomes "?uu=423700".
            Dim strURL = INITimeURL & "?uu=" & Format(CLng(Rnd() * 1000000.0F), "")
            strServerTime = m_IniEx.GetServerTime(strURL)
            ' Keeps only the text before the first underscore, e.g. "12345_xyz" becomes "12345"; a
            ' reply with no underscore is returned whole, and an empty INITimeURL yields "" with
            ' no call.
            If InStr(1, strServerTime, "_") > 0 Then
                strServerTime = Left(strServerTime, InStr(1, strServerTime, "_") - 1)
            End If
        End If

        INIGetServerTime = strServerTime
    End Function

    Friend Sub INIDisableInvalidCert(ByVal bShow As Boolean)
        m_IniEx.DisableInvalidCert(bShow)
    End Sub

    Friend Sub INISetSharedAttribute(ByVal strName As String, ByVal strValue As String)
        m_IniEx.setSharedAttribute(strName, strValue)
    End Sub

    ''' <summary>
    ''' Trims the reply the same way as INIGetServerTime, but sends INIRandomURL unchanged, without
    ''' a random query parameter.
    ''' </summary>
    Friend Function INIGetRandomTime() As String
        Dim strRandomTime As String = ""

        If INIRandomURL <> "" Then
            Dim strURL = INIRandomURL
            strRandomTime = m_IniEx.GetServerTime(strURL)
            If InStr(1, strRandomTime, "_") > 0 Then
                strRandomTime = Left(strRandomTime, InStr(1, strRandomTime, "_") - 1)
            End If
        End If

        INIGetRandomTime = strRandomTime
    End Function

    Friend Function INISetLogoPath(ByVal strURL As String) As Long
        ' An empty strURL keeps the stored INILogoURL; a non-empty one replaces it for later calls
        ' too.
        If strURL <> "" Then
            INILogoURL = strURL
        End If

        If Not m_IniEx.SetLogoPath(INILogoURL) Then
            INISetLogoPath = 104
        Else
            INISetLogoPath = 0
        End If
    End Function

    Friend Function INIMakeINIPluginData(ByVal vf As Long, ByVal strData As String, ByVal strRandURL As String) As String
        Dim strTempURL As String

        strTempURL = strRandURL
        ' Only the literal "default" switches to INITimeURL; any other value, "" included, is
        ' passed through. INIPKCS7SignData instead uses "" as its trigger.
        If strTempURL = "default" Then strTempURL = INITimeURL

        INIMakeINIPluginData = m_IniEx.MakeINIpluginData(vf, INICipher, strData, strTempURL)
    End Function

    Friend Function INIPKCS7SignData(ByVal strAlg As String, ByVal strData As String, ByVal strTimeURL As String, ByVal bView As Boolean) As String
        Dim strTempURL As String

        strTempURL = strTimeURL
        If strTempURL = "" Then strTempURL = INITimeURL

        INIPKCS7SignData = m_IniEx.PKCS7SignData(strAlg, strData, strTempURL, bView)
    End Function

    Friend Function INIPKCS7SignDataWithRandom(ByVal strData As String, ByVal strURL As String, ByVal bFlag As Boolean, ByVal strOption As String) As String
        INIPKCS7SignDataWithRandom = m_IniEx.PKCS7SignDataWithRandom(strData, strURL, bFlag, strOption)
    End Function

    Friend Function INISF_CertProcess(ByVal strPN As String, ByVal strURL As String, ByVal strData As String, ByVal strCharSet As String, ByVal strOverLap As String) As String
        ' Any exception from the call is turned into VB error 104 with a fixed message, and
        ' Err.Raise throws that to the caller.
        Try
            INISF_CertProcess = m_IniEx.SF_CertProcess(strPN, strURL, strData, strCharSet, strOverLap)
        Catch e As Exception
            Err.Raise(104, , "보안모듈이 설치되어 있지 않습니다. 해당 금융기관에 접속하여 보안모듈을 설치하세요.")
            INISF_CertProcess = ""
        End Try
    End Function

    Friend Function INIDecrypt(ByVal strData As String, Optional ByVal iModuleNumber As Integer = 1) As String
        ' Module 3 alone uses the gunzip variant; 2, the default 1 and every other number all use
        ' plain Decrypt.
        Select Case iModuleNumber
            Case 2
                INIDecrypt = m_IniEx.Decrypt(INICipher, strData)

            Case 3
                INIDecrypt = m_IniEx.DecryptWithGunzip(INICipher, strData)

            Case Else
                INIDecrypt = m_IniEx.Decrypt(INICipher, strData)
        End Select
    End Function
#End Region

#Region "Decrypt Page source"

    ''' <summary>
    ''' strData goes ByRef to the helpers, which rewrite it in place, and their Boolean results are
    ''' ignored. An unmatched strType returns the source unchanged.
    ''' </summary>
    Friend Function DecryptPage(ByVal strSource As String, ByVal strType As String, ByVal iModNumber As Integer) As String
        Dim strData As String = strSource

        Select Case strType
            Case "html", "utf_html"
                DecryptHTML(strData, iModNumber)

            Case "all", "utf_msg"
                ' Real line breaks are removed first and literal \n markers are then turned into
                ' CRLF, so "AB" & vbCrLf & "C\nD" becomes "ABC" & vbCrLf & "D" before the whole
                ' text is decrypted.
                strData = Replace(strData, vbCrLf, "", 1, -1, CompareMethod.Binary)
                strData = Replace(strData, "\n", vbCrLf, 1, -1, CompareMethod.Binary)
                DecryptALL(strData, iModNumber)

            Case "idecrypt"
                DecryptIDecrypt(strData, iModNumber)

            Case "idecrypt2"
                DecryptIDecrypt2(strData, iModNumber)

            Case "hanwha"
                DecryptHanWha(strData, iModNumber)

            Case "linevalue"
                DecryptLineValue(strData, iModNumber)
        End Select

        DecryptPage = strData
    End Function

    Private Function DecryptIDecrypt2(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean
        Dim oParser As New cTxtParser
        ' Rewrites Idecrypt("...") as Idecrypt('...') so it matches the single-quoted strTmp built
        ' in the loop, and drops empty Idecrypt('') calls.
        strSource = Replace(Replace(Replace(strSource, "(" & Chr(34), "('"), Chr(34) & ")", "')"), "Idecrypt('')", "")

        Dim strTmp, strEnc, strDec, strONETMP As String
        oParser.Source = strSource
        strONETMP = oParser.GetParamTypeValue(strSource, "Idecrypt", 0, "'", "')")
        ' The loop ends when no "Idecrypt" text remains or when a pass finds no call to replace.
        Do While InStr(1, strSource, "Idecrypt") > 0
            strTmp = "Idecrypt(" & Chr(39) & strONETMP & Chr(39) & ")"
            ' The ciphertext is whatever follows the first comma of the argument, trimmed and with
            ' double quotes removed. With no comma, InStr gives 0 and Mid starts at 1, so the
            ' whole argument is used.
            strEnc = Replace(Trim(Mid(strONETMP, InStr(1, strONETMP, ",") + 1)), Chr(34), "")

            strDec = INIDecrypt(Replace(strEnc, "\n", vbCrLf), iEncModNumber)
            Dim strPrev As String = strSource
            ' The plaintext replaces the whole call without surrounding quotes, and Replace
            ' substitutes every identical call at once.
            strSource = Replace(strSource, strTmp, strDec)
            If strSource = strPrev Then Exit Do
            oParser.Source = strSource
            strONETMP = oParser.GetParamTypeValue(strSource, "Idecrypt", 0, "'", "')")
        Loop

        Return True
    End Function

    ''' <summary>
    ''' Treats the whole single-quoted argument as ciphertext and leaves the decrypted text inside
    ''' single quotes, so it stays a string literal in the script.
    ''' </summary>
    Private Function DecryptIDecrypt(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean
        Dim oParser As New cTxtParser
        strSource = Replace(Replace(Replace(strSource, "(" & Chr(34), "('"), Chr(34) & ")", "')"), "Idecrypt('')", "")

        Dim strTmp, strDec, strONETMP As String
        oParser.Source = strSource
        strONETMP = oParser.GetScriptValue("Idecrypt", 0, "'")
        Do While InStr(1, strSource, "Idecrypt") > 0
            strTmp = "Idecrypt(" & Chr(39) & strONETMP & Chr(39) & ")"

            strDec = INIDecrypt(Replace(strONETMP, "\n", vbCrLf), iEncModNumber)

            Dim strPrev As String = strSource
            strSource = Replace(strSource, strTmp, Chr(39) & strDec & Chr(39))
            ' Stops when nothing was substituted; otherwise "Idecrypt" would still be present and
            ' the loop would repeat the same work forever.
            If strSource = strPrev Then Exit Do
            oParser.Source = strSource
            strONETMP = oParser.GetScriptValue("Idecrypt", 0, "'")
        Loop

        Return True
    End Function

    ''' <summary>
    ''' Splits on commas and then on colons, strips quotes, } and ] from the value after the first
    ''' colon, and decrypts only values with a literal \n after their first character. For example
    ''' {"a":"XY\nZ"} yields XY\nZ, whose \n is at position 3. INIDecrypt is called with its default
    ''' module number.
    ''' </summary>
    Private Function DecryptHanWha(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean
        If strSource = "" Then Return True

        Dim strTmp() As String
        Dim strData As String
        Dim strDec As String
        Dim lcnt As Long
        strTmp = Split(strSource, ",")
        For lcnt = 0 To UBound(strTmp)
            Dim strOne() As String
            strOne = Split(strTmp(lcnt), ":")
            If UBound(strOne) >= 1 Then
                strData = Replace(strOne(1), Chr(34), "")
                strData = Replace(strData, "}", "")
                strData = Replace(strData, "]", "")
                If InStr(1, strData, "\n") > 1 Then
                    strDec = INIDecrypt(Replace(strData, "\n", vbCrLf))
                    ' Replaces every occurrence of the ciphertext across the whole source, not
                    ' just the current field.
                    strSource = Replace(strSource, strData, strDec)
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Handles one value per LF-separated line, and lines without an "=" are decrypted whole.
    ''' </summary>
    Private Function DecryptLineValue(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean
        If strSource = "" Then Return True

        Dim strTmp() As String
        Dim strData As String
        Dim strDec As String
        Dim lcnt As Long
        strTmp = Split(strSource, vbLf)
        For lcnt = 0 To UBound(strTmp)
            ' A CRLF is appended so that "==" or "=" padding at the end of a line can be swapped
            ' for markers before splitting on "=", so the padding is not taken as a separator. For
            ' example "key=XYZ==" becomes "key=XYZ@@END@@", and the value is restored as "XYZ=="
            ' plus CRLF.
            strTmp(lcnt) = strTmp(lcnt) & vbCrLf
            strTmp(lcnt) = Replace(strTmp(lcnt), "==" & vbCrLf, "@@END@@")
            strTmp(lcnt) = Replace(strTmp(lcnt), "=" & vbCrLf, "@END@")
            Dim strOne() As String
            strOne = Split(strTmp(lcnt), "=")
            If UBound(strOne) >= 1 Then
                strData = Replace(strOne(1), "@@END@@", "==" & vbCrLf)
                strData = Replace(strData, "@END@", "=" & vbCrLf)
                strDec = INIDecrypt(Replace(strData, "\n", vbCrLf))
                If strDec <> "" Then
                    ' Searches the source for the value with CRLF removed, e.g. "XYZ==", and only
                    ' a non-empty decryption replaces it.
                    strSource = Replace(strSource, Replace(strData, vbCrLf, ""), strDec)
                End If
            ElseIf InStr(1, strTmp(lcnt), "=") <= 0 Then
                strData = Replace(strTmp(lcnt), "@@END@@", "==" & vbCrLf)
                strData = Replace(strData, "@END@", "=" & vbCrLf)
                strDec = INIDecrypt(Replace(strData, "\n", vbCrLf))
                If strDec <> "" Then
                    strSource = Replace(strSource, Replace(strData, vbCrLf, ""), strDec)
                End If
            End If
        Next
        ' Wraps each line in table cells, so "a" & vbLf & "b" becomes "<td>a</td>" & vbLf &
        ' "<td>b</td>".
        strSource = "<td>" & Replace(strSource, vbLf, "</td>" & vbLf & "<td>") & "</td>"

        Return True
    End Function

    ''' <summary>
    ''' Takes the double-quoted value that the parser reports for strContents at iSkip and decrypts
    ''' it after turning literal \n into CRLF. The original ciphertext text is replaced only when
    ''' decryption returns something.
    ''' </summary>
    Private Function DecryptContents(ByRef pPar As cTxtParser, ByRef strSource As String, ByVal strContents As String, ByVal iSkip As Long, ByVal iEnc As Integer) As Boolean
        Dim strCrypt As String
        Dim strDecrypt As String

        strCrypt = pPar.GetParamTypeValue(strSource, strContents, iSkip, Chr(34), Chr(34))
        strDecrypt = Replace(strCrypt, "\n", vbCrLf)
        strDecrypt = INIDecrypt(strDecrypt, iEnc)
        If strDecrypt <> "" Then
            strSource = Replace(strSource, strCrypt, strDecrypt)
        End If

        Return True
    End Function

    Private Function DecryptALL(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean
        Dim strMsg As String
        Dim strDec As String

        strMsg = strSource
        ' The whole text is decrypted as one block, and the result replaces the source even when
        ' it is empty.
        strDec = INIDecrypt(strSource, iEncModNumber)
        strSource = strDec

        Return True
    End Function

    Private Function DecryptHTML(ByRef strSource As String, Optional ByVal iEncModNumber As Integer = 1) As Boolean
        Dim oParser As New cTxtParser

        Dim strTmp, strDec As String
        Dim iSkip As Long
        Dim strCrypt As String

        ' Drops empty clientenc ='' assignments and turns clientenc = '...\n'; into clientenc
        ' +="...\n"; so every fragment has the double-quoted form that the parser is asked to
        ' find.
        strSource = Replace(Replace(Replace(strSource, "clientenc =''", ""), "clientenc = '", "clientenc +=" & Chr(34)), "\n';", "\n" & Chr(34) & ";")

        strCrypt = ""
        oParser.Source = strSource
        iSkip = 1
        strTmp = oParser.GetEncryptStringINITech(strCrypt, "clientenc +=", "document.write(", iSkip, Chr(34))
        strTmp = Replace(strTmp, "\n", vbCrLf)

        ' The loop ends on an empty fragment, on an empty decryption, or once iSkip is no longer
        ' positive.
        Do
            If strTmp = "" Then Exit Do

            strDec = INIDecrypt(strTmp, iEncModNumber)
            If strDec <> "" Then
                ' Replaces strCrypt, the raw text the parser reported for this fragment, so the
                ' literal \n sequences still in the source match.
                strSource = Replace(strSource, strCrypt, strDec)
                ' Points the parser at the rewritten text so the next search skips the fragments
                ' already decrypted.
                oParser.Source = strSource
            Else
                Exit Do
            End If

            strTmp = oParser.GetEncryptStringINITech(strCrypt, "clientenc +=", "document.write(", iSkip, Chr(34))
            strTmp = Replace(strTmp, "\n", vbCrLf)

        Loop While iSkip > 0

        oParser = Nothing

        Return True
    End Function
#End Region

    ''' <summary>
    ''' Creates the COM object the same way as IsINIExInstalled, swallowing any creation exception.
    ''' </summary>
    Private Function InitIniSafe() As Boolean
        Try
            m_IniEx = CreateObject("INIExtensionForCS.INIExtensionCOM.1")
        Catch ex As Exception
        End Try

        InitIniSafe = False

        If m_IniEx IsNot Nothing Then InitIniSafe = True
    End Function

#Region "IDispoable Support"
    Private disposedValue As Boolean = False        ' 중복 호출을 검색하려면

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only the first call does anything. With disposing True it asks the object to reset its
        ' session and ignores any failure, including a never-created object; the reference is
        ' dropped either way.
        If Not Me.disposedValue Then
            If disposing Then
                Try
                    m_IniEx.ReSession()
                Catch ex As Exception
                End Try
            End If
            m_IniEx = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' visual basic에서 추가된 코드입니다. 올바르게 구현할 수 있도록
    ' 이 코드를 변경하지 마십시오. 이 코드는 위의 Dispose(disposing As Boolean)에 
    ' 소멸 코드를 넣으십시오.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' 이 코드를 변경하지 마십시오. 위의 Dispose(disposing As Boolean)에 소멸 코드를 넣으십시오.
        Dispose(True)
        ' No finalizer is declared here; the call tells the runtime that a finalizer in a derived
        ' class need not run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region
End Class
