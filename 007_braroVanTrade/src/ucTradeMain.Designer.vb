<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucTradeMain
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
        Me.components = New System.ComponentModel.Container()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.cmbInsuType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblInsuType = New DevExpress.XtraEditors.LabelControl()
        Me.lblInsuType2 = New DevExpress.XtraEditors.LabelControl()
        Me.ucTCLists = New braroVanTrade.ucTListsCommon()
        Me.ucDateSelect = New braroVanTrade.ucDateSelect()
        Me.ucAccountSelect = New braroVanTrade.ucAccountSelect()
        Me.ucTSLists = New braroVanTrade.ucTListsSales()
        CType(Me.cmbInsuType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrStart
        '
        '
        'cmbInsuType
        '
        Me.cmbInsuType.Location = New System.Drawing.Point(510, 6)
        Me.cmbInsuType.Name = "cmbInsuType"
        Me.cmbInsuType.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.cmbInsuType.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.cmbInsuType.Properties.Appearance.Options.UseFont = True
        Me.cmbInsuType.Properties.Appearance.Options.UseForeColor = True
        Me.cmbInsuType.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbInsuType.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.cmbInsuType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.BorderColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseBorderColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.cmbInsuType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbInsuType.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbInsuType.Properties.Items.AddRange(New Object() {"요양급여매출", "의료급여매출", "희귀사전요양", "결핵사전요양", "재난적의료비", "결핵입원명령", "잠복결핵검진", "잠복결핵치료", "금연치료지원", "간호간병", "장애인의료비"})
        Me.cmbInsuType.Properties.PopupFormMinSize = New System.Drawing.Size(0, 200)
        Me.cmbInsuType.Properties.PopupFormSize = New System.Drawing.Size(0, 200)
        Me.cmbInsuType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbInsuType.Size = New System.Drawing.Size(102, 18)
        Me.cmbInsuType.TabIndex = 112
        Me.cmbInsuType.TabStop = False
        Me.cmbInsuType.Visible = False
        '
        'lblInsuType
        '
        Me.lblInsuType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblInsuType.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblInsuType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblInsuType.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.lblInsuType.Appearance.Options.UseBackColor = True
        Me.lblInsuType.Appearance.Options.UseBorderColor = True
        Me.lblInsuType.Appearance.Options.UseFont = True
        Me.lblInsuType.Appearance.Options.UseForeColor = True
        Me.lblInsuType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblInsuType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblInsuType.Location = New System.Drawing.Point(447, 3)
        Me.lblInsuType.Name = "lblInsuType"
        Me.lblInsuType.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblInsuType.Size = New System.Drawing.Size(59, 24)
        Me.lblInsuType.TabIndex = 111
        Me.lblInsuType.Tag = "3"
        Me.lblInsuType.Text = "보험구분"
        Me.lblInsuType.Visible = False
        '
        'lblInsuType2
        '
        Me.lblInsuType2.Appearance.BackColor = System.Drawing.Color.White
        Me.lblInsuType2.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblInsuType2.Appearance.Options.UseBackColor = True
        Me.lblInsuType2.Appearance.Options.UseBorderColor = True
        Me.lblInsuType2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblInsuType2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblInsuType2.Location = New System.Drawing.Point(505, 3)
        Me.lblInsuType2.Name = "lblInsuType2"
        Me.lblInsuType2.Size = New System.Drawing.Size(111, 24)
        Me.lblInsuType2.TabIndex = 113
        Me.lblInsuType2.Tag = "bt_paste"
        Me.lblInsuType2.Visible = False
        '
        'ucTCLists
        '
        Me.ucTCLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucTCLists.Location = New System.Drawing.Point(3, 33)
        Me.ucTCLists.Name = "ucTCLists"
        Me.ucTCLists.Size = New System.Drawing.Size(1014, 661)
        Me.ucTCLists.TabIndex = 4
        Me.ucTCLists.ucAccountIDX = ""
        Me.ucTCLists.ucAccountPart = 1
        Me.ucTCLists.ucAccountType = 2
        Me.ucTCLists.ucDate1 = ""
        Me.ucTCLists.ucDate2 = ""
        Me.ucTCLists.ucFocusIDX = "0"
        Me.ucTCLists.ucMFile = Nothing
        Me.ucTCLists.Visible = False
        '
        'ucDateSelect
        '
        Me.ucDateSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucDateSelect.Location = New System.Drawing.Point(666, 3)
        Me.ucDateSelect.Name = "ucDateSelect"
        Me.ucDateSelect.Size = New System.Drawing.Size(351, 24)
        Me.ucDateSelect.TabIndex = 3
        Me.ucDateSelect.ucTermIndex = -1
        '
        'ucAccountSelect
        '
        Me.ucAccountSelect.Location = New System.Drawing.Point(3, 3)
        Me.ucAccountSelect.Name = "ucAccountSelect"
        Me.ucAccountSelect.Size = New System.Drawing.Size(438, 24)
        Me.ucAccountSelect.TabIndex = 2
        Me.ucAccountSelect.ucCon = Nothing
        Me.ucAccountSelect.ucSelectIDX = ""
        Me.ucAccountSelect.ucUID = ""
        '
        'ucTSLists
        '
        Me.ucTSLists.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ucTSLists.Location = New System.Drawing.Point(3, 33)
        Me.ucTSLists.Name = "ucTSLists"
        Me.ucTSLists.Size = New System.Drawing.Size(1014, 661)
        Me.ucTSLists.TabIndex = 5
        Me.ucTSLists.ucAccountIDX = ""
        Me.ucTSLists.ucAccountPart = 1
        Me.ucTSLists.ucAccountType = 2
        Me.ucTSLists.ucDate1 = ""
        Me.ucTSLists.ucDate2 = ""
        Me.ucTSLists.ucFocusIDX = "0"
        Me.ucTSLists.ucMedicareType = ""
        Me.ucTSLists.ucMFile = Nothing
        Me.ucTSLists.Visible = False
        '
        'ucTradeMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbInsuType)
        Me.Controls.Add(Me.lblInsuType)
        Me.Controls.Add(Me.lblInsuType2)
        Me.Controls.Add(Me.ucTCLists)
        Me.Controls.Add(Me.ucDateSelect)
        Me.Controls.Add(Me.ucAccountSelect)
        Me.Controls.Add(Me.ucTSLists)
        Me.Name = "ucTradeMain"
        Me.Size = New System.Drawing.Size(1020, 697)
        CType(Me.cmbInsuType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ucDateSelect As braroVanTrade.ucDateSelect
    Friend WithEvents ucAccountSelect As braroVanTrade.ucAccountSelect
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents ucTCLists As braroVanTrade.ucTListsCommon
    Friend WithEvents ucTSLists As braroVanTrade.ucTListsSales
    Friend WithEvents cmbInsuType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblInsuType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInsuType2 As DevExpress.XtraEditors.LabelControl

End Class
