<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCashFlow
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
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cmbMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.riBMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.lueDispKey = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.riRMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.riLMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.gcSum = New DevExpress.XtraGrid.GridControl
        Me.gvSum = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.btCashSelect = New DevExpress.XtraEditors.LabelControl
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        CType(Me.cmbMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riBMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riRMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riLMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(115, 28)
        Me.LabelControl4.TabIndex = 145
        Me.LabelControl4.Text = "  기간"
        '
        'cmbMonth
        '
        Me.cmbMonth.Location = New System.Drawing.Point(226, 4)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbMonth.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbMonth.Properties.Appearance.Options.UseFont = True
        Me.cmbMonth.Properties.Appearance.Options.UseForeColor = True
        Me.cmbMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMonth.Properties.Items.AddRange(New Object() {"01 월", "02 월", "03 월", "04 월", "05 월", "06 월", "07 월", "08 월", "09 월", "10 월", "11 월", "12 월", "1/4 분기", "2/4 분기", "3/4 분기", "4/4 분기", "전반기", "후반기", "년"})
        Me.cmbMonth.Properties.PopupFormMinSize = New System.Drawing.Size(0, 330)
        Me.cmbMonth.Properties.PopupFormSize = New System.Drawing.Size(0, 330)
        Me.cmbMonth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbMonth.Size = New System.Drawing.Size(108, 20)
        Me.cmbMonth.TabIndex = 148
        '
        'cmbYear
        '
        Me.cmbYear.Location = New System.Drawing.Point(120, 4)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYear.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYear.Properties.Appearance.Options.UseFont = True
        Me.cmbYear.Properties.Appearance.Options.UseForeColor = True
        Me.cmbYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYear.Properties.PopupFormMinSize = New System.Drawing.Size(0, 180)
        Me.cmbYear.Properties.PopupFormSize = New System.Drawing.Size(0, 180)
        Me.cmbYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYear.Size = New System.Drawing.Size(100, 20)
        Me.cmbYear.TabIndex = 147
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(114, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(228, 28)
        Me.LabelControl3.TabIndex = 146
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcLists.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.gcLists.Location = New System.Drawing.Point(0, 34)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riBMoney, Me.lueDispKey, Me.riRMoney, Me.riLMoney})
        Me.gcLists.ShowOnlyPredefinedDetails = True
        Me.gcLists.Size = New System.Drawing.Size(1070, 434)
        Me.gcLists.TabIndex = 149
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
        Me.gvLists.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 25
        Me.gvLists.LevelIndent = 30
        Me.gvLists.Name = "gvLists"
        Me.gvLists.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvLists.OptionsBehavior.Editable = False
        Me.gvLists.OptionsCustomization.AllowColumnMoving = False
        Me.gvLists.OptionsCustomization.AllowColumnResizing = False
        Me.gvLists.OptionsCustomization.AllowFilter = False
        Me.gvLists.OptionsFilter.AllowFilterEditor = False
        Me.gvLists.OptionsLayout.StoreVisualOptions = False
        Me.gvLists.OptionsMenu.EnableColumnMenu = False
        Me.gvLists.OptionsMenu.EnableFooterMenu = False
        Me.gvLists.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvLists.OptionsPrint.AutoWidth = False
        Me.gvLists.OptionsPrint.ExpandAllDetails = True
        Me.gvLists.OptionsPrint.PrintDetails = True
        Me.gvLists.OptionsPrint.PrintPreview = True
        Me.gvLists.OptionsPrint.UsePrintStyles = True
        Me.gvLists.OptionsSelection.MultiSelect = True
        Me.gvLists.OptionsView.EnableAppearanceEvenRow = True
        Me.gvLists.OptionsView.EnableAppearanceOddRow = True
        Me.gvLists.OptionsView.ShowDetailButtons = False
        Me.gvLists.OptionsView.ShowFooter = True
        Me.gvLists.OptionsView.ShowGroupPanel = False
        Me.gvLists.PaintStyleName = "Flat"
        Me.gvLists.RowHeight = 25
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
        '
        'riBMoney
        '
        Me.riBMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riBMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.riBMoney.Appearance.Options.UseFont = True
        Me.riBMoney.Appearance.Options.UseForeColor = True
        Me.riBMoney.Appearance.Options.UseTextOptions = True
        Me.riBMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riBMoney.AutoHeight = False
        Me.riBMoney.Mask.EditMask = "n0"
        Me.riBMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riBMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riBMoney.Name = "riBMoney"
        '
        'lueDispKey
        '
        Me.lueDispKey.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueDispKey.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.lueDispKey.Appearance.Options.UseFont = True
        Me.lueDispKey.Appearance.Options.UseForeColor = True
        Me.lueDispKey.AutoHeight = False
        Me.lueDispKey.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueDispKey.Name = "lueDispKey"
        '
        'riRMoney
        '
        Me.riRMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riRMoney.Appearance.ForeColor = System.Drawing.Color.Red
        Me.riRMoney.Appearance.Options.UseFont = True
        Me.riRMoney.Appearance.Options.UseForeColor = True
        Me.riRMoney.Appearance.Options.UseTextOptions = True
        Me.riRMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riRMoney.AutoHeight = False
        Me.riRMoney.Mask.EditMask = "n0"
        Me.riRMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riRMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riRMoney.Name = "riRMoney"
        '
        'riLMoney
        '
        Me.riLMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.riLMoney.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.riLMoney.Appearance.Options.UseFont = True
        Me.riLMoney.Appearance.Options.UseForeColor = True
        Me.riLMoney.Appearance.Options.UseTextOptions = True
        Me.riLMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.riLMoney.AutoHeight = False
        Me.riLMoney.Mask.EditMask = "n0"
        Me.riLMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.riLMoney.Mask.UseMaskAsDisplayFormat = True
        Me.riLMoney.Name = "riLMoney"
        '
        'gcSum
        '
        Me.gcSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcSum.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.gcSum.Location = New System.Drawing.Point(0, 474)
        Me.gcSum.MainView = Me.gvSum
        Me.gcSum.Name = "gcSum"
        Me.gcSum.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.gcSum.ShowOnlyPredefinedDetails = True
        Me.gcSum.Size = New System.Drawing.Size(1070, 235)
        Me.gcSum.TabIndex = 150
        Me.gcSum.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvSum})
        '
        'gvSum
        '
        Me.gvSum.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.gvSum.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvSum.Appearance.EvenRow.Options.UseFont = True
        Me.gvSum.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvSum.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvSum.Appearance.FocusedCell.Options.UseFont = True
        Me.gvSum.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvSum.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvSum.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvSum.Appearance.FocusedRow.Options.UseFont = True
        Me.gvSum.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvSum.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvSum.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvSum.Appearance.FooterPanel.Options.UseFont = True
        Me.gvSum.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvSum.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvSum.Appearance.GroupFooter.Options.UseFont = True
        Me.gvSum.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.GroupPanel.Options.UseFont = True
        Me.gvSum.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvSum.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvSum.Appearance.GroupRow.Options.UseFont = True
        Me.gvSum.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvSum.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvSum.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.gvSum.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvSum.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvSum.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvSum.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvSum.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvSum.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvSum.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvSum.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvSum.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvSum.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvSum.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvSum.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvSum.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.gvSum.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.OddRow.Options.UseBackColor = True
        Me.gvSum.Appearance.OddRow.Options.UseFont = True
        Me.gvSum.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.gvSum.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.Preview.Options.UseBackColor = True
        Me.gvSum.Appearance.Preview.Options.UseFont = True
        Me.gvSum.Appearance.Preview.Options.UseForeColor = True
        Me.gvSum.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.gvSum.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvSum.Appearance.Row.Options.UseBackColor = True
        Me.gvSum.Appearance.Row.Options.UseFont = True
        Me.gvSum.Appearance.Row.Options.UseForeColor = True
        Me.gvSum.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.RowSeparator.Options.UseFont = True
        Me.gvSum.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvSum.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvSum.Appearance.SelectedRow.Options.UseFont = True
        Me.gvSum.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvSum.Appearance.VertLine.Options.UseBackColor = True
        Me.gvSum.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvSum.Appearance.ViewCaption.Options.UseFont = True
        Me.gvSum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvSum.ColumnPanelRowHeight = 25
        Me.gvSum.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvSum.GridControl = Me.gcSum
        Me.gvSum.GroupRowHeight = 25
        Me.gvSum.LevelIndent = 30
        Me.gvSum.Name = "gvSum"
        Me.gvSum.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvSum.OptionsBehavior.Editable = False
        Me.gvSum.OptionsCustomization.AllowColumnMoving = False
        Me.gvSum.OptionsCustomization.AllowColumnResizing = False
        Me.gvSum.OptionsCustomization.AllowFilter = False
        Me.gvSum.OptionsFilter.AllowFilterEditor = False
        Me.gvSum.OptionsLayout.StoreVisualOptions = False
        Me.gvSum.OptionsMenu.EnableColumnMenu = False
        Me.gvSum.OptionsMenu.EnableFooterMenu = False
        Me.gvSum.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvSum.OptionsPrint.AutoWidth = False
        Me.gvSum.OptionsPrint.ExpandAllDetails = True
        Me.gvSum.OptionsPrint.PrintDetails = True
        Me.gvSum.OptionsPrint.PrintPreview = True
        Me.gvSum.OptionsPrint.UsePrintStyles = True
        Me.gvSum.OptionsSelection.MultiSelect = True
        Me.gvSum.OptionsView.EnableAppearanceEvenRow = True
        Me.gvSum.OptionsView.EnableAppearanceOddRow = True
        Me.gvSum.OptionsView.ShowDetailButtons = False
        Me.gvSum.OptionsView.ShowGroupPanel = False
        Me.gvSum.PaintStyleName = "Flat"
        Me.gvSum.RowHeight = 25
        Me.gvSum.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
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
        'btCashSelect
        '
        Me.btCashSelect.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.btCashSelect.Appearance.Options.UseBackColor = True
        Me.btCashSelect.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.btCashSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCashSelect.Location = New System.Drawing.Point(348, 4)
        Me.btCashSelect.Name = "btCashSelect"
        Me.btCashSelect.Size = New System.Drawing.Size(115, 21)
        Me.btCashSelect.TabIndex = 151
        Me.btCashSelect.Tag = "bt_cashselect"
        '
        'ucCashFlow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btCashSelect)
        Me.Controls.Add(Me.gcSum)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.cmbMonth)
        Me.Controls.Add(Me.cmbYear)
        Me.Controls.Add(Me.LabelControl3)
        Me.Name = "ucCashFlow"
        Me.Size = New System.Drawing.Size(1070, 709)
        CType(Me.cmbMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riBMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueDispKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riRMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riLMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Public WithEvents cmbMonth As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents cmbYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riBMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Public WithEvents gcSum As DevExpress.XtraGrid.GridControl
    Public WithEvents gvSum As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btCashSelect As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents lueDispKey As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents riRMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riLMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

End Class
