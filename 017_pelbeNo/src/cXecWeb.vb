' Wraps a late-bound COM control that encrypts outgoing request data, decrypts server responses
' and signs data, always against a gateway address held in this object. Callers set the gateway,
' CA name, server certificate and accepted certificate properties, and the wrapper methods pass
' those stored values to the control on each call. DecryptPage picks a private helper by a type
' string. Each helper finds encrypted text in a response (the whole body, a query parameter, a
' script literal, a CDATA block or a tag value), decrypts it through XecBlockDec or XecBlockDec2
' and writes the plain text back. Dispose ends the gateway session and releases the control.
Imports TalbeRix

Friend Class cXecWeb
    Implements IDisposable

#Region "Declare Parameters"
    ''' <summary>
    ''' Gateway address passed as the first argument to nearly every control call; XecEndSession can
    ''' overwrite it.
    ''' </summary>
    Private m_XGateAddr As String
    ''' <summary>
    ''' Used by XecSignDataCMS, and by XecBlockEncEx2 as the fallback when its strCert argument is
    ''' empty.
    ''' </summary>
    Private m_AcceptCert As String
    Private m_CaName As String
    Private m_ServerCert As String
    ''' <summary>
    ''' Late-bound control that only IsXecureInstalled assigns, so every member that calls through
    ''' it needs that call to have succeeded first.
    ''' </summary>
    Private m_XecWeb As Object
    ''' <summary>
    ''' Holds a converter only while DecryptMessage runs; it is created and released inside that
    ''' call.
    ''' </summary>
    Private m_Cvt As cConvertString
#End Region

#Region "XecureWeb Prop"
    Friend Property XecServerCert() As String
        Get
            Return m_ServerCert
        End Get
        Set(ByVal value As String)
            m_ServerCert = value
        End Set
    End Property

    Friend Property XecCaname() As String
        Get
            Return m_CaName
        End Get
        Set(ByVal value As String)
            m_CaName = value
        End Set
    End Property

    Friend Property XecGateAddr() As String
        Get
            Return m_XGateAddr
        End Get
        Set(ByVal value As String)
            m_XGateAddr = value
        End Set
    End Property

    ''' <summary>
    ''' Write-only properties like this one forward straight to the control and keep no copy here,
    ''' so the control must already exist when they are set.
    ''' </summary>
    Friend WriteOnly Property XecSecKeyStroke() As String
        Set(ByVal value As String)
            m_XecWeb.SecKeyStroke = value
        End Set
    End Property

    Friend WriteOnly Property XecSecOption() As String
        Set(ByVal value As String)
            m_XecWeb.SecOption = value
        End Set
    End Property

    Friend WriteOnly Property XecSecContext() As String
        Set(ByVal value As String)
            m_XecWeb.SecContext() = value
        End Set
    End Property

    Friend Property XecAcceptCert() As String
        Get
            Return m_AcceptCert
        End Get
        Set(ByVal value As String)
            m_AcceptCert = value
        End Set
    End Property

    Friend WriteOnly Property XecVirKey() As String
        Set(ByVal value As String)
            m_XecWeb.VKeyOption() = value
        End Set
    End Property
#End Region

    'check xecure web activex
    Friend Function IsXecureInstalled() As Boolean
        Try
            ' Any failure to create the control is reported as False instead of being thrown; on
            ' failure m_XecWeb is not assigned.
            m_XecWeb = CreateObject("Xwctl40.XecCtl40.1")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "XecureWeb Method"
    Friend Sub XecPutBannerURL(ByVal strURL As String)
        m_XecWeb.PutBannerUrl(m_XGateAddr, strURL)
    End Sub

    Friend Function XecGetUserHWInfo(ByVal iType As Integer, ByVal strCert As String) As String
        Return m_XecWeb.GetUserHWInfo(iType, strCert)
    End Function

    Friend Function XecEndSession(ByVal strAddr As String) As Long
        ' A non-empty address replaces the stored gateway for good, so every later call goes to it
        ' too, not just this session end.
        If strAddr <> "" Then m_XGateAddr = strAddr
        Return m_XecWeb.EndSession(m_XGateAddr)
    End Function

    ' Encrpyion GET or POST 
    Friend Function XecBlockEnc(ByVal strPath As String, ByVal strPostData As String, ByVal strMethod As String) As String
        Return m_XecWeb.BlockEnc(m_XGateAddr, strPath, strPostData, strMethod)
    End Function

