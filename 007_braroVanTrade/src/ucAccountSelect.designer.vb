<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAccountSelect
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 데 사용하는 Dispose 메서드를 재정의합니다.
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.glueAccount = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.riLueAccountType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.glueAccountView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblAccountPart = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblAccountName = New DevExpress.XtraEditors.LabelControl()
        CType(Me.glueAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.riLueAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.glueAccountView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'glueAccount
        '
        Me.glueAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.glueAccount.EditValue = ""
        Me.glueAccount.Location = New System.Drawing.Point(87, 3)
        Me.glueAccount.Name = "glueAccount"
        Me.glueAccount.Properties.Appearance.BorderColor = System.Drawing.Color.White
        Me.glueAccount.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccount.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccount.Properties.Appearance.Options.UseBorderColor = True
        Me.glueAccount.Properties.Appearance.Options.UseFont = True
        Me.glueAccount.Properties.Appearance.Options.UseForeColor = True
        Me.glueAccount.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.glueAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 15, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.glueAccount.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.glueAccount.Properties.NullText = ""
        Me.glueAccount.Properties.PopupFormMinSize = New System.Drawing.Size(550, 400)
        Me.glueAccount.Properties.PopupFormSize = New System.Drawing.Size(550, 400)
        Me.glueAccount.Properties.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.riLueAccountType})
        Me.glueAccount.Properties.View = Me.glueAccountView
        Me.glueAccount.Size = New System.Drawing.Size(354, 18)
        Me.glueAccount.TabIndex = 105
        '
        'riLueAccountType
        '
        Me.riLueAccountType.AutoHeight = False
        Me.riLueAccountType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.riLueAccountType.Name = "riLueAccountType"
        '
        'glueAccountView
        '
        Me.glueAccountView.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.Empty.Options.UseBackColor = True
        Me.glueAccountView.Appearance.EvenRow.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.EvenRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.EvenRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.EvenRow.Options.UseFont = True
        Me.glueAccountView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueAccountView.Appearance.FocusedCell.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.glueAccountView.Appearance.FocusedCell.Options.UseFont = True
        Me.glueAccountView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.glueAccountView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueAccountView.Appearance.FocusedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.FocusedRow.Options.UseFont = True
        Me.glueAccountView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueAccountView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueAccountView.Appearance.FooterPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.glueAccountView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.glueAccountView.Appearance.FooterPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueAccountView.Appearance.GroupFooter.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.glueAccountView.Appearance.GroupFooter.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.glueAccountView.Appearance.GroupPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupRow.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.GroupRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.GroupRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.GroupRow.Options.UseFont = True
        Me.glueAccountView.Appearance.GroupRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueAccountView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.glueAccountView.Appearance.HeaderPanel.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.glueAccountView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.glueAccountView.Appearance.HeaderPanel.Options.UseFont = True
        Me.glueAccountView.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.glueAccountView.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.glueAccountView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueAccountView.Appearance.HideSelectionRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.HideSelectionRow.Options.UseFont = True
        Me.glueAccountView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.HorzLine.Options.UseBackColor = True
        Me.glueAccountView.Appearance.OddRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.glueAccountView.Appearance.OddRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.OddRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.OddRow.Options.UseFont = True
        Me.glueAccountView.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.Preview.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.glueAccountView.Appearance.Preview.Options.UseBackColor = True
        Me.glueAccountView.Appearance.Preview.Options.UseFont = True
        Me.glueAccountView.Appearance.Preview.Options.UseForeColor = True
        Me.glueAccountView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.Row.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.Row.Options.UseBackColor = True
        Me.glueAccountView.Appearance.Row.Options.UseFont = True
        Me.glueAccountView.Appearance.Row.Options.UseForeColor = True
        Me.glueAccountView.Appearance.RowSeparator.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.RowSeparator.Options.UseFont = True
        Me.glueAccountView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.glueAccountView.Appearance.SelectedRow.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.Black
        Me.glueAccountView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.glueAccountView.Appearance.SelectedRow.Options.UseFont = True
        Me.glueAccountView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.glueAccountView.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.glueAccountView.Appearance.VertLine.Options.UseBackColor = True
        Me.glueAccountView.Appearance.ViewCaption.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.glueAccountView.Appearance.ViewCaption.Options.UseFont = True
        Me.glueAccountView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.glueAccountView.ColumnPanelRowHeight = 25
        Me.glueAccountView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.glueAccountView.GroupRowHeight = 23
        Me.glueAccountView.LevelIndent = 30
        Me.glueAccountView.Name = "glueAccountView"
        Me.glueAccountView.OptionsBehavior.AutoExpandAllGroups = True
        Me.glueAccountView.OptionsBehavior.Editable = False
        Me.glueAccountView.OptionsCustomization.AllowColumnMoving = False
        Me.glueAccountView.OptionsCustomization.AllowColumnResizing = False
        Me.glueAccountView.OptionsCustomization.AllowFilter = False
        Me.glueAccountView.OptionsFilter.AllowFilterEditor = False
        Me.glueAccountView.OptionsLayout.StoreVisualOptions = False
        Me.glueAccountView.OptionsMenu.EnableColumnMenu = False
        Me.glueAccountView.OptionsMenu.EnableFooterMenu = False
        Me.glueAccountView.OptionsMenu.EnableGroupPanelMenu = False
        Me.glueAccountView.OptionsPrint.AutoWidth = False
        Me.glueAccountView.OptionsPrint.ExpandAllDetails = True
        Me.glueAccountView.OptionsPrint.PrintDetails = True
        Me.glueAccountView.OptionsPrint.PrintPreview = True
        Me.glueAccountView.OptionsPrint.UsePrintStyles = True
        Me.glueAccountView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.glueAccountView.OptionsView.EnableAppearanceEvenRow = True
        Me.glueAccountView.OptionsView.EnableAppearanceOddRow = True
        Me.glueAccountView.OptionsView.ShowDetailButtons = False
        Me.glueAccountView.OptionsView.ShowGroupPanel = False
        Me.glueAccountView.PaintStyleName = "Flat"
        Me.glueAccountView.RowHeight = 25
        Me.glueAccountView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'lblAccountPart
        '
        Me.lblAccountPart.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblAccountPart.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblAccountPart.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblAccountPart.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblAccountPart.Appearance.Options.UseBackColor = True
        Me.lblAccountPart.Appearance.Options.UseBorderColor = True
        Me.lblAccountPart.Appearance.Options.UseFont = True
        Me.lblAccountPart.Appearance.Options.UseForeColor = True
        Me.lblAccountPart.Appearance.Options.UseTextOptions = True
        Me.lblAccountPart.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAccountPart.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountPart.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountPart.Location = New System.Drawing.Point(0, 0)
        Me.lblAccountPart.Name = "lblAccountPart"
        Me.lblAccountPart.Size = New System.Drawing.Size(70, 24)
        Me.lblAccountPart.TabIndex = 103
        Me.lblAccountPart.Text = "기타자산"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseBorderColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(69, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(376, 24)
        Me.LabelControl3.TabIndex = 106
        Me.LabelControl3.Tag = "bt_paste"
        '
        'lblAccountName
        '
        Me.lblAccountName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountName.Appearance.BackColor = System.Drawing.Color.White
        Me.lblAccountName.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountName.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblAccountName.Appearance.Options.UseBackColor = True
        Me.lblAccountName.Appearance.Options.UseFont = True
        Me.lblAccountName.Appearance.Options.UseForeColor = True
        Me.lblAccountName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblAccountName.Location = New System.Drawing.Point(76, 3)
        Me.lblAccountName.Name = "lblAccountName"
        Me.lblAccountName.Size = New System.Drawing.Size(346, 18)
        Me.lblAccountName.TabIndex = 107
        '
        'ucAccountSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblAccountName)
        Me.Controls.Add(Me.glueAccount)
        Me.Controls.Add(Me.lblAccountPart)
        Me.Controls.Add(Me.LabelControl3)
        Me.Name = "ucAccountSelect"
        Me.Size = New System.Drawing.Size(445, 24)
        CType(Me.glueAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.riLueAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.glueAccountView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents glueAccount As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents glueAccountView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblAccountPart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents riLueAccountType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Public WithEvents lblAccountName As DevExpress.XtraEditors.LabelControl

End Class
