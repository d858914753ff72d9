' Stand-ins for the banks' security ActiveX modules that pelbeNo creates by ProgId (INISafe, MagicLine, SignGate,
' TrustN, SignKorea, XecureWeb, UpXecure, IssacWeb, KSign, Delfino). Plain: no cipher or certificate exists here,
' so data passes unchanged, settings are kept, status calls succeed and signatures come back empty.
Public Class IniSafeCtl
    Private ReadOnly m_Props As New Dictionary(Of String, Object)
    Public Function URLEncode(ByVal s As String) As String
        Return Uri.EscapeDataString(If(s, ""))
    End Function
    Public Function LoadCert(ByVal s As Object) As Boolean
        Return True
    End Function
    Public Function LoadCACert(ByVal s As Object) As Boolean
        Return True
    End Function
    Public Function SetLogoPath(ByVal s As Object) As Boolean
        Return True
    End Function
    Public Function InstallModule(ByVal s As Object) As Boolean
        Return True
    End Function
    Public Function FilterCert(ByVal a As Object, ByVal b As Object) As Boolean
        Return True
    End Function
    Public Function setProperty(ByVal n As String, ByVal v As Object) As Boolean
        m_Props(n) = v : Return True
    End Function
    Public Sub setSharedAttribute(ByVal n As String, ByVal v As Object)
        m_Props(n) = v
    End Sub
    Public Function ExtendMethod(ByVal n As String, ByVal v As Object) As String
        Return If(m_Props.ContainsKey(n), CStr(m_Props(n)), "")
    End Function
    Public Function MakeINIpluginData(ByVal vf As Object, ByVal cipher As Object, ByVal data As String, Optional ByVal url As Object = Nothing) As String
        Return data
    End Function
    Public Function MakeFileData(ByVal t As Object, ByVal cipher As Object, ByVal f As Object) As String
        Return ""
    End Function
    Public Function Decrypt(ByVal cipher As Object, ByVal data As String) As String
        Return data
    End Function
    Public Function Decrypt2(ByVal cipher As Object, ByVal data As String) As String
        Return data
    End Function
    Public Function DecryptWithGunzip(ByVal cipher As Object, ByVal data As String) As String
        Return data
    End Function
    Public Function GetServerTime(ByVal url As Object) As String
        Return Format(Now, "yyyyMMddHHmmss")
    End Function
    Public Function PKCS7SignData(ByVal alg As Object, ByVal data As Object, ByVal url As Object, ByVal view As Object) As String
        Return ""
    End Function
    Public Function PKCS7SignDataWithRandom(ByVal data As Object, ByVal url As Object, ByVal flag As Object, ByVal opt As Object) As String
        Return ""
    End Function
    Public Function SF_CertProcess(ByVal pn As Object, ByVal url As Object, ByVal data As Object, ByVal cs As Object, ByVal ov As Object) As String
        Return ""
    End Function
    Public Sub InitCache()
    End Sub
    Public Sub ReSession()
    End Sub
    Public Sub DisableInvalidCert(ByVal b As Object)
    End Sub
End Class
<ProgId("INISAFEWeb60.INISafe6Ctrl64.1")> Public Class INISafe6Ctrl64 : Inherits IniSafeCtl : End Class
<ProgId("INISAFEWeb60.INISafe6Ctrl.1")> Public Class INISafe6Ctrl : Inherits IniSafeCtl : End Class
<ProgId("INIExtensionForCS.INIExtensionCOM.1")> Public Class INIExtensionCOM : Inherits IniSafeCtl : End Class
<ProgId("INISafeWeb.WebCtl.1")> Public Class INISafeWebCtl : Inherits IniSafeCtl : End Class

<ProgId("MagicLineMBX.MagicLineMBCX.1")> Public Class MagicLineMBCX
    Public tranx2PEM As String = ""
    Public Function NTSInit(ParamArray a() As Object) As Integer
        Return 0
    End Function
    Public Function ntsCertAuth(ByVal s As Object) As String
        Return ""
    End Function
    Public Function ntsStrongAuth() As String
        Return ""
    End Function
    Public Function genHashValue(ByVal a As Object, ByVal b As String) As String
        Return Convert.ToBase64String(Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(If(b, ""))))
    End Function
    Public Function encryptWebData(ByVal s As String) As String
        Return s
    End Function
    Public Function getRandomfromPrivateKey() As String
        Return ""
    End Function
    Public Function genSessionKey(ByVal cert As Object) As String
        Return ""
    End Function
    Public Function setSessionID(ByVal s As Object) As Integer
        Return 0
    End Function
    Public Sub setHashOption(ByVal i As Object)
    End Sub
    Public Sub SetExtraOption(ByVal n As Object, ByVal v As Object)
    End Sub
    Public Sub Logout()
    End Sub
