<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDateSelect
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
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.cmbDateSelect = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblt3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lblDate = New DevExpress.XtraEditors.LabelControl
        Me.Dat1 = New DevExpress.XtraEditors.DateEdit
        Me.Dat2 = New DevExpress.XtraEditors.DateEdit
        CType(Me.cmbDateSelect.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dat1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dat1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dat2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dat2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbDateSelect
        '
        Me.cmbDateSelect.Location = New System.Drawing.Point(65, 3)
        Me.cmbDateSelect.Name = "cmbDateSelect"
        Me.cmbDateSelect.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbDateSelect.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbDateSelect.Properties.Appearance.Options.UseFont = True
        Me.cmbDateSelect.Properties.Appearance.Options.UseForeColor = True
        Me.cmbDateSelect.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbDateSelect.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.cmbDateSelect.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.cmbDateSelect.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbDateSelect.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbDateSelect.Properties.Items.AddRange(New Object() {"모두", "올해", "작년", "이번달", "지난달", "이번주", "지난주", "오늘", "어제", "01월", "02월", "03월", "04월", "05월", "06월", "07월", "08월", "09월", "10월", "11월", "12월", "1/4분기", "2/4분기", "3/4분기", "4/4분기", "상반기", "하반기", "임의기간"})
        Me.cmbDateSelect.Properties.PopupFormMinSize = New System.Drawing.Size(0, 500)
        Me.cmbDateSelect.Properties.PopupFormSize = New System.Drawing.Size(0, 500)
        Me.cmbDateSelect.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbDateSelect.Size = New System.Drawing.Size(74, 18)
        Me.cmbDateSelect.TabIndex = 109
        Me.cmbDateSelect.TabStop = False
        '
        'lblt3
        '
        Me.lblt3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblt3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblt3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblt3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblt3.Appearance.Options.UseBackColor = True
        Me.lblt3.Appearance.Options.UseBorderColor = True
        Me.lblt3.Appearance.Options.UseFont = True
        Me.lblt3.Appearance.Options.UseForeColor = True
        Me.lblt3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblt3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblt3.Location = New System.Drawing.Point(0, 0)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblt3.Size = New System.Drawing.Size(61, 24)
        Me.lblt3.TabIndex = 108
        Me.lblt3.Tag = "3"
        Me.lblt3.Text = "기간변경"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseBorderColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(60, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(82, 24)
        Me.LabelControl4.TabIndex = 110
        Me.LabelControl4.Tag = "bt_paste"
        '
        'lblDate
        '
        Me.lblDate.Appearance.BackColor = System.Drawing.Color.White
        Me.lblDate.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblDate.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblDate.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblDate.Appearance.Options.UseBackColor = True
        Me.lblDate.Appearance.Options.UseBorderColor = True
        Me.lblDate.Appearance.Options.UseFont = True
        Me.lblDate.Appearance.Options.UseForeColor = True
        Me.lblDate.Appearance.Options.UseTextOptions = True
        Me.lblDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblDate.Location = New System.Drawing.Point(143, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(208, 24)
        Me.lblDate.TabIndex = 111
        Me.lblDate.Tag = "3"
        Me.lblDate.Text = "~"
        '
        'Dat1
        '
        Me.Dat1.EditValue = "2018-12-12"
        Me.Dat1.Location = New System.Drawing.Point(145, 2)
        Me.Dat1.Name = "Dat1"
        Me.Dat1.Properties.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Dat1.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.Dat1.Properties.Appearance.Options.UseBorderColor = True
        Me.Dat1.Properties.Appearance.Options.UseFont = True
        Me.Dat1.Properties.Appearance.Options.UseTextOptions = True
        Me.Dat1.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Dat1.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Dat1.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.Dat1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.Dat1.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.Dat1.Properties.AppearanceDisabled.Options.UseFont = True
        Me.Dat1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.Dat1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.Dat1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.Dat1.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.Dat1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Dat1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.Dat1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.Dat1.Size = New System.Drawing.Size(91, 20)
        Me.Dat1.TabIndex = 112
        '
        'Dat2
        '
        Me.Dat2.EditValue = "2018-12-12"
        Me.Dat2.Location = New System.Drawing.Point(258, 2)
        Me.Dat2.Name = "Dat2"
        Me.Dat2.Properties.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.Dat2.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.Dat2.Properties.Appearance.Options.UseBorderColor = True
        Me.Dat2.Properties.Appearance.Options.UseFont = True
        Me.Dat2.Properties.Appearance.Options.UseTextOptions = True
        Me.Dat2.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Dat2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Dat2.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.Dat2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.Dat2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.Dat2.Properties.AppearanceDisabled.Options.UseFont = True
        Me.Dat2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.Dat2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        SerializableAppearanceObject3.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject3.Options.UseBackColor = True
        SerializableAppearanceObject3.Options.UseForeColor = True
        Me.Dat2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 13, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.Dat2.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.Dat2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.Dat2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.Dat2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.Dat2.Size = New System.Drawing.Size(91, 20)
        Me.Dat2.TabIndex = 113
        '
        'ucDateSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Dat2)
        Me.Controls.Add(Me.Dat1)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.cmbDateSelect)
        Me.Controls.Add(Me.lblt3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Name = "ucDateSelect"
        Me.Size = New System.Drawing.Size(355, 24)
        CType(Me.cmbDateSelect.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dat1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dat1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dat2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dat2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbDateSelect As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblt3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Public WithEvents lblDate As DevExpress.XtraEditors.LabelControl
    Public WithEvents Dat1 As DevExpress.XtraEditors.DateEdit
    Public WithEvents Dat2 As DevExpress.XtraEditors.DateEdit

End Class
