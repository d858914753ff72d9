<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCardSaleSum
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
        Dim AppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.gcCard = New DevExpress.XtraGrid.GridControl
        Me.gvCard = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Me.riTxtMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.riTxtRate = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cmbYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.gcCash = New DevExpress.XtraGrid.GridControl
        Me.gvCash = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.tmrStart = New System.Windows.Forms.Timer
        CType(Me.gcCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTxtMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTxtRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcCard
        '
        Me.gcCard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gcCard.Location = New System.Drawing.Point(0, 34)
        Me.gcCard.MainView = Me.gvCard
        Me.gcCard.Name = "gcCard"
        Me.gcCard.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riTxtMoney, Me.riTxtRate})
        Me.gcCard.Size = New System.Drawing.Size(941, 466)
        Me.gcCard.TabIndex = 141
        Me.gcCard.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCard})
        '
        'gvCard
        '
        Me.gvCard.Appearance.BandPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCard.Appearance.BandPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCard.Appearance.BandPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.BandPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.BandPanel.Options.UseBackColor = True
        Me.gvCard.Appearance.BandPanel.Options.UseBorderColor = True
        Me.gvCard.Appearance.BandPanel.Options.UseFont = True
        Me.gvCard.Appearance.BandPanel.Options.UseForeColor = True
        Me.gvCard.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.Empty.Options.UseBackColor = True
        Me.gvCard.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvCard.Appearance.EvenRow.Options.UseFont = True
        Me.gvCard.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCard.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvCard.Appearance.FocusedCell.Options.UseFont = True
        Me.gvCard.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvCard.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCard.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvCard.Appearance.FocusedRow.Options.UseFont = True
        Me.gvCard.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvCard.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvCard.Appearance.FooterPanel.Options.UseFont = True
        Me.gvCard.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvCard.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvCard.Appearance.GroupFooter.Options.UseFont = True
        Me.gvCard.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.GroupPanel.Options.UseFont = True
        Me.gvCard.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvCard.Appearance.GroupRow.Options.UseFont = True
        Me.gvCard.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvCard.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCard.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCard.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvCard.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvCard.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvCard.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvCard.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvCard.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvCard.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCard.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvCard.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvCard.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvCard.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvCard.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvCard.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.OddRow.Options.UseBackColor = True
        Me.gvCard.Appearance.OddRow.Options.UseFont = True
        Me.gvCard.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.Preview.Options.UseBackColor = True
        Me.gvCard.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvCard.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCard.Appearance.Row.Options.UseBackColor = True
        Me.gvCard.Appearance.Row.Options.UseFont = True
        Me.gvCard.Appearance.Row.Options.UseForeColor = True
        Me.gvCard.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.RowSeparator.Options.UseFont = True
        Me.gvCard.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCard.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvCard.Appearance.SelectedRow.Options.UseFont = True
        Me.gvCard.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvCard.Appearance.VertLine.Options.UseBackColor = True
        Me.gvCard.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCard.Appearance.ViewCaption.Options.UseFont = True
        Me.gvCard.AppearancePrint.BandPanel.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCard.AppearancePrint.BandPanel.Options.UseFont = True
        Me.gvCard.AppearancePrint.HeaderPanel.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCard.AppearancePrint.HeaderPanel.Options.UseFont = True
        Me.gvCard.AppearancePrint.Preview.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCard.AppearancePrint.Preview.Options.UseFont = True
        Me.gvCard.AppearancePrint.Row.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCard.AppearancePrint.Row.Options.UseFont = True
        Me.gvCard.BandPanelRowHeight = 25
        Me.gvCard.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvCard.ColumnPanelRowHeight = 25
        Me.gvCard.FooterPanelHeight = 25
        Me.gvCard.GridControl = Me.gcCard
        Me.gvCard.GroupRowHeight = 25
        Me.gvCard.LevelIndent = 100
        Me.gvCard.Name = "gvCard"
        Me.gvCard.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvCard.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvCard.OptionsBehavior.Editable = False
        Me.gvCard.OptionsCustomization.AllowColumnMoving = False
        Me.gvCard.OptionsCustomization.AllowFilter = False
        Me.gvCard.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvCard.OptionsCustomization.AllowSort = False
        Me.gvCard.OptionsFilter.AllowFilterEditor = False
        Me.gvCard.OptionsMenu.EnableColumnMenu = False
        Me.gvCard.OptionsMenu.EnableFooterMenu = False
        Me.gvCard.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvCard.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvCard.OptionsPrint.AutoWidth = False
        Me.gvCard.OptionsPrint.ExpandAllDetails = True
        Me.gvCard.OptionsPrint.PrintDetails = True
        Me.gvCard.OptionsPrint.PrintFilterInfo = True
        Me.gvCard.OptionsPrint.PrintPreview = True
        Me.gvCard.OptionsPrint.UsePrintStyles = True
        Me.gvCard.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvCard.OptionsView.ShowDetailButtons = False
        Me.gvCard.OptionsView.ShowGroupPanel = False
        Me.gvCard.PaintStyleName = "Flat"
        Me.gvCard.RowHeight = 25
        Me.gvCard.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'riTxtMoney
        '
        Me.riTxtMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riTxtMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riTxtMoney.Appearance.Options.UseFont = True
        Me.riTxtMoney.Appearance.Options.UseForeColor = True
        Me.riTxtMoney.Appearance.Options.UseTextOptions = True
        Me.riTxtMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riTxtMoney.AutoHeight = False
        Me.riTxtMoney.Mask.EditMask = "n0"
        Me.riTxtMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riTxtMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riTxtMoney.Name = "riTxtMoney"
        '
        'riTxtRate
        '
        Me.riTxtRate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riTxtRate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riTxtRate.Appearance.Options.UseFont = True
        Me.riTxtRate.Appearance.Options.UseForeColor = True
        Me.riTxtRate.Appearance.Options.UseTextOptions = True
        Me.riTxtRate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riTxtRate.AutoHeight = False
        Me.riTxtRate.Mask.EditMask = "f"
        Me.riTxtRate.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riTxtRate.Mask.UseMaskAsDisplayFormat = True
        Me.riTxtRate.Name = "riTxtRate"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseBorderColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(716, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(115, 28)
        Me.LabelControl4.TabIndex = 144
        Me.LabelControl4.Text = "  기간"
        '
        'cmbYear
        '
        Me.cmbYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbYear.Location = New System.Drawing.Point(836, 4)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYear.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYear.Properties.Appearance.Options.UseFont = True
        Me.cmbYear.Properties.Appearance.Options.UseForeColor = True
        Me.cmbYear.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        AppearanceObject3.BackColor = System.Drawing.Color.White
        AppearanceObject3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        AppearanceObject3.Options.UseBackColor = True
        AppearanceObject3.Options.UseForeColor = True
        Me.cmbYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), AppearanceObject3, "", Nothing, Nothing, True)})
        Me.cmbYear.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cmbYear.Properties.PopupFormMinSize = New System.Drawing.Size(0, 180)
        Me.cmbYear.Properties.PopupFormSize = New System.Drawing.Size(0, 180)
        Me.cmbYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYear.Size = New System.Drawing.Size(100, 20)
        Me.cmbYear.TabIndex = 146
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseBorderColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(830, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(111, 28)
        Me.LabelControl3.TabIndex = 145
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseBorderColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl1.Size = New System.Drawing.Size(115, 28)
        Me.LabelControl1.TabIndex = 147
        Me.LabelControl1.Text = "▣ 신용카드 매출"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseBorderColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(0, 506)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl2.Size = New System.Drawing.Size(115, 28)
        Me.LabelControl2.TabIndex = 148
        Me.LabelControl2.Text = "▣ 현금영수증 매출"
        '
        'gcCash
        '
        Me.gcCash.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcCash.Location = New System.Drawing.Point(0, 540)
        Me.gcCash.MainView = Me.gvCash
        Me.gcCash.Name = "gcCash"
        Me.gcCash.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
        Me.gcCash.Size = New System.Drawing.Size(941, 79)
        Me.gcCash.TabIndex = 149
        Me.gcCash.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCash})
        '
        'gvCash
        '
        Me.gvCash.Appearance.BandPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCash.Appearance.BandPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCash.Appearance.BandPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.BandPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.BandPanel.Options.UseBackColor = True
        Me.gvCash.Appearance.BandPanel.Options.UseBorderColor = True
        Me.gvCash.Appearance.BandPanel.Options.UseFont = True
        Me.gvCash.Appearance.BandPanel.Options.UseForeColor = True
        Me.gvCash.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.Empty.Options.UseBackColor = True
        Me.gvCash.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvCash.Appearance.EvenRow.Options.UseFont = True
        Me.gvCash.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCash.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvCash.Appearance.FocusedCell.Options.UseFont = True
        Me.gvCash.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvCash.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCash.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvCash.Appearance.FocusedRow.Options.UseFont = True
        Me.gvCash.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvCash.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvCash.Appearance.FooterPanel.Options.UseFont = True
        Me.gvCash.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvCash.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvCash.Appearance.GroupFooter.Options.UseFont = True
        Me.gvCash.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.GroupPanel.Options.UseFont = True
        Me.gvCash.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvCash.Appearance.GroupRow.Options.UseFont = True
        Me.gvCash.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvCash.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCash.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvCash.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvCash.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvCash.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvCash.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvCash.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvCash.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvCash.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCash.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvCash.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvCash.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvCash.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvCash.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvCash.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.OddRow.Options.UseBackColor = True
        Me.gvCash.Appearance.OddRow.Options.UseFont = True
        Me.gvCash.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.Preview.Options.UseBackColor = True
        Me.gvCash.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvCash.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvCash.Appearance.Row.Options.UseBackColor = True
        Me.gvCash.Appearance.Row.Options.UseFont = True
        Me.gvCash.Appearance.Row.Options.UseForeColor = True
        Me.gvCash.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.RowSeparator.Options.UseFont = True
        Me.gvCash.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvCash.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvCash.Appearance.SelectedRow.Options.UseFont = True
        Me.gvCash.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvCash.Appearance.VertLine.Options.UseBackColor = True
        Me.gvCash.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvCash.Appearance.ViewCaption.Options.UseFont = True
        Me.gvCash.AppearancePrint.BandPanel.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCash.AppearancePrint.BandPanel.Options.UseFont = True
        Me.gvCash.AppearancePrint.HeaderPanel.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCash.AppearancePrint.HeaderPanel.Options.UseFont = True
        Me.gvCash.AppearancePrint.Preview.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCash.AppearancePrint.Preview.Options.UseFont = True
        Me.gvCash.AppearancePrint.Row.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvCash.AppearancePrint.Row.Options.UseFont = True
        Me.gvCash.BandPanelRowHeight = 25
        Me.gvCash.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvCash.ColumnPanelRowHeight = 25
        Me.gvCash.FooterPanelHeight = 25
        Me.gvCash.GridControl = Me.gcCash
        Me.gvCash.GroupRowHeight = 25
        Me.gvCash.LevelIndent = 100
        Me.gvCash.Name = "gvCash"
        Me.gvCash.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvCash.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvCash.OptionsBehavior.Editable = False
        Me.gvCash.OptionsCustomization.AllowColumnMoving = False
        Me.gvCash.OptionsCustomization.AllowFilter = False
        Me.gvCash.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvCash.OptionsCustomization.AllowSort = False
        Me.gvCash.OptionsFilter.AllowFilterEditor = False
        Me.gvCash.OptionsMenu.EnableColumnMenu = False
        Me.gvCash.OptionsMenu.EnableFooterMenu = False
        Me.gvCash.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvCash.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvCash.OptionsPrint.AutoWidth = False
        Me.gvCash.OptionsPrint.ExpandAllDetails = True
        Me.gvCash.OptionsPrint.PrintDetails = True
        Me.gvCash.OptionsPrint.PrintFilterInfo = True
        Me.gvCash.OptionsPrint.PrintPreview = True
        Me.gvCash.OptionsPrint.UsePrintStyles = True
        Me.gvCash.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvCash.OptionsView.ShowDetailButtons = False
        Me.gvCash.OptionsView.ShowGroupPanel = False
        Me.gvCash.PaintStyleName = "Flat"
        Me.gvCash.RowHeight = 25
        Me.gvCash.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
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
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RepositoryItemTextEdit2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.RepositoryItemTextEdit2.Appearance.Options.UseFont = True
        Me.RepositoryItemTextEdit2.Appearance.Options.UseForeColor = True
        Me.RepositoryItemTextEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "f"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit2.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'tmrStart
        '
        '
        'ucCardSaleSum
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.gcCash)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.cmbYear)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.gcCard)
        Me.Name = "ucCardSaleSum"
        Me.Size = New System.Drawing.Size(941, 622)
        CType(Me.gcCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTxtMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTxtRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents gcCard As DevExpress.XtraGrid.GridControl
    Public WithEvents gvCard As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents riTxtMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riTxtRate As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Public WithEvents cmbYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Public WithEvents gcCash As DevExpress.XtraGrid.GridControl
    Public WithEvents gvCash As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tmrStart As System.Windows.Forms.Timer

End Class
