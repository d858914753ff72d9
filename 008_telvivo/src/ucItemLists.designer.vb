<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucItemLists
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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
        Me.components = New System.ComponentModel.Container()
        Me.xtcProfit = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.btDel = New DevExpress.XtraEditors.LabelControl()
        Me.btEdit = New DevExpress.XtraEditors.LabelControl()
        Me.btAdd = New DevExpress.XtraEditors.LabelControl()
        Me.gcLists = New DevExpress.XtraGrid.GridControl()
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.riMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.rilueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.lblDate = New DevExpress.XtraEditors.LabelControl()
        Me.cmbYearSelect = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblt3 = New DevExpress.XtraEditors.LabelControl()
        Me.cmsAddItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddUpper = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddLower = New System.Windows.Forms.ToolStripMenuItem()
        Me.btCSVImport = New DevExpress.XtraEditors.LabelControl()
        Me.btCSVOut = New DevExpress.XtraEditors.LabelControl()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.xtcProfit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcProfit.SuspendLayout()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYearSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'xtcProfit
        '
        Me.xtcProfit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xtcProfit.Appearance.BackColor = System.Drawing.Color.White
        Me.xtcProfit.Appearance.Options.UseBackColor = True
        Me.xtcProfit.AppearancePage.Header.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.xtcProfit.AppearancePage.Header.Options.UseFont = True
        Me.xtcProfit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xtcProfit.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xtcProfit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.xtcProfit.Location = New System.Drawing.Point(0, 35)
        Me.xtcProfit.LookAndFeel.SkinName = "Lilian"
        Me.xtcProfit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.xtcProfit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.xtcProfit.LookAndFeel.UseWindowsXPTheme = True
        Me.xtcProfit.Name = "xtcProfit"
        Me.xtcProfit.SelectedTabPage = Me.XtraTabPage3
        Me.xtcProfit.Size = New System.Drawing.Size(903, 31)
        Me.xtcProfit.TabIndex = 0
        Me.xtcProfit.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage3.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage3.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage3.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(895, 4)
        Me.XtraTabPage3.Text = "판매비와 관리비"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage1.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage1.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage1.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(895, 4)
        Me.XtraTabPage1.Tag = "매출액"
        Me.XtraTabPage1.Text = "매출액"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage2.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage2.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage2.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(895, 4)
        Me.XtraTabPage2.Text = "매출원가"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage4.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage4.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage4.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(895, 4)
        Me.XtraTabPage4.Text = "영업외수익"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage5.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage5.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage5.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(895, 4)
        Me.XtraTabPage5.Text = "영업외비용"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage6.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage6.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage6.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(895, 4)
        Me.XtraTabPage6.Text = "관리계정과목"
        '
        'btDel
        '
        Me.btDel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btDel.Appearance.Options.UseBackColor = True
        Me.btDel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDel.Location = New System.Drawing.Point(144, 0)
        Me.btDel.Name = "btDel"
        Me.btDel.Size = New System.Drawing.Size(66, 24)
        Me.btDel.TabIndex = 6
        Me.btDel.Tag = "bt_del"
        '
        'btEdit
        '
        Me.btEdit.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btEdit.Appearance.Options.UseBackColor = True
        Me.btEdit.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btEdit.Location = New System.Drawing.Point(72, 0)
        Me.btEdit.Name = "btEdit"
        Me.btEdit.Size = New System.Drawing.Size(66, 24)
        Me.btEdit.TabIndex = 5
        Me.btEdit.Tag = "bt_modify"
        '
        'btAdd
        '
        Me.btAdd.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btAdd.Appearance.Options.UseBackColor = True
        Me.btAdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btAdd.Location = New System.Drawing.Point(0, 0)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(66, 24)
        Me.btAdd.TabIndex = 4
        Me.btAdd.Tag = "bt_insert"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(0, 61)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riMoney, Me.rilueUpper})
        Me.gcLists.Size = New System.Drawing.Size(901, 558)
        Me.gcLists.TabIndex = 17
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvLists.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLists.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupRow.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvLists.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.OddRow.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.Options.UseFont = True
        Me.gvLists.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Preview.Options.UseFont = True
        Me.gvLists.Appearance.Preview.Options.UseForeColor = True
        Me.gvLists.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Row.Options.UseBackColor = True
        Me.gvLists.Appearance.Row.Options.UseFont = True
        Me.gvLists.Appearance.Row.Options.UseForeColor = True
        Me.gvLists.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.RowSeparator.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FooterPanelHeight = 25
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 25
        Me.gvLists.LevelIndent = 25
        Me.gvLists.Name = "gvLists"
        Me.gvLists.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvLists.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvLists.OptionsBehavior.Editable = False
        Me.gvLists.OptionsCustomization.AllowColumnMoving = False
        Me.gvLists.OptionsCustomization.AllowFilter = False
        Me.gvLists.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvLists.OptionsCustomization.AllowSort = False
        Me.gvLists.OptionsFilter.AllowFilterEditor = False
        Me.gvLists.OptionsMenu.EnableColumnMenu = False
        Me.gvLists.OptionsMenu.EnableFooterMenu = False
        Me.gvLists.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvLists.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvLists.OptionsPrint.AutoWidth = False
        Me.gvLists.OptionsPrint.ExpandAllDetails = True
        Me.gvLists.OptionsPrint.PrintDetails = True
        Me.gvLists.OptionsPrint.PrintFilterInfo = True
        Me.gvLists.OptionsPrint.PrintPreview = True
        Me.gvLists.OptionsPrint.UsePrintStyles = True
        Me.gvLists.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvLists.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLists.OptionsView.EnableAppearanceOddRow = True
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowFooter = True
        Me.gvLists.OptionsView.ShowGroupedColumns = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 25
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'riMoney
        '
        Me.riMoney.Appearance.Options.UseTextOptions = True
        Me.riMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riMoney.AutoHeight = False
        Me.riMoney.Mask.EditMask = "n0"
        Me.riMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riMoney.Name = "riMoney"
        '
        'rilueUpper
        '
        Me.rilueUpper.AutoHeight = False
        Me.rilueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rilueUpper.Name = "rilueUpper"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.Appearance.BackColor = System.Drawing.Color.White
        Me.lblDate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblDate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblDate.Appearance.Options.UseBackColor = True
        Me.lblDate.Appearance.Options.UseFont = True
        Me.lblDate.Appearance.Options.UseForeColor = True
        Me.lblDate.Appearance.Options.UseTextOptions = True
        Me.lblDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblDate.Location = New System.Drawing.Point(742, 2)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(156, 20)
        Me.lblDate.TabIndex = 71
        Me.lblDate.Tag = "3"
        Me.lblDate.Text = "2013-06-01 ~ 2014-05-51"
        '
        'cmbYearSelect
        '
        Me.cmbYearSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbYearSelect.Location = New System.Drawing.Point(654, 2)
        Me.cmbYearSelect.Name = "cmbYearSelect"
        Me.cmbYearSelect.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYearSelect.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYearSelect.Properties.Appearance.Options.UseFont = True
        Me.cmbYearSelect.Properties.Appearance.Options.UseForeColor = True
        Me.cmbYearSelect.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYearSelect.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYearSelect.Size = New System.Drawing.Size(82, 20)
        Me.cmbYearSelect.TabIndex = 70
        '
        'lblt3
        '
        Me.lblt3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblt3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblt3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblt3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblt3.Appearance.Options.UseBackColor = True
        Me.lblt3.Appearance.Options.UseFont = True
        Me.lblt3.Appearance.Options.UseForeColor = True
        Me.lblt3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblt3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblt3.Location = New System.Drawing.Point(581, 0)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(68, 24)
        Me.lblt3.TabIndex = 69
        Me.lblt3.Tag = "3"
        Me.lblt3.Text = "  회계기준"
        '
        'cmsAddItem
        '
        Me.cmsAddItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddUpper, Me.tsmiAddLower})
        Me.cmsAddItem.Name = "cmsAddItem"
        Me.cmsAddItem.Size = New System.Drawing.Size(123, 48)
        '
        'tsmiAddUpper
        '
        Me.tsmiAddUpper.Name = "tsmiAddUpper"
        Me.tsmiAddUpper.Size = New System.Drawing.Size(122, 22)
        Me.tsmiAddUpper.Text = "중분류"
        '
        'tsmiAddLower
        '
        Me.tsmiAddLower.Name = "tsmiAddLower"
        Me.tsmiAddLower.Size = New System.Drawing.Size(122, 22)
        Me.tsmiAddLower.Text = "계정과목"
        '
        'btCSVImport
        '
        Me.btCSVImport.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btCSVImport.Appearance.Options.UseBackColor = True
        Me.btCSVImport.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btCSVImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCSVImport.Location = New System.Drawing.Point(366, 0)
        Me.btCSVImport.Name = "btCSVImport"
        Me.btCSVImport.Size = New System.Drawing.Size(116, 21)
        Me.btCSVImport.TabIndex = 68
        Me.btCSVImport.Tag = "btn_csv_import"
        Me.btCSVImport.Visible = False
        '
        'btCSVOut
        '
        Me.btCSVOut.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btCSVOut.Appearance.Options.UseBackColor = True
        Me.btCSVOut.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btCSVOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCSVOut.Location = New System.Drawing.Point(262, 0)
        Me.btCSVOut.Name = "btCSVOut"
        Me.btCSVOut.Size = New System.Drawing.Size(98, 21)
        Me.btCSVOut.TabIndex = 67
        Me.btCSVOut.Tag = "btn_csv_save"
        Me.btCSVOut.Visible = False
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(648, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(253, 24)
        Me.LabelControl1.TabIndex = 72
        Me.LabelControl1.Tag = "3"
        '
        'ucItemLists
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.cmbYearSelect)
        Me.Controls.Add(Me.btCSVImport)
        Me.Controls.Add(Me.lblt3)
        Me.Controls.Add(Me.btCSVOut)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.btDel)
        Me.Controls.Add(Me.btEdit)
        Me.Controls.Add(Me.btAdd)
        Me.Controls.Add(Me.xtcProfit)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "ucItemLists"
        Me.Size = New System.Drawing.Size(901, 619)
        CType(Me.xtcProfit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcProfit.ResumeLayout(False)
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYearSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddItem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xtcProfit As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents btDel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btAdd As DevExpress.XtraEditors.LabelControl

    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents lblDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbYearSelect As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblt3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rilueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents cmsAddItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAddUpper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddLower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btCSVImport As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btCSVOut As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