#Region "Encryption"
    'Encryption with CAname
    Friend Function XecBlockEncEx(ByVal strPath As String, ByVal strPostData As String, ByVal strMethod As String) As String
        ' Same as XecBlockEnc but also sends the stored CA name, so XecCaname should be set first.
        Return m_XecWeb.BlockEncEx(m_XGateAddr, strPath, strPostData, strMethod, m_CaName)
    End Function


    Friend Function XecBlockEncEx2(ByVal strAddr As String, ByVal strPath As String, ByVal strQs As String, ByVal strMethod As String, ByVal strCert As String, ByVal strEncCode As String) As String
        ' Empty arguments fall back to the stored gateway and accepted certificate; IIf returns
        ' Object, hence ToString.
        Dim strXAddr As String = IIf(strAddr = "", m_XGateAddr, strAddr).ToString
        Dim strXCert As String = IIf(strCert = "", m_AcceptCert, strCert).ToString
        ' Val reads leading digits, so "12" gives 12, while "" or "abc" give 0; both IIf branches
        ' are evaluated, which is harmless here.
        Dim iEncCode As Integer = IIf(Val(strEncCode) = 0, 0, Val(strEncCode))

        Return m_XecWeb.BlockEncEx2(strXAddr, strPath, strQs, strMethod, strXCert, iEncCode)
    End Function
#End Region

    Friend Function XecBlockDec(ByVal strEncData As String) As String
        Return m_XecWeb.BlockDec(m_XGateAddr, strEncData)
    End Function

    Friend Function XecBlockDec2(ByVal strEncData As String, ByVal iEncode As Integer) As String
        Return m_XecWeb.BlockDec2(m_XGateAddr, strEncData, iEncode)
    End Function

    'eSign
    Friend Function XecSignDataCMS(ByVal strData As String, ByVal iOption As Integer, ByVal strDesc As String, ByVal iLimitPWD As Integer) As String
        ' Signs with the stored gateway and accepted certificate; only the data, option,
        ' description and password limit come from the caller.
        Return m_XecWeb.SignDataCMS(m_XGateAddr, m_AcceptCert, strData, iOption, strDesc, iLimitPWD)
    End Function

#Region "Sign"
    Friend Function XecSignDataWithVID(ByVal strPlain As String, ByVal iOption As Integer, ByVal strSign_Desc As String, ByVal iPwdFail As Integer) As String
        ' VID signing pulls the gateway, CA name and server certificate from the stored
        ' properties, so all three must be set beforehand.
        Return m_XecWeb.SignDataWithVID(m_XGateAddr, m_CaName, strPlain, m_ServerCert, iOption, strSign_Desc, iPwdFail)
    End Function

    Friend Function XecSignDataWithVID_Serial(ByVal strCertSerial As String, ByVal iCertLocation As Integer, ByVal strPlain As String, ByVal iOption As Integer, ByVal strDesc As String, ByVal iLimitPWD As Integer) As String
        Return m_XecWeb.SignDataWithVID_Serial(m_XGateAddr, m_CaName, strCertSerial, iCertLocation, strPlain, m_ServerCert, iOption, strDesc, iLimitPWD)
    End Function
#End Region

#Region "Virtual ID"
    Friend Function XecVidInfo() As String
        Return m_XecWeb.GetVidInfo
    End Function

    'Login
    Friend Function XecSetIDNum(ByVal strSID As String) As Long
        Return m_XecWeb.SetIDNum(strSID)
    End Function
#End Region
#End Region

#Region "MoveToController"
    Friend Function DecryptPage(ByVal strSource As String, ByVal strType As String) As String
        ' Each helper takes s ByRef and rewrites it in place; their Boolean results are ignored,
        ' so the caller cannot tell if anything was decrypted.
        Dim s As String = strSource

        Select Case strType
            Case "all"
                DecryptALL(s)
            Case "cdatavalue"
                Decrypt_CDataValue(s)
            Case "data"
                DecryptMessage(s, "data")
            Case "html"
                DecryptHTML(s)
            Case "message"
                DecryptMessage(s, "message")
            Case "utf_all"
                DecryptUTF_ALL(s, 65001)
            Case "utf_html"
                DecryptUTF(s, 65001)
            Case "utf_msg"
                DecryptUTF_MSG(s, 65001)
            Case "eycn"
                DecryptEYCN(s)
            Case Else
                ' Any other type is treated as a tag name after stripping "utf_" and "tag_":
                ' "utf_tag_foo" decrypts tag foo with code page 65001, while "tag_bar" decrypts
                ' tag bar with XecBlockDec.
                If InStr(1, strType, "utf", CompareMethod.Binary) >= 1 Then
                    DecryptTagValue(s, Replace(Replace(strType, "utf_", "", 1, -1, CompareMethod.Binary), "tag_", "", 1, -1, CompareMethod.Binary), True)
                Else
                    DecryptTagValue(s, Replace(Replace(strType, "utf_", "", 1, -1, CompareMethod.Binary), "tag_", "", 1, -1, CompareMethod.Binary), False)
                End If
        End Select

        Return s
    End Function

    Friend Function XecSubmit(ByVal strPath As String, ByVal strQs As String, ByVal strPostData As String, ByRef stRq As String) As String
        Dim strURLGET, strURLPOST As String

        ' Encrypts the query string as GET and the post data as POST for the same path, returning
        ' the GET result through stRq and the POST result as the value.
        strURLGET = m_XecWeb.BlockEnc(m_XGateAddr, strPath, strQs, "GET")
        stRq = strURLGET

        strURLPOST = m_XecWeb.BlockEnc(m_XGateAddr, strPath, strPostData, "POST")
        Return strURLPOST
    End Function

    Friend Function XecNavigate(ByVal strPath As String, ByVal strQs As String) As String
        Return m_XecWeb.BlockEnc(m_XGateAddr, strPath, strQs, "GET")
    End Function
