<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCDItemLists
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Me.components = New System.ComponentModel.Container
        Me.lblDate = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.cmbYearSelect = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnDisplayDate = New DevExpress.XtraEditors.PanelControl
        Me.lblt3 = New DevExpress.XtraEditors.LabelControl
        Me.xtcCD = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.cmsAddItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddUpper = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAddLower = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.rilueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.riMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.btDel = New DevExpress.XtraEditors.LabelControl
        Me.btEdit = New DevExpress.XtraEditors.LabelControl
        Me.btAdd = New DevExpress.XtraEditors.LabelControl
        CType(Me.cmbYearSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnDisplayDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnDisplayDate.SuspendLayout()
        CType(Me.xtcCD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcCD.SuspendLayout()
        Me.cmsAddItem.SuspendLayout()
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDate
        '
        Me.lblDate.Appearance.BackColor = System.Drawing.Color.White
        Me.lblDate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblDate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblDate.Appearance.Options.UseBackColor = True
        Me.lblDate.Appearance.Options.UseFont = True
        Me.lblDate.Appearance.Options.UseForeColor = True
        Me.lblDate.Appearance.Options.UseTextOptions = True
        Me.lblDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDate.Location = New System.Drawing.Point(395, 1)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(156, 20)
        Me.lblDate.TabIndex = 71
        Me.lblDate.Tag = "3"
        Me.lblDate.Text = "2013-06-01 ~ 2014-05-51"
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
        Me.XtraTabPage1.Size = New System.Drawing.Size(894, 3)
        Me.XtraTabPage1.Tag = "유동자산"
        Me.XtraTabPage1.Text = "유동자산"
        '
        'cmbYearSelect
        '
        Me.cmbYearSelect.Location = New System.Drawing.Point(75, 1)
        Me.cmbYearSelect.Name = "cmbYearSelect"
        Me.cmbYearSelect.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYearSelect.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYearSelect.Properties.Appearance.Options.UseFont = True
        Me.cmbYearSelect.Properties.Appearance.Options.UseForeColor = True
        Me.cmbYearSelect.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYearSelect.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbYearSelect.Size = New System.Drawing.Size(82, 20)
        Me.cmbYearSelect.TabIndex = 70
        '
        'pnDisplayDate
        '
        Me.pnDisplayDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnDisplayDate.Appearance.BackColor = System.Drawing.Color.White
        Me.pnDisplayDate.Appearance.Options.UseBackColor = True
        Me.pnDisplayDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnDisplayDate.Controls.Add(Me.cmbYearSelect)
        Me.pnDisplayDate.Controls.Add(Me.lblt3)
        Me.pnDisplayDate.Location = New System.Drawing.Point(738, 0)
        Me.pnDisplayDate.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnDisplayDate.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnDisplayDate.Name = "pnDisplayDate"
        Me.pnDisplayDate.Size = New System.Drawing.Size(163, 22)
        Me.pnDisplayDate.TabIndex = 24
        '
        'lblt3
        '
        Me.lblt3.Appearance.BackColor = System.Drawing.Color.White
        Me.lblt3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblt3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblt3.Appearance.Options.UseBackColor = True
        Me.lblt3.Appearance.Options.UseFont = True
        Me.lblt3.Appearance.Options.UseForeColor = True
        Me.lblt3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblt3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblt3.Location = New System.Drawing.Point(0, 1)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(68, 20)
        Me.lblt3.TabIndex = 69
        Me.lblt3.Tag = "3"
        Me.lblt3.Text = "  회계기준 :"
        '
        'xtcCD
        '
        Me.xtcCD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xtcCD.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xtcCD.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.xtcCD.Location = New System.Drawing.Point(0, 22)
        Me.xtcCD.LookAndFeel.UseDefaultLookAndFeel = False
        Me.xtcCD.Name = "xtcCD"
        Me.xtcCD.SelectedTabPage = Me.XtraTabPage1
        Me.xtcCD.Size = New System.Drawing.Size(901, 31)
        Me.xtcCD.TabIndex = 19
        Me.xtcCD.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage2.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage2.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage2.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(894, 3)
        Me.XtraTabPage2.Text = "비유동자산"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage3.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage3.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage3.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(894, 3)
        Me.XtraTabPage3.Text = "유동부채"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Appearance.Header.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.XtraTabPage4.Appearance.Header.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.XtraTabPage4.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage4.Appearance.Header.Options.UseForeColor = True
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(894, 3)
        Me.XtraTabPage4.Text = "비유동부채"
        '
        'cmsAddItem
        '
        Me.cmsAddItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddUpper, Me.tsmiAddLower})
        Me.cmsAddItem.Name = "cmsAddItem"
        Me.cmsAddItem.Size = New System.Drawing.Size(153, 70)
        '
        'tsmiAddUpper
        '
        Me.tsmiAddUpper.Name = "tsmiAddUpper"
        Me.tsmiAddUpper.Size = New System.Drawing.Size(152, 22)
        Me.tsmiAddUpper.Text = "중분류"
        '
        'tsmiAddLower
        '
        Me.tsmiAddLower.Name = "tsmiAddLower"
        Me.tsmiAddLower.Size = New System.Drawing.Size(152, 22)
        Me.tsmiAddLower.Text = "계정과목"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'rilueUpper
        '
        Me.rilueUpper.AutoHeight = False
        Me.rilueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rilueUpper.Name = "rilueUpper"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(0, 48)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riMoney, Me.rilueUpper})
        Me.gcLists.Size = New System.Drawing.Size(901, 571)
        Me.gcLists.TabIndex = 23
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.Options.UseFont = True
        Me.gvLists.Appearance.FooterPanel.Options.UseForeColor = True
        Me.gvLists.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupFooter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvLists.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupRow.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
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
        Me.gvLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Row.Options.UseFont = True
        Me.gvLists.Appearance.Row.Options.UseForeColor = True
        Me.gvLists.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.RowSeparator.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FooterPanelHeight = 25
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 25
        Me.gvLists.LevelIndent = 100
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
        Me.gvLists.OptionsView.ShowFooter = True
        Me.gvLists.OptionsView.ShowGroupedColumns = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 23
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
        'btDel
        '
        Me.btDel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btDel.Appearance.Options.UseBackColor = True
        Me.btDel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btDel.Location = New System.Drawing.Point(118, 0)
        Me.btDel.Name = "btDel"
        Me.btDel.Size = New System.Drawing.Size(53, 16)
        Me.btDel.TabIndex = 22
        Me.btDel.Tag = "button_04"
        '
        'btEdit
        '
        Me.btEdit.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btEdit.Appearance.Options.UseBackColor = True
        Me.btEdit.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btEdit.Location = New System.Drawing.Point(59, 0)
        Me.btEdit.Name = "btEdit"
        Me.btEdit.Size = New System.Drawing.Size(53, 16)
        Me.btEdit.TabIndex = 21
        Me.btEdit.Tag = "button_03"
        '
        'btAdd
        '
        Me.btAdd.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btAdd.Appearance.Options.UseBackColor = True
        Me.btAdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btAdd.Location = New System.Drawing.Point(0, 0)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(53, 16)
        Me.btAdd.TabIndex = 20
        Me.btAdd.Tag = "button_02"
        '
        'ucCDItemLists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.xtcCD)
        Me.Controls.Add(Me.pnDisplayDate)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.btDel)
        Me.Controls.Add(Me.btEdit)
        Me.Controls.Add(Me.btAdd)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Name = "ucCDItemLists"
        Me.Size = New System.Drawing.Size(901, 619)
        CType(Me.cmbYearSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnDisplayDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnDisplayDate.ResumeLayout(False)
        CType(Me.xtcCD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcCD.ResumeLayout(False)
        Me.cmsAddItem.ResumeLayout(False)
        CType(Me.rilueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riMoney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmbYearSelect As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pnDisplayDate As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblt3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents xtcCD As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmsAddItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAddUpper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddLower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents rilueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btDel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btAdd As DevExpress.XtraEditors.LabelControl
End Class
