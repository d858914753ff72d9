<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMedicare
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cmbYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.gcMedi = New DevExpress.XtraGrid.GridControl
        Me.gvMedi = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Me.riTxtMoney = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.riTxtRate = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcMedi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMedi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTxtMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riTxtRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(729, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(115, 26)
        Me.LabelControl4.TabIndex = 148
        Me.LabelControl4.Text = "  기간"
        '
        'cmbYear
        '
        Me.cmbYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbYear.Location = New System.Drawing.Point(849, 3)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbYear.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbYear.Properties.Appearance.Options.UseFont = True
        Me.cmbYear.Properties.Appearance.Options.UseForeColor = True
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.BorderColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseBorderColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.cmbYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbYear.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbYear.Properties.PopupFormMinSize = New System.Drawing.Size(0, 180)
        Me.cmbYear.Properties.PopupFormSize = New System.Drawing.Size(0, 180)
        Me.cmbYear.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbYear.Size = New System.Drawing.Size(100, 20)
        Me.cmbYear.TabIndex = 150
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
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(843, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(111, 26)
        Me.LabelControl3.TabIndex = 149
        '
        'gcMedi
        '
        Me.gcMedi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcMedi.Location = New System.Drawing.Point(0, 34)
        Me.gcMedi.MainView = Me.gvMedi
        Me.gcMedi.Name = "gcMedi"
        Me.gcMedi.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riTxtMoney, Me.riTxtRate})
        Me.gcMedi.Size = New System.Drawing.Size(954, 605)
        Me.gcMedi.TabIndex = 147
        Me.gcMedi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMedi})
        '
        'gvMedi
        '
        Me.gvMedi.Appearance.BandPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvMedi.Appearance.BandPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvMedi.Appearance.BandPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.BandPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.BandPanel.Options.UseBackColor = True
        Me.gvMedi.Appearance.BandPanel.Options.UseBorderColor = True
        Me.gvMedi.Appearance.BandPanel.Options.UseFont = True
        Me.gvMedi.Appearance.BandPanel.Options.UseForeColor = True
        Me.gvMedi.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.Empty.Options.UseBackColor = True
        Me.gvMedi.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.EvenRow.Options.UseBackColor = True
        Me.gvMedi.Appearance.EvenRow.Options.UseFont = True
        Me.gvMedi.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvMedi.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.FocusedCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.FocusedCell.Options.UseBackColor = True
        Me.gvMedi.Appearance.FocusedCell.Options.UseFont = True
        Me.gvMedi.Appearance.FocusedCell.Options.UseForeColor = True
        Me.gvMedi.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvMedi.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.FocusedRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.FocusedRow.Options.UseBackColor = True
        Me.gvMedi.Appearance.FocusedRow.Options.UseFont = True
        Me.gvMedi.Appearance.FocusedRow.Options.UseForeColor = True
        Me.gvMedi.Appearance.FooterPanel.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.FooterPanel.Options.UseBackColor = True
        Me.gvMedi.Appearance.FooterPanel.Options.UseFont = True
        Me.gvMedi.Appearance.GroupFooter.BackColor = System.Drawing.Color.Gainsboro
        Me.gvMedi.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.GroupFooter.Options.UseBackColor = True
        Me.gvMedi.Appearance.GroupFooter.Options.UseFont = True
        Me.gvMedi.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.GroupPanel.Options.UseFont = True
        Me.gvMedi.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.GroupRow.Options.UseBackColor = True
        Me.gvMedi.Appearance.GroupRow.Options.UseFont = True
        Me.gvMedi.Appearance.GroupRow.Options.UseForeColor = True
        Me.gvMedi.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvMedi.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.gvMedi.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.gvMedi.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.gvMedi.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvMedi.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.gvMedi.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.gvMedi.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gvMedi.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvMedi.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.gvMedi.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvMedi.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.gvMedi.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvMedi.Appearance.HorzLine.Options.UseBackColor = True
        Me.gvMedi.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.OddRow.Options.UseBackColor = True
        Me.gvMedi.Appearance.OddRow.Options.UseFont = True
        Me.gvMedi.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.Preview.Options.UseBackColor = True
        Me.gvMedi.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.gvMedi.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.Row.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.gvMedi.Appearance.Row.Options.UseBackColor = True
        Me.gvMedi.Appearance.Row.Options.UseFont = True
        Me.gvMedi.Appearance.Row.Options.UseForeColor = True
        Me.gvMedi.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.RowSeparator.Options.UseFont = True
        Me.gvMedi.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.gvMedi.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.SelectedRow.Options.UseBackColor = True
        Me.gvMedi.Appearance.SelectedRow.Options.UseFont = True
        Me.gvMedi.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.gvMedi.Appearance.VertLine.Options.UseBackColor = True
        Me.gvMedi.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.gvMedi.Appearance.ViewCaption.Options.UseFont = True
        Me.gvMedi.AppearancePrint.BandPanel.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvMedi.AppearancePrint.BandPanel.Options.UseFont = True
        Me.gvMedi.AppearancePrint.HeaderPanel.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvMedi.AppearancePrint.HeaderPanel.Options.UseFont = True
        Me.gvMedi.AppearancePrint.Preview.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvMedi.AppearancePrint.Preview.Options.UseFont = True
        Me.gvMedi.AppearancePrint.Row.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.gvMedi.AppearancePrint.Row.Options.UseFont = True
        Me.gvMedi.BandPanelRowHeight = 25
        Me.gvMedi.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.gvMedi.ColumnPanelRowHeight = 25
        Me.gvMedi.FooterPanelHeight = 25
        Me.gvMedi.GridControl = Me.gcMedi
        Me.gvMedi.GroupRowHeight = 25
        Me.gvMedi.LevelIndent = 100
        Me.gvMedi.Name = "gvMedi"
        Me.gvMedi.OptionsBehavior.AutoExpandAllGroups = True
        Me.gvMedi.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
        Me.gvMedi.OptionsBehavior.Editable = False
        Me.gvMedi.OptionsCustomization.AllowColumnMoving = False
        Me.gvMedi.OptionsCustomization.AllowFilter = False
        Me.gvMedi.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvMedi.OptionsCustomization.AllowSort = False
        Me.gvMedi.OptionsFilter.AllowFilterEditor = False
        Me.gvMedi.OptionsMenu.EnableColumnMenu = False
        Me.gvMedi.OptionsMenu.EnableFooterMenu = False
        Me.gvMedi.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvMedi.OptionsNavigation.AutoMoveRowFocus = False
        Me.gvMedi.OptionsPrint.AutoWidth = False
        Me.gvMedi.OptionsPrint.ExpandAllDetails = True
        Me.gvMedi.OptionsPrint.PrintDetails = True
        Me.gvMedi.OptionsPrint.PrintFilterInfo = True
        Me.gvMedi.OptionsPrint.PrintPreview = True
        Me.gvMedi.OptionsPrint.UsePrintStyles = True
        Me.gvMedi.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvMedi.OptionsView.ShowDetailButtons = False
        Me.gvMedi.OptionsView.ShowGroupPanel = False
        Me.gvMedi.PaintStyleName = "Flat"
        Me.gvMedi.RowHeight = 25
        Me.gvMedi.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowForFocusedRow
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
        'tmrStart
        '
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(188, 12)
        Me.LabelControl1.TabIndex = 151
        Me.LabelControl1.Text = "※ 월별집계는 진료월 기준 입니다."
        '
        'ucMedicare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.cmbYear)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.gcMedi)
        Me.Name = "ucMedicare"
        Me.Size = New System.Drawing.Size(954, 639)
        CType(Me.cmbYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcMedi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMedi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTxtMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riTxtRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Public WithEvents cmbYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Public WithEvents gcMedi As DevExpress.XtraGrid.GridControl
    Public WithEvents gvMedi As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents riTxtMoney As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents riTxtRate As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl

End Class
