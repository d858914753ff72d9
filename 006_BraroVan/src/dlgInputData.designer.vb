<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgInputData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lblt3 = New DevExpress.XtraEditors.LabelControl
        Me.txtOrganname = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtAccountPWD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtAccountNumber = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtSitePWD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtSiteID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtOwnerName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtAccountName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.tmrStart = New System.Windows.Forms.Timer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit
        Me.btSave = New System.Windows.Forms.PictureBox
        Me.btClose = New System.Windows.Forms.PictureBox
        CType(Me.txtOrganname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtAccountPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSitePWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSiteID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblt3
        '
        Me.lblt3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblt3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblt3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblt3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblt3.Appearance.Options.UseBackColor = True
        Me.lblt3.Appearance.Options.UseBorderColor = True
        Me.lblt3.Appearance.Options.UseFont = True
        Me.lblt3.Appearance.Options.UseForeColor = True
        Me.lblt3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblt3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblt3.Location = New System.Drawing.Point(12, 56)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(121, 30)
        Me.lblt3.TabIndex = 68
        Me.lblt3.Tag = "3"
        Me.lblt3.Text = "  기관명"
        '
        'txtOrganname
        '
        Me.txtOrganname.Enabled = False
        Me.txtOrganname.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtOrganname.Location = New System.Drawing.Point(138, 61)
        Me.txtOrganname.Name = "txtOrganname"
        Me.txtOrganname.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtOrganname.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtOrganname.Properties.Appearance.Options.UseFont = True
        Me.txtOrganname.Properties.Appearance.Options.UseForeColor = True
        Me.txtOrganname.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.txtOrganname.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtOrganname.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtOrganname.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtOrganname.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtOrganname.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtOrganname.Properties.MaxLength = 100
        Me.txtOrganname.Size = New System.Drawing.Size(399, 20)
        Me.txtOrganname.TabIndex = 67
        Me.txtOrganname.TabStop = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseBorderColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl9.Location = New System.Drawing.Point(132, 56)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(411, 30)
        Me.LabelControl9.TabIndex = 69
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.PanelControl1.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseBorderColor = True
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.txtAccountPWD)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.txtAccountNumber)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.txtSitePWD)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.txtSiteID)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 161)
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.LookAndFeel.UseWindowsXPTheme = True
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(530, 170)
        Me.PanelControl1.TabIndex = 70
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl8.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseBorderColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl8.Location = New System.Drawing.Point(7, 129)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(113, 30)
        Me.LabelControl8.TabIndex = 80
        Me.LabelControl8.Tag = "3"
        Me.LabelControl8.Text = "  계좌 비밀번호"
        '
        'txtAccountPWD
        '
        Me.txtAccountPWD.Enabled = False
        Me.txtAccountPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtAccountPWD.Location = New System.Drawing.Point(126, 134)
        Me.txtAccountPWD.Name = "txtAccountPWD"
        Me.txtAccountPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountPWD.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtAccountPWD.Properties.Appearance.Options.UseFont = True
        Me.txtAccountPWD.Properties.Appearance.Options.UseForeColor = True
        Me.txtAccountPWD.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAccountPWD.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountPWD.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtAccountPWD.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtAccountPWD.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtAccountPWD.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAccountPWD.Properties.MaxLength = 40
        Me.txtAccountPWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAccountPWD.Size = New System.Drawing.Size(390, 20)
        Me.txtAccountPWD.TabIndex = 3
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
        Me.LabelControl10.Location = New System.Drawing.Point(119, 129)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(404, 30)
        Me.LabelControl10.TabIndex = 81
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseBorderColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(7, 100)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(113, 30)
        Me.LabelControl6.TabIndex = 77
        Me.LabelControl6.Tag = "3"
        Me.LabelControl6.Text = "  계좌번호"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Enabled = False
        Me.txtAccountNumber.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtAccountNumber.Location = New System.Drawing.Point(126, 105)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountNumber.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtAccountNumber.Properties.Appearance.Options.UseFont = True
        Me.txtAccountNumber.Properties.Appearance.Options.UseForeColor = True
        Me.txtAccountNumber.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAccountNumber.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountNumber.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtAccountNumber.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtAccountNumber.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtAccountNumber.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAccountNumber.Properties.MaxLength = 20
        Me.txtAccountNumber.Size = New System.Drawing.Size(390, 20)
        Me.txtAccountNumber.TabIndex = 2
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl7.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseBorderColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl7.Location = New System.Drawing.Point(119, 100)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(404, 30)
        Me.LabelControl7.TabIndex = 78
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl4.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseBorderColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl4.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(113, 30)
        Me.LabelControl4.TabIndex = 74
        Me.LabelControl4.Tag = "3"
        Me.LabelControl4.Text = "  접속 비밀번호"
        '
        'txtSitePWD
        '
        Me.txtSitePWD.Enabled = False
        Me.txtSitePWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtSitePWD.Location = New System.Drawing.Point(126, 66)
        Me.txtSitePWD.Name = "txtSitePWD"
        Me.txtSitePWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSitePWD.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtSitePWD.Properties.Appearance.Options.UseFont = True
        Me.txtSitePWD.Properties.Appearance.Options.UseForeColor = True
        Me.txtSitePWD.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSitePWD.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSitePWD.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtSitePWD.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtSitePWD.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtSitePWD.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSitePWD.Properties.MaxLength = 40
        Me.txtSitePWD.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSitePWD.Size = New System.Drawing.Size(390, 20)
        Me.txtSitePWD.TabIndex = 1
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseBorderColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(119, 61)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(404, 30)
        Me.LabelControl5.TabIndex = 75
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
        Me.LabelControl2.Location = New System.Drawing.Point(7, 32)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(113, 30)
        Me.LabelControl2.TabIndex = 71
        Me.LabelControl2.Tag = "3"
        Me.LabelControl2.Text = "  접속 아이디"
        '
        'txtSiteID
        '
        Me.txtSiteID.Enabled = False
        Me.txtSiteID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtSiteID.Location = New System.Drawing.Point(126, 37)
        Me.txtSiteID.Name = "txtSiteID"
        Me.txtSiteID.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSiteID.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtSiteID.Properties.Appearance.Options.UseFont = True
        Me.txtSiteID.Properties.Appearance.Options.UseForeColor = True
        Me.txtSiteID.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSiteID.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtSiteID.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtSiteID.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtSiteID.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtSiteID.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtSiteID.Properties.MaxLength = 20
        Me.txtSiteID.Size = New System.Drawing.Size(390, 20)
        Me.txtSiteID.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseBorderColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(119, 32)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(404, 30)
        Me.LabelControl3.TabIndex = 72
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(516, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "※ 입력 가능한 곳을 모두 입력하셔야 정상 조회됩니다."
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseBorderColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Location = New System.Drawing.Point(12, 85)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(121, 30)
        Me.LabelControl11.TabIndex = 72
        Me.LabelControl11.Tag = "3"
        Me.LabelControl11.Text = "  소유자"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Enabled = False
        Me.txtOwnerName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtOwnerName.Location = New System.Drawing.Point(138, 90)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtOwnerName.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtOwnerName.Properties.Appearance.Options.UseFont = True
        Me.txtOwnerName.Properties.Appearance.Options.UseForeColor = True
        Me.txtOwnerName.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.txtOwnerName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtOwnerName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtOwnerName.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtOwnerName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtOwnerName.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtOwnerName.Properties.MaxLength = 100
        Me.txtOwnerName.Size = New System.Drawing.Size(399, 20)
        Me.txtOwnerName.TabIndex = 71
        Me.txtOwnerName.TabStop = False
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseBorderColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(132, 85)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(411, 30)
        Me.LabelControl12.TabIndex = 73
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.LabelControl13.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseBorderColor = True
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl13.Location = New System.Drawing.Point(12, 114)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(121, 30)
        Me.LabelControl13.TabIndex = 75
        Me.LabelControl13.Tag = "3"
        Me.LabelControl13.Text = "  장부이름"
        '
        'txtAccountName
        '
        Me.txtAccountName.Enabled = False
        Me.txtAccountName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtAccountName.Location = New System.Drawing.Point(138, 119)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountName.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtAccountName.Properties.Appearance.Options.UseFont = True
        Me.txtAccountName.Properties.Appearance.Options.UseForeColor = True
        Me.txtAccountName.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.txtAccountName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtAccountName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtAccountName.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.txtAccountName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.txtAccountName.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.txtAccountName.Properties.MaxLength = 100
        Me.txtAccountName.Size = New System.Drawing.Size(399, 20)
        Me.txtAccountName.TabIndex = 74
        Me.txtAccountName.TabStop = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl14.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseBorderColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl14.Location = New System.Drawing.Point(132, 114)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(411, 30)
        Me.LabelControl14.TabIndex = 76
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(555, 40)
        Me.Panel1.TabIndex = 106
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(153, 22)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "> 추가 정보 입력"
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-145, 346)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(90, 21)
        Me.txtFocus.TabIndex = 133
        Me.txtFocus.TabStop = False
        '
        'btSave
        '
        Me.btSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btSave.Location = New System.Drawing.Point(417, 343)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(60, 24)
        Me.btSave.TabIndex = 178
        Me.btSave.TabStop = False
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Location = New System.Drawing.Point(483, 343)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 179
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'dlgInputData
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(555, 379)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.txtAccountName)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtOwnerName)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.lblt3)
        Me.Controls.Add(Me.txtOrganname)
        Me.Controls.Add(Me.LabelControl9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgInputData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.txtOrganname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtAccountPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSitePWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSiteID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblt3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOrganname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAccountPWD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAccountNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSitePWD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSiteID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOwnerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAccountName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btSave As System.Windows.Forms.PictureBox
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
End Class
