<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmExpenseOver
    Inherits System.Windows.Forms.Form

    Friend WithEvents CommandBarDockContainerTop As Global.System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents rgTaskState As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rgDestination As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rgChange1a As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LookUpEdit2View As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents memoFixMessage As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpFixDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Group2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPrior As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label30 As Label
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgSmallBizChange As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rgSmallBizEmployeeYN As DevExpress.XtraEditors.RadioGroup

    ' Only the close button is used by the code.
    Private Sub InitializeComponent()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose.Text = "닫기"
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Controls.Add(Me.btnClose)
    End Sub
End Class
