' Designer-side half of a dialog form that exposes two events for adding and editing data, holds
' the DevExpress editors, panels, picture-box buttons and timer it lays out, and keeps private
' fields for a file object, a data row and account and trade values. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
Imports sylaVio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgCommImput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers subscribe with AddHandler or Handles; nothing in this class body raises either
    ''' event.
    ''' </summary>
    Public Event DataAdd As DataAddEventHandler
    Public Event DataEdit As DataEditEventHandler

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events, and Friend exposes them
    ''' across the assembly.
    ''' </summary>
    Friend WithEvents txtTaxMoney As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTaxMoney As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bbTotalMoney As System.Windows.Forms.Panel
    Friend WithEvents txtTotalMoney As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTotalMoney As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bbMemo As System.Windows.Forms.Panel
    Friend WithEvents txtMemo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bbCommand As System.Windows.Forms.Panel
    Friend WithEvents glueItem As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents glueItemView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riLueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents btAddFile As System.Windows.Forms.PictureBox
    Friend WithEvents btSave As System.Windows.Forms.PictureBox
    Friend WithEvents btClose As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Fields without initializers start as Nothing for references and strings, and 0 for the
    ''' Integers.
    ''' </summary>
    Dim _dlgMFile As sylaVio.cMBFile
    Dim _dlgDataRow As System.Data.DataRow
    Dim _dlgAccountName As String
    Dim _dlgAccountIDX As String
    Dim _dlgAccountType As Integer
    Dim _dlgAccountPart As Integer
    Dim _dlgTradeIDX As String = ""
    Dim _dlgFormType As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the container throws.
        Try
            ' Owned components are released only on an explicit Dispose call, not when disposing
            ' is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
