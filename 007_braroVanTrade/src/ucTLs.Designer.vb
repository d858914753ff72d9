<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTLs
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
    '수정하려면 Windows Form 디자이너를 사용하십시오. Code Editor에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblItemName = New DevExpress.XtraEditors.LabelControl()
        Me.gcLists = New DevExpress.XtraGrid.GridControl()
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RItxtLMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RItxtRMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RIglueTrans = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RIglueViewTrans = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RITMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RIDateEdit = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RIchkNew = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RIimgcmb = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.ritxtTax = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ritxtService = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ritxtRowSum = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbArrangeType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblDate = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDateSelect = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblt3 = New DevExpress.XtraEditors.LabelControl()
        Me.nbItem = New DevExpress.XtraNavBar.NavBarControl()
        Me.lblRecentDate = New DevExpress.XtraEditors.LabelControl()
        Me.btRefresh = New System.Windows.Forms.PictureBox()
        Me.lblAccountPart = New DevExpress.XtraEditors.LabelControl()
        Me.lblAccountName = New DevExpress.XtraEditors.LabelControl()
        Me.btDel = New DevExpress.XtraEditors.LabelControl()
        Me.btEdit = New DevExpress.XtraEditors.LabelControl()
        Me.btAdd = New DevExpress.XtraEditors.LabelControl()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.glueAccount = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.riLueDispKey = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.glueAccountView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btRemove = New DevExpress.XtraEditors.LabelControl()
        Me.btBatchEdit = New DevExpress.XtraEditors.LabelControl()
        Me.btPaste = New DevExpress.XtraEditors.LabelControl()
        Me.btCopy = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.btAccountInfo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbInOut = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RItxtLMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RItxtRMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIglueTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIglueViewTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RITMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIDateEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIDateEdit.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIchkNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RIimgcmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ritxtRowSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbArrangeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDateSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nbItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riLueDispKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueAccountView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInOut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblItemName
        '
        Me.lblItemName.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblItemName.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.lblItemName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblItemName.Appearance.Options.UseBackColor = True
        Me.lblItemName.Appearance.Options.UseFont = True
        Me.lblItemName.Appearance.Options.UseForeColor = True
        Me.lblItemName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblItemName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblItemName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItemName.Location = New System.Drawing.Point(0, 31)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(165, 24)
        Me.lblItemName.TabIndex = 84
        Me.lblItemName.Tag = "3"
        Me.lblItemName.Text = "  계정과목             ▼"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gcLists.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.gcLists.Location = New System.Drawing.Point(171, 61)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RItxtLMoney, Me.RItxtRMoney, Me.RIglueTrans, Me.RITMoney, Me.RIDateEdit, Me.RIchkNew, Me.RIimgcmb, Me.ritxtTax, Me.ritxtService, Me.ritxtRowSum})
        Me.gcLists.ShowOnlyPredefinedDetails = True
        Me.gcLists.Size = New System.Drawing.Size(900, 633)
        Me.gcLists.TabIndex = 77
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
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.FooterPanel.BorderColor = System.Drawing.Color.White
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseBorderColor = True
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
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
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
        Me.gvLists.Appearance.SelectedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.gvLists.GridControl = Me.gcLists
        Me.gvLists.GroupRowHeight = 23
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
        Me.gvLists.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'RItxtLMoney
        '
        Me.RItxtLMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RItxtLMoney.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.RItxtLMoney.Appearance.Options.UseFont = True
        Me.RItxtLMoney.Appearance.Options.UseForeColor = True
        Me.RItxtLMoney.Appearance.Options.UseTextOptions = True
        Me.RItxtLMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RItxtLMoney.AutoHeight = False
        Me.RItxtLMoney.DisplayFormat.FormatString = "n0"
        Me.RItxtLMoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RItxtLMoney.EditFormat.FormatString = "n0"
        Me.RItxtLMoney.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RItxtLMoney.Mask.EditMask = "n0"
        Me.RItxtLMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RItxtLMoney.Name = "RItxtLMoney"
        '
        'RItxtRMoney
        '
        Me.RItxtRMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.RItxtRMoney.Appearance.ForeColor = System.Drawing.Color.Red
        Me.RItxtRMoney.Appearance.Options.UseFont = True
        Me.RItxtRMoney.Appearance.Options.UseForeColor = True
        Me.RItxtRMoney.Appearance.Options.UseTextOptions = True
        Me.RItxtRMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RItxtRMoney.AutoHeight = False
        Me.RItxtRMoney.DisplayFormat.FormatString = "n0"
        Me.RItxtRMoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RItxtRMoney.EditFormat.FormatString = "n0"
        Me.RItxtRMoney.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RItxtRMoney.Mask.EditMask = "n0"
        Me.RItxtRMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RItxtRMoney.Name = "RItxtRMoney"
        '
        'RIglueTrans
        '
        Me.RIglueTrans.AutoHeight = False
        Me.RIglueTrans.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RIglueTrans.CloseUpKey = New DevExpress.Utils.KeyShortcut(CType(((System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Space) _
            Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys))
        Me.RIglueTrans.Name = "RIglueTrans"
        Me.RIglueTrans.NullText = "[지정안함]"
        Me.RIglueTrans.View = Me.RIglueViewTrans
        '
        'RIglueViewTrans
        '
        Me.RIglueViewTrans.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.RIglueViewTrans.Name = "RIglueViewTrans"
        Me.RIglueViewTrans.OptionsBehavior.AutoExpandAllGroups = True
        Me.RIglueViewTrans.OptionsBehavior.Editable = False
        Me.RIglueViewTrans.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RIglueViewTrans.OptionsView.ShowGroupPanel = False
        '
        'RITMoney
        '
        Me.RITMoney.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.RITMoney.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.RITMoney.Appearance.Options.UseFont = True
        Me.RITMoney.Appearance.Options.UseForeColor = True
        Me.RITMoney.Appearance.Options.UseTextOptions = True
        Me.RITMoney.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.RITMoney.AutoHeight = False
        Me.RITMoney.DisplayFormat.FormatString = "n0"
        Me.RITMoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RITMoney.EditFormat.FormatString = "n0"
        Me.RITMoney.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RITMoney.Mask.EditMask = "n0"
        Me.RITMoney.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RITMoney.Name = "RITMoney"
        '
        'RIDateEdit
        '
        Me.RIDateEdit.AutoHeight = False
        Me.RIDateEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RIDateEdit.Name = "RIDateEdit"
        Me.RIDateEdit.NullDate = New Date(2009, 6, 15, 21, 4, 15, 265)
        Me.RIDateEdit.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RIchkNew
        '
        Me.RIchkNew.AllowGrayed = True
        Me.RIchkNew.AutoHeight = False
        Me.RIchkNew.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.RIchkNew.Name = "RIchkNew"
        Me.RIchkNew.PictureChecked = My.Resources.Resources.condition_on01
        Me.RIchkNew.PictureGrayed = My.Resources.Resources.condition_on02
        Me.RIchkNew.PictureUnchecked = My.Resources.Resources.condition_off
        Me.RIchkNew.ValueChecked = CType(1, Short)
        Me.RIchkNew.ValueGrayed = CType(2, Short)
        Me.RIchkNew.ValueUnchecked = CType(0, Short)
        '
        'RIimgcmb
        '
        Me.RIimgcmb.AutoHeight = False
        Me.RIimgcmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RIimgcmb.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RIimgcmb.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RIimgcmb.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("1", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("0", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("2", 2, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("3", 3, 2)})
        Me.RIimgcmb.Name = "RIimgcmb"
        '
        'ritxtTax
        '
        Me.ritxtTax.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.ritxtTax.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ritxtTax.Appearance.Options.UseFont = True
        Me.ritxtTax.Appearance.Options.UseForeColor = True
        Me.ritxtTax.Appearance.Options.UseTextOptions = True
        Me.ritxtTax.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtTax.AutoHeight = False
        Me.ritxtTax.Mask.EditMask = "n0"
        Me.ritxtTax.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtTax.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtTax.Name = "ritxtTax"
        '
        'ritxtService
        '
        Me.ritxtService.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.ritxtService.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ritxtService.Appearance.Options.UseFont = True
        Me.ritxtService.Appearance.Options.UseForeColor = True
        Me.ritxtService.Appearance.Options.UseTextOptions = True
        Me.ritxtService.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtService.AutoHeight = False
        Me.ritxtService.Mask.EditMask = "n0"
        Me.ritxtService.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtService.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtService.Name = "ritxtService"
        '
        'ritxtRowSum
        '
        Me.ritxtRowSum.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.ritxtRowSum.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.ritxtRowSum.Appearance.Options.UseFont = True
        Me.ritxtRowSum.Appearance.Options.UseForeColor = True
        Me.ritxtRowSum.Appearance.Options.UseTextOptions = True
        Me.ritxtRowSum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ritxtRowSum.AutoHeight = False
        Me.ritxtRowSum.Mask.EditMask = "n0"
        Me.ritxtRowSum.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ritxtRowSum.Mask.UseMaskAsDisplayFormat = True
        Me.ritxtRowSum.Name = "ritxtRowSum"
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(899, 31)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 24)
        Me.LabelControl1.TabIndex = 82
        Me.LabelControl1.Tag = "3"
        Me.LabelControl1.Text = " 정리상태"
        '
        'cmbArrangeType
        '
        Me.cmbArrangeType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbArrangeType.Location = New System.Drawing.Point(963, 34)
        Me.cmbArrangeType.Name = "cmbArrangeType"
        Me.cmbArrangeType.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbArrangeType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbArrangeType.Properties.Appearance.Options.UseFont = True
        Me.cmbArrangeType.Properties.Appearance.Options.UseForeColor = True
        Me.cmbArrangeType.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbArrangeType.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.cmbArrangeType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cmbArrangeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArrangeType.Properties.Items.AddRange(New Object() {"전체", "on(청색_원본상태)", "on(편집/자동정리)", "off(수동입력거래)", "계정과목 분류", "계정과목 미분류", "휴일거래"})
        Me.cmbArrangeType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArrangeType.Size = New System.Drawing.Size(105, 18)
        Me.cmbArrangeType.TabIndex = 81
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
        Me.lblDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDate.Location = New System.Drawing.Point(915, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(156, 24)
        Me.lblDate.TabIndex = 71
        Me.lblDate.Tag = "3"
        Me.lblDate.Text = "2013-06-01 ~ 2014-05-51"
        '
        'cmbDateSelect
        '
        Me.cmbDateSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDateSelect.Location = New System.Drawing.Point(832, 3)
        Me.cmbDateSelect.Name = "cmbDateSelect"
        Me.cmbDateSelect.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbDateSelect.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbDateSelect.Properties.Appearance.Options.UseFont = True
        Me.cmbDateSelect.Properties.Appearance.Options.UseForeColor = True
        Me.cmbDateSelect.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cmbDateSelect.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDateSelect.Properties.PopupFormMinSize = New System.Drawing.Size(0, 310)
        Me.cmbDateSelect.Properties.PopupFormSize = New System.Drawing.Size(0, 310)
        Me.cmbDateSelect.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDateSelect.Size = New System.Drawing.Size(82, 18)
        Me.cmbDateSelect.TabIndex = 70
        Me.cmbDateSelect.TabStop = False
        '
        'lblt3
        '
        Me.lblt3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblt3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblt3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblt3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblt3.Appearance.Options.UseBackColor = True
        Me.lblt3.Appearance.Options.UseFont = True
        Me.lblt3.Appearance.Options.UseForeColor = True
        Me.lblt3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblt3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblt3.Location = New System.Drawing.Point(762, 0)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(68, 24)
        Me.lblt3.TabIndex = 69
        Me.lblt3.Tag = "3"
        Me.lblt3.Text = "  기간변경"
        '
        'nbItem
        '
        Me.nbItem.ActiveGroup = Nothing
        Me.nbItem.AllowSelectedLink = True
        Me.nbItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbItem.Appearance.GroupHeader.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.GroupHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.GroupHeader.Options.UseFont = True
        Me.nbItem.Appearance.GroupHeader.Options.UseForeColor = True
        Me.nbItem.Appearance.GroupHeaderActive.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.GroupHeaderActive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.GroupHeaderActive.Options.UseFont = True
        Me.nbItem.Appearance.GroupHeaderActive.Options.UseForeColor = True
        Me.nbItem.Appearance.GroupHeaderHotTracked.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.GroupHeaderHotTracked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.GroupHeaderHotTracked.Options.UseFont = True
        Me.nbItem.Appearance.GroupHeaderHotTracked.Options.UseForeColor = True
        Me.nbItem.Appearance.GroupHeaderPressed.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.GroupHeaderPressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.GroupHeaderPressed.Options.UseFont = True
        Me.nbItem.Appearance.GroupHeaderPressed.Options.UseForeColor = True
        Me.nbItem.Appearance.Hint.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.Hint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.Hint.Options.UseFont = True
        Me.nbItem.Appearance.Hint.Options.UseForeColor = True
        Me.nbItem.Appearance.Item.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nbItem.Appearance.Item.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.Item.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.Item.Options.UseBackColor = True
        Me.nbItem.Appearance.Item.Options.UseFont = True
        Me.nbItem.Appearance.Item.Options.UseForeColor = True
        Me.nbItem.Appearance.ItemActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nbItem.Appearance.ItemActive.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.ItemActive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.ItemActive.Options.UseBackColor = True
        Me.nbItem.Appearance.ItemActive.Options.UseFont = True
        Me.nbItem.Appearance.ItemActive.Options.UseForeColor = True
        Me.nbItem.Appearance.ItemHotTracked.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.ItemHotTracked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.ItemHotTracked.Options.UseFont = True
        Me.nbItem.Appearance.ItemHotTracked.Options.UseForeColor = True
        Me.nbItem.Appearance.ItemPressed.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.ItemPressed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.ItemPressed.Options.UseFont = True
        Me.nbItem.Appearance.ItemPressed.Options.UseForeColor = True
        Me.nbItem.Appearance.LinkDropTarget.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.nbItem.Appearance.LinkDropTarget.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.LinkDropTarget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.LinkDropTarget.Options.UseBackColor = True
        Me.nbItem.Appearance.LinkDropTarget.Options.UseFont = True
        Me.nbItem.Appearance.LinkDropTarget.Options.UseForeColor = True
        Me.nbItem.Appearance.NavigationPaneHeader.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.NavigationPaneHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.NavigationPaneHeader.Options.UseFont = True
        Me.nbItem.Appearance.NavigationPaneHeader.Options.UseForeColor = True
        Me.nbItem.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.nbItem.DragDropFlags = CType((DevExpress.XtraNavBar.NavBarDragDrop.AllowDrop Or DevExpress.XtraNavBar.NavBarDragDrop.AllowOuterDrop), DevExpress.XtraNavBar.NavBarDragDrop)
        Me.nbItem.Location = New System.Drawing.Point(0, 60)
        Me.nbItem.LookAndFeel.UseDefaultLookAndFeel = False
        Me.nbItem.LookAndFeel.UseWindowsXPTheme = True
        Me.nbItem.Name = "nbItem"
        Me.nbItem.OptionsNavPane.ExpandedWidth = 224
        Me.nbItem.Size = New System.Drawing.Size(165, 634)
        Me.nbItem.SkinExplorerBarViewScrollStyle = DevExpress.XtraNavBar.SkinExplorerBarViewScrollStyle.ScrollBar
        Me.nbItem.TabIndex = 78
        Me.nbItem.Text = "NavBarControl1"
        Me.nbItem.View = New DevExpress.XtraNavBar.ViewInfo.StandardSkinExplorerBarViewInfoRegistrator("Black")
        '
        'lblRecentDate
        '
        Me.lblRecentDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRecentDate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblRecentDate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblRecentDate.Appearance.Options.UseFont = True
        Me.lblRecentDate.Appearance.Options.UseForeColor = True
        Me.lblRecentDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRecentDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblRecentDate.Location = New System.Drawing.Point(573, -1)
        Me.lblRecentDate.Name = "lblRecentDate"
        Me.lblRecentDate.Size = New System.Drawing.Size(183, 24)
        Me.lblRecentDate.TabIndex = 89
        Me.lblRecentDate.Text = "최종조회 : 2999-12-31 22:22:22"
        Me.lblRecentDate.Visible = False
        '
        'btRefresh
        '
        Me.btRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.btRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btRefresh.Location = New System.Drawing.Point(675, 4)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(55, 16)
        Me.btRefresh.TabIndex = 88
        Me.btRefresh.TabStop = False
        Me.btRefresh.Tag = "button_14"
        Me.btRefresh.Visible = False
        '
        'lblAccountPart
        '
        Me.lblAccountPart.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.lblAccountPart.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblAccountPart.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblAccountPart.Appearance.Options.UseBackColor = True
        Me.lblAccountPart.Appearance.Options.UseFont = True
        Me.lblAccountPart.Appearance.Options.UseForeColor = True
        Me.lblAccountPart.Appearance.Options.UseTextOptions = True
        Me.lblAccountPart.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAccountPart.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountPart.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountPart.Location = New System.Drawing.Point(0, 0)
        Me.lblAccountPart.Name = "lblAccountPart"
        Me.lblAccountPart.Size = New System.Drawing.Size(100, 24)
        Me.lblAccountPart.TabIndex = 86
        Me.lblAccountPart.Text = "기타자산"
        '
        'lblAccountName
        '
        Me.lblAccountName.Appearance.BackColor = System.Drawing.Color.White
        Me.lblAccountName.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblAccountName.Appearance.Options.UseBackColor = True
        Me.lblAccountName.Appearance.Options.UseFont = True
        Me.lblAccountName.Appearance.Options.UseForeColor = True
        Me.lblAccountName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblAccountName.Location = New System.Drawing.Point(100, 2)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(345, 20)
        Me.lblAccountName.TabIndex = 90
        Me.lblAccountName.Text = "   장부명"
        '
        'btDel
        '
        Me.btDel.Appearance.BackColor = System.Drawing.Color.White
        Me.btDel.Appearance.Options.UseBackColor = True
        Me.btDel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDel.Location = New System.Drawing.Point(315, 31)
        Me.btDel.Name = "btDel"
        Me.btDel.Size = New System.Drawing.Size(66, 24)
        Me.btDel.TabIndex = 93
        Me.btDel.Tag = "bt_del"
        '
        'btEdit
        '
        Me.btEdit.Appearance.BackColor = System.Drawing.Color.White
        Me.btEdit.Appearance.Options.UseBackColor = True
        Me.btEdit.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btEdit.Location = New System.Drawing.Point(243, 31)
        Me.btEdit.Name = "btEdit"
        Me.btEdit.Size = New System.Drawing.Size(66, 24)
        Me.btEdit.TabIndex = 92
        Me.btEdit.Tag = "bt_modify"
        '
        'btAdd
        '
        Me.btAdd.Appearance.BackColor = System.Drawing.Color.White
        Me.btAdd.Appearance.Options.UseBackColor = True
        Me.btAdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btAdd.Location = New System.Drawing.Point(171, 31)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(66, 24)
        Me.btAdd.TabIndex = 91
        Me.btAdd.Tag = "bt_insert"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'glueAccount
        '
        Me.glueAccount.EditValue = ""
        Me.glueAccount.Location = New System.Drawing.Point(428, 3)
        Me.glueAccount.Name = "glueAccount"
        Me.glueAccount.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccount.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccount.Properties.Appearance.Options.UseFont = True
        Me.glueAccount.Properties.Appearance.Options.UseForeColor = True
        Me.glueAccount.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.glueAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.glueAccount.Properties.NullText = ""
        Me.glueAccount.Properties.PopupFormMinSize = New System.Drawing.Size(480, 350)
        Me.glueAccount.Properties.PopupFormSize = New System.Drawing.Size(500, 400)
        Me.glueAccount.Properties.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riLueDispKey})
        Me.glueAccount.Properties.View = Me.glueAccountView
        Me.glueAccount.Size = New System.Drawing.Size(17, 18)
        Me.glueAccount.TabIndex = 94
        '
        'riLueDispKey
        '
        Me.riLueDispKey.AutoHeight = False
        Me.riLueDispKey.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riLueDispKey.Name = "riLueDispKey"
        '
        'glueAccountView
        '
        Me.glueAccountView.Appearance.ColumnFilterButton.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.ColumnFilterButton.Options.UseFont = True
        Me.glueAccountView.Appearance.ColumnFilterButtonActive.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.ColumnFilterButtonActive.Options.UseFont = True
        Me.glueAccountView.Appearance.CustomizationFormHint.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.CustomizationFormHint.Options.UseFont = True
        Me.glueAccountView.Appearance.DetailTip.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.DetailTip.Options.UseFont = True
        Me.glueAccountView.Appearance.Empty.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.Empty.Options.UseFont = True
        Me.glueAccountView.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.EvenRow.Options.UseFont = True
        Me.glueAccountView.Appearance.FilterCloseButton.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FilterCloseButton.Options.UseFont = True
        Me.glueAccountView.Appearance.FilterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FilterPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.FixedLine.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FixedLine.Options.UseFont = True
        Me.glueAccountView.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.FocusedCell.Options.UseFont = True
        Me.glueAccountView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.glueAccountView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.glueAccountView.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.FocusedRow.Options.UseFont = True
        Me.glueAccountView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FooterPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupButton.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupButton.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupFooter.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.GroupRow.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.HeaderPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.HideSelectionRow.Options.UseFont = True
        Me.glueAccountView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.HorzLine.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.HorzLine.Options.UseFont = True
        Me.glueAccountView.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.OddRow.Options.UseFont = True
        Me.glueAccountView.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.Preview.Options.UseFont = True
        Me.glueAccountView.Appearance.Preview.Options.UseForeColor = True
        Me.glueAccountView.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.Row.Options.UseFont = True
        Me.glueAccountView.Appearance.Row.Options.UseForeColor = True
        Me.glueAccountView.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.RowSeparator.Options.UseFont = True
        Me.glueAccountView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.glueAccountView.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.SelectedRow.Options.UseFont = True
        Me.glueAccountView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.TopNewRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.TopNewRow.Options.UseFont = True
        Me.glueAccountView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.glueAccountView.Name = "glueAccountView"
        Me.glueAccountView.OptionsBehavior.AutoExpandAllGroups = True
        Me.glueAccountView.OptionsBehavior.Editable = False
        Me.glueAccountView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.glueAccountView.OptionsView.ShowGroupPanel = False
        Me.glueAccountView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'btRemove
        '
        Me.btRemove.Appearance.BackColor = System.Drawing.Color.White
        Me.btRemove.Appearance.Options.UseBackColor = True
        Me.btRemove.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btRemove.Location = New System.Drawing.Point(387, 31)
        Me.btRemove.Name = "btRemove"
        Me.btRemove.Size = New System.Drawing.Size(66, 24)
        Me.btRemove.TabIndex = 95
        Me.btRemove.Tag = "bt_switch_nonsorted"
        '
        'btBatchEdit
        '
        Me.btBatchEdit.Appearance.BackColor = System.Drawing.Color.White
        Me.btBatchEdit.Appearance.Options.UseBackColor = True
        Me.btBatchEdit.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btBatchEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBatchEdit.Location = New System.Drawing.Point(459, 31)
        Me.btBatchEdit.Name = "btBatchEdit"
        Me.btBatchEdit.Size = New System.Drawing.Size(66, 24)
        Me.btBatchEdit.TabIndex = 97
        Me.btBatchEdit.Tag = "bt_batch_edit"
        '
        'btPaste
        '
        Me.btPaste.Appearance.BackColor = System.Drawing.Color.White
        Me.btPaste.Appearance.Options.UseBackColor = True
        Me.btPaste.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btPaste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPaste.Location = New System.Drawing.Point(603, 31)
        Me.btPaste.Name = "btPaste"
        Me.btPaste.Size = New System.Drawing.Size(66, 24)
        Me.btPaste.TabIndex = 100
        Me.btPaste.Tag = "bt_paste"
        '
        'btCopy
        '
        Me.btCopy.Appearance.BackColor = System.Drawing.Color.White
        Me.btCopy.Appearance.Options.UseBackColor = True
        Me.btCopy.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCopy.Location = New System.Drawing.Point(531, 31)
        Me.btCopy.Name = "btCopy"
        Me.btCopy.Size = New System.Drawing.Size(66, 24)
        Me.btCopy.TabIndex = 99
        Me.btCopy.Tag = "bt_copy"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(956, 31)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(115, 24)
        Me.LabelControl2.TabIndex = 101
        Me.LabelControl2.Tag = "bt_paste"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(99, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(348, 24)
        Me.LabelControl3.TabIndex = 102
        Me.LabelControl3.Tag = "bt_paste"
        '
        'LabelControl4
        '
        Me.LabelControl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(829, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(87, 24)
        Me.LabelControl4.TabIndex = 103
        Me.LabelControl4.Tag = "bt_paste"
        '
        'btAccountInfo
        '
        Me.btAccountInfo.Appearance.BackColor = System.Drawing.Color.White
        Me.btAccountInfo.Appearance.Options.UseBackColor = True
        Me.btAccountInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btAccountInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btAccountInfo.Location = New System.Drawing.Point(480, -1)
        Me.btAccountInfo.Name = "btAccountInfo"
        Me.btAccountInfo.Size = New System.Drawing.Size(87, 24)
        Me.btAccountInfo.TabIndex = 104
        Me.btAccountInfo.Tag = "bt_see_account_info"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(823, 31)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(70, 24)
        Me.LabelControl5.TabIndex = 106
        Me.LabelControl5.Tag = "bt_paste"
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(766, 31)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(58, 24)
        Me.LabelControl6.TabIndex = 105
        Me.LabelControl6.Tag = "3"
        Me.LabelControl6.Text = " 입/출금"
        '
        'cmbInOut
        '
        Me.cmbInOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInOut.Location = New System.Drawing.Point(829, 34)
        Me.cmbInOut.Name = "cmbInOut"
        Me.cmbInOut.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbInOut.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbInOut.Properties.Appearance.Options.UseFont = True
        Me.cmbInOut.Properties.Appearance.Options.UseForeColor = True
        Me.cmbInOut.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbInOut.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.cmbInOut.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cmbInOut.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbInOut.Properties.Items.AddRange(New Object() {"모두", "입금", "출금"})
        Me.cmbInOut.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbInOut.Size = New System.Drawing.Size(60, 18)
        Me.cmbInOut.TabIndex = 80
        '
        'ucTLs
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.cmbInOut)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.btAccountInfo)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.cmbArrangeType)
        Me.Controls.Add(Me.cmbDateSelect)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.lblt3)
        Me.Controls.Add(Me.btPaste)
        Me.Controls.Add(Me.btCopy)
        Me.Controls.Add(Me.btBatchEdit)
        Me.Controls.Add(Me.btRemove)
        Me.Controls.Add(Me.glueAccount)
        Me.Controls.Add(Me.btDel)
        Me.Controls.Add(Me.btEdit)
        Me.Controls.Add(Me.btAdd)
        Me.Controls.Add(Me.btRefresh)
        Me.Controls.Add(Me.lblAccountPart)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.nbItem)
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.lblRecentDate)
        Me.Name = "ucTLs"
        Me.Size = New System.Drawing.Size(1071, 694)
        CType(Me.gcLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RItxtLMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RItxtRMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIglueTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIglueViewTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RITMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIDateEdit.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIDateEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIchkNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RIimgcmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ritxtRowSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbArrangeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDateSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nbItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riLueDispKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueAccountView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInOut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblItemName As DevExpress.XtraEditors.LabelControl
    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Friend WithEvents RItxtLMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RItxtRMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RIglueTrans As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RIglueViewTrans As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RITMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RIDateEdit As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RIchkNew As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RIimgcmb As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents ritxtTax As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ritxtService As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ritxtRowSum As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbArrangeType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDateSelect As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblt3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents nbItem As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents lblRecentDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents lblAccountPart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btDel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btAdd As DevExpress.XtraEditors.LabelControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents glueAccount As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents glueAccountView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riLueDispKey As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Public WithEvents lblDate As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblAccountName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btRemove As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btBatchEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btPaste As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btCopy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btAccountInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbInOut As DevExpress.XtraEditors.ComboBoxEdit

End Class
