''' <summary>
''' Wraps late-bound COM secure-session objects to encrypt, decrypt, sign and Base64-encode strings.
''' IsTrustNInstalled must run first, because it creates the session object that every other method
''' calls through. For "unetdratatia" it also creates the certificate object. The string properties
''' TrustHS, EncAlg, ServerCert and DecipherKey are session state shared by all the calls:
''' TrustGenerateHS hands EncAlg, ServerCert and TrustHS to GenerateHS, and the cipher methods pass
''' TrustHS (and DecipherKey for the HS2 forms). DecryptPage picks one of the private decrypt
''' routines by a keyword and returns the rewritten text. Dispose destroys the session through
''' TrustRelease and drops both objects.
''' </summary>
Public Class cTrustN
    Implements IDisposable

    Private m_Trust As Object
    Private m_TrustCert As Object

    Friend Property TrustHS() As String
        Get
            Return _TrustHS
        End Get
        Set(ByVal value As String)
            _TrustHS = value
        End Set
    End Property
    Private _TrustHS As String

    Friend Property EncAlg() As String
        Get
            Return _EncAlg
        End Get
        Set(ByVal value As String)
            _EncAlg = value
        End Set
    End Property
    Private _EncAlg As String

    Friend Property DecipherKey() As String
        Get
            Return _DecipherKey
        End Get
        Set(ByVal value As String)
            _DecipherKey = value
        End Set
    End Property
    Private _DecipherKey As String

    Friend Property TrustBankCode() As String
        Get
            Return _TrustBankCode
        End Get
        Set(ByVal value As String)
            _TrustBankCode = value
        End Set
    End Property
    Private _TrustBankCode As String

    Friend Property ServerCert() As String
        Get
            Return _ServerCert
        End Get
        Set(ByVal value As String)
            _ServerCert = value
        End Set
    End Property
    Private _ServerCert As String

    ''' <summary>
    ''' Starts every property as an empty string so none is Nothing when first handed to a COM call.
    ''' </summary>
    Public Sub New()
        TrustHS = ""
        EncAlg = ""
        DecipherKey = ""
        TrustBankCode = ""
        ServerCert = ""
    End Sub

    ''' <summary>
    ''' A failed CreateObject throws, the empty Catch swallows it, and the field stays Nothing, so
    ''' the result is False. Any strType other than the two keywords, including an empty one,
    ''' selects the default object.
    ''' </summary>
    Friend Function IsTrustNInstalled(strType As String) As Boolean
        m_Trust = Nothing
        m_TrustCert = Nothing
        Try
            Select Case strType
                Case "unet"
                    m_Trust = CreateObject("UNETMiraeLifeIE.SecureSession.1", "")
                Case "unetdratatia"
                    m_Trust = CreateObject("UNETDrataTiaKIE.SecureSession.1", "")
                    ' Only this type creates m_TrustCert, so the sign, certificate and random
                    ' calls below need IsTrustNInstalled("unetdratatia") first.
                    m_TrustCert = CreateObject("UNETDrataTiaKIE.TrustSession.1", "")
                Case Else
                    m_Trust = CreateObject("SecuiSFNCOMIE.SecureSession.1", "")
            End Select
        Catch e As Exception
        End Try
        ' Both objects are cleared first, so only objects created by this call count.
        If strType = "unetdratatia" Then Return Not m_Trust Is Nothing AndAlso Not m_TrustCert Is Nothing
        Return Not m_Trust Is Nothing
    End Function

    Friend Function TrustSign(strAlgo As String, strSrc As String, strDN As String, strPass As String) As String
        ' The call is late-bound, and the runtime converts its return value to String.
        Return m_TrustCert.Sign(strAlgo, strSrc, strDN, strPass)
    End Function

    Friend Function TrustGetCert() As String
        Return m_TrustCert.GetCert
    End Function

    Friend Function TrustGetRandom() As String
        Return m_TrustCert.GetRandom
    End Function

    Friend Function GetBase64Encode(strValue As String) As String
        Return m_Trust.Base64Encode(strValue)
    End Function

    Friend Function GetBase64EncodeUTF8(strValue As String) As String
        Return m_Trust.Base64EncodeUTF8(strValue)
    End Function

    Friend Function TrustEncryptHS(strValue As String) As String
        Return m_Trust.EncipherHS(strValue, TrustHS)
    End Function

    Friend Function TrustEncryptHS2(strValue As String) As String
        ' The HS2 forms add DecipherKey to the call, so that property must be set before they run,
        ' as well as TrustHS.
        Return m_Trust.EncipherHS2(strValue, TrustHS, DecipherKey)
    End Function

    Friend Function TrustEncryptHSUTF8(strValue As String) As String
        Return m_Trust.EncipherHSUTF8(strValue, TrustHS)
    End Function

    Friend Function TrustEncryptEx(strValue As String) As String
        ' A nonzero GenerateHS result counts as failure and yields "" rather than ciphertext. Each
        ' call regenerates the session value before it encrypts.
        If TrustGenerateHS() <> 0 Then Return ""
        Return m_Trust.EncipherHS(strValue, TrustHS)
    End Function

    Friend Function TrustEncryptExUTF8(strValue As String) As String
        If TrustGenerateHS() <> 0 Then Return ""
        Return m_Trust.EncipherHSUTF8(strValue, TrustHS)
    End Function

    Friend Function TrustGenerateHS() As Long
        Return m_Trust.GenerateHS(EncAlg, ServerCert, TrustHS)
    End Function

    Friend Function TrustDecryptHS2(strEncValue As String) As String
        Return m_Trust.DecipherHS2(strEncValue, TrustHS, DecipherKey)
    End Function

    Friend Function TrustDecryptHS(strEncValue As String) As String
        ' Removes only CRLF pairs, so text wrapped as "AB" CRLF "CD" becomes "ABCD" before
        ' deciphering. A lone LF or CR is kept.
        strEncValue = Replace(strEncValue, vbCrLf, "")
        Return m_Trust.DecipherHS(strEncValue, TrustHS)
    End Function

    Friend Function TrustRelease() As Boolean
        Try
            ' Errors are swallowed, so this returns True even when m_Trust is Nothing or the call
            ' fails.
            m_Trust.DestroySession(TrustHS)
        Catch e As Exception
        End Try
        Return True
    End Function

    ''' <summary>
    ''' An unrecognised strType matches no case, and the source comes back unchanged. Each routine
    ''' overwrites strTemp through its ByRef parameter.
    ''' </summary>
    Friend Function DecryptPage(strSource As String, strType As String) As String
        Dim strTemp As String = strSource
        Select Case strType
            Case "all"
                DecryptALL(strTemp)
            Case "enc_data"
                DecryptEnc_Data(strTemp)
            Case "decipherhs2"
                DecryptHS2(strTemp)
            Case "html"
                DecryptHTML(strTemp)
            Case "html_hs2"
                DecryptHTMLHs2(strTemp)
        End Select
        Return strTemp
    End Function

    Private Function DecryptALL(ByRef strSource As String) As Boolean
        Dim strReturn As String
        Dim strTemp As String = strSource
        strReturn = TrustDecryptHS(strTemp)
        strSource = strReturn
        Return True
    End Function

    Private Function DecryptEnc_Data(ByRef strSource As String) As Boolean
        Dim strReturn As String
        Dim strTemp As String = strSource
        ' Strips the literal wrapper text, so {"enc_data":["XYZ"]} becomes XYZ. Both pieces are
        ' removed wherever they appear, not only at the ends.
        strTemp = Replace(strTemp, "{""enc_data"":[""", "")
        strTemp = Replace(strTemp, """]}", "")
        strReturn = TrustDecryptHS2(strTemp)
        strSource = strReturn
        Return True
    End Function

    Private Function DecryptHS2(ByRef strSource As String) As Boolean
        Dim strReturn As String
        ' Only LF is removed here, unlike TrustDecryptHS, so any CR characters reach DecipherHS2.
        Dim strTemp As String = Replace(strSource, vbLf, "")
        strReturn = TrustDecryptHS2(strTemp)
        strSource = strReturn
        Return True
    End Function

    Private Function DecryptHTML(ByRef strSource As String) As Boolean
        Dim cTxt As New cTxtParser
        Dim sTempReturn As String
        Dim sTempEnc As String
        Dim strEncCode As String = ""
        Dim lPos As Long

        cTxt.Source = strSource
        lPos = 1
        ' The search uses start text "var s = ", end text "document.write(" and a single-quote
        ' delimiter. It fills strEncCode and updates lPos, which the loop reads to decide when to
        ' stop.
        sTempEnc = cTxt.GetEncryptStringPlus(strEncCode, "var s = ", "document.write(", lPos, "'")
        Do
            If sTempEnc = "" Then
                Exit Do
            Else
                sTempReturn = TrustDecryptHS(sTempEnc)
                If sTempReturn <> "" Then
                    ' Replace swaps every occurrence of strEncCode for the plaintext. The parser's
                    ' source is then reset so that later searches see the rewritten page. lPos is
                    ' not reset. An empty decryption result leaves the snippet in place.
                    strSource = Replace(strSource, strEncCode, sTempReturn)
                    cTxt.Source = strSource
                End If
                sTempEnc = cTxt.GetEncryptStringPlus(strEncCode, "var s = ", "document.write(", lPos, "'")
                ' The loop ends on an empty match or when lPos drops to zero or below.
                If lPos <= 0 Then Exit Do
            End If
        Loop
        cTxt = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Same scan as DecryptHTML, but each snippet goes through TrustDecryptHS2, so it uses
    ''' DecipherKey and does not strip CRLF.
    ''' </summary>
    Private Function DecryptHTMLHs2(ByRef strSource As String) As Boolean
        Dim cTxt As New cTxtParser
        Dim sTempReturn As String
        Dim sTempEnc As String
        Dim strEncCode As String = ""
        Dim lPos As Long

        cTxt.Source = strSource
        lPos = 1
        sTempEnc = cTxt.GetEncryptStringPlus(strEncCode, "var s = ", "document.write(", lPos, "'")
        Do
            If sTempEnc = "" Then
                Exit Do
            Else
                sTempReturn = TrustDecryptHS2(sTempEnc)
                If sTempReturn <> "" Then
                    strSource = Replace(strSource, strEncCode, sTempReturn)
                    cTxt.Source = strSource
                End If
                sTempEnc = cTxt.GetEncryptStringPlus(strEncCode, "var s = ", "document.write(", lPos, "'")
                If lPos <= 0 Then Exit Do
            End If
        Loop
        cTxt = Nothing
        Return True
    End Function

#Region " IDisposable Support "
    Private disposedValue As Boolean

    ''' <summary>
    ''' disposedValue makes a second Dispose a no-op, so DestroySession runs at most once. The COM
    ''' session is released only when disposing is True; otherwise the references are just cleared.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
                TrustRelease()
            End If
            m_Trust = Nothing
            m_TrustCert = Nothing
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
