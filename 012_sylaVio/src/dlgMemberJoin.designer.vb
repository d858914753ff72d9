<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMemberJoin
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
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btJoin = New System.Windows.Forms.PictureBox
        Me.btCancel = New System.Windows.Forms.PictureBox
        Me.txtUID = New System.Windows.Forms.TextBox
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtHospitalName = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtFocus = New System.Windows.Forms.TextBox
        Me.txtAgreement = New DevExpress.XtraEditors.MemoEdit
        Me.rgAgreement = New DevExpress.XtraEditors.RadioGroup
        Me.txtPWD2 = New System.Windows.Forms.TextBox
        Me.txtPIAgreement = New DevExpress.XtraEditors.MemoEdit
        Me.rgPIAgreement = New DevExpress.XtraEditors.RadioGroup
        Me.pnBack = New System.Windows.Forms.Panel
        Me.btMCheck = New System.Windows.Forms.PictureBox
        Me.btUCheck = New System.Windows.Forms.PictureBox
        Me.picPower = New System.Windows.Forms.PictureBox
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtMID = New System.Windows.Forms.TextBox
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        CType(Me.btJoin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgreement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgAgreement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIAgreement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPIAgreement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBack.SuspendLayout()
        CType(Me.btMCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btUCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPower, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btJoin
        '
        Me.btJoin.BackColor = System.Drawing.Color.White
        Me.btJoin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btJoin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btJoin.Location = New System.Drawing.Point(256, 706)
        Me.btJoin.Name = "btJoin"
        Me.btJoin.Size = New System.Drawing.Size(100, 24)
        Me.btJoin.TabIndex = 12
        Me.btJoin.TabStop = False
        Me.btJoin.Tag = "bt_reg"
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Location = New System.Drawing.Point(362, 706)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 11
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'txtUID
        '
        Me.txtUID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUID.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtUID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtUID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtUID.Location = New System.Drawing.Point(162, 219)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.Size = New System.Drawing.Size(167, 16)
        Me.txtUID.TabIndex = 1
        Me.txtUID.Tag = "false"
        '
        'txtPWD
        '
        Me.txtPWD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPWD.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtPWD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtPWD.Location = New System.Drawing.Point(162, 273)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(167, 16)
        Me.txtPWD.TabIndex = 3
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtName.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtName.Location = New System.Drawing.Point(162, 191)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(167, 16)
        Me.txtName.TabIndex = 0
        '
        'txtHospitalName
        '
        Me.txtHospitalName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHospitalName.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtHospitalName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtHospitalName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtHospitalName.Location = New System.Drawing.Point(162, 326)
        Me.txtHospitalName.Name = "txtHospitalName"
        Me.txtHospitalName.Size = New System.Drawing.Size(167, 16)
        Me.txtHospitalName.TabIndex = 5
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPhone.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtPhone.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtPhone.Location = New System.Drawing.Point(162, 352)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(167, 16)
        Me.txtPhone.TabIndex = 6
        '
        'txtFocus
        '
        Me.txtFocus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFocus.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtFocus.Location = New System.Drawing.Point(-90, 505)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(77, 14)
        Me.txtFocus.TabIndex = 13
        '
        'txtAgreement
        '
        Me.txtAgreement.Location = New System.Drawing.Point(38, 438)
        Me.txtAgreement.Name = "txtAgreement"
        Me.txtAgreement.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAgreement.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtAgreement.Properties.Appearance.Options.UseFont = True
        Me.txtAgreement.Properties.Appearance.Options.UseForeColor = True
        Me.txtAgreement.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAgreement.Size = New System.Drawing.Size(382, 96)
        Me.txtAgreement.TabIndex = 14
        Me.txtAgreement.TabStop = False
        Me.txtAgreement.Tag = "agreement_use.txt"
        '
        'rgAgreement
        '
        Me.rgAgreement.Location = New System.Drawing.Point(174, 416)
        Me.rgAgreement.Name = "rgAgreement"
        Me.rgAgreement.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rgAgreement.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.rgAgreement.Properties.Appearance.Options.UseFont = True
        Me.rgAgreement.Properties.Appearance.Options.UseForeColor = True
        Me.rgAgreement.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgAgreement.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "동의합니다."), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "동의하지 않습니다.")})
        Me.rgAgreement.Size = New System.Drawing.Size(246, 19)
        Me.rgAgreement.TabIndex = 15
        '
        'txtPWD2
        '
        Me.txtPWD2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPWD2.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtPWD2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtPWD2.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtPWD2.Location = New System.Drawing.Point(162, 299)
        Me.txtPWD2.Name = "txtPWD2"
        Me.txtPWD2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD2.Size = New System.Drawing.Size(167, 16)
        Me.txtPWD2.TabIndex = 4
        '
        'txtPIAgreement
        '
        Me.txtPIAgreement.Location = New System.Drawing.Point(38, 574)
        Me.txtPIAgreement.Name = "txtPIAgreement"
        Me.txtPIAgreement.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtPIAgreement.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtPIAgreement.Properties.Appearance.Options.UseFont = True
        Me.txtPIAgreement.Properties.Appearance.Options.UseForeColor = True
        Me.txtPIAgreement.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtPIAgreement.Size = New System.Drawing.Size(382, 95)
        Me.txtPIAgreement.TabIndex = 16
        Me.txtPIAgreement.TabStop = False
        Me.txtPIAgreement.Tag = "agreement_pi.txt"
        '
        'rgPIAgreement
        '
        Me.rgPIAgreement.Location = New System.Drawing.Point(172, 550)
        Me.rgPIAgreement.Name = "rgPIAgreement"
        Me.rgPIAgreement.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rgPIAgreement.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.rgPIAgreement.Properties.Appearance.Options.UseFont = True
        Me.rgPIAgreement.Properties.Appearance.Options.UseForeColor = True
        Me.rgPIAgreement.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rgPIAgreement.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "동의합니다."), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "동의하지 않습니다.")})
        Me.rgPIAgreement.Size = New System.Drawing.Size(246, 19)
        Me.rgPIAgreement.TabIndex = 17
        '
        'pnBack
        '
        Me.pnBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBack.Controls.Add(Me.btMCheck)
        Me.pnBack.Controls.Add(Me.btUCheck)
        Me.pnBack.Controls.Add(Me.picPower)
        Me.pnBack.Controls.Add(Me.txtEMail)
        Me.pnBack.Controls.Add(Me.txtMID)
        Me.pnBack.Controls.Add(Me.txtPWD2)
        Me.pnBack.Controls.Add(Me.txtPhone)
        Me.pnBack.Controls.Add(Me.txtPIAgreement)
        Me.pnBack.Controls.Add(Me.txtUID)
        Me.pnBack.Controls.Add(Me.txtPWD)
        Me.pnBack.Controls.Add(Me.txtAgreement)
        Me.pnBack.Controls.Add(Me.rgAgreement)
        Me.pnBack.Controls.Add(Me.txtName)
        Me.pnBack.Controls.Add(Me.txtHospitalName)
        Me.pnBack.Controls.Add(Me.rgPIAgreement)
        Me.pnBack.Controls.Add(Me.btJoin)
        Me.pnBack.Controls.Add(Me.btCancel)
        Me.pnBack.Location = New System.Drawing.Point(0, 0)
        Me.pnBack.Name = "pnBack"
        Me.pnBack.Size = New System.Drawing.Size(460, 757)
        Me.pnBack.TabIndex = 18
        Me.pnBack.Tag = "pop_reg.png"
        '
        'btMCheck
        '
        Me.btMCheck.BackColor = System.Drawing.Color.White
        Me.btMCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btMCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btMCheck.Location = New System.Drawing.Point(338, 243)
        Me.btMCheck.Name = "btMCheck"
        Me.btMCheck.Size = New System.Drawing.Size(80, 20)
        Me.btMCheck.TabIndex = 25
        Me.btMCheck.TabStop = False
        Me.btMCheck.Tag = "bt_main_id_check"
        '
        'btUCheck
        '
        Me.btUCheck.BackColor = System.Drawing.Color.White
        Me.btUCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btUCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btUCheck.Location = New System.Drawing.Point(338, 216)
        Me.btUCheck.Name = "btUCheck"
        Me.btUCheck.Size = New System.Drawing.Size(80, 20)
        Me.btUCheck.TabIndex = 24
        Me.btUCheck.TabStop = False
        Me.btUCheck.Tag = "bt_duplicate_check"
        '
        'picPower
        '
        Me.picPower.BackColor = System.Drawing.Color.White
        Me.picPower.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPower.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPower.Location = New System.Drawing.Point(419, 5)
        Me.picPower.Name = "picPower"
        Me.picPower.Size = New System.Drawing.Size(36, 36)
        Me.picPower.TabIndex = 23
        Me.picPower.TabStop = False
        Me.picPower.Tag = "bt_logout"
        '
        'txtEMail
        '
        Me.txtEMail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEMail.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtEMail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtEMail.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtEMail.Location = New System.Drawing.Point(162, 380)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(167, 16)
        Me.txtEMail.TabIndex = 7
        '
        'txtMID
        '
        Me.txtMID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMID.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.txtMID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.txtMID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtMID.Location = New System.Drawing.Point(162, 245)
        Me.txtMID.Name = "txtMID"
        Me.txtMID.Size = New System.Drawing.Size(167, 16)
        Me.txtMID.TabIndex = 2
        Me.txtMID.Tag = "false"
        '
        'dlgMemberJoin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(460, 757)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.pnBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMemberJoin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "bg_pop_reg"
        Me.Text = "닥터북"
        CType(Me.btJoin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgreement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgAgreement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIAgreement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPIAgreement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBack.ResumeLayout(False)
        Me.pnBack.PerformLayout()
        CType(Me.btMCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btUCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPower, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btJoin As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
    Friend WithEvents txtUID As System.Windows.Forms.TextBox
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtHospitalName As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtFocus As System.Windows.Forms.TextBox
    Friend WithEvents txtAgreement As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents rgAgreement As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtPWD2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPIAgreement As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents rgPIAgreement As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents pnBack As System.Windows.Forms.Panel
    Friend WithEvents txtMID As System.Windows.Forms.TextBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents picPower As System.Windows.Forms.PictureBox
    Friend WithEvents btMCheck As System.Windows.Forms.PictureBox
    Friend WithEvents btUCheck As System.Windows.Forms.PictureBox
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
End Class
