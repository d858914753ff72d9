Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTListsCommon
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.lblItemName = New DevExpress.XtraEditors.LabelControl
        Me.gcLists = New DevExpress.XtraGrid.GridControl
        Me.gvLists = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RItxtLMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RItxtRMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RIglueTrans = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RIglueViewTrans = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RITMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RIDateEdit = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RIchkNew = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RIimgcmb = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
        Me.ritxtTax = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ritxtService = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.ritxtRowSum = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.nbItem = New DevExpress.XtraNavBar.NavBarControl
        Me.lblRemoveItemLink = New DevExpress.XtraEditors.LabelControl
        Me.btDel = New System.Windows.Forms.PictureBox
        Me.btEdit = New System.Windows.Forms.PictureBox
        Me.btAdd = New System.Windows.Forms.PictureBox
        Me.btCopy = New System.Windows.Forms.PictureBox
        Me.btPaste = New System.Windows.Forms.PictureBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cmbInOut = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnInOut = New DevExpress.XtraEditors.PanelControl
        Me.pnItem = New DevExpress.XtraEditors.PanelControl
        Me.cmbItems = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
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
        CType(Me.nbItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btPaste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInOut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnInOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnInOut.SuspendLayout()
        CType(Me.pnItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnItem.SuspendLayout()
        CType(Me.cmbItems.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrStart
        '
        '
        'lblItemName
        '
        Me.lblItemName.AllowDrop = True
        Me.lblItemName.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblItemName.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblItemName.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.lblItemName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblItemName.Appearance.Options.UseBackColor = True
        Me.lblItemName.Appearance.Options.UseBorderColor = True
        Me.lblItemName.Appearance.Options.UseFont = True
        Me.lblItemName.Appearance.Options.UseForeColor = True
        Me.lblItemName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblItemName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblItemName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblItemName.Location = New System.Drawing.Point(0, 0)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblItemName.Size = New System.Drawing.Size(167, 24)
        Me.lblItemName.TabIndex = 87
        Me.lblItemName.Tag = "3"
        Me.lblItemName.Text = "자동분류 설정"
        '
        'gcLists
        '
        Me.gcLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gcLists.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.gcLists.Location = New System.Drawing.Point(173, 30)
        Me.gcLists.MainView = Me.gvLists
        Me.gcLists.Name = "gcLists"
        Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RItxtLMoney, Me.RItxtRMoney, Me.RIglueTrans, Me.RITMoney, Me.RIDateEdit, Me.RIchkNew, Me.RIimgcmb, Me.ritxtTax, Me.ritxtService, Me.ritxtRowSum})
        Me.gcLists.ShowOnlyPredefinedDetails = True
        Me.gcLists.Size = New System.Drawing.Size(778, 581)
        Me.gcLists.TabIndex = 85
        Me.gcLists.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLists})
        '
        'gvLists
        '
        Me.gvLists.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Empty.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvLists.Appearance.EvenRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedCell.Options.UseFont = True
        Me.gvLists.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvLists.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.FocusedRow.Options.UseFont = True
        Me.gvLists.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.FooterPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupFooter.Options.UseFont = True
        Me.gvLists.Appearance.GroupFooter.Options.UseForeColor = True
        Me.gvLists.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupPanel.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvLists.Appearance.GroupRow.Options.UseFont = True
        Me.gvLists.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvLists.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvLists.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvLists.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvLists.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvLists.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvLists.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvLists.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.OddRow.Options.UseBackColor = True
        Me.gvLists.Appearance.OddRow.Options.UseFont = True
        Me.gvLists.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvLists.Appearance.Preview.Options.UseBackColor = True
        Me.gvLists.Appearance.Preview.Options.UseFont = True
        Me.gvLists.Appearance.Preview.Options.UseForeColor = True
        Me.gvLists.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.Row.Options.UseBackColor = True
        Me.gvLists.Appearance.Row.Options.UseFont = True
        Me.gvLists.Appearance.Row.Options.UseForeColor = True
        Me.gvLists.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.RowSeparator.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.gvLists.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.gvLists.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvLists.Appearance.SelectedRow.Options.UseFont = True
        Me.gvLists.Appearance.SelectedRow.Options.UseForeColor = True
        Me.gvLists.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.gvLists.Appearance.VertLine.Options.UseBackColor = True
        Me.gvLists.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvLists.Appearance.ViewCaption.Options.UseFont = True
        Me.gvLists.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvLists.ColumnPanelRowHeight = 25
        Me.gvLists.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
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
        Me.RIglueTrans.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Space)
        Me.RIglueTrans.Name = "RIglueTrans"
        Me.RIglueTrans.NullText = "[지정안함]"
        Me.RIglueTrans.View = Me.RIglueViewTrans
        '
        'RIglueViewTrans
        '
        Me.RIglueViewTrans.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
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
        Me.RIDateEdit.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        'nbItem
        '
        Me.nbItem.ActiveGroup = Nothing
        Me.nbItem.AllowSelectedLink = True
        Me.nbItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nbItem.Appearance.Background.BackColor = System.Drawing.Color.White
        Me.nbItem.Appearance.Background.Options.UseBackColor = True
        Me.nbItem.Appearance.Button.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nbItem.Appearance.Button.Options.UseForeColor = True
        Me.nbItem.Appearance.GroupHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.nbItem.Appearance.GroupHeader.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.nbItem.Appearance.GroupHeader.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.GroupHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.GroupHeader.Options.UseBackColor = True
        Me.nbItem.Appearance.GroupHeader.Options.UseBorderColor = True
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
        Me.nbItem.Appearance.Item.BackColor = System.Drawing.Color.White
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
        Me.nbItem.Appearance.ItemHotTracked.BackColor = System.Drawing.Color.White
        Me.nbItem.Appearance.ItemHotTracked.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.nbItem.Appearance.ItemHotTracked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.nbItem.Appearance.ItemHotTracked.Options.UseBackColor = True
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
        Me.nbItem.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.nbItem.DragDropFlags = CType((DevExpress.XtraNavBar.NavBarDragDrop.AllowDrop Or DevExpress.XtraNavBar.NavBarDragDrop.AllowOuterDrop), DevExpress.XtraNavBar.NavBarDragDrop)
        Me.nbItem.Location = New System.Drawing.Point(0, 30)
        Me.nbItem.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.nbItem.LookAndFeel.UseDefaultLookAndFeel = False
        Me.nbItem.LookAndFeel.UseWindowsXPTheme = True
        Me.nbItem.Name = "nbItem"
        Me.nbItem.OptionsNavPane.ExpandedWidth = 224
        Me.nbItem.Size = New System.Drawing.Size(167, 551)
        Me.nbItem.SkinExplorerBarViewScrollStyle = DevExpress.XtraNavBar.SkinExplorerBarViewScrollStyle.ScrollBar
        Me.nbItem.TabIndex = 86
        Me.nbItem.Text = "NavBarControl1"
        Me.nbItem.View = New DevExpress.XtraNavBar.ViewInfo.StandardSkinExplorerBarViewInfoRegistrator("Lilian")
        '
        'lblRemoveItemLink
        '
        Me.lblRemoveItemLink.AllowDrop = True
        Me.lblRemoveItemLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRemoveItemLink.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblRemoveItemLink.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblRemoveItemLink.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.lblRemoveItemLink.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblRemoveItemLink.Appearance.Options.UseBackColor = True
        Me.lblRemoveItemLink.Appearance.Options.UseBorderColor = True
        Me.lblRemoveItemLink.Appearance.Options.UseFont = True
        Me.lblRemoveItemLink.Appearance.Options.UseForeColor = True
        Me.lblRemoveItemLink.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRemoveItemLink.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblRemoveItemLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRemoveItemLink.Location = New System.Drawing.Point(0, 587)
        Me.lblRemoveItemLink.Name = "lblRemoveItemLink"
        Me.lblRemoveItemLink.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblRemoveItemLink.Size = New System.Drawing.Size(167, 24)
        Me.lblRemoveItemLink.TabIndex = 88
        Me.lblRemoveItemLink.Tag = "3"
        Me.lblRemoveItemLink.Text = "계정과목지정 취소"
        '
        'btDel
        '
        Me.btDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btDel.Location = New System.Drawing.Point(305, 0)
        Me.btDel.Name = "btDel"
        Me.btDel.Size = New System.Drawing.Size(60, 24)
        Me.btDel.TabIndex = 105
        Me.btDel.TabStop = False
        Me.btDel.Tag = "bt_del"
        '
        'btEdit
        '
        Me.btEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btEdit.Location = New System.Drawing.Point(239, 0)
        Me.btEdit.Name = "btEdit"
        Me.btEdit.Size = New System.Drawing.Size(60, 24)
        Me.btEdit.TabIndex = 104
        Me.btEdit.TabStop = False
        Me.btEdit.Tag = "bt_modify"
        '
        'btAdd
        '
        Me.btAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btAdd.Location = New System.Drawing.Point(173, 0)
        Me.btAdd.Name = "btAdd"
        Me.btAdd.Size = New System.Drawing.Size(60, 24)
        Me.btAdd.TabIndex = 103
        Me.btAdd.TabStop = False
        Me.btAdd.Tag = "bt_insert"
        '
        'btCopy
        '
        Me.btCopy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCopy.Location = New System.Drawing.Point(371, 0)
        Me.btCopy.Name = "btCopy"
        Me.btCopy.Size = New System.Drawing.Size(60, 24)
        Me.btCopy.TabIndex = 106
        Me.btCopy.TabStop = False
        Me.btCopy.Tag = "bt_copy"
        '
        'btPaste
        '
        Me.btPaste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btPaste.Location = New System.Drawing.Point(437, 0)
        Me.btPaste.Name = "btPaste"
        Me.btPaste.Size = New System.Drawing.Size(85, 24)
        Me.btPaste.TabIndex = 107
        Me.btPaste.TabStop = False
        Me.btPaste.Tag = "bt_paste"
        '
        'LabelControl1
        '
        Me.LabelControl1.AllowDrop = True
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LabelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseBorderColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LabelControl1.Size = New System.Drawing.Size(61, 24)
        Me.LabelControl1.TabIndex = 109
        Me.LabelControl1.Tag = "3"
        Me.LabelControl1.Text = "입/출금"
        '
        'cmbInOut
        '
        Me.cmbInOut.Location = New System.Drawing.Point(65, 2)
        Me.cmbInOut.Name = "cmbInOut"
        Me.cmbInOut.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.BorderColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseBorderColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.cmbInOut.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbInOut.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbInOut.Properties.Items.AddRange(New Object() {"모두", "입금", "출금"})
        Me.cmbInOut.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbInOut.Size = New System.Drawing.Size(50, 19)
        Me.cmbInOut.TabIndex = 110
        '
        'pnInOut
        '
        Me.pnInOut.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnInOut.Appearance.BackColor = System.Drawing.Color.White
        Me.pnInOut.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnInOut.Appearance.Options.UseBackColor = True
        Me.pnInOut.Appearance.Options.UseBorderColor = True
        Me.pnInOut.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnInOut.Controls.Add(Me.cmbInOut)
        Me.pnInOut.Controls.Add(Me.LabelControl1)
        Me.pnInOut.Location = New System.Drawing.Point(657, 0)
        Me.pnInOut.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnInOut.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnInOut.Name = "pnInOut"
        Me.pnInOut.Size = New System.Drawing.Size(119, 24)
        Me.pnInOut.TabIndex = 109
        Me.pnInOut.Visible = False
        '
        'pnItem
        '
        Me.pnItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnItem.Appearance.BackColor = System.Drawing.Color.White
        Me.pnItem.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnItem.Appearance.Options.UseBackColor = True
        Me.pnItem.Appearance.Options.UseBorderColor = True
        Me.pnItem.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnItem.Controls.Add(Me.cmbItems)
        Me.pnItem.Controls.Add(Me.LabelControl2)
        Me.pnItem.Location = New System.Drawing.Point(782, 0)
        Me.pnItem.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnItem.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnItem.Name = "pnItem"
        Me.pnItem.Size = New System.Drawing.Size(169, 24)
        Me.pnItem.TabIndex = 110
        Me.pnItem.Visible = False
        '
        'cmbItems
        '
        Me.cmbItems.Location = New System.Drawing.Point(103, 2)
        Me.cmbItems.Name = "cmbItems"
        Me.cmbItems.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject2.BorderColor = System.Drawing.Color.White
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseBorderColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.cmbItems.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.cmbItems.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbItems.Properties.Items.AddRange(New Object() {"모두", "분류", "미분류"})
        Me.cmbItems.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbItems.Size = New System.Drawing.Size(61, 19)
        Me.cmbItems.TabIndex = 110
        '
        'LabelControl2
        '
        Me.LabelControl2.AllowDrop = True
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LabelControl2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseBorderColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LabelControl2.Size = New System.Drawing.Size(97, 24)
        Me.LabelControl2.TabIndex = 109
        Me.LabelControl2.Tag = "3"
        Me.LabelControl2.Text = "계정과목 정리"
        '
        'ucTListsCommon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnItem)
        Me.Controls.Add(Me.pnInOut)
        Me.Controls.Add(Me.btPaste)
        Me.Controls.Add(Me.btCopy)
        Me.Controls.Add(Me.btDel)
        Me.Controls.Add(Me.btEdit)
        Me.Controls.Add(Me.btAdd)
        Me.Controls.Add(Me.lblRemoveItemLink)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.gcLists)
        Me.Controls.Add(Me.nbItem)
        Me.Name = "ucTListsCommon"
        Me.Size = New System.Drawing.Size(951, 611)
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
        CType(Me.nbItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btPaste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInOut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnInOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnInOut.ResumeLayout(False)
        CType(Me.pnItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnItem.ResumeLayout(False)
        CType(Me.cmbItems.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents lblItemName As DevExpress.XtraEditors.LabelControl

    Public WithEvents gcLists As DevExpress.XtraGrid.GridControl
    Public WithEvents gvLists As DevExpress.XtraGrid.Views.Grid.GridView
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
    Friend WithEvents nbItem As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents lblRemoveItemLink As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btDel As System.Windows.Forms.PictureBox
    Friend WithEvents btEdit As System.Windows.Forms.PictureBox
    Friend WithEvents btAdd As System.Windows.Forms.PictureBox
    Friend WithEvents btCopy As System.Windows.Forms.PictureBox
    Friend WithEvents btPaste As System.Windows.Forms.PictureBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents cmbInOut As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pnInOut As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnItem As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbItems As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
