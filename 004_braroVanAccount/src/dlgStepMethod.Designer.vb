Partial Class dlgStepMethod
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.pnCert = New DevExpress.XtraEditors.PanelControl()
        Me.pnbdCertID = New DevExpress.XtraEditors.PanelControl()
        Me.pnCertDefault = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCertIDPWD = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCertID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.pnCertAccName = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSignAccName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.lblNotAutologin = New DevExpress.XtraEditors.LabelControl()
        Me.txtCertPWD = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.ucCert = New braroVanOrgan.ucCertLists()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.pnMsg = New DevExpress.XtraEditors.PanelControl()
        Me.btServiceStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.btSpeedHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.rgMethod = New DevExpress.XtraEditors.RadioGroup()
        Me.lblCertMsg = New DevExpress.XtraEditors.LabelControl()
        Me.lblIDMsg = New DevExpress.XtraEditors.LabelControl()
        Me.lblSpeedMsg = New DevExpress.XtraEditors.LabelControl()
        Me.pnID = New DevExpress.XtraEditors.PanelControl()
        Me.pnIDDefaule = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIDPWD = New DevExpress.XtraEditors.TextEdit()
        Me.txtID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.pnIDAccountName = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIDAccountName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.pnOff = New DevExpress.XtraEditors.PanelControl()
        Me.cmbOffAccountPart = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtOffAccountNumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOffAccountName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.pnSpeed = New DevExpress.XtraEditors.PanelControl()
        Me.txtSpeedPWD = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpeedID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpeedAccountPWD = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpeedAccountnumber = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.lueOrganName = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit()
        Me.lblReg = New DevExpress.XtraEditors.LabelControl()
        Me.lblMethod = New DevExpress.XtraEditors.LabelControl()
        Me.lblOwner = New DevExpress.XtraEditors.LabelControl()
        Me.lblAccountType = New DevExpress.XtraEditors.LabelControl()
        Me.btPrev = New System.Windows.Forms.PictureBox()
        Me.btNext = New System.Windows.Forms.PictureBox()
        Me.btCancel = New System.Windows.Forms.PictureBox()
        CType(Me.pnCert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCert.SuspendLayout()
        CType(Me.pnbdCertID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnbdCertID.SuspendLayout()
        CType(Me.pnCertDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCertDefault.SuspendLayout()
        CType(Me.txtCertIDPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCertID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnCertAccName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCertAccName.SuspendLayout()
        CType(Me.txtSignAccName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCertPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMsg.SuspendLayout()
        CType(Me.rgMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnID.SuspendLayout()
        CType(Me.pnIDDefaule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnIDDefaule.SuspendLayout()
        CType(Me.txtIDPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnIDAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnIDAccountName.SuspendLayout()
        CType(Me.txtIDAccountName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnOff.SuspendLayout()
        CType(Me.cmbOffAccountPart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOffAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOffAccountName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnSpeed.SuspendLayout()
        CType(Me.txtSpeedPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedAccountPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeedAccountnumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueOrganName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnCert
        '
        Me.pnCert.Appearance.BackColor = System.Drawing.Color.White
        Me.pnCert.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnCert.Appearance.Options.UseBackColor = True
        Me.pnCert.Appearance.Options.UseBorderColor = True
        Me.pnCert.Controls.Add(Me.pnbdCertID)
        Me.pnCert.Controls.Add(Me.lblNotAutologin)
        Me.pnCert.Controls.Add(Me.txtCertPWD)
        Me.pnCert.Controls.Add(Me.LabelControl10)
        Me.pnCert.Controls.Add(Me.LabelControl11)
        Me.pnCert.Controls.Add(Me.ucCert)
        Me.pnCert.Location = New System.Drawing.Point(12, 330)
        Me.pnCert.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnCert.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnCert.Name = "pnCert"
        Me.pnCert.Size = New System.Drawing.Size(680, 240)
        Me.pnCert.TabIndex = 44
        '
        'pnbdCertID
        '
        Me.pnbdCertID.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnbdCertID.Controls.Add(Me.pnCertDefault)
        Me.pnbdCertID.Controls.Add(Me.pnCertAccName)
        Me.pnbdCertID.Location = New System.Drawing.Point(2, 246)
        Me.pnbdCertID.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnbdCertID.Name = "pnbdCertID"
        Me.pnbdCertID.Size = New System.Drawing.Size(673, 88)
        Me.pnbdCertID.TabIndex = 67
        '
        'pnCertDefault
        '
        Me.pnCertDefault.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnCertDefault.Controls.Add(Me.LabelControl13)
        Me.pnCertDefault.Controls.Add(Me.txtCertIDPWD)
        Me.pnCertDefault.Controls.Add(Me.LabelControl15)
        Me.pnCertDefault.Controls.Add(Me.txtCertID)
        Me.pnCertDefault.Controls.Add(Me.LabelControl14)
        Me.pnCertDefault.Controls.Add(Me.LabelControl12)
        Me.pnCertDefault.Location = New System.Drawing.Point(0, 30)
        Me.pnCertDefault.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnCertDefault.Name = "pnCertDefault"
        Me.pnCertDefault.Size = New System.Drawing.Size(624, 58)
        Me.pnCertDefault.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl13.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl13.TabIndex = 62
        Me.LabelControl13.Text = "  접속 아이디"
        '
        'txtCertIDPWD
        '
        Me.txtCertIDPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtCertIDPWD.Location = New System.Drawing.Point(129, 34)
        Me.txtCertIDPWD.Name = "txtCertIDPWD"
        Me.txtCertIDPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCertIDPWD.Properties.Appearance.Options.UseFont = True
        Me.txtCertIDPWD.Properties.MaxLength = 20
        Me.txtCertIDPWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCertIDPWD.Size = New System.Drawing.Size(266, 20)
        Me.txtCertIDPWD.TabIndex = 5
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl15.Location = New System.Drawing.Point(3, 30)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl15.TabIndex = 64
        Me.LabelControl15.Text = "  접속 비밀번호"
        '
        'txtCertID
        '
        Me.txtCertID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtCertID.Location = New System.Drawing.Point(129, 7)
        Me.txtCertID.Name = "txtCertID"
        Me.txtCertID.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCertID.Properties.Appearance.Options.UseFont = True
        Me.txtCertID.Properties.MaxLength = 40
        Me.txtCertID.Size = New System.Drawing.Size(266, 20)
        Me.txtCertID.TabIndex = 4
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl14.Location = New System.Drawing.Point(123, 30)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl14.TabIndex = 65
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(123, 3)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl12.TabIndex = 63
        '
        'pnCertAccName
        '
        Me.pnCertAccName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnCertAccName.Controls.Add(Me.LabelControl37)
        Me.pnCertAccName.Controls.Add(Me.txtSignAccName)
        Me.pnCertAccName.Controls.Add(Me.LabelControl38)
        Me.pnCertAccName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnCertAccName.Location = New System.Drawing.Point(0, 0)
        Me.pnCertAccName.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnCertAccName.Name = "pnCertAccName"
        Me.pnCertAccName.Size = New System.Drawing.Size(673, 30)
        Me.pnCertAccName.TabIndex = 0
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl37.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl37.Appearance.Options.UseBackColor = True
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Appearance.Options.UseForeColor = True
        Me.LabelControl37.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl37.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl37.Location = New System.Drawing.Point(3, 2)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl37.TabIndex = 65
        Me.LabelControl37.Text = "  장부 이름"
        '
        'txtSignAccName
        '
        Me.txtSignAccName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSignAccName.Location = New System.Drawing.Point(129, 6)
        Me.txtSignAccName.Name = "txtSignAccName"
        Me.txtSignAccName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSignAccName.Properties.Appearance.Options.UseFont = True
        Me.txtSignAccName.Properties.MaxLength = 50
        Me.txtSignAccName.Size = New System.Drawing.Size(266, 20)
        Me.txtSignAccName.TabIndex = 3
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl38.Appearance.Options.UseBackColor = True
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl38.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl38.Location = New System.Drawing.Point(123, 2)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl38.TabIndex = 66
        '
        'lblNotAutologin
        '
        Me.lblNotAutologin.Appearance.BackColor = System.Drawing.Color.White
        Me.lblNotAutologin.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblNotAutologin.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblNotAutologin.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblNotAutologin.Appearance.Options.UseBackColor = True
        Me.lblNotAutologin.Appearance.Options.UseBorderColor = True
        Me.lblNotAutologin.Appearance.Options.UseFont = True
        Me.lblNotAutologin.Appearance.Options.UseForeColor = True
        Me.lblNotAutologin.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNotAutologin.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNotAutologin.Location = New System.Drawing.Point(419, 178)
        Me.lblNotAutologin.Name = "lblNotAutologin"
        Me.lblNotAutologin.Size = New System.Drawing.Size(256, 28)
        Me.lblNotAutologin.TabIndex = 66
        Me.lblNotAutologin.Text = " (입력하지 않으면 자동로그인을 안합니다.)"
        '
        'txtCertPWD
        '
        Me.txtCertPWD.EditValue = ""
        Me.txtCertPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtCertPWD.Location = New System.Drawing.Point(130, 182)
        Me.txtCertPWD.Name = "txtCertPWD"
        Me.txtCertPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCertPWD.Properties.Appearance.Options.UseFont = True
        Me.txtCertPWD.Properties.AppearanceReadOnly.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCertPWD.Properties.AppearanceReadOnly.Options.UseFont = True
        Me.txtCertPWD.Properties.MaxLength = 20
        Me.txtCertPWD.Properties.NullText = "비밀번호를 입력하세요"
        Me.txtCertPWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCertPWD.Size = New System.Drawing.Size(285, 20)
        Me.txtCertPWD.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl10.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseBorderColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl10.Location = New System.Drawing.Point(125, 178)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(295, 28)
        Me.LabelControl10.TabIndex = 61
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseBorderColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Location = New System.Drawing.Point(5, 178)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(139, 28)
        Me.LabelControl11.TabIndex = 60
        Me.LabelControl11.Text = "  인증서 비밀번호"
        '
        'ucCert
        '
        Me.ucCert.Location = New System.Drawing.Point(5, 5)
        Me.ucCert.Name = "ucCert"
        Me.ucCert.Size = New System.Drawing.Size(669, 168)
        Me.ucCert.TabIndex = 0
        Me.ucCert.TabStop = False
        Me.ucCert.ucSelSignName = ""
        Me.ucCert.ucSelSignPath = ""
        Me.ucCert.ucSelSignpublish = ""
        Me.ucCert.ucSelSignType = ""
        Me.ucCert.ucSelSignValid = ""
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("굴림", 13.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.Location = New System.Drawing.Point(22, 91)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(437, 17)
        Me.lblTitle.TabIndex = 56
        Me.lblTitle.Text = "[ACCOUNTPART]을 선택하고 등록방법을 선택합니다."
        '
        'pnMsg
        '
        Me.pnMsg.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.pnMsg.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnMsg.Appearance.Options.UseBackColor = True
        Me.pnMsg.Appearance.Options.UseBorderColor = True
        Me.pnMsg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnMsg.Controls.Add(Me.btServiceStatus)
        Me.pnMsg.Controls.Add(Me.btSpeedHelp)
        Me.pnMsg.Controls.Add(Me.LabelControl7)
        Me.pnMsg.Controls.Add(Me.LabelControl6)
        Me.pnMsg.Controls.Add(Me.LabelControl5)
        Me.pnMsg.Location = New System.Drawing.Point(12, 115)
        Me.pnMsg.LookAndFeel.SkinName = "Money Twins"
        Me.pnMsg.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnMsg.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnMsg.Name = "pnMsg"
        Me.pnMsg.Size = New System.Drawing.Size(680, 64)
        Me.pnMsg.TabIndex = 57
        '
        'btServiceStatus
        '
        Me.btServiceStatus.Location = New System.Drawing.Point(539, 2)
        Me.btServiceStatus.Name = "btServiceStatus"
        Me.btServiceStatus.Size = New System.Drawing.Size(131, 21)
        Me.btServiceStatus.TabIndex = 4
        Me.btServiceStatus.TabStop = False
        Me.btServiceStatus.Text = "지원서비스 상황보기"
        Me.btServiceStatus.Visible = False
        '
        'btSpeedHelp
        '
        Me.btSpeedHelp.Location = New System.Drawing.Point(581, 37)
        Me.btSpeedHelp.Name = "btSpeedHelp"
        Me.btSpeedHelp.Size = New System.Drawing.Size(89, 21)
        Me.btSpeedHelp.TabIndex = 3
        Me.btSpeedHelp.TabStop = False
        Me.btSpeedHelp.Text = "빠른조회 안내"
        Me.btSpeedHelp.Visible = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(14, 45)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(550, 12)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "[빠른조회]의 경우 창구 또는 인터넷뱅킹을 통해 계좌가 등록되어 있어야 합니다.(빠른조회 안내 " & _
    "참고)"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(14, 27)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(300, 12)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "사업자 계좌는 [빠른조회]만 지원되는 은행이 많습니다."
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(14, 9)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(480, 12)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "기관 혹은 소유자(개인/법인)에 따라 등록방법의 지원 서비스 상황이 달라질 수 있습니다."
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl8.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseBorderColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl8.Location = New System.Drawing.Point(132, 185)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(277, 29)
        Me.LabelControl8.TabIndex = 59
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseBorderColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl9.Location = New System.Drawing.Point(12, 185)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(121, 29)
        Me.LabelControl9.TabIndex = 58
        Me.LabelControl9.Text = "  기관선택"
        '
        'rgMethod
        '
        Me.rgMethod.EditValue = CType(-1, Short)
        Me.rgMethod.Location = New System.Drawing.Point(12, 221)
        Me.rgMethod.Name = "rgMethod"
        Me.rgMethod.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rgMethod.Properties.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.rgMethod.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rgMethod.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.rgMethod.Properties.Appearance.Options.UseBackColor = True
        Me.rgMethod.Properties.Appearance.Options.UseBorderColor = True
        Me.rgMethod.Properties.Appearance.Options.UseFont = True
        Me.rgMethod.Properties.Appearance.Options.UseForeColor = True
        Me.rgMethod.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.rgMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "인증서에 의한 등록"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "아이디/비밀번호에 의한 등록"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "계좌번호에 의한 [빠른조회] 등록(은행)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "수동 등록(인터넷 연결 없음)")})
        Me.rgMethod.Size = New System.Drawing.Size(680, 103)
        Me.rgMethod.TabIndex = 1
        '
        'lblCertMsg
        '
        Me.lblCertMsg.Appearance.BackColor = System.Drawing.Color.White
        Me.lblCertMsg.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblCertMsg.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.lblCertMsg.Appearance.Options.UseBackColor = True
        Me.lblCertMsg.Appearance.Options.UseFont = True
        Me.lblCertMsg.Appearance.Options.UseForeColor = True
        Me.lblCertMsg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCertMsg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblCertMsg.Location = New System.Drawing.Point(271, 224)
        Me.lblCertMsg.Name = "lblCertMsg"
        Me.lblCertMsg.Size = New System.Drawing.Size(416, 20)
        Me.lblCertMsg.TabIndex = 62
        Me.lblCertMsg.Text = " 지원하지 않음"
        '
        'lblIDMsg
        '
        Me.lblIDMsg.Appearance.BackColor = System.Drawing.Color.White
        Me.lblIDMsg.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblIDMsg.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.lblIDMsg.Appearance.Options.UseBackColor = True
        Me.lblIDMsg.Appearance.Options.UseFont = True
        Me.lblIDMsg.Appearance.Options.UseForeColor = True
        Me.lblIDMsg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblIDMsg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblIDMsg.Location = New System.Drawing.Point(271, 248)
        Me.lblIDMsg.Name = "lblIDMsg"
        Me.lblIDMsg.Size = New System.Drawing.Size(416, 20)
        Me.lblIDMsg.TabIndex = 63
        Me.lblIDMsg.Text = " 지원하지 않음"
        '
        'lblSpeedMsg
        '
        Me.lblSpeedMsg.Appearance.BackColor = System.Drawing.Color.White
        Me.lblSpeedMsg.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblSpeedMsg.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.lblSpeedMsg.Appearance.Options.UseBackColor = True
        Me.lblSpeedMsg.Appearance.Options.UseFont = True
        Me.lblSpeedMsg.Appearance.Options.UseForeColor = True
        Me.lblSpeedMsg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSpeedMsg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSpeedMsg.Location = New System.Drawing.Point(271, 272)
        Me.lblSpeedMsg.Name = "lblSpeedMsg"
        Me.lblSpeedMsg.Size = New System.Drawing.Size(416, 20)
        Me.lblSpeedMsg.TabIndex = 64
        Me.lblSpeedMsg.Text = " 지원하지 않음"
        '
        'pnID
        '
        Me.pnID.Appearance.BackColor = System.Drawing.Color.White
        Me.pnID.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnID.Appearance.Options.UseBackColor = True
        Me.pnID.Appearance.Options.UseBorderColor = True
        Me.pnID.Controls.Add(Me.pnIDDefaule)
        Me.pnID.Controls.Add(Me.pnIDAccountName)
        Me.pnID.Location = New System.Drawing.Point(12, 330)
        Me.pnID.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnID.Name = "pnID"
        Me.pnID.Size = New System.Drawing.Size(680, 114)
        Me.pnID.TabIndex = 65
        '
        'pnIDDefaule
        '
        Me.pnIDDefaule.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnIDDefaule.Controls.Add(Me.LabelControl19)
        Me.pnIDDefaule.Controls.Add(Me.txtIDPWD)
        Me.pnIDDefaule.Controls.Add(Me.txtID)
        Me.pnIDDefaule.Controls.Add(Me.LabelControl16)
        Me.pnIDDefaule.Controls.Add(Me.LabelControl17)
        Me.pnIDDefaule.Controls.Add(Me.LabelControl18)
        Me.pnIDDefaule.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnIDDefaule.Location = New System.Drawing.Point(3, 46)
        Me.pnIDDefaule.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnIDDefaule.Name = "pnIDDefaule"
        Me.pnIDDefaule.Size = New System.Drawing.Size(674, 61)
        Me.pnIDDefaule.TabIndex = 73
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl19.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseBackColor = True
        Me.LabelControl19.Appearance.Options.UseBorderColor = True
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl19.Location = New System.Drawing.Point(3, 5)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl19.TabIndex = 68
        Me.LabelControl19.Text = "  접속 아이디"
        '
        'txtIDPWD
        '
        Me.txtIDPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtIDPWD.Location = New System.Drawing.Point(129, 36)
        Me.txtIDPWD.Name = "txtIDPWD"
        Me.txtIDPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtIDPWD.Properties.Appearance.Options.UseFont = True
        Me.txtIDPWD.Properties.MaxLength = 20
        Me.txtIDPWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtIDPWD.Size = New System.Drawing.Size(266, 20)
        Me.txtIDPWD.TabIndex = 4
        '
        'txtID
        '
        Me.txtID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtID.Location = New System.Drawing.Point(129, 9)
        Me.txtID.Name = "txtID"
        Me.txtID.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtID.Properties.Appearance.Options.UseFont = True
        Me.txtID.Properties.MaxLength = 40
        Me.txtID.Size = New System.Drawing.Size(266, 20)
        Me.txtID.TabIndex = 3
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl16.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseBorderColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl16.Location = New System.Drawing.Point(123, 32)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl16.TabIndex = 71
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseBorderColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl17.Location = New System.Drawing.Point(3, 32)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl17.TabIndex = 70
        Me.LabelControl17.Text = "  접속 비밀번호"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl18.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl18.Appearance.Options.UseBackColor = True
        Me.LabelControl18.Appearance.Options.UseBorderColor = True
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl18.Location = New System.Drawing.Point(123, 5)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl18.TabIndex = 69
        '
        'pnIDAccountName
        '
        Me.pnIDAccountName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnIDAccountName.Controls.Add(Me.LabelControl1)
        Me.pnIDAccountName.Controls.Add(Me.txtIDAccountName)
        Me.pnIDAccountName.Controls.Add(Me.LabelControl36)
        Me.pnIDAccountName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnIDAccountName.Location = New System.Drawing.Point(3, 3)
        Me.pnIDAccountName.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnIDAccountName.Name = "pnIDAccountName"
        Me.pnIDAccountName.Size = New System.Drawing.Size(674, 43)
        Me.pnIDAccountName.TabIndex = 72
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseBorderColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(3, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl1.TabIndex = 71
        Me.LabelControl1.Text = "  장부 이름"
        '
        'txtIDAccountName
        '
        Me.txtIDAccountName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtIDAccountName.Location = New System.Drawing.Point(129, 13)
        Me.txtIDAccountName.Name = "txtIDAccountName"
        Me.txtIDAccountName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtIDAccountName.Properties.Appearance.Options.UseFont = True
        Me.txtIDAccountName.Properties.MaxLength = 50
        Me.txtIDAccountName.Size = New System.Drawing.Size(266, 20)
        Me.txtIDAccountName.TabIndex = 2
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl36.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl36.Appearance.Options.UseBackColor = True
        Me.LabelControl36.Appearance.Options.UseBorderColor = True
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl36.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl36.Location = New System.Drawing.Point(123, 9)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl36.TabIndex = 72
        '
        'pnOff
        '
        Me.pnOff.Appearance.BackColor = System.Drawing.Color.White
        Me.pnOff.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnOff.Appearance.Options.UseBackColor = True
        Me.pnOff.Appearance.Options.UseBorderColor = True
        Me.pnOff.Controls.Add(Me.cmbOffAccountPart)
        Me.pnOff.Controls.Add(Me.txtOffAccountNumber)
        Me.pnOff.Controls.Add(Me.LabelControl24)
        Me.pnOff.Controls.Add(Me.LabelControl25)
        Me.pnOff.Controls.Add(Me.txtOffAccountName)
        Me.pnOff.Controls.Add(Me.LabelControl20)
        Me.pnOff.Controls.Add(Me.LabelControl21)
        Me.pnOff.Controls.Add(Me.LabelControl22)
        Me.pnOff.Controls.Add(Me.LabelControl23)
        Me.pnOff.Location = New System.Drawing.Point(12, 330)
        Me.pnOff.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnOff.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnOff.Name = "pnOff"
        Me.pnOff.Size = New System.Drawing.Size(680, 93)
        Me.pnOff.TabIndex = 66
        '
        'cmbOffAccountPart
        '
        Me.cmbOffAccountPart.Location = New System.Drawing.Point(133, 36)
        Me.cmbOffAccountPart.Name = "cmbOffAccountPart"
        SerializableAppearanceObject1.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject1.Options.UseBackColor = True
        SerializableAppearanceObject1.Options.UseForeColor = True
        Me.cmbOffAccountPart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", 15, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbOffAccountPart.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.cmbOffAccountPart.Size = New System.Drawing.Size(265, 21)
        Me.cmbOffAccountPart.TabIndex = 3
        '
        'txtOffAccountNumber
        '
        Me.txtOffAccountNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtOffAccountNumber.Location = New System.Drawing.Point(131, 63)
        Me.txtOffAccountNumber.Name = "txtOffAccountNumber"
        Me.txtOffAccountNumber.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtOffAccountNumber.Properties.Appearance.Options.UseFont = True
        Me.txtOffAccountNumber.Properties.MaxLength = 20
        Me.txtOffAccountNumber.Size = New System.Drawing.Size(266, 20)
        Me.txtOffAccountNumber.TabIndex = 4
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl24.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl24.Appearance.Options.UseBackColor = True
        Me.LabelControl24.Appearance.Options.UseBorderColor = True
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl24.Location = New System.Drawing.Point(125, 59)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl24.TabIndex = 74
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl25.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl25.Appearance.Options.UseBackColor = True
        Me.LabelControl25.Appearance.Options.UseBorderColor = True
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Appearance.Options.UseForeColor = True
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl25.Location = New System.Drawing.Point(5, 59)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl25.TabIndex = 73
        Me.LabelControl25.Text = "  계좌번호"
        '
        'txtOffAccountName
        '
        Me.txtOffAccountName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtOffAccountName.Location = New System.Drawing.Point(131, 9)
        Me.txtOffAccountName.Name = "txtOffAccountName"
        Me.txtOffAccountName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtOffAccountName.Properties.Appearance.Options.UseFont = True
        Me.txtOffAccountName.Properties.MaxLength = 20
        Me.txtOffAccountName.Size = New System.Drawing.Size(266, 20)
        Me.txtOffAccountName.TabIndex = 2
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl20.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl20.Appearance.Options.UseBackColor = True
        Me.LabelControl20.Appearance.Options.UseBorderColor = True
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl20.Location = New System.Drawing.Point(125, 32)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl20.TabIndex = 71
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl21.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseBorderColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseForeColor = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl21.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl21.TabIndex = 70
        Me.LabelControl21.Text = "  장부구분"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl22.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl22.Appearance.Options.UseBackColor = True
        Me.LabelControl22.Appearance.Options.UseBorderColor = True
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl22.Location = New System.Drawing.Point(125, 5)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl22.TabIndex = 69
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl23.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl23.Appearance.Options.UseBackColor = True
        Me.LabelControl23.Appearance.Options.UseBorderColor = True
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseForeColor = True
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl23.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl23.TabIndex = 68
        Me.LabelControl23.Text = "  장부이름"
        '
        'pnSpeed
        '
        Me.pnSpeed.Appearance.BackColor = System.Drawing.Color.White
        Me.pnSpeed.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnSpeed.Appearance.Options.UseBackColor = True
        Me.pnSpeed.Appearance.Options.UseBorderColor = True
        Me.pnSpeed.Controls.Add(Me.txtSpeedPWD)
        Me.pnSpeed.Controls.Add(Me.LabelControl34)
        Me.pnSpeed.Controls.Add(Me.LabelControl35)
        Me.pnSpeed.Controls.Add(Me.txtSpeedID)
        Me.pnSpeed.Controls.Add(Me.LabelControl32)
        Me.pnSpeed.Controls.Add(Me.LabelControl33)
        Me.pnSpeed.Controls.Add(Me.txtSpeedAccountPWD)
        Me.pnSpeed.Controls.Add(Me.LabelControl30)
        Me.pnSpeed.Controls.Add(Me.LabelControl31)
        Me.pnSpeed.Controls.Add(Me.txtSpeedAccountnumber)
        Me.pnSpeed.Controls.Add(Me.LabelControl28)
        Me.pnSpeed.Controls.Add(Me.LabelControl29)
        Me.pnSpeed.Location = New System.Drawing.Point(12, 330)
        Me.pnSpeed.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnSpeed.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnSpeed.Name = "pnSpeed"
        Me.pnSpeed.Size = New System.Drawing.Size(680, 147)
        Me.pnSpeed.TabIndex = 67
        '
        'txtSpeedPWD
        '
        Me.txtSpeedPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtSpeedPWD.Location = New System.Drawing.Point(131, 89)
        Me.txtSpeedPWD.Name = "txtSpeedPWD"
        Me.txtSpeedPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSpeedPWD.Properties.Appearance.Options.UseFont = True
        Me.txtSpeedPWD.Properties.MaxLength = 20
        Me.txtSpeedPWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSpeedPWD.Size = New System.Drawing.Size(266, 20)
        Me.txtSpeedPWD.TabIndex = 6
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl34.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl34.Appearance.Options.UseBackColor = True
        Me.LabelControl34.Appearance.Options.UseBorderColor = True
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl34.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl34.Location = New System.Drawing.Point(125, 85)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl34.TabIndex = 86
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl35.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl35.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl35.Appearance.Options.UseBackColor = True
        Me.LabelControl35.Appearance.Options.UseBorderColor = True
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Appearance.Options.UseForeColor = True
        Me.LabelControl35.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl35.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl35.Location = New System.Drawing.Point(5, 85)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl35.TabIndex = 85
        Me.LabelControl35.Text = "  접속 비밀번호"
        '
        'txtSpeedID
        '
        Me.txtSpeedID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtSpeedID.Location = New System.Drawing.Point(131, 62)
        Me.txtSpeedID.Name = "txtSpeedID"
        Me.txtSpeedID.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSpeedID.Properties.Appearance.Options.UseFont = True
        Me.txtSpeedID.Properties.MaxLength = 40
        Me.txtSpeedID.Size = New System.Drawing.Size(266, 20)
        Me.txtSpeedID.TabIndex = 5
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl32.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl32.Appearance.Options.UseBackColor = True
        Me.LabelControl32.Appearance.Options.UseBorderColor = True
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl32.Location = New System.Drawing.Point(125, 58)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl32.TabIndex = 83
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl33.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl33.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl33.Appearance.Options.UseBackColor = True
        Me.LabelControl33.Appearance.Options.UseBorderColor = True
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Appearance.Options.UseForeColor = True
        Me.LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl33.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl33.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl33.TabIndex = 82
        Me.LabelControl33.Text = "  인터넷 접속아이디"
        '
        'txtSpeedAccountPWD
        '
        Me.txtSpeedAccountPWD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtSpeedAccountPWD.Location = New System.Drawing.Point(131, 35)
        Me.txtSpeedAccountPWD.Name = "txtSpeedAccountPWD"
        Me.txtSpeedAccountPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSpeedAccountPWD.Properties.Appearance.Options.UseFont = True
        Me.txtSpeedAccountPWD.Properties.MaxLength = 20
        Me.txtSpeedAccountPWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSpeedAccountPWD.Size = New System.Drawing.Size(266, 20)
        Me.txtSpeedAccountPWD.TabIndex = 4
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl30.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl30.Appearance.Options.UseBackColor = True
        Me.LabelControl30.Appearance.Options.UseBorderColor = True
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl30.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl30.Location = New System.Drawing.Point(125, 31)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl30.TabIndex = 80
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl31.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl31.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseBorderColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Appearance.Options.UseForeColor = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl31.Location = New System.Drawing.Point(5, 31)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl31.TabIndex = 79
        Me.LabelControl31.Text = "  계좌 비밀번호"
        '
        'txtSpeedAccountnumber
        '
        Me.txtSpeedAccountnumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtSpeedAccountnumber.Location = New System.Drawing.Point(131, 8)
        Me.txtSpeedAccountnumber.Name = "txtSpeedAccountnumber"
        Me.txtSpeedAccountnumber.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSpeedAccountnumber.Properties.Appearance.Options.UseFont = True
        Me.txtSpeedAccountnumber.Properties.MaxLength = 30
        Me.txtSpeedAccountnumber.Size = New System.Drawing.Size(266, 20)
        Me.txtSpeedAccountnumber.TabIndex = 3
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl28.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseBorderColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl28.Location = New System.Drawing.Point(125, 4)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(277, 28)
        Me.LabelControl28.TabIndex = 77
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.LabelControl29.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl29.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.LabelControl29.Appearance.Options.UseBackColor = True
        Me.LabelControl29.Appearance.Options.UseBorderColor = True
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Appearance.Options.UseForeColor = True
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl29.Location = New System.Drawing.Point(5, 4)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl29.TabIndex = 76
        Me.LabelControl29.Text = "  계좌번호"
        '
        'lueOrganName
        '
        Me.lueOrganName.Location = New System.Drawing.Point(137, 189)
        Me.lueOrganName.Name = "lueOrganName"
        Me.lueOrganName.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lueOrganName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueOrganName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.lueOrganName.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.lueOrganName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.lueOrganName.Properties.AppearanceDisabled.Options.UseForeColor = True
        SerializableAppearanceObject2.BackColor = System.Drawing.Color.White
        SerializableAppearanceObject2.BorderColor = System.Drawing.Color.White
        SerializableAppearanceObject2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        SerializableAppearanceObject2.Options.UseBackColor = True
        SerializableAppearanceObject2.Options.UseBorderColor = True
        SerializableAppearanceObject2.Options.UseForeColor = True
        Me.lueOrganName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", 15, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.lueOrganName.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.lueOrganName.Properties.NullText = ""
        Me.lueOrganName.Properties.PopupFormMinSize = New System.Drawing.Size(260, 425)
        Me.lueOrganName.Size = New System.Drawing.Size(267, 21)
        Me.lueOrganName.TabIndex = 0
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-268, 578)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(57, 21)
        Me.txtFocus.TabIndex = 148
        Me.txtFocus.TabStop = False
        '
        'lblReg
        '
        Me.lblReg.AllowHtmlString = True
        Me.lblReg.Appearance.BackColor = System.Drawing.Color.White
        Me.lblReg.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblReg.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblReg.Appearance.Options.UseBackColor = True
        Me.lblReg.Appearance.Options.UseBorderColor = True
        Me.lblReg.Appearance.Options.UseFont = True
        Me.lblReg.Appearance.Options.UseTextOptions = True
        Me.lblReg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblReg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblReg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblReg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReg.Location = New System.Drawing.Point(523, 12)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(170, 56)
        Me.lblReg.TabIndex = 153
        Me.lblReg.Tag = ""
        Me.lblReg.Text = "장부등록"
        '
        'lblMethod
        '
        Me.lblMethod.AllowHtmlString = True
        Me.lblMethod.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lblMethod.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblMethod.Appearance.Font = New System.Drawing.Font("굴림", 10.0!)
        Me.lblMethod.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblMethod.Appearance.Options.UseBackColor = True
        Me.lblMethod.Appearance.Options.UseBorderColor = True
        Me.lblMethod.Appearance.Options.UseFont = True
        Me.lblMethod.Appearance.Options.UseForeColor = True
        Me.lblMethod.Appearance.Options.UseTextOptions = True
        Me.lblMethod.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblMethod.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMethod.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMethod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMethod.Location = New System.Drawing.Point(352, 12)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(170, 56)
        Me.lblMethod.TabIndex = 152
        Me.lblMethod.Tag = ""
        Me.lblMethod.Text = "금융기관/등록정보"
        '
        'lblOwner
        '
        Me.lblOwner.AllowHtmlString = True
        Me.lblOwner.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lblOwner.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblOwner.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblOwner.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblOwner.Appearance.Options.UseBackColor = True
        Me.lblOwner.Appearance.Options.UseBorderColor = True
        Me.lblOwner.Appearance.Options.UseFont = True
        Me.lblOwner.Appearance.Options.UseForeColor = True
        Me.lblOwner.Appearance.Options.UseTextOptions = True
        Me.lblOwner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOwner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOwner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblOwner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOwner.Location = New System.Drawing.Point(182, 12)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(170, 56)
        Me.lblOwner.TabIndex = 151
        Me.lblOwner.Tag = ""
        Me.lblOwner.Text = "소유자"
        '
        'lblAccountType
        '
        Me.lblAccountType.AllowHtmlString = True
        Me.lblAccountType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lblAccountType.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblAccountType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountType.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblAccountType.Appearance.Options.UseBackColor = True
        Me.lblAccountType.Appearance.Options.UseBorderColor = True
        Me.lblAccountType.Appearance.Options.UseFont = True
        Me.lblAccountType.Appearance.Options.UseForeColor = True
        Me.lblAccountType.Appearance.Options.UseTextOptions = True
        Me.lblAccountType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAccountType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAccountType.Location = New System.Drawing.Point(12, 12)
        Me.lblAccountType.Name = "lblAccountType"
        Me.lblAccountType.Size = New System.Drawing.Size(170, 56)
        Me.lblAccountType.TabIndex = 150
        Me.lblAccountType.Tag = ""
        Me.lblAccountType.Text = "장부종류선택"
        '
        'btPrev
        '
        Me.btPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btPrev.Location = New System.Drawing.Point(500, 578)
        Me.btPrev.Name = "btPrev"
        Me.btPrev.Size = New System.Drawing.Size(60, 24)
        Me.btPrev.TabIndex = 184
        Me.btPrev.TabStop = False
        Me.btPrev.Tag = "bt_previous_pop"
        '
        'btNext
        '
        Me.btNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btNext.Location = New System.Drawing.Point(566, 578)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(60, 24)
        Me.btNext.TabIndex = 185
        Me.btNext.TabStop = False
        Me.btNext.Tag = "bt_next_pop"
        '
        'btCancel
        '
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Location = New System.Drawing.Point(632, 578)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 186
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'dlgStepMethod
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(704, 612)
        Me.Controls.Add(Me.btPrev)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblAccountType)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.lueOrganName)
        Me.Controls.Add(Me.lblSpeedMsg)
        Me.Controls.Add(Me.lblIDMsg)
        Me.Controls.Add(Me.lblCertMsg)
        Me.Controls.Add(Me.rgMethod)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.pnMsg)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnCert)
        Me.Controls.Add(Me.pnOff)
        Me.Controls.Add(Me.pnSpeed)
        Me.Controls.Add(Me.pnID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStepMethod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.pnCert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCert.ResumeLayout(False)
        CType(Me.pnbdCertID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnbdCertID.ResumeLayout(False)
        CType(Me.pnCertDefault, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCertDefault.ResumeLayout(False)
        CType(Me.txtCertIDPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCertID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnCertAccName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCertAccName.ResumeLayout(False)
        CType(Me.txtSignAccName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCertPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMsg.ResumeLayout(False)
        Me.pnMsg.PerformLayout()
        CType(Me.rgMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnID.ResumeLayout(False)
        CType(Me.pnIDDefaule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnIDDefaule.ResumeLayout(False)
        CType(Me.txtIDPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnIDAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnIDAccountName.ResumeLayout(False)
        CType(Me.txtIDAccountName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnOff.ResumeLayout(False)
        CType(Me.cmbOffAccountPart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOffAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOffAccountName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnSpeed.ResumeLayout(False)
        CType(Me.txtSpeedPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedAccountPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeedAccountnumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueOrganName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
