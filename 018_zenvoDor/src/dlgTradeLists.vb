' Designer half of a Windows Forms dialog that holds two DevExpress grids with their grid views,
' check and text repository editors, a set of labels, a balance group with a radio group, and a
' timer. The constructor clears two flags before building the controls, and Dispose releases the
' designer's component container. A progress dialog, a key constant, a redraw flag and a work-list
' field are declared here for the rest of the class to share.
Option Explicit On

Imports sylaVio
Imports velraTra
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgTradeLists
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both flags are set to False before InitializeComponent, so they already hold False while the
    ''' controls are being built.
    ''' </summary>
    Public Sub New()
        dlgIsAutoRun = False
        dlgIsSaved = False
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose sits in Finally so the base form is released even if disposing the
        ' container throws. The container is only touched when disposing is True.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riSelect As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ritxtMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents gcTrade As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvTrade As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riInput As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbBalance As System.Windows.Forms.GroupBox
    Friend WithEvents rgBalancePos As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents riTxtInput As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riTxtOut As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ritxtCurMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents lblOnLineMoney As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCurMoney As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNewMoney As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBalanceMoney As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents lblRefreshTerm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btClose As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btRefresh As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnTitle As System.Windows.Forms.Panel

    ''' <summary>
    ''' Being Public and Const, this key can be read without any instance of the dialog.
    ''' </summary>
    Public Const RINFOKEY As String = "rkey"

    ''' <summary>
    ''' The field initializer creates one progress dialog for each instance of this form, and
    ''' WithEvents lets this class handle that dialog's events.
    ''' </summary>
    Private WithEvents frmProg As New dlgProg

    ''' <summary>
    ''' Starts as True for each new dialog.
    ''' </summary>
    Private m_IsNotRedraw As Boolean = True

    Private m_WorkLists As ScrapSheets

End Class