End Class

<ProgId("SGCAPPATX.SGCAppAtxCtrl.1")> Public Class SGCAppAtxCtrl
    Public Sub ClearSymmetricKey()
    End Sub
    Public Function GenCipherSymKey(ByVal cert As Object) As String
        Return ""
    End Function
    Public Function EncryptData(ByVal s As String) As String
        Return s
    End Function
    Public Function EncryptDataSG(ByVal k As Object, ByVal s As String, ByVal f As Object) As String
        Return s
    End Function
End Class

Public Class TrustSecureSession
    Public Function Base64Encode(ByVal s As String) As String
        Return Convert.ToBase64String(Text.Encoding.Default.GetBytes(If(s, "")))
    End Function
    Public Function Base64EncodeUTF8(ByVal s As String) As String
        Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(If(s, "")))
    End Function
    Public Function GenerateHS(ByVal alg As Object, ByVal cert As Object, ByRef hs As Object) As Integer
        Return 0
    End Function
    Public Function EncipherHS(ByVal s As String, ByVal hs As Object) As String
        Return s
    End Function
    Public Function EncipherHSUTF8(ByVal s As String, ByVal hs As Object) As String
        Return s
    End Function
    Public Function EncipherHS2(ByVal s As String, ByVal hs As Object, ByVal k As Object) As String
        Return s
    End Function
    Public Function DecipherHS(ByVal s As String, ByVal hs As Object) As String
        Return s
    End Function
    Public Function DecipherHS2(ByVal s As String, ByVal hs As Object, ByVal k As Object) As String
        Return s
    End Function
    Public Sub DestroySession(ByVal hs As Object)
    End Sub
End Class
<ProgId("UNETMiraeLifeIE.SecureSession.1")> Public Class MiraeSecureSession : Inherits TrustSecureSession : End Class
<ProgId("UNETDrataTiaKIE.SecureSession.1")> Public Class UnetSecureSession : Inherits TrustSecureSession : End Class
<ProgId("SecuiSFNCOMIE.SecureSession.1")> Public Class SecuiSecureSession : Inherits TrustSecureSession : End Class
<ProgId("UNETDrataTiaKIE.TrustSession.1")> Public Class UnetTrustSession
    Public ReadOnly GetCert As String = "", GetRandom As String = ""
    Public Function Sign(ByVal alg As Object, ByVal src As Object, ByVal dn As Object, ByVal pass As Object) As String
        Return ""
    End Function
End Class

<ProgId("SKCOMMAX.SKCommAXCtrl.1")> Public Class SKCommAXCtrl
    Private m_Err As String = "0"
    Public Sub InitAPI()
    End Sub
    Public Sub UnsetMatchedContext()
    End Sub
    Public Function GetLastErrorCode() As String
        Return m_Err
    End Function
    Public Function SetMatchedContextExt(ByVal id As Object, ByVal sfx As Object, ByVal pw As Object, ByVal t As Object) As String
        Return ""
    End Function
    Public Function SignDataB64(ByVal pw As Object, ByVal s As Object, ByVal m As Object) As String
        Return ""
    End Function
    Public Function SignData_ne_B64(ByVal pw As Object, ByVal s As Object, ByVal m As Object) As String
        Return ""
    End Function
    Public Function VerifyDataB64(ByVal s As Object, ByVal m As Object) As String
        Return ""
    End Function
    Public Function GetToken(ByVal d As Object, ByVal t As Object) As String
        Return ""
    End Function
    Public Function GetMacAddress(ByVal m As Object) As String
        Return ""
    End Function
    Public Function GetPCIdentity(ByVal p As Object, ByVal m As Object) As String
        Return ""
    End Function
    Public Function ClearSessionService(ByVal h As Object, ByVal s As Object) As Boolean
        Return True
    End Function
    Public Function SetLogoURL(ByVal u As Object, ByVal p As Object) As Boolean
        Return True
    End Function
    Public Function SetSessionServicePort(ByVal v As Object) As Integer
        Return 0
    End Function
    Public Function SetLanguageMode(ByVal v As Object) As Integer
        Return 0
    End Function
    Public Function SetWrongPasswordLimit(ByVal v As Object) As Integer
        Return 0
    End Function
    Public Function SetPasswordEncMode(ByVal v As Object) As Integer
        Return 0
    End Function
    Public Function SetKeySaferMode(ByVal v As Object) As Integer
        Return 0
    End Function
    Public Function SetServiceMode(ByVal h As Object, ByVal m As Object) As Integer
        Return 0
    End Function
    Public Function SetDeviceOrder(ByVal v As Object) As Integer
        Return 0
    End Function
    Public Function SetCertNewUrlInfo(ByVal v As Object) As Integer
        Return 0
    End Function