#End Region

#Region "Decrypt Sub procedure"
    Private Function DecryptALL(ByRef strSource As String) As Boolean
        Dim strResult As String

        ' DWR markers and all line breaks are stripped so the whole body reaches the decryptor as
        ' one continuous ciphertext.
        Dim s As String = Replace(strSource, "//#DWR-INSERT", "", 1, -1, CompareMethod.Binary)
        s = Replace(s, "//#DWR-REPLY", "", 1, -1, CompareMethod.Binary)
        s = Replace(s, vbCrLf, "", 1, -1, CompareMethod.Binary)
        s = Replace(s, vbLf, "", 1, -1, CompareMethod.Binary)

        strResult = XecBlockDec(s)
        strSource = strResult
        Return True
    End Function

    Private Function Decrypt_CDataValue(ByRef strSource As String) As Boolean
        Dim s, strOld, strNew As String
        Dim pos As Integer
        Dim cp As New cTxtParser

        s = ""
        cp.Source = strSource
        pos = 1
        ' Looks for a single-quoted literal between the CDATA "var s = " opener and "//]]"; s is
        ' the text the Replace below swaps for the plain text.
        strOld = cp.GetEncryptStringPlus(s, "![CDATA[" & vbLf & "var s = ", "//]]", pos, "'")

        ' Loops until the parser finds no more ciphertext or decryption returns empty; an empty
        ' result stops the loop and leaves the remaining blocks encrypted.
        While strOld <> ""
            strNew = XecBlockDec(strOld)

            If strNew <> "" Then
                ' All occurrences of the matched text are replaced, and the parser is reset to the
                ' new source so the next search sees the updated text.
                strSource = Replace(strSource, s, strNew, 1, -1, CompareMethod.Binary)
                cp.Source = strSource
            Else
                Exit While
            End If

            strOld = cp.GetEncryptStringPlus(s, "![CDATA[" & vbLf & "var s = ", "//]]", pos, "'")
        End While

        cp = Nothing
        Return True
    End Function

    Private Function DecryptTagValue(ByRef strSource As String, ByVal strType As String, ByVal IsUTF As Boolean) As Boolean
        Dim cp As New cTxtParser
        Dim strOld, strNew As String

        cp.Source = strSource

        ' Only the first value of the tag is decrypted, then every occurrence of that ciphertext
        ' in the source is replaced.
        strOld = cp.GetTagValue(strType, 0, 0)
        If IsUTF = True Then
            strNew = XecBlockDec2(strOld, 65001)

        Else
            strNew = XecBlockDec(strOld)
        End If

        strSource = Replace(strSource, strOld, strNew, 1, -1, CompareMethod.Binary)
        cp = Nothing

        Return True
    End Function

    Private Function DecryptEYCN(ByRef strSoruce As String) As Boolean
        Dim s, strResult As String

        ' The "@*EYCN" marker is removed wherever it appears and the remainder is decrypted as one
        ' block that becomes the whole result.
        s = Replace(strSoruce, "@*EYCN", "", 1, -1, CompareMethod.Binary)
        strResult = XecBlockDec(s)
        strSoruce = strResult

        Return True
    End Function

    Private Function DecryptMessage(ByRef strSource As String, ByVal strKey As String) As Boolean
        Dim strData, strResult As String
        Dim cp As New cTxtParser
        m_Cvt = New cConvertString

        ' Takes the value of strKey from the "&"-separated parameters and URL-decodes it before
        ' decryption; the decrypted value replaces the entire source, not just the parameter.
        strData = cp.GetParamValue(strSource, strKey, "&")
        strData = m_Cvt.DecodingString(strData, "escapeurl1")

        strResult = XecBlockDec(strData)
        strSource = strResult

        cp = Nothing
        m_Cvt = Nothing
        Return True
    End Function

    Private Function DecryptHTML(ByRef strSource As String) As Boolean
        Dim s, strOld, strNew As String
        Dim pos As Integer
        Dim cp As New cTxtParser

        s = ""
        ' Every "var s = " is renamed to "var smenc = " before searching; the renamed source is
        ' kept even if nothing is then decrypted.
        strSource = Replace(strSource, "var s = ", "var smenc = ", 1, -1, CompareMethod.Binary)
        cp.Source = strSource
        pos = 1
        strOld = cp.GetEncryptStringXecure(s, "var smenc = ", "document.write(", pos, "'")
        strOld = Replace(strOld, "</SCRIPT>", "", 1, -1, CompareMethod.Binary)
        strOld = Replace(strOld, "<script>", "", 1, -1, CompareMethod.Binary)

        While strOld <> ""
            ' The ciphertext arrives as JavaScript string concatenation, so the s+=" prefixes and
            ' closing quote-semicolon pieces are removed to rejoin the raw ciphertext.
            strOld = Replace(strOld, "s+=" & Chr(34), "", 1, -1, CompareMethod.Binary)
            strOld = Replace(strOld, Chr(34) & Chr(34) & ";", "", 1, -1, CompareMethod.Binary)
            strOld = Replace(strOld, Chr(34) & ";", "", 1, -1, CompareMethod.Binary)

            strNew = XecBlockDec(strOld)

            If strNew <> "" Then
                strSource = Replace(strSource, s, strNew, 1, -1, CompareMethod.Binary)
                cp.Source = strSource
            Else
                Exit While
            End If

            strOld = cp.GetEncryptStringXecure(s, "var smenc = ", "document.write(", pos, "'")
            strOld = Replace(strOld, "</SCRIPT>", "", 1, -1, CompareMethod.Binary)
            strOld = Replace(strOld, "<script>", "", 1, -1, CompareMethod.Binary)
        End While

        cp = Nothing
        Return True
    End Function

