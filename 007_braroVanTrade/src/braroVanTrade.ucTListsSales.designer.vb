<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTListsSales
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
Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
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
Me.SuspendLayout()
'
'gcLists
'
Me.gcLists.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
Me.gcLists.ImeMode = System.Windows.Forms.ImeMode.Hangul
Me.gcLists.Location = New System.Drawing.Point(0, 0)
Me.gcLists.MainView = Me.gvLists
Me.gcLists.Name = "gcLists"
Me.gcLists.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RItxtLMoney, Me.RItxtRMoney, Me.RIglueTrans, Me.RITMoney, Me.RIDateEdit, Me.RIchkNew, Me.RIimgcmb, Me.ritxtTax, Me.ritxtService, Me.ritxtRowSum})
Me.gcLists.ShowOnlyPredefinedDetails = True
Me.gcLists.Size = New System.Drawing.Size(848, 591)
Me.gcLists.TabIndex = 86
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
'
'RIDateEdit.VistaTimeProperties
'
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
'ucTListsSales
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.Controls.Add(Me.gcLists)
Me.Name = "ucTListsSales"
Me.Size = New System.Drawing.Size(848, 591)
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
Me.ResumeLayout(False)

End Sub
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
    Friend WithEvents tmrStart As System.Windows.Forms.Timer

End Class