End Class

Public Class XecureCtl
    Public SecOption As Object, SecKeyStroke As Object, SecContext As Object, VKeyOption As Object
    Public License As Object, SecureInput As Object
    Public ReadOnly GetVidInfo As String = ""
    Public Function SetIDNum(ByVal s As Object) As Integer
        Return 0
    End Function
    Public Function BlockEnc(ByVal x As Object, ByVal path As Object, ByVal data As String, ByVal m As Object) As String
        Return data
    End Function
    Public Function BlockEncEx(ByVal x As Object, ByVal path As Object, ByVal data As String, ByVal m As Object, ByVal ca As Object) As String
        Return data
    End Function
End Class
<ProgId("Xwctl40.XecCtl40.1")> Public Class XecCtl40
    Inherits XecureCtl
    Public Sub PutBannerUrl(ByVal x As Object, ByVal u As Object)
    End Sub
    Public Function GetUserHWInfo(ByVal t As Object, ByVal c As Object) As String
        Return ""
    End Function
    Public Function EndSession(ByVal x As Object) As Integer
        Return 0
    End Function
    Public Function BlockEncEx2(ByVal x As Object, ByVal path As Object, ByVal data As String, ByVal m As Object, ByVal c As Object, ByVal e As Object) As String
        Return data
    End Function
    Public Function BlockDec(ByVal x As Object, ByVal data As String) As String
        Return data
    End Function
    Public Function BlockDec2(ByVal x As Object, ByVal data As String, ByVal e As Object) As String
        Return data
    End Function
    Public Function SignDataCMS(ParamArray a() As Object) As String
        Return ""
    End Function
    Public Function SignDataWithVID(ParamArray a() As Object) As String
        Return ""
    End Function
    Public Function SignDataWithVID_Serial(ParamArray a() As Object) As String
        Return ""
    End Function
End Class
<ProgId("up_activex.UpMSIECtrl.1")> Public Class UpMSIECtrl
    Inherits XecureCtl
    Public Function blockDecConstant(ByVal data As String, ByVal cs As Object) As String
        Return data
    End Function
    Public Function blockDecEx(ByVal x As Object, ByVal data As String, ByVal cs As Object) As String
        Return data
    End Function
    Public Function signDataCMS(ParamArray a() As Object) As String
        Return ""
    End Function
    Public Function signDataWithPFX(ParamArray a() As Object) As String
        Return ""
    End Function
End Class

Public Class IssacWebCtl
    Public Function isSacWeb_Hybrid_Encrypt_s_utf8(ByVal s As String, ByVal k As Object, ByVal n As Object) As String
        Return s
    End Function
    Public Function isSacWeb_hybrid_encrypt_s(ByVal s As String, ByVal k As Object, ByVal n As Object) As String
        Return s
    End Function
    Public Function issacweb_decrypt_s_utf8(ByVal s As String, ByVal n As Object) As String
        Return s
    End Function
    Public Function issacweb_decrypt_s(ByVal s As String, ByVal n As Object) As String
        Return s
    End Function
    Public Function isSacWeb_Decrypt_sf(ByVal s As String) As String
        Return s
    End Function
    Public Function IsSacWeb_Get_Session_key_With_PubKey(ByVal n As Object, ByVal k As Object) As String
        Return ""
    End Function
End Class
<ProgId("ENCActiveX.IssacWebSE_EtoE.1")> Public Class IssacWebSE_EtoE : Inherits IssacWebCtl : End Class
<ProgId("ENCActiveX.IssacWebSE.1")> Public Class IssacWebSE : Inherits IssacWebCtl : End Class

<ProgId("AxDongguk.AxDongguk.1")> Public Class AxDongguk
    Public Function SignedData(ByVal dn As Object, ByVal plain As Object, ByVal data As Object) As String
        Return ""
    End Function
End Class
<ProgId("npdelfinoplugin.DolphinPlugin.1")> Public Class DolphinPlugin
End Class
