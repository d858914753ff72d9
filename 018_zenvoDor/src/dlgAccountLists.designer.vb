<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAccountLists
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
        Me.components = New System.ComponentModel.Container
        Me.pnBankMSG = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.pnStockMSG = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.riSelect = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.riExcept = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.ritxtMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ricmbAccountType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.riLueAccountPart = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.btNext = New DevExpress.XtraEditors.LabelControl
        Me.btCancel = New DevExpress.XtraEditors.LabelControl
        Me.lblReg = New DevExpress.XtraEditors.LabelControl
        Me.lblMethod = New DevExpress.XtraEditors.LabelControl
        Me.lblOwner = New DevExpress.XtraEditors.LabelControl
        Me.lblAccountType = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.pnCardMSG = New DevExpress.XtraEditors.PanelControl
        Me.pnEtcMsg = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtFocus = New System.Windows.Forms.TextBox
        CType(Me.pnBankMSG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBankMSG.SuspendLayout()
        CType(Me.pnStockMSG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStockMSG.SuspendLayout()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riExcept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ricmbAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riLueAccountPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnCardMSG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCardMSG.SuspendLayout()
        CType(Me.pnEtcMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnEtcMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnBankMSG
        '
        Me.pnBankMSG.Controls.Add(Me.LabelControl11)
        Me.pnBankMSG.Controls.Add(Me.LabelControl10)
        Me.pnBankMSG.Location = New System.Drawing.Point(12, 74)
        Me.pnBankMSG.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnBankMSG.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnBankMSG.Name = "pnBankMSG"
        Me.pnBankMSG.Size = New System.Drawing.Size(680, 100)
        Me.pnBankMSG.TabIndex = 69
        Me.pnBankMSG.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.AllowHtmlString = True
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Location = New System.Drawing.Point(12, 51)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(564, 14)
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.Text = "[장부구분]은 반드시 결정해 주어야 합니다. 마이너스 통장은 <color='red'>[보통예금]</color>으로 등록해 주어야 " & _
            "합니다."
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Location = New System.Drawing.Point(12, 33)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(174, 12)
        Me.LabelControl10.TabIndex = 1
        Me.LabelControl10.Text = "등록할 계좌만 체크(V) 하세요."
        '
        'pnStockMSG
        '
        Me.pnStockMSG.Controls.Add(Me.LabelControl27)
        Me.pnStockMSG.Controls.Add(Me.LabelControl28)
        Me.pnStockMSG.Location = New System.Drawing.Point(12, 74)
        Me.pnStockMSG.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnStockMSG.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnStockMSG.Name = "pnStockMSG"
        Me.pnStockMSG.Size = New System.Drawing.Size(680, 100)
        Me.pnStockMSG.TabIndex = 71
        Me.pnStockMSG.Visible = False
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl27.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Appearance.Options.UseForeColor = True
        Me.LabelControl27.Location = New System.Drawing.Point(12, 59)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(654, 12)
        Me.LabelControl27.TabIndex = 2
        Me.LabelControl27.Text = "[장부구분]은 반드시 결정해 주어야 합니다. 증권사에 따라 하나의 계좌로 모든 거래가 이루어지는 경우도 있습니다."
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl28.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Appearance.Options.UseForeColor = True
        Me.LabelControl28.Location = New System.Drawing.Point(12, 28)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(186, 12)
        Me.LabelControl28.TabIndex = 1
        Me.LabelControl28.Text = "등록할 계좌만 체크(V)를 하세요."
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.Location = New System.Drawing.Point(12, 180)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riSelect, Me.riExcept, Me.ritxtMoney, Me.ricmbAccountType, Me.riLueAccountPart})
        Me.gcLists.Size = New System.Drawing.Size(679, 296)
        Me.gcLists.TabIndex = 72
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
        Me.riSelect.ValueChecked = 1
        Me.riSelect.ValueGrayed = CType(-1, Short)
        Me.riSelect.ValueUnchecked = 0
        '
        'riExcept
        '
        Me.riExcept.AutoHeight = False
        Me.riExcept.Name = "riExcept"
        Me.riExcept.ValueChecked = CType(1, Short)
        Me.riExcept.ValueGrayed = CType(-1, Short)
        Me.riExcept.ValueUnchecked = CType(0, Short)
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
        'ricmbAccountType
        '
        Me.ricmbAccountType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.ricmbAccountType.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ricmbAccountType.Appearance.Options.UseFont = True
        Me.ricmbAccountType.Appearance.Options.UseForeColor = True
        Me.ricmbAccountType.AutoHeight = False
        Me.ricmbAccountType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ricmbAccountType.Name = "ricmbAccountType"
        Me.ricmbAccountType.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'riLueAccountPart
        '
        Me.riLueAccountPart.AutoHeight = False
        Me.riLueAccountPart.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riLueAccountPart.Name = "riLueAccountPart"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 1000
        '
        'btNext
        '
        Me.btNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btNext.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btNext.Appearance.Options.UseBackColor = True
        Me.btNext.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btNext.Location = New System.Drawing.Point(553, 580)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(66, 24)
        Me.btNext.TabIndex = 144
        Me.btNext.Tag = "bt_next_pop"
        '
        'btCancel
        '
        Me.btCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCancel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btCancel.Appearance.Options.UseBackColor = True
        Me.btCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Location = New System.Drawing.Point(625, 580)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(66, 24)
        Me.btCancel.TabIndex = 143
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'lblReg
        '
        Me.lblReg.AllowHtmlString = True
        Me.lblReg.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblReg.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblReg.Appearance.Options.UseBackColor = True
        Me.lblReg.Appearance.Options.UseFont = True
        Me.lblReg.Appearance.Options.UseTextOptions = True
        Me.lblReg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblReg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblReg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblReg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReg.Location = New System.Drawing.Point(522, 12)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(170, 56)
        Me.lblReg.TabIndex = 157
        Me.lblReg.Tag = ""
        Me.lblReg.Text = "장부등록"
        '
        'lblMethod
        '
        Me.lblMethod.AllowHtmlString = True
        Me.lblMethod.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblMethod.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblMethod.Appearance.Options.UseBackColor = True
        Me.lblMethod.Appearance.Options.UseFont = True
        Me.lblMethod.Appearance.Options.UseTextOptions = True
        Me.lblMethod.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblMethod.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMethod.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMethod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMethod.Location = New System.Drawing.Point(352, 12)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(170, 56)
        Me.lblMethod.TabIndex = 156
        Me.lblMethod.Tag = ""
        Me.lblMethod.Text = "금융기관/등록정보"
        '
        'lblOwner
        '
        Me.lblOwner.AllowHtmlString = True
        Me.lblOwner.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblOwner.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblOwner.Appearance.Options.UseBackColor = True
        Me.lblOwner.Appearance.Options.UseFont = True
        Me.lblOwner.Appearance.Options.UseTextOptions = True
        Me.lblOwner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOwner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOwner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblOwner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOwner.Location = New System.Drawing.Point(182, 12)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(170, 56)
        Me.lblOwner.TabIndex = 155
        Me.lblOwner.Tag = ""
        Me.lblOwner.Text = "소유자"
        '
        'lblAccountType
        '
        Me.lblAccountType.AllowHtmlString = True
        Me.lblAccountType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lblAccountType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountType.Appearance.Options.UseBackColor = True
        Me.lblAccountType.Appearance.Options.UseFont = True
        Me.lblAccountType.Appearance.Options.UseTextOptions = True
        Me.lblAccountType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAccountType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAccountType.Location = New System.Drawing.Point(12, 12)
        Me.lblAccountType.Name = "lblAccountType"
        Me.lblAccountType.Size = New System.Drawing.Size(170, 56)
        Me.lblAccountType.TabIndex = 154
        Me.lblAccountType.Tag = ""
        Me.lblAccountType.Text = "장부종류선택"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseForeColor = True
        Me.LabelControl21.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(414, 12)
        Me.LabelControl21.TabIndex = 1
        Me.LabelControl21.Text = "여러장의 카드를 소유하고 있다해도 등록은 하나만 하는 것이 편리합니다."
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.Location = New System.Drawing.Point(12, 55)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(522, 12)
        Me.LabelControl20.TabIndex = 2
        Me.LabelControl20.Text = "각각 등록을 하는 경우 등록하는 카드 외는 [제외카드]를 체크(V)해서 제외해 주어야 합니다."
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.Location = New System.Drawing.Point(12, 77)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(336, 12)
        Me.LabelControl19.TabIndex = 3
        Me.LabelControl19.Text = "체크카드는 은행거래로 기록되므로 등록하지 않아야 합니다."
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Appearance.Options.UseForeColor = True
        Me.LabelControl16.Location = New System.Drawing.Point(6, 33)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(300, 12)
        Me.LabelControl16.TabIndex = 6
        Me.LabelControl16.Text = "  (하나만 등록해도 모든 카드의 거래를 가져옵니다.)"
        '
        'pnCardMSG
        '
        Me.pnCardMSG.Controls.Add(Me.LabelControl16)
        Me.pnCardMSG.Controls.Add(Me.LabelControl19)
        Me.pnCardMSG.Controls.Add(Me.LabelControl20)
        Me.pnCardMSG.Controls.Add(Me.LabelControl21)
        Me.pnCardMSG.Location = New System.Drawing.Point(12, 74)
        Me.pnCardMSG.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnCardMSG.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnCardMSG.Name = "pnCardMSG"
        Me.pnCardMSG.Size = New System.Drawing.Size(680, 100)
        Me.pnCardMSG.TabIndex = 70
        Me.pnCardMSG.Visible = False
        '
        'pnEtcMsg
        '
        Me.pnEtcMsg.Controls.Add(Me.LabelControl5)
        Me.pnEtcMsg.Location = New System.Drawing.Point(12, 74)
        Me.pnEtcMsg.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnEtcMsg.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnEtcMsg.Name = "pnEtcMsg"
        Me.pnEtcMsg.Size = New System.Drawing.Size(680, 100)
        Me.pnEtcMsg.TabIndex = 158
        Me.pnEtcMsg.Visible = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(186, 12)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "등록할 장부만 체크(V)를 하세요."
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(37, -200)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(71, 21)
        Me.txtFocus.TabIndex = 159
        Me.txtFocus.TabStop = False
        '
        'dlgAccountLists
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(704, 612)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblAccountType)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.pnStockMSG)
        Me.Controls.Add(Me.pnBankMSG)
        Me.Controls.Add(Me.pnEtcMsg)
        Me.Controls.Add(Me.pnCardMSG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAccountLists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.pnBankMSG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBankMSG.ResumeLayout(False)
        Me.pnBankMSG.PerformLayout()
        CType(Me.pnStockMSG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStockMSG.ResumeLayout(False)
        Me.pnStockMSG.PerformLayout()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riExcept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ricmbAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riLueAccountPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnCardMSG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCardMSG.ResumeLayout(False)
        Me.pnCardMSG.PerformLayout()
        CType(Me.pnEtcMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnEtcMsg.ResumeLayout(False)
        Me.pnEtcMsg.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnBankMSG As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnStockMSG As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riSelect As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents riExcept As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ritxtMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ricmbAccountType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents btNext As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btCancel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblReg As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMethod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOwner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAccountType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnCardMSG As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnEtcMsg As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents riLueAccountPart As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents txtFocus As System.Windows.Forms.TextBox
End Class
