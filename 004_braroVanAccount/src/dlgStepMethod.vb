Imports braroVanOrganRefer.cOrganRefer
Imports brarovanOrgan

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class dlgStepMethod
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created no component that needs disposal, so
        ' this check avoids a NullReferenceException. It is also skipped on a finalizer call
        ' (disposing False), because managed objects may already be finalized by then.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its window handle and child
            ' controls even if disposing the component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMethod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOwner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAccountType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbOffAccountPart As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' These are PictureBoxes, which do not implement IButtonControl. They cannot be set as the
    ''' form's AcceptButton or CancelButton, so Enter and Esc do not press them by themselves.
    ''' </summary>
    Friend WithEvents btPrev As System.Windows.Forms.PictureBox
    Friend WithEvents btNext As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Integer properties start at -1 or 1, never 0, so a caller testing for 0 will not detect an
    ''' unset value. dlgStep tells the caller where to go next: 1 for back, -1 for cancel, and 3 to
    ''' 6 for the chosen method.
    ''' </summary>
    Friend Property dlgStep As Integer = -1
    Friend Property dlgAccountPart As Integer = 1
    ''' <summary>
    ''' String properties start as "" so the caller can read them without a Nothing check, even when
    ''' the dialog closes before they are set.
    ''' </summary>
    Friend Property dlgOwnerName As String = ""
    Friend Property dlgOwnerType As Integer = 1

    Friend Property dlgOwnerIDX As String = ""
    Friend Property dlgRefreshType As Integer = -1
    Friend Property dlgOrganIDX As String = ""
    Friend Property dlgOrganName As String = ""
    Friend Property dlgOrganCode As String = ""
    Friend Property dlgCertName As String = ""
    Friend Property dlgCertType As String = ""
    Friend Property dlgCertPublish As String = ""
    Friend Property dlgCertValid As String = ""
    Friend Property dlgCertPath As String = ""
    Friend Property dlgCertPWD As String = ""
    Friend Property dlgAccountName As String = ""
    Friend Property dlgAccountNumber As String = ""
    Friend Property dlgAccountPWD As String = ""
    Friend Property dlgSiteID As String = ""
    Friend Property dlgSitePWD As String = ""
    Friend Property dlgAccountType As Integer = -1
    Friend Property dlgScriptName As String = ""
    Private m_OrgRefer As braroVanOrganRefer.cOrganRefer

    ''' <summary>
    ''' InitializeComponent must run first. Until it returns, every WithEvents control field is
    ''' Nothing, so code placed after it can rely on the controls existing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
