' Stand-in for the certificate-window auto-login component (norvevoSignALogin.cnSingALogin); no certificate window exists here.
Namespace norvevoSignALogin
    Public Class cnSingALogin
        Implements IDisposable
        Public Event ReceiveData(ByVal strData As String)
        Public Event ReceiveMSG(ByVal strMsg As String)
        Public CertWinString As String = "", CertName As String = "", CertPass As String = ""
        Public CertPublish As String = "", CertValidDate As String = "", CertType As String = ""
        Public IsStopWori As Boolean, WorkType As Integer, IsWorkEnd As Boolean
        Public Sub goLogin()
            IsWorkEnd = False
            RaiseEvent ReceiveMSG("certificate window not found: " & CertName)
            IsWorkEnd = True
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            IsWorkEnd = True
        End Sub
    End Class
End Namespace
