' Stand-in for the Delfino signing dialog: shows the request; no signing module exists here, so it returns "cancel".
Public Class frmDelfino
    Inherits Form
    Public Event OnStatus(ByVal strMsg As String)
    Public dlgBankName As String = "", dlgNonceURL As String = "", dlgNonce As String = "", dlgLogoURL As String = ""
    Public dlgLanguageURL As String = "", dlgURL As String = "", CertName As String = "", CertPass As String = ""
    Public IsAutoLogin As Object, dlgSignData As String = "cancel", dlgSplitKey As String = "@!@"
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Text = dlgBankName
        Controls.Add(New Label With {.Text = dlgURL, .Dock = DockStyle.Fill})
        RaiseEvent OnStatus(dlgBankName)
        MyBase.OnLoad(e)
    End Sub
End Class
