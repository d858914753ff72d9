Partial Class dlgTradeLists
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgTradeLists))
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.riSelect = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.ritxtMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.gcTrade = New DevExpress.XtraGrid.GridControl
        Me.gvTrade = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.riInput = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.riTxtInput = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.riTxtOut = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ritxtCurMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.gbBalance = New System.Windows.Forms.GroupBox
        Me.rgBalancePos = New DevExpress.XtraEditors.RadioGroup
        Me.lblOnLineMoney = New DevExpress.XtraEditors.LabelControl
        Me.lblCurMoney = New DevExpress.XtraEditors.LabelControl
        Me.lblNewMoney = New DevExpress.XtraEditors.LabelControl
        Me.lblBalanceMoney = New DevExpress.XtraEditors.LabelControl
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.lblRefreshTerm = New DevExpress.XtraEditors.LabelControl
        Me.btSave = New DevExpress.XtraEditors.LabelControl
        Me.btClose = New DevExpress.XtraEditors.LabelControl
        Me.btRefresh = New DevExpress.XtraEditors.LabelControl
        Me.pnTitle = New System.Windows.Forms.Panel
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcTrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTxtInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTxtOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtCurMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBalance.SuspendLayout()
        CType(Me.rgBalancePos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(12, 52)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riSelect, Me.ritxtMoney})
        Me.gcLists.Size = New System.Drawing.Size(770, 133)
        Me.gcLists.TabIndex = 73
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
        Me.gvLists.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Preview.Options.UseBackColor = True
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
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 25
        Me.gvLists.LevelIndent = 30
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
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.OptionsView.ShowIndicator = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 25
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'riSelect
        '
        Me.riSelect.AutoHeight = False
        Me.riSelect.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.riSelect.Name = "riSelect"
        Me.riSelect.ValueChecked = CType(1, Short)
        Me.riSelect.ValueGrayed = CType(-1, Short)
        Me.riSelect.ValueUnchecked = CType(0, Short)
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
        'gcTrade
        '
        Me.gcTrade.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcTrade.Location = New System.Drawing.Point(12, 222)
        Me.gcTrade.MainView = Me.gvTrade
        Me.gcTrade.Name = "gcTrade"
        Me.gcTrade.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riInput, Me.riTxtInput, Me.riTxtOut, Me.ritxtCurMoney})
        Me.gcTrade.Size = New System.Drawing.Size(770, 239)
        Me.gcTrade.TabIndex = 74
        Me.gcTrade.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvTrade})
        '
        'gvTrade
        '
        Me.gvTrade.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvTrade.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvTrade.Appearance.EvenRow.Options.UseFont = True
        Me.gvTrade.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvTrade.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvTrade.Appearance.FocusedCell.Options.UseFont = True
        Me.gvTrade.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvTrade.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvTrade.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvTrade.Appearance.FocusedRow.Options.UseFont = True
        Me.gvTrade.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvTrade.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvTrade.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvTrade.Appearance.FooterPanel.Options.UseFont = True
        Me.gvTrade.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvTrade.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvTrade.Appearance.GroupFooter.Options.UseFont = True
        Me.gvTrade.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.GroupPanel.Options.UseFont = True
        Me.gvTrade.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvTrade.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvTrade.Appearance.GroupRow.Options.UseFont = True
        Me.gvTrade.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvTrade.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvTrade.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvTrade.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvTrade.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvTrade.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvTrade.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvTrade.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvTrade.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvTrade.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvTrade.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvTrade.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvTrade.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvTrade.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvTrade.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvTrade.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvTrade.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.OddRow.Options.UseBackColor = True
        Me.gvTrade.Appearance.OddRow.Options.UseFont = True
        Me.gvTrade.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvTrade.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.Preview.Options.UseBackColor = True
        Me.gvTrade.Appearance.Preview.Options.UseFont = True
        Me.gvTrade.Appearance.Preview.Options.UseForeColor = True
        Me.gvTrade.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvTrade.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvTrade.Appearance.Row.Options.UseBackColor = True
        Me.gvTrade.Appearance.Row.Options.UseFont = True
        Me.gvTrade.Appearance.Row.Options.UseForeColor = True
        Me.gvTrade.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.RowSeparator.Options.UseFont = True
        Me.gvTrade.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvTrade.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvTrade.Appearance.SelectedRow.Options.UseFont = True
        Me.gvTrade.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvTrade.Appearance.VertLine.Options.UseBackColor = True
        Me.gvTrade.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvTrade.Appearance.ViewCaption.Options.UseFont = True
        Me.gvTrade.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvTrade.ColumnPanelRowHeight = 25
        Me.gvTrade.GridControl = Me.gcTrade
        Me.gvTrade.GroupRowHeight = 25
        Me.gvTrade.LevelIndent = 30
        Me.gvTrade.Name = "gvTrade"
        Me.gvTrade.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvTrade.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvTrade.OptionsBehavior.Editable = False
        Me.gvTrade.OptionsCustomization.AllowColumnMoving = False
        Me.gvTrade.OptionsCustomization.AllowFilter = False
        Me.gvTrade.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvTrade.OptionsCustomization.AllowSort = False
        Me.gvTrade.OptionsFilter.AllowFilterEditor = False
        Me.gvTrade.OptionsMenu.EnableColumnMenu = False
        Me.gvTrade.OptionsMenu.EnableFooterMenu = False
        Me.gvTrade.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvTrade.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvTrade.OptionsPrint.AutoWidth = False
        Me.gvTrade.OptionsPrint.ExpandAllDetails = True
        Me.gvTrade.OptionsPrint.PrintDetails = True
        Me.gvTrade.OptionsPrint.PrintFilterInfo = True
        Me.gvTrade.OptionsPrint.PrintPreview = True
        Me.gvTrade.OptionsPrint.UsePrintStyles = True
        Me.gvTrade.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvTrade.OptionsView.ShowDetailButtons = False
        Me.gvTrade.OptionsView.ShowGroupPanel = False
        Me.gvTrade.OptionsView.ShowIndicator = False
        Me.gvTrade.PaintStyleName = "Flat"
        Me.gvTrade.RowHeight = 25
        Me.gvTrade.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'riInput
        '
        Me.riInput.AutoHeight = False
        Me.riInput.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.riInput.Name = "riInput"
        Me.riInput.ValueGrayed = ""
        '
        'riTxtInput
        '
        Me.riTxtInput.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riTxtInput.Appearance.Options.UseForeColor = True
        Me.riTxtInput.Appearance.Options.UseTextOptions = True
        Me.riTxtInput.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riTxtInput.AutoHeight = False
        Me.riTxtInput.Mask.EditMask = "n0"
        Me.riTxtInput.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riTxtInput.Mask.UseMaskAsDisplayFormat = True
        Me.riTxtInput.Name = "riTxtInput"
        '
        'riTxtOut
        '
        Me.riTxtOut.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riTxtOut.Appearance.Options.UseForeColor = True
        Me.riTxtOut.Appearance.Options.UseTextOptions = True
        Me.riTxtOut.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riTxtOut.AutoHeight = False
        Me.riTxtOut.Mask.EditMask = "n0"
        Me.riTxtOut.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riTxtOut.Mask.UseMaskAsDisplayFormat = True
        Me.riTxtOut.Name = "riTxtOut"
        '
        'ritxtCurMoney
        '
        Me.ritxtCurMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ritxtCurMoney.Appearance.Options.UseForeColor = True
        Me.ritxtCurMoney.Appearance.Options.UseTextOptions = True
        Me.ritxtCurMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtCurMoney.AutoHeight = False
        Me.ritxtCurMoney.Mask.EditMask = "n0"
        Me.ritxtCurMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtCurMoney.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtCurMoney.Name = "ritxtCurMoney"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(160, 467)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(214, 24)
        Me.LabelControl4.TabIndex = 76
        Me.LabelControl4.Text = "                                               원"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(12, 467)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(149, 24)
        Me.LabelControl1.TabIndex = 75
        Me.LabelControl1.Text = "   장부 잔액"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(160, 490)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(214, 24)
        Me.LabelControl2.TabIndex = 78
        Me.LabelControl2.Text = "                                               원"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(12, 490)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(149, 24)
        Me.LabelControl3.TabIndex = 77
        Me.LabelControl3.Text = "   온라인 잔액"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(160, 513)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(214, 24)
        Me.LabelControl5.TabIndex = 80
        Me.LabelControl5.Text = "                                               원"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(12, 513)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(149, 24)
        Me.LabelControl6.TabIndex = 79
        Me.LabelControl6.Text = "   신규거래 잔액"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl7.Location = New System.Drawing.Point(160, 536)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(214, 24)
        Me.LabelControl7.TabIndex = 82
        Me.LabelControl7.Text = "                                               원"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl8.Location = New System.Drawing.Point(12, 536)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(149, 24)
        Me.LabelControl8.TabIndex = 81
        Me.LabelControl8.Text = "   잔액 맞추기 금액"
        '
        'gbBalance
        '
        Me.gbBalance.BackColor = System.Drawing.Color.White
        Me.gbBalance.Controls.Add(Me.rgBalancePos)
        Me.gbBalance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gbBalance.Location = New System.Drawing.Point(388, 467)
        Me.gbBalance.Name = "gbBalance"
        Me.gbBalance.Size = New System.Drawing.Size(394, 58)
        Me.gbBalance.TabIndex = 83
        Me.gbBalance.TabStop = False
        Me.gbBalance.Text = "잔액 맞추는 거래 위치"
        '
        'rgBalancePos
        '
        Me.rgBalancePos.Location = New System.Drawing.Point(16, 20)
        Me.rgBalancePos.Name = "rgBalancePos"
        Me.rgBalancePos.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rgBalancePos.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.rgBalancePos.Properties.Appearance.Options.UseFont = True
        Me.rgBalancePos.Properties.Appearance.Options.UseForeColor = True
        Me.rgBalancePos.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgBalancePos.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "사용안함"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "맨위"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "오늘일자")})
        Me.rgBalancePos.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.rgBalancePos.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.rgBalancePos.Size = New System.Drawing.Size(373, 25)
        Me.rgBalancePos.TabIndex = 0
        '
        'lblOnLineMoney
        '
        Me.lblOnLineMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblOnLineMoney.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.lblOnLineMoney.Appearance.Options.UseFont = True
        Me.lblOnLineMoney.Appearance.Options.UseForeColor = True
        Me.lblOnLineMoney.Appearance.Options.UseTextOptions = True
        Me.lblOnLineMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblOnLineMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblOnLineMoney.Location = New System.Drawing.Point(189, 491)
        Me.lblOnLineMoney.Name = "lblOnLineMoney"
        Me.lblOnLineMoney.Size = New System.Drawing.Size(150, 22)
        Me.lblOnLineMoney.TabIndex = 85
        Me.lblOnLineMoney.Text = "9,999,999,999,999"
        '
        'lblCurMoney
        '
        Me.lblCurMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblCurMoney.Appearance.Options.UseFont = True
        Me.lblCurMoney.Appearance.Options.UseTextOptions = True
        Me.lblCurMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCurMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCurMoney.Location = New System.Drawing.Point(189, 468)
        Me.lblCurMoney.Name = "lblCurMoney"
        Me.lblCurMoney.Size = New System.Drawing.Size(150, 22)
        Me.lblCurMoney.TabIndex = 86
        Me.lblCurMoney.Text = "9,999,999,999,999"
        '
        'lblNewMoney
        '
        Me.lblNewMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblNewMoney.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.lblNewMoney.Appearance.Options.UseFont = True
        Me.lblNewMoney.Appearance.Options.UseForeColor = True
        Me.lblNewMoney.Appearance.Options.UseTextOptions = True
        Me.lblNewMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNewMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblNewMoney.Location = New System.Drawing.Point(189, 514)
        Me.lblNewMoney.Name = "lblNewMoney"
        Me.lblNewMoney.Size = New System.Drawing.Size(150, 22)
        Me.lblNewMoney.TabIndex = 87
        Me.lblNewMoney.Text = "9,999,999,999,999"
        '
        'lblBalanceMoney
        '
        Me.lblBalanceMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblBalanceMoney.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblBalanceMoney.Appearance.Options.UseFont = True
        Me.lblBalanceMoney.Appearance.Options.UseForeColor = True
        Me.lblBalanceMoney.Appearance.Options.UseTextOptions = True
        Me.lblBalanceMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblBalanceMoney.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblBalanceMoney.Location = New System.Drawing.Point(189, 537)
        Me.lblBalanceMoney.Name = "lblBalanceMoney"
        Me.lblBalanceMoney.Size = New System.Drawing.Size(150, 22)
        Me.lblBalanceMoney.TabIndex = 88
        Me.lblBalanceMoney.Text = "9,999,999,999,999"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 500
        '
        'lblRefreshTerm
        '
        Me.lblRefreshTerm.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblRefreshTerm.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.lblRefreshTerm.Appearance.Options.UseFont = True
        Me.lblRefreshTerm.Appearance.Options.UseForeColor = True
        Me.lblRefreshTerm.Location = New System.Drawing.Point(14, 202)
        Me.lblRefreshTerm.Name = "lblRefreshTerm"
        Me.lblRefreshTerm.Size = New System.Drawing.Size(0, 12)
        Me.lblRefreshTerm.TabIndex = 92
        '
        'btSave
        '
        Me.btSave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btSave.Appearance.Options.UseBackColor = True
        Me.btSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSave.Location = New System.Drawing.Point(643, 537)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(66, 24)
        Me.btSave.TabIndex = 138
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btClose.Appearance.Options.UseBackColor = True
        Me.btClose.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Location = New System.Drawing.Point(715, 537)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(66, 24)
        Me.btClose.TabIndex = 137
        Me.btClose.Tag = "bt_cancel_pop"
        '
        'btRefresh
        '
        Me.btRefresh.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btRefresh.Appearance.Options.UseBackColor = True
        Me.btRefresh.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btRefresh.Location = New System.Drawing.Point(716, 191)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(66, 24)
        Me.btRefresh.TabIndex = 139
        Me.btRefresh.Tag = "bt_quiry_pop"
        '
        'pnTitle
        '
        Me.pnTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.pnTitle.BackgroundImage = CType(resources.GetObject("pnTitle.BackgroundImage"), System.Drawing.Image)
        Me.pnTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnTitle.Name = "pnTitle"
        Me.pnTitle.Size = New System.Drawing.Size(794, 40)
        Me.pnTitle.TabIndex = 149
        '
        'dlgTradeLists
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.Controls.Add(Me.pnTitle)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.lblRefreshTerm)
        Me.Controls.Add(Me.lblBalanceMoney)
        Me.Controls.Add(Me.lblNewMoney)
        Me.Controls.Add(Me.lblCurMoney)
        Me.Controls.Add(Me.lblOnLineMoney)
        Me.Controls.Add(Me.gbBalance)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.gcTrade)
        Me.Controls.Add(Me.gcLists)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTradeLists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcTrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTxtInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTxtOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtCurMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBalance.ResumeLayout(False)
        CType(Me.rgBalancePos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
