<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgBatchEdit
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
    '코드 편집기에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.bgBank = New System.Windows.Forms.Panel()
        Me.glueItem = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.riLueUpper = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.glueItemView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.isMemo = New System.Windows.Forms.CheckBox()
        Me.isRemark = New System.Windows.Forms.CheckBox()
        Me.isLowerName = New System.Windows.Forms.CheckBox()
        Me.isDate = New System.Windows.Forms.CheckBox()
        Me.btItemAdd = New DevExpress.XtraEditors.LabelControl()
        Me.txtMemo = New DevExpress.XtraEditors.MemoEdit()
        Me.txtRemark = New DevExpress.XtraEditors.TextEdit()
        Me.txtDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.lblRemark = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit()
        Me.tmrStart = New System.Windows.Forms.Timer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnTitle = New System.Windows.Forms.Panel()
        Me.btSave = New System.Windows.Forms.PictureBox()
        Me.btClose = New System.Windows.Forms.PictureBox()
        Me.bgBank.SuspendLayout()
        CType(Me.glueItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riLueUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueItemView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bgBank
        '
        Me.bgBank.Controls.Add(Me.glueItem)
        Me.bgBank.Controls.Add(Me.isMemo)
        Me.bgBank.Controls.Add(Me.isRemark)
        Me.bgBank.Controls.Add(Me.isLowerName)
        Me.bgBank.Controls.Add(Me.isDate)
        Me.bgBank.Controls.Add(Me.btItemAdd)
        Me.bgBank.Controls.Add(Me.txtMemo)
        Me.bgBank.Controls.Add(Me.txtRemark)
        Me.bgBank.Controls.Add(Me.txtDate)
        Me.bgBank.Controls.Add(Me.LabelControl2)
        Me.bgBank.Controls.Add(Me.LabelControl1)
        Me.bgBank.Controls.Add(Me.LabelControl12)
        Me.bgBank.Controls.Add(Me.LabelControl11)
        Me.bgBank.Controls.Add(Me.lblRemark)
        Me.bgBank.Controls.Add(Me.LabelControl15)
        Me.bgBank.Controls.Add(Me.LabelControl18)
        Me.bgBank.Controls.Add(Me.LabelControl17)
        Me.bgBank.Location = New System.Drawing.Point(12, 55)
        Me.bgBank.Name = "bgBank"
        Me.bgBank.Size = New System.Drawing.Size(475, 204)
        Me.bgBank.TabIndex = 118
        '
        'glueItem
        '
        Me.glueItem.Location = New System.Drawing.Point(121, 42)
        Me.glueItem.Name = "glueItem"
        Me.glueItem.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItem.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueItem.Properties.Appearance.Options.UseFont = True
        Me.glueItem.Properties.Appearance.Options.UseForeColor = True
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.glueItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.glueItem.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.glueItem.Properties.NullText = "[계정과목을 선택하세요.]"
        Me.glueItem.Properties.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riLueUpper})
        Me.glueItem.Properties.View = Me.glueItemView
        Me.glueItem.Size = New System.Drawing.Size(348, 20)
        Me.glueItem.TabIndex = 1
        '
        'riLueUpper
        '
        Me.riLueUpper.AutoHeight = False
        Me.riLueUpper.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riLueUpper.Name = "riLueUpper"
        '
        'glueItemView
        '
        Me.glueItemView.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.Empty.Options.UseBackColor = True
        Me.glueItemView.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.EvenRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.EvenRow.Options.UseFont = True
        Me.glueItemView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.glueItemView.Appearance.FocusedCell.Options.UseFont = True
        Me.glueItemView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.glueItemView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.FocusedRow.Options.UseFont = True
        Me.glueItemView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.glueItemView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.glueItemView.Appearance.FooterPanel.Options.UseFont = True
        Me.glueItemView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.glueItemView.Appearance.GroupFooter.Options.UseFont = True
        Me.glueItemView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.glueItemView.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.GroupPanel.Options.UseFont = True
        Me.glueItemView.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.GroupRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.GroupRow.Options.UseFont = True
        Me.glueItemView.Appearance.GroupRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueItemView.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.glueItemView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.glueItemView.Appearance.HeaderPanel.Options.UseFont = True
        Me.glueItemView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.glueItemView.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.glueItemView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.HideSelectionRow.Options.UseFont = True
        Me.glueItemView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.HorzLine.Options.UseBackColor = True
        Me.glueItemView.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.glueItemView.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.OddRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.OddRow.Options.UseFont = True
        Me.glueItemView.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueItemView.Appearance.Preview.Options.UseBackColor = True
        Me.glueItemView.Appearance.Preview.Options.UseFont = True
        Me.glueItemView.Appearance.Preview.Options.UseForeColor = True
        Me.glueItemView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.Row.Options.UseBackColor = True
        Me.glueItemView.Appearance.Row.Options.UseFont = True
        Me.glueItemView.Appearance.Row.Options.UseForeColor = True
        Me.glueItemView.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.RowSeparator.Options.UseFont = True
        Me.glueItemView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueItemView.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.glueItemView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.glueItemView.Appearance.SelectedRow.Options.UseFont = True
        Me.glueItemView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.glueItemView.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.glueItemView.Appearance.VertLine.Options.UseBackColor = True
        Me.glueItemView.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueItemView.Appearance.ViewCaption.Options.UseFont = True
        Me.glueItemView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.glueItemView.ColumnPanelRowHeight = 25
        Me.glueItemView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.glueItemView.GroupRowHeight = 23
        Me.glueItemView.LevelIndent = 30
        Me.glueItemView.Name = "glueItemView"
        Me.glueItemView.OptionsBehavior.AutoExpandAllGroups = True
        Me.glueItemView.OptionsBehavior.Editable = False
        Me.glueItemView.OptionsCustomization.AllowColumnMoving = False
        Me.glueItemView.OptionsCustomization.AllowColumnResizing = False
        Me.glueItemView.OptionsCustomization.AllowFilter = False
        Me.glueItemView.OptionsFilter.AllowFilterEditor = False
        Me.glueItemView.OptionsLayout.StoreVisualOptions = False
        Me.glueItemView.OptionsMenu.EnableColumnMenu = False
        Me.glueItemView.OptionsMenu.EnableFooterMenu = False
        Me.glueItemView.OptionsMenu.EnableGroupPanelMenu = False
        Me.glueItemView.OptionsPrint.AutoWidth = False
        Me.glueItemView.OptionsPrint.ExpandAllDetails = True
        Me.glueItemView.OptionsPrint.PrintDetails = True
        Me.glueItemView.OptionsPrint.PrintPreview = True
        Me.glueItemView.OptionsPrint.UsePrintStyles = True
        Me.glueItemView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.glueItemView.OptionsView.EnableAppearanceEvenRow = True
        Me.glueItemView.OptionsView.EnableAppearanceOddRow = True
        Me.glueItemView.OptionsView.ShowDetailButtons = False
        Me.glueItemView.OptionsView.ShowGroupPanel = False
        Me.glueItemView.PaintStyleName = "Flat"
        Me.glueItemView.RowHeight = 25
        Me.glueItemView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'isMemo
        '
        Me.isMemo.AutoSize = True
        Me.isMemo.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.isMemo.Location = New System.Drawing.Point(13, 144)
        Me.isMemo.Name = "isMemo"
        Me.isMemo.Size = New System.Drawing.Size(15, 14)
        Me.isMemo.TabIndex = 129
        Me.isMemo.TabStop = False
        Me.isMemo.UseVisualStyleBackColor = False
        '
        'isRemark
        '
        Me.isRemark.AutoSize = True
        Me.isRemark.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.isRemark.Location = New System.Drawing.Point(13, 75)
        Me.isRemark.Name = "isRemark"
        Me.isRemark.Size = New System.Drawing.Size(15, 14)
        Me.isRemark.TabIndex = 128
        Me.isRemark.TabStop = False
        Me.isRemark.UseVisualStyleBackColor = False
        '
        'isLowerName
        '
        Me.isLowerName.AutoSize = True
        Me.isLowerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.isLowerName.Location = New System.Drawing.Point(13, 41)
        Me.isLowerName.Name = "isLowerName"
        Me.isLowerName.Size = New System.Drawing.Size(15, 14)
        Me.isLowerName.TabIndex = 126
        Me.isLowerName.TabStop = False
        Me.isLowerName.UseVisualStyleBackColor = False
        '
        'isDate
        '
        Me.isDate.AutoSize = True
        Me.isDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.isDate.Location = New System.Drawing.Point(13, 7)
        Me.isDate.Name = "isDate"
        Me.isDate.Size = New System.Drawing.Size(15, 14)
        Me.isDate.TabIndex = 124
        Me.isDate.TabStop = False
        Me.isDate.UseVisualStyleBackColor = False
        '
        'btItemAdd
        '
        Me.btItemAdd.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btItemAdd.Appearance.Options.UseBackColor = True
        Me.btItemAdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btItemAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btItemAdd.Location = New System.Drawing.Point(423, 44)
        Me.btItemAdd.Name = "btItemAdd"
        Me.btItemAdd.Size = New System.Drawing.Size(46, 16)
        Me.btItemAdd.TabIndex = 122
        Me.btItemAdd.Tag = "bt_add_min_pop"
        Me.btItemAdd.Visible = False
        '
        'txtMemo
        '
        Me.txtMemo.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtMemo.Location = New System.Drawing.Point(119, 107)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtMemo.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtMemo.Properties.Appearance.Options.UseFont = True
        Me.txtMemo.Properties.Appearance.Options.UseForeColor = True
        Me.txtMemo.Size = New System.Drawing.Size(350, 89)
        Me.txtMemo.TabIndex = 7
        '
        'txtRemark
        '
        Me.txtRemark.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtRemark.Location = New System.Drawing.Point(119, 76)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtRemark.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtRemark.Properties.Appearance.Options.UseFont = True
        Me.txtRemark.Properties.Appearance.Options.UseForeColor = True
        Me.txtRemark.Size = New System.Drawing.Size(350, 20)
        Me.txtRemark.TabIndex = 5
        '
        'txtDate
        '
        Me.txtDate.EditValue = Nothing
        Me.txtDate.Location = New System.Drawing.Point(120, 8)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtDate.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtDate.Properties.Appearance.Options.UseFont = True
        Me.txtDate.Properties.Appearance.Options.UseForeColor = True
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.txtDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtDate.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.txtDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtDate.Size = New System.Drawing.Size(350, 21)
        Me.txtDate.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseBorderColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(1, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.LabelControl2.Size = New System.Drawing.Size(115, 35)
        Me.LabelControl2.TabIndex = 51
        Me.LabelControl2.Text = "날짜"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseBorderColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(115, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(359, 35)
        Me.LabelControl1.TabIndex = 52
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseBorderColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(0, 34)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.LabelControl12.Size = New System.Drawing.Size(115, 35)
        Me.LabelControl12.TabIndex = 59
        Me.LabelControl12.Text = "계정과목"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseBorderColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Location = New System.Drawing.Point(114, 34)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(359, 35)
        Me.LabelControl11.TabIndex = 60
        '
        'lblRemark
        '
        Me.lblRemark.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblRemark.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblRemark.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblRemark.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblRemark.Appearance.Options.UseBackColor = True
        Me.lblRemark.Appearance.Options.UseBorderColor = True
        Me.lblRemark.Appearance.Options.UseFont = True
        Me.lblRemark.Appearance.Options.UseForeColor = True
        Me.lblRemark.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRemark.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblRemark.Location = New System.Drawing.Point(0, 68)
        Me.lblRemark.Name = "lblRemark"
        Me.lblRemark.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.lblRemark.Size = New System.Drawing.Size(115, 35)
        Me.lblRemark.TabIndex = 63
        Me.lblRemark.Text = "거래처 명"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl15.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseBorderColor = True
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl15.Location = New System.Drawing.Point(114, 68)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(359, 35)
        Me.LabelControl15.TabIndex = 64
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl18.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseBackColor = True
        Me.LabelControl18.Appearance.Options.UseBorderColor = True
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl18.Location = New System.Drawing.Point(0, 102)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Padding = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.LabelControl18.Size = New System.Drawing.Size(115, 99)
        Me.LabelControl18.TabIndex = 65
        Me.LabelControl18.Text = "메모"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseBorderColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl17.Location = New System.Drawing.Point(114, 102)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(359, 99)
        Me.LabelControl17.TabIndex = 66
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-213, 303)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(58, 21)
        Me.txtFocus.TabIndex = 153
        Me.txtFocus.TabStop = False
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(147, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(360, 50)
        Me.Panel2.TabIndex = 155
        '
        'pnTitle
        '
        Me.pnTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnTitle.Name = "pnTitle"
        Me.pnTitle.Size = New System.Drawing.Size(148, 50)
        Me.pnTitle.TabIndex = 154
        Me.pnTitle.Tag = "pop_title_batch_edit_deal.png"
        '
        'btSave
        '
        Me.btSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btSave.Location = New System.Drawing.Point(361, 267)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(60, 24)
        Me.btSave.TabIndex = 180
        Me.btSave.TabStop = False
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Location = New System.Drawing.Point(427, 267)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 181
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'dlgBatchEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(502, 303)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.pnTitle)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.bgBank)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgBatchEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        Me.bgBank.ResumeLayout(False)
        Me.bgBank.PerformLayout()
        CType(Me.glueItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riLueUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueItemView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bgBank As System.Windows.Forms.Panel
    Friend WithEvents btItemAdd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRemark As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtMemo As DevExpress.XtraEditors.MemoEdit
    Public WithEvents txtRemark As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtDate As DevExpress.XtraEditors.DateEdit
    Public WithEvents isMemo As System.Windows.Forms.CheckBox
    Public WithEvents isRemark As System.Windows.Forms.CheckBox
    Public WithEvents isLowerName As System.Windows.Forms.CheckBox
    Public WithEvents isDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents glueItem As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents glueItemView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents riLueUpper As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnTitle As System.Windows.Forms.Panel
    Friend WithEvents btSave As System.Windows.Forms.PictureBox
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
End Class
