<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProfitInput
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.xtcProfit = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.gcClass1 = New DevExpress.XtraGrid.GridControl
        Me.gvClass1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.gcClass2 = New DevExpress.XtraGrid.GridControl
        Me.gvClass2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.gcClass3 = New DevExpress.XtraGrid.GridControl
        Me.gvClass3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.gcClass4 = New DevExpress.XtraGrid.GridControl
        Me.gvClass4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ritxtMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.gcClass5 = New DevExpress.XtraGrid.GridControl
        Me.gvClass5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.cmbYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit
        Me.btSave = New DevExpress.XtraEditors.LabelControl
        Me.btClose = New DevExpress.XtraEditors.LabelControl
        Me.btFormat = New DevExpress.XtraEditors.LabelControl
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.xtcProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcProfit.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.gcClass1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvClass1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.gcClass2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvClass2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.gcClass3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvClass3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.gcClass4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvClass4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.gcClass5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvClass5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(12, 53)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(115, 28)
        Me.LabelControl2.TabIndex = 53
        Me.LabelControl2.Text = "  회계년도"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(126, 53)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(359, 28)
        Me.LabelControl1.TabIndex = 54
        '
        'xtcProfit
        '
        Me.xtcProfit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xtcProfit.Appearance.BackColor = System.Drawing.Color.White
        Me.xtcProfit.Appearance.Options.UseBackColor = True
        Me.xtcProfit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xtcProfit.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xtcProfit.Location = New System.Drawing.Point(12, 88)
        Me.xtcProfit.LookAndFeel.SkinName = "Lilian"
        Me.xtcProfit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.xtcProfit.LookAndFeel.UseWindowsXPTheme = True
        Me.xtcProfit.Name = "xtcProfit"
        Me.xtcProfit.SelectedTabPage = Me.XtraTabPage1
        Me.xtcProfit.Size = New System.Drawing.Size(473, 425)
        Me.xtcProfit.TabIndex = 55
        Me.xtcProfit.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5})
        Me.xtcProfit.TabStop = False
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage1.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage1.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage1.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Controls.Add(Me.gcClass1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(465, 398)
        Me.XtraTabPage1.Tag = "매출액"
        Me.XtraTabPage1.Text = "매출액"
        '
        'gcClass1
        '
        Me.gcClass1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcClass1.Location = New System.Drawing.Point(3, 3)
        Me.gcClass1.MainView = Me.gvClass1
        Me.gcClass1.Name = "gcClass1"
        Me.gcClass1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2})
        Me.gcClass1.Size = New System.Drawing.Size(459, 392)
        Me.gcClass1.TabIndex = 19
        Me.gcClass1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvClass1})
        '
        'gvClass1
        '
        Me.gvClass1.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvClass1.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvClass1.Appearance.EvenRow.Options.UseFont = True
        Me.gvClass1.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass1.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvClass1.Appearance.FocusedCell.Options.UseFont = True
        Me.gvClass1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvClass1.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass1.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvClass1.Appearance.FocusedRow.Options.UseFont = True
        Me.gvClass1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvClass1.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvClass1.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvClass1.Appearance.FooterPanel.Options.UseFont = True
        Me.gvClass1.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvClass1.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvClass1.Appearance.GroupFooter.Options.UseFont = True
        Me.gvClass1.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.GroupPanel.Options.UseFont = True
        Me.gvClass1.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvClass1.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvClass1.Appearance.GroupRow.Options.UseFont = True
        Me.gvClass1.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvClass1.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass1.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass1.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvClass1.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvClass1.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvClass1.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvClass1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvClass1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvClass1.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvClass1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvClass1.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvClass1.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvClass1.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvClass1.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvClass1.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.OddRow.Options.UseBackColor = True
        Me.gvClass1.Appearance.OddRow.Options.UseFont = True
        Me.gvClass1.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvClass1.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.Preview.Options.UseBackColor = True
        Me.gvClass1.Appearance.Preview.Options.UseFont = True
        Me.gvClass1.Appearance.Preview.Options.UseForeColor = True
        Me.gvClass1.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvClass1.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass1.Appearance.Row.Options.UseBackColor = True
        Me.gvClass1.Appearance.Row.Options.UseFont = True
        Me.gvClass1.Appearance.Row.Options.UseForeColor = True
        Me.gvClass1.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.RowSeparator.Options.UseFont = True
        Me.gvClass1.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass1.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvClass1.Appearance.SelectedRow.Options.UseFont = True
        Me.gvClass1.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvClass1.Appearance.VertLine.Options.UseBackColor = True
        Me.gvClass1.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass1.Appearance.ViewCaption.Options.UseFont = True
        Me.gvClass1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvClass1.ColumnPanelRowHeight = 25
        Me.gvClass1.GridControl = Me.gcClass1
        Me.gvClass1.GroupRowHeight = 23
        Me.gvClass1.LevelIndent = 30
        Me.gvClass1.Name = "gvClass1"
        Me.gvClass1.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvClass1.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvClass1.OptionsCustomization.AllowColumnMoving = False
        Me.gvClass1.OptionsCustomization.AllowFilter = False
        Me.gvClass1.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvClass1.OptionsCustomization.AllowSort = False
        Me.gvClass1.OptionsFilter.AllowFilterEditor = False
        Me.gvClass1.OptionsMenu.EnableColumnMenu = False
        Me.gvClass1.OptionsMenu.EnableFooterMenu = False
        Me.gvClass1.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvClass1.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvClass1.OptionsNavigation.UseOfficePageNavigation = False
        Me.gvClass1.OptionsPrint.AutoWidth = False
        Me.gvClass1.OptionsPrint.ExpandAllDetails = True
        Me.gvClass1.OptionsPrint.PrintDetails = True
        Me.gvClass1.OptionsPrint.PrintFilterInfo = True
        Me.gvClass1.OptionsPrint.PrintPreview = True
        Me.gvClass1.OptionsPrint.UsePrintStyles = True
        Me.gvClass1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvClass1.OptionsView.ShowDetailButtons = False
        Me.gvClass1.OptionsView.ShowGroupPanel = False
        Me.gvClass1.OptionsView.ShowIndicator = False
        Me.gvClass1.PaintStyleName = "UltraFlat"
        Me.gvClass1.RowHeight = 23
        Me.gvClass1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RepositoryItemTextEdit2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.RepositoryItemTextEdit2.Appearance.Options.UseFont = True
        Me.RepositoryItemTextEdit2.Appearance.Options.UseForeColor = True
        Me.RepositoryItemTextEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "n0"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit2.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage2.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage2.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage2.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage2.Controls.Add(Me.gcClass2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(465, 398)
        Me.XtraTabPage2.Text = "매출원가"
        '
        'gcClass2
        '
        Me.gcClass2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcClass2.Location = New System.Drawing.Point(3, 3)
        Me.gcClass2.MainView = Me.gvClass2
        Me.gcClass2.Name = "gcClass2"
        Me.gcClass2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3})
        Me.gcClass2.Size = New System.Drawing.Size(459, 392)
        Me.gcClass2.TabIndex = 19
        Me.gcClass2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvClass2})
        '
        'gvClass2
        '
        Me.gvClass2.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvClass2.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvClass2.Appearance.EvenRow.Options.UseFont = True
        Me.gvClass2.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass2.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvClass2.Appearance.FocusedCell.Options.UseFont = True
        Me.gvClass2.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvClass2.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass2.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvClass2.Appearance.FocusedRow.Options.UseFont = True
        Me.gvClass2.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvClass2.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvClass2.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvClass2.Appearance.FooterPanel.Options.UseFont = True
        Me.gvClass2.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvClass2.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvClass2.Appearance.GroupFooter.Options.UseFont = True
        Me.gvClass2.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.GroupPanel.Options.UseFont = True
        Me.gvClass2.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvClass2.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvClass2.Appearance.GroupRow.Options.UseFont = True
        Me.gvClass2.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvClass2.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass2.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass2.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvClass2.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvClass2.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvClass2.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvClass2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvClass2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvClass2.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass2.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvClass2.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvClass2.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvClass2.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvClass2.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvClass2.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvClass2.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.OddRow.Options.UseBackColor = True
        Me.gvClass2.Appearance.OddRow.Options.UseFont = True
        Me.gvClass2.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvClass2.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.Preview.Options.UseBackColor = True
        Me.gvClass2.Appearance.Preview.Options.UseFont = True
        Me.gvClass2.Appearance.Preview.Options.UseForeColor = True
        Me.gvClass2.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvClass2.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass2.Appearance.Row.Options.UseBackColor = True
        Me.gvClass2.Appearance.Row.Options.UseFont = True
        Me.gvClass2.Appearance.Row.Options.UseForeColor = True
        Me.gvClass2.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.RowSeparator.Options.UseFont = True
        Me.gvClass2.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass2.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvClass2.Appearance.SelectedRow.Options.UseFont = True
        Me.gvClass2.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvClass2.Appearance.VertLine.Options.UseBackColor = True
        Me.gvClass2.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass2.Appearance.ViewCaption.Options.UseFont = True
        Me.gvClass2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvClass2.ColumnPanelRowHeight = 25
        Me.gvClass2.GridControl = Me.gcClass2
        Me.gvClass2.GroupRowHeight = 23
        Me.gvClass2.LevelIndent = 30
        Me.gvClass2.Name = "gvClass2"
        Me.gvClass2.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvClass2.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvClass2.OptionsCustomization.AllowColumnMoving = False
        Me.gvClass2.OptionsCustomization.AllowFilter = False
        Me.gvClass2.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvClass2.OptionsCustomization.AllowSort = False
        Me.gvClass2.OptionsFilter.AllowFilterEditor = False
        Me.gvClass2.OptionsMenu.EnableColumnMenu = False
        Me.gvClass2.OptionsMenu.EnableFooterMenu = False
        Me.gvClass2.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvClass2.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvClass2.OptionsNavigation.UseOfficePageNavigation = False
        Me.gvClass2.OptionsPrint.AutoWidth = False
        Me.gvClass2.OptionsPrint.ExpandAllDetails = True
        Me.gvClass2.OptionsPrint.PrintDetails = True
        Me.gvClass2.OptionsPrint.PrintFilterInfo = True
        Me.gvClass2.OptionsPrint.PrintPreview = True
        Me.gvClass2.OptionsPrint.UsePrintStyles = True
        Me.gvClass2.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvClass2.OptionsView.ShowDetailButtons = False
        Me.gvClass2.OptionsView.ShowGroupPanel = False
        Me.gvClass2.OptionsView.ShowIndicator = False
        Me.gvClass2.PaintStyleName = "UltraFlat"
        Me.gvClass2.RowHeight = 23
        Me.gvClass2.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RepositoryItemTextEdit3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.RepositoryItemTextEdit3.Appearance.Options.UseFont = True
        Me.RepositoryItemTextEdit3.Appearance.Options.UseForeColor = True
        Me.RepositoryItemTextEdit3.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Mask.EditMask = "n0"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit3.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage3.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage3.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage3.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage3.Controls.Add(Me.gcClass3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(465, 398)
        Me.XtraTabPage3.Text = "판매비와 관리비"
        '
        'gcClass3
        '
        Me.gcClass3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcClass3.Location = New System.Drawing.Point(3, 3)
        Me.gcClass3.MainView = Me.gvClass3
        Me.gcClass3.Name = "gcClass3"
        Me.gcClass3.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit4})
        Me.gcClass3.Size = New System.Drawing.Size(459, 392)
        Me.gcClass3.TabIndex = 19
        Me.gcClass3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvClass3})
        '
        'gvClass3
        '
        Me.gvClass3.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvClass3.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvClass3.Appearance.EvenRow.Options.UseFont = True
        Me.gvClass3.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass3.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvClass3.Appearance.FocusedCell.Options.UseFont = True
        Me.gvClass3.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvClass3.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass3.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvClass3.Appearance.FocusedRow.Options.UseFont = True
        Me.gvClass3.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvClass3.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvClass3.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvClass3.Appearance.FooterPanel.Options.UseFont = True
        Me.gvClass3.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvClass3.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvClass3.Appearance.GroupFooter.Options.UseFont = True
        Me.gvClass3.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.GroupPanel.Options.UseFont = True
        Me.gvClass3.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvClass3.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvClass3.Appearance.GroupRow.Options.UseFont = True
        Me.gvClass3.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvClass3.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass3.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass3.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvClass3.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvClass3.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvClass3.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvClass3.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvClass3.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvClass3.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass3.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvClass3.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvClass3.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvClass3.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvClass3.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvClass3.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvClass3.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.OddRow.Options.UseBackColor = True
        Me.gvClass3.Appearance.OddRow.Options.UseFont = True
        Me.gvClass3.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvClass3.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.Preview.Options.UseBackColor = True
        Me.gvClass3.Appearance.Preview.Options.UseFont = True
        Me.gvClass3.Appearance.Preview.Options.UseForeColor = True
        Me.gvClass3.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvClass3.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass3.Appearance.Row.Options.UseBackColor = True
        Me.gvClass3.Appearance.Row.Options.UseFont = True
        Me.gvClass3.Appearance.Row.Options.UseForeColor = True
        Me.gvClass3.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.RowSeparator.Options.UseFont = True
        Me.gvClass3.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass3.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvClass3.Appearance.SelectedRow.Options.UseFont = True
        Me.gvClass3.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvClass3.Appearance.VertLine.Options.UseBackColor = True
        Me.gvClass3.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass3.Appearance.ViewCaption.Options.UseFont = True
        Me.gvClass3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvClass3.ColumnPanelRowHeight = 25
        Me.gvClass3.GridControl = Me.gcClass3
        Me.gvClass3.GroupRowHeight = 23
        Me.gvClass3.LevelIndent = 30
        Me.gvClass3.Name = "gvClass3"
        Me.gvClass3.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvClass3.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvClass3.OptionsCustomization.AllowColumnMoving = False
        Me.gvClass3.OptionsCustomization.AllowFilter = False
        Me.gvClass3.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvClass3.OptionsCustomization.AllowSort = False
        Me.gvClass3.OptionsFilter.AllowFilterEditor = False
        Me.gvClass3.OptionsMenu.EnableColumnMenu = False
        Me.gvClass3.OptionsMenu.EnableFooterMenu = False
        Me.gvClass3.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvClass3.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvClass3.OptionsNavigation.UseOfficePageNavigation = False
        Me.gvClass3.OptionsPrint.AutoWidth = False
        Me.gvClass3.OptionsPrint.ExpandAllDetails = True
        Me.gvClass3.OptionsPrint.PrintDetails = True
        Me.gvClass3.OptionsPrint.PrintFilterInfo = True
        Me.gvClass3.OptionsPrint.PrintPreview = True
        Me.gvClass3.OptionsPrint.UsePrintStyles = True
        Me.gvClass3.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvClass3.OptionsView.ShowDetailButtons = False
        Me.gvClass3.OptionsView.ShowGroupPanel = False
        Me.gvClass3.OptionsView.ShowIndicator = False
        Me.gvClass3.PaintStyleName = "UltraFlat"
        Me.gvClass3.RowHeight = 23
        Me.gvClass3.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RepositoryItemTextEdit4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.RepositoryItemTextEdit4.Appearance.Options.UseFont = True
        Me.RepositoryItemTextEdit4.Appearance.Options.UseForeColor = True
        Me.RepositoryItemTextEdit4.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Mask.EditMask = "n0"
        Me.RepositoryItemTextEdit4.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit4.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage4.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage4.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage4.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage4.Controls.Add(Me.gcClass4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(465, 398)
        Me.XtraTabPage4.Text = "영업외수익"
        '
        'gcClass4
        '
        Me.gcClass4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcClass4.Location = New System.Drawing.Point(3, 3)
        Me.gcClass4.MainView = Me.gvClass4
        Me.gcClass4.Name = "gcClass4"
        Me.gcClass4.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ritxtMoney})
        Me.gcClass4.Size = New System.Drawing.Size(459, 392)
        Me.gcClass4.TabIndex = 17
        Me.gcClass4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvClass4})
        '
        'gvClass4
        '
        Me.gvClass4.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvClass4.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvClass4.Appearance.EvenRow.Options.UseFont = True
        Me.gvClass4.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass4.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvClass4.Appearance.FocusedCell.Options.UseFont = True
        Me.gvClass4.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvClass4.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass4.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvClass4.Appearance.FocusedRow.Options.UseFont = True
        Me.gvClass4.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvClass4.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvClass4.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvClass4.Appearance.FooterPanel.Options.UseFont = True
        Me.gvClass4.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvClass4.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvClass4.Appearance.GroupFooter.Options.UseFont = True
        Me.gvClass4.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.GroupPanel.Options.UseFont = True
        Me.gvClass4.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvClass4.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvClass4.Appearance.GroupRow.Options.UseFont = True
        Me.gvClass4.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvClass4.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass4.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass4.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvClass4.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvClass4.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvClass4.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvClass4.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvClass4.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvClass4.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass4.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvClass4.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvClass4.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvClass4.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvClass4.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvClass4.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvClass4.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.OddRow.Options.UseBackColor = True
        Me.gvClass4.Appearance.OddRow.Options.UseFont = True
        Me.gvClass4.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvClass4.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.Preview.Options.UseBackColor = True
        Me.gvClass4.Appearance.Preview.Options.UseFont = True
        Me.gvClass4.Appearance.Preview.Options.UseForeColor = True
        Me.gvClass4.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvClass4.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass4.Appearance.Row.Options.UseBackColor = True
        Me.gvClass4.Appearance.Row.Options.UseFont = True
        Me.gvClass4.Appearance.Row.Options.UseForeColor = True
        Me.gvClass4.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.RowSeparator.Options.UseFont = True
        Me.gvClass4.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass4.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvClass4.Appearance.SelectedRow.Options.UseFont = True
        Me.gvClass4.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvClass4.Appearance.VertLine.Options.UseBackColor = True
        Me.gvClass4.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass4.Appearance.ViewCaption.Options.UseFont = True
        Me.gvClass4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvClass4.ColumnPanelRowHeight = 25
        Me.gvClass4.GridControl = Me.gcClass4
        Me.gvClass4.GroupRowHeight = 23
        Me.gvClass4.LevelIndent = 30
        Me.gvClass4.Name = "gvClass4"
        Me.gvClass4.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvClass4.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvClass4.OptionsCustomization.AllowColumnMoving = False
        Me.gvClass4.OptionsCustomization.AllowFilter = False
        Me.gvClass4.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvClass4.OptionsCustomization.AllowSort = False
        Me.gvClass4.OptionsFilter.AllowFilterEditor = False
        Me.gvClass4.OptionsMenu.EnableColumnMenu = False
        Me.gvClass4.OptionsMenu.EnableFooterMenu = False
        Me.gvClass4.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvClass4.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvClass4.OptionsNavigation.UseOfficePageNavigation = False
        Me.gvClass4.OptionsPrint.AutoWidth = False
        Me.gvClass4.OptionsPrint.ExpandAllDetails = True
        Me.gvClass4.OptionsPrint.PrintDetails = True
        Me.gvClass4.OptionsPrint.PrintFilterInfo = True
        Me.gvClass4.OptionsPrint.PrintPreview = True
        Me.gvClass4.OptionsPrint.UsePrintStyles = True
        Me.gvClass4.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvClass4.OptionsView.ShowDetailButtons = False
        Me.gvClass4.OptionsView.ShowGroupPanel = False
        Me.gvClass4.OptionsView.ShowIndicator = False
        Me.gvClass4.PaintStyleName = "UltraFlat"
        Me.gvClass4.RowHeight = 23
        Me.gvClass4.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'ritxtMoney
        '
        Me.ritxtMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.ritxtMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ritxtMoney.Appearance.Options.UseFont = True
        Me.ritxtMoney.Appearance.Options.UseForeColor = True
        Me.ritxtMoney.Appearance.Options.UseTextOptions = True
        Me.ritxtMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtMoney.AutoHeight = False
        Me.ritxtMoney.Mask.EditMask = "n0"
        Me.ritxtMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtMoney.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtMoney.Name = "ritxtMoney"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage5.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage5.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage5.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage5.Controls.Add(Me.gcClass5)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(465, 398)
        Me.XtraTabPage5.Text = "영업외비용"
        '
        'gcClass5
        '
        Me.gcClass5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcClass5.Location = New System.Drawing.Point(3, 3)
        Me.gcClass5.MainView = Me.gvClass5
        Me.gcClass5.Name = "gcClass5"
        Me.gcClass5.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.gcClass5.Size = New System.Drawing.Size(459, 392)
        Me.gcClass5.TabIndex = 18
        Me.gcClass5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvClass5})
        '
        'gvClass5
        '
        Me.gvClass5.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvClass5.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvClass5.Appearance.EvenRow.Options.UseFont = True
        Me.gvClass5.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass5.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvClass5.Appearance.FocusedCell.Options.UseFont = True
        Me.gvClass5.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvClass5.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass5.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvClass5.Appearance.FocusedRow.Options.UseFont = True
        Me.gvClass5.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvClass5.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvClass5.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvClass5.Appearance.FooterPanel.Options.UseFont = True
        Me.gvClass5.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvClass5.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvClass5.Appearance.GroupFooter.Options.UseFont = True
        Me.gvClass5.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.GroupPanel.Options.UseFont = True
        Me.gvClass5.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvClass5.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvClass5.Appearance.GroupRow.Options.UseFont = True
        Me.gvClass5.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvClass5.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass5.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvClass5.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvClass5.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvClass5.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvClass5.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvClass5.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvClass5.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvClass5.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass5.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvClass5.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvClass5.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvClass5.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvClass5.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvClass5.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvClass5.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.OddRow.Options.UseBackColor = True
        Me.gvClass5.Appearance.OddRow.Options.UseFont = True
        Me.gvClass5.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvClass5.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.Preview.Options.UseBackColor = True
        Me.gvClass5.Appearance.Preview.Options.UseFont = True
        Me.gvClass5.Appearance.Preview.Options.UseForeColor = True
        Me.gvClass5.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvClass5.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvClass5.Appearance.Row.Options.UseBackColor = True
        Me.gvClass5.Appearance.Row.Options.UseFont = True
        Me.gvClass5.Appearance.Row.Options.UseForeColor = True
        Me.gvClass5.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.RowSeparator.Options.UseFont = True
        Me.gvClass5.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvClass5.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvClass5.Appearance.SelectedRow.Options.UseFont = True
        Me.gvClass5.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvClass5.Appearance.VertLine.Options.UseBackColor = True
        Me.gvClass5.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvClass5.Appearance.ViewCaption.Options.UseFont = True
        Me.gvClass5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvClass5.ColumnPanelRowHeight = 25
        Me.gvClass5.GridControl = Me.gcClass5
        Me.gvClass5.GroupRowHeight = 23
        Me.gvClass5.LevelIndent = 30
        Me.gvClass5.Name = "gvClass5"
        Me.gvClass5.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvClass5.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvClass5.OptionsCustomization.AllowColumnMoving = False
        Me.gvClass5.OptionsCustomization.AllowFilter = False
        Me.gvClass5.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvClass5.OptionsCustomization.AllowSort = False
        Me.gvClass5.OptionsFilter.AllowFilterEditor = False
        Me.gvClass5.OptionsMenu.EnableColumnMenu = False
        Me.gvClass5.OptionsMenu.EnableFooterMenu = False
        Me.gvClass5.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvClass5.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvClass5.OptionsNavigation.UseOfficePageNavigation = False
        Me.gvClass5.OptionsPrint.AutoWidth = False
        Me.gvClass5.OptionsPrint.ExpandAllDetails = True
        Me.gvClass5.OptionsPrint.PrintDetails = True
        Me.gvClass5.OptionsPrint.PrintFilterInfo = True
        Me.gvClass5.OptionsPrint.PrintPreview = True
        Me.gvClass5.OptionsPrint.UsePrintStyles = True
        Me.gvClass5.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvClass5.OptionsView.ShowDetailButtons = False
        Me.gvClass5.OptionsView.ShowGroupPanel = False
        Me.gvClass5.OptionsView.ShowIndicator = False
        Me.gvClass5.PaintStyleName = "UltraFlat"
        Me.gvClass5.RowHeight = 23
        Me.gvClass5.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RepositoryItemTextEdit1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.RepositoryItemTextEdit1.Appearance.Options.UseFont = True
        Me.RepositoryItemTextEdit1.Appearance.Options.UseForeColor = True
        Me.RepositoryItemTextEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "n0"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'cmbYear
        '
        Me.cmbYear.Location = New System.Drawing.Point(133, 57)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYear.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYear.Properties.Appearance.Options.UseFont = True
        Me.cmbYear.Properties.Appearance.Options.UseForeColor = True
        Me.cmbYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cmbYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYear.Size = New System.Drawing.Size(216, 20)
        Me.cmbYear.TabIndex = 135
        Me.cmbYear.TabStop = False
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(13, 300)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(98, 21)
        Me.txtFocus.TabIndex = 136
        Me.txtFocus.TabStop = False
        '
        'btSave
        '
        Me.btSave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btSave.Appearance.Options.UseBackColor = True
        Me.btSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSave.Location = New System.Drawing.Point(341, 519)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(66, 24)
        Me.btSave.TabIndex = 140
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btClose.Appearance.Options.UseBackColor = True
        Me.btClose.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Location = New System.Drawing.Point(413, 519)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(66, 24)
        Me.btClose.TabIndex = 139
        Me.btClose.Tag = "bt_close_pop"
        '
        'btFormat
        '
        Me.btFormat.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btFormat.Appearance.Options.UseBackColor = True
        Me.btFormat.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btFormat.Location = New System.Drawing.Point(260, 519)
        Me.btFormat.Name = "btFormat"
        Me.btFormat.Size = New System.Drawing.Size(75, 24)
        Me.btFormat.TabIndex = 141
        Me.btFormat.Tag = "bt_init_pop"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(498, 40)
        Me.Panel1.TabIndex = 151
        Me.Panel1.Tag = "img_title_reg_report_profit_pop.png"
        '
        'dlgProfitInput
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(498, 555)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btFormat)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.cmbYear)
        Me.Controls.Add(Me.xtcProfit)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtFocus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgProfitInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "부엉이"
        CType(Me.xtcProfit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcProfit.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.gcClass1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvClass1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.gcClass2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvClass2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.gcClass3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvClass3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.gcClass4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvClass4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.gcClass5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvClass5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtcProfit As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcClass4 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvClass4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ritxtMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents gcClass5 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvClass5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents gcClass1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvClass1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents gcClass2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvClass2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents gcClass3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvClass3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents cmbYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btClose As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btFormat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