#End Region

    Private Function DecryptUTF_ALL(ByRef strSource As String, ByVal iEncCode As Integer) As Boolean
        Dim s, strResult As String

        s = Replace(strSource, "//#DWR-INSERT", "", 1, -1, CompareMethod.Binary)
        s = Replace(s, "//#DWR-REPLY", "", 1, -1, CompareMethod.Binary)
        s = Replace(s, vbCrLf, "", 1, -1, CompareMethod.Binary)
        s = Replace(s, vbLf, "", 1, -1, CompareMethod.Binary)

        strResult = XecBlockDec2(s, iEncCode)
        strSource = strResult
        Return True
    End Function

    Private Function DecryptUTF_MSG(ByRef strSrouce As String, ByVal iEncCode As Integer) As Boolean
        Dim cp As New cTxtParser
        Dim strOld, strNew As String
        Dim s As String = ""

        cp.Source = strSrouce
        ' Finds the quoted value after the XecureWebData key in a JSON-like body; this is the only
        ' helper that returns False, and it does so when nothing is found.
        strOld = cp.GetEncryptStringPlus(s, "XecureWebData" & Chr(34) & ":", Chr(34) & "}", 1, Chr(34))
        If strOld = "" Then
            Return False
        Else
            strNew = XecBlockDec2(strOld, iEncCode)
            strSrouce = Replace(strSrouce, s, strNew, 1, -1, CompareMethod.Binary)
            cp = Nothing
            Return True
        End If
    End Function

    Private Function DecryptUTF(ByRef strSource As String, ByVal iEncCode As Integer) As Boolean
        Dim s, strOld, strNew As String
        Dim pos As Integer
        Dim cp As New cTxtParser

        s = ""
        cp.Source = strSource
        pos = 1
        ' Same splice loop as DecryptHTML, but without renaming variables or removing
        ' concatenation pieces, and it decrypts with the given code page.
        strOld = cp.GetEncryptStringPlus(s, "var s = ", "document.write(", pos, "'")
        strOld = Replace(strOld, "</SCRIPT>", "", 1, -1, CompareMethod.Binary)
        strOld = Replace(strOld, "<script>", "", 1, -1, CompareMethod.Binary)

        While strOld <> ""
            strNew = XecBlockDec2(strOld, iEncCode)

            If strNew <> "" Then
                strSource = Replace(strSource, s, strNew, 1, -1, CompareMethod.Binary)
                cp.Source = strSource
            Else
                Exit While
            End If

            strOld = cp.GetEncryptStringPlus(s, "var s = ", "document.write(", pos, "'")
            strOld = Replace(strOld, "</SCRIPT>", "", 1, -1, CompareMethod.Binary)
            strOld = Replace(strOld, "<script>", "", 1, -1, CompareMethod.Binary)
        End While

        cp = Nothing
        Return True
    End Function

    Private Sub DeleteObject()
        Try
            ' Errors from ending the session are ignored so the control reference is still
            ' released below.
            m_XecWeb.EndSession(m_XGateAddr)
        Catch ex As Exception

        End Try

        m_XecWeb = Nothing
    End Sub

    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposedValue flag makes DeleteObject run at most once; it runs whatever the
        ' disposing flag is.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            DeleteObject()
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
