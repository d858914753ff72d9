<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgStepAccount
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
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.rdb555 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.rdb6555 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.rdb1 = New System.Windows.Forms.RadioButton()
        Me.rdb2 = New System.Windows.Forms.RadioButton()
        Me.rdb3 = New System.Windows.Forms.RadioButton()
        Me.rdb4 = New System.Windows.Forms.RadioButton()
        Me.rdb5 = New System.Windows.Forms.RadioButton()
        Me.rdb6 = New System.Windows.Forms.RadioButton()
        Me.rdb7 = New System.Windows.Forms.RadioButton()
        Me.rdb8 = New System.Windows.Forms.RadioButton()
        Me.btPrev = New System.Windows.Forms.PictureBox()
        Me.btNext = New System.Windows.Forms.PictureBox()
        Me.btCancel = New System.Windows.Forms.PictureBox()
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(26, 87)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(396, 12)
        Me.LabelControl2.TabIndex = 43
        Me.LabelControl2.Text = "현금, 은행계좌, 신용카드 등 각각의 장부를 등록해서 관리할 수 있습니다."
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(26, 107)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(524, 12)
        Me.LabelControl3.TabIndex = 44
        Me.LabelControl3.Text = "현금출납장이나 자산장부, 부채장부 등은 장부를 수동으로 등록하고 거래를 기록해서 관리합니다."
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(26, 125)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(639, 17)
        Me.LabelControl4.TabIndex = 45
        Me.LabelControl4.Text = "은행계좌, 신용카드, 증권CMA, 홈택스 현금영수증 등은 인터넷을 통해 자동으로 등록하고 거래 또한 자동으로 가져와"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl6.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseBorderColor = True
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoEllipsis = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl6.Location = New System.Drawing.Point(12, 74)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(680, 101)
        Me.LabelControl6.TabIndex = 67
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl7.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseBorderColor = True
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl7.Location = New System.Drawing.Point(12, 181)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(50, 33)
        Me.LabelControl7.TabIndex = 68
        '
        'LabelControl8
        '
        Me.LabelControl8.AllowHtmlString = True
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LabelControl8.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("굴림", 10.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseBorderColor = True
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl8.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(170, 56)
        Me.LabelControl8.TabIndex = 142
        Me.LabelControl8.Tag = ""
        Me.LabelControl8.Text = "장부종류선택"
        '
        'LabelControl9
        '
        Me.LabelControl9.AllowHtmlString = True
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl9.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseBorderColor = True
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl9.Location = New System.Drawing.Point(182, 12)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(170, 56)
        Me.LabelControl9.TabIndex = 143
        Me.LabelControl9.Tag = ""
        Me.LabelControl9.Text = "소유자"
        '
        'LabelControl10
        '
        Me.LabelControl10.AllowHtmlString = True
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl10.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseBorderColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl10.Location = New System.Drawing.Point(352, 12)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(170, 56)
        Me.LabelControl10.TabIndex = 144
        Me.LabelControl10.Tag = ""
        Me.LabelControl10.Text = "굼융기관/등록정보"
        '
        'LabelControl11
        '
        Me.LabelControl11.AllowHtmlString = True
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl11.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseBorderColor = True
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControl11.Location = New System.Drawing.Point(522, 12)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(170, 56)
        Me.LabelControl11.TabIndex = 145
        Me.LabelControl11.Tag = ""
        Me.LabelControl11.Text = "장부등록"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(26, 148)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 12)
        Me.LabelControl1.TabIndex = 146
        Me.LabelControl1.Text = "기록해 줍니다."
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl5.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseBorderColor = True
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl5.Location = New System.Drawing.Point(61, 181)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl5.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl5.TabIndex = 147
        Me.LabelControl5.Text = "현금"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseBorderColor = True
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(140, 181)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl12.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl12.TabIndex = 148
        Me.LabelControl12.Text = "현금출납장 등 현급성 장부를 수동으로 등록해서 관리 합니다."
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl13.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseBorderColor = True
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl13.Location = New System.Drawing.Point(140, 213)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl13.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl13.TabIndex = 151
        Me.LabelControl13.Text = "은행, 저축은행 계좌를 등록해서 관리합니다."
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl14.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseBorderColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Appearance.Options.UseForeColor = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl14.Location = New System.Drawing.Point(61, 213)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl14.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl14.TabIndex = 150
        Me.LabelControl14.Text = "은행"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl15.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseBorderColor = True
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl15.Location = New System.Drawing.Point(12, 213)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(50, 33)
        Me.LabelControl15.TabIndex = 149
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl16.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseBorderColor = True
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Appearance.Options.UseForeColor = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl16.Location = New System.Drawing.Point(140, 245)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl16.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl16.TabIndex = 154
        Me.LabelControl16.Text = "신용카드 및 백화점 카드를 등록해서 관리합니다. 단, 체크카드는 등록하지 않습니다."
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl17.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseBorderColor = True
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl17.Location = New System.Drawing.Point(61, 245)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl17.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl17.TabIndex = 153
        Me.LabelControl17.Text = "신용카드"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl18.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseBackColor = True
        Me.LabelControl18.Appearance.Options.UseBorderColor = True
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl18.Location = New System.Drawing.Point(12, 245)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(50, 33)
        Me.LabelControl18.TabIndex = 152
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl19.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseBackColor = True
        Me.LabelControl19.Appearance.Options.UseBorderColor = True
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl19.Location = New System.Drawing.Point(140, 277)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl19.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl19.TabIndex = 157
        Me.LabelControl19.Text = "증권회사의 CMA, 수익증권(펀드), 위탁계좌, 연금 등을 등록해서 관리 합니다."
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl20.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl20.Appearance.Options.UseBackColor = True
        Me.LabelControl20.Appearance.Options.UseBorderColor = True
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl20.Location = New System.Drawing.Point(61, 277)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl20.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl20.TabIndex = 156
        Me.LabelControl20.Text = "증권"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl21.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseBorderColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseForeColor = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl21.Location = New System.Drawing.Point(12, 277)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(50, 33)
        Me.LabelControl21.TabIndex = 155
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl22.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl22.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl22.Appearance.Options.UseBackColor = True
        Me.LabelControl22.Appearance.Options.UseBorderColor = True
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Appearance.Options.UseForeColor = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl22.Location = New System.Drawing.Point(140, 309)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl22.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl22.TabIndex = 160
        Me.LabelControl22.Text = "저축성보험, 변액보험, 보장성보험 및 보험대출 계좌를 등록해서 관리 합니다."
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl23.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl23.Appearance.Options.UseBackColor = True
        Me.LabelControl23.Appearance.Options.UseBorderColor = True
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseForeColor = True
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl23.Location = New System.Drawing.Point(61, 309)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl23.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl23.TabIndex = 159
        Me.LabelControl23.Text = "보험"
        '
        'rdb555
        '
        Me.rdb555.Appearance.BackColor = System.Drawing.Color.White
        Me.rdb555.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.rdb555.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rdb555.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.rdb555.Appearance.Options.UseBackColor = True
        Me.rdb555.Appearance.Options.UseBorderColor = True
        Me.rdb555.Appearance.Options.UseFont = True
        Me.rdb555.Appearance.Options.UseForeColor = True
        Me.rdb555.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.rdb555.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.rdb555.Location = New System.Drawing.Point(12, 309)
        Me.rdb555.Name = "rdb555"
        Me.rdb555.Size = New System.Drawing.Size(50, 33)
        Me.rdb555.TabIndex = 158
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl25.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl25.Appearance.Options.UseBackColor = True
        Me.LabelControl25.Appearance.Options.UseBorderColor = True
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Appearance.Options.UseForeColor = True
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl25.Location = New System.Drawing.Point(140, 341)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl25.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl25.TabIndex = 163
        Me.LabelControl25.Text = "홈택스(국세청), 여신금융, 요양정보마당, 건강보험심사평가원 등을 등록해서 관리 합니다."
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl26.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl26.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl26.Appearance.Options.UseBackColor = True
        Me.LabelControl26.Appearance.Options.UseBorderColor = True
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Appearance.Options.UseForeColor = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl26.Location = New System.Drawing.Point(61, 341)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl26.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl26.TabIndex = 162
        Me.LabelControl26.Text = "기타기관"
        '
        'rdb6555
        '
        Me.rdb6555.Appearance.BackColor = System.Drawing.Color.White
        Me.rdb6555.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.rdb6555.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.rdb6555.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.rdb6555.Appearance.Options.UseBackColor = True
        Me.rdb6555.Appearance.Options.UseBorderColor = True
        Me.rdb6555.Appearance.Options.UseFont = True
        Me.rdb6555.Appearance.Options.UseForeColor = True
        Me.rdb6555.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.rdb6555.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.rdb6555.Location = New System.Drawing.Point(12, 341)
        Me.rdb6555.Name = "rdb6555"
        Me.rdb6555.Size = New System.Drawing.Size(50, 33)
        Me.rdb6555.TabIndex = 161
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl28.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl28.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseBorderColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Appearance.Options.UseForeColor = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl28.Location = New System.Drawing.Point(140, 373)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl28.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl28.TabIndex = 166
        Me.LabelControl28.Text = "빌려준돈, 임차보증금, 부동산, 외상매출장 등을 등록해서 관리 합니다."
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl29.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl29.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl29.Appearance.Options.UseBackColor = True
        Me.LabelControl29.Appearance.Options.UseBorderColor = True
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Appearance.Options.UseForeColor = True
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl29.Location = New System.Drawing.Point(61, 373)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl29.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl29.TabIndex = 165
        Me.LabelControl29.Text = "자산장부"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl30.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl30.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl30.Appearance.Options.UseBackColor = True
        Me.LabelControl30.Appearance.Options.UseBorderColor = True
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Appearance.Options.UseForeColor = True
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl30.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl30.Location = New System.Drawing.Point(12, 373)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(50, 33)
        Me.LabelControl30.TabIndex = 164
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl31.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl31.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.Appearance.Options.UseBorderColor = True
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Appearance.Options.UseForeColor = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl31.Location = New System.Drawing.Point(140, 405)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl31.Size = New System.Drawing.Size(552, 33)
        Me.LabelControl31.TabIndex = 169
        Me.LabelControl31.Text = "빌린돈, 임대보증금, 카드론, 외상매입장 등을 등록해서 관리 합니다."
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl32.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl32.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl32.Appearance.Options.UseBackColor = True
        Me.LabelControl32.Appearance.Options.UseBorderColor = True
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Appearance.Options.UseForeColor = True
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl32.Location = New System.Drawing.Point(61, 405)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.LabelControl32.Size = New System.Drawing.Size(80, 33)
        Me.LabelControl32.TabIndex = 168
        Me.LabelControl32.Text = "부채장부"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl33.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl33.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl33.Appearance.Options.UseBackColor = True
        Me.LabelControl33.Appearance.Options.UseBorderColor = True
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Appearance.Options.UseForeColor = True
        Me.LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl33.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl33.Location = New System.Drawing.Point(12, 405)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(50, 33)
        Me.LabelControl33.TabIndex = 167
        '
        'rdb1
        '
        Me.rdb1.AutoSize = True
        Me.rdb1.Location = New System.Drawing.Point(32, 191)
        Me.rdb1.Name = "rdb1"
        Me.rdb1.Size = New System.Drawing.Size(14, 13)
        Me.rdb1.TabIndex = 170
        Me.rdb1.TabStop = True
        Me.rdb1.Tag = "1"
        Me.rdb1.UseVisualStyleBackColor = True
        '
        'rdb2
        '
        Me.rdb2.AutoSize = True
        Me.rdb2.Location = New System.Drawing.Point(32, 223)
        Me.rdb2.Name = "rdb2"
        Me.rdb2.Size = New System.Drawing.Size(14, 13)
        Me.rdb2.TabIndex = 171
        Me.rdb2.TabStop = True
        Me.rdb2.Tag = "1"
        Me.rdb2.UseVisualStyleBackColor = True
        '
        'rdb3
        '
        Me.rdb3.AutoSize = True
        Me.rdb3.Location = New System.Drawing.Point(32, 253)
        Me.rdb3.Name = "rdb3"
        Me.rdb3.Size = New System.Drawing.Size(14, 13)
        Me.rdb3.TabIndex = 172
        Me.rdb3.TabStop = True
        Me.rdb3.Tag = "1"
        Me.rdb3.UseVisualStyleBackColor = True
        '
        'rdb4
        '
        Me.rdb4.AutoSize = True
        Me.rdb4.Location = New System.Drawing.Point(32, 286)
        Me.rdb4.Name = "rdb4"
        Me.rdb4.Size = New System.Drawing.Size(14, 13)
        Me.rdb4.TabIndex = 173
        Me.rdb4.TabStop = True
        Me.rdb4.Tag = "1"
        Me.rdb4.UseVisualStyleBackColor = True
        '
        'rdb5
        '
        Me.rdb5.AutoSize = True
        Me.rdb5.Location = New System.Drawing.Point(32, 318)
        Me.rdb5.Name = "rdb5"
        Me.rdb5.Size = New System.Drawing.Size(14, 13)
        Me.rdb5.TabIndex = 174
        Me.rdb5.TabStop = True
        Me.rdb5.Tag = "1"
        Me.rdb5.UseVisualStyleBackColor = True
        '
        'rdb6
        '
        Me.rdb6.AutoSize = True
        Me.rdb6.Location = New System.Drawing.Point(32, 350)
        Me.rdb6.Name = "rdb6"
        Me.rdb6.Size = New System.Drawing.Size(14, 13)
        Me.rdb6.TabIndex = 175
        Me.rdb6.TabStop = True
        Me.rdb6.Tag = "1"
        Me.rdb6.UseVisualStyleBackColor = True
        '
        'rdb7
        '
        Me.rdb7.AutoSize = True
        Me.rdb7.Location = New System.Drawing.Point(32, 382)
        Me.rdb7.Name = "rdb7"
        Me.rdb7.Size = New System.Drawing.Size(14, 13)
        Me.rdb7.TabIndex = 176
        Me.rdb7.TabStop = True
        Me.rdb7.Tag = "1"
        Me.rdb7.UseVisualStyleBackColor = True
        '
        'rdb8
        '
        Me.rdb8.AutoSize = True
        Me.rdb8.Location = New System.Drawing.Point(32, 414)
        Me.rdb8.Name = "rdb8"
        Me.rdb8.Size = New System.Drawing.Size(14, 13)
        Me.rdb8.TabIndex = 177
        Me.rdb8.TabStop = True
        Me.rdb8.Tag = "1"
        Me.rdb8.UseVisualStyleBackColor = True
        '
        'btPrev
        '
        Me.btPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btPrev.Location = New System.Drawing.Point(500, 460)
        Me.btPrev.Name = "btPrev"
        Me.btPrev.Size = New System.Drawing.Size(60, 24)
        Me.btPrev.TabIndex = 178
        Me.btPrev.TabStop = False
        Me.btPrev.Tag = "bt_previous_pop"
        '
        'btNext
        '
        Me.btNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btNext.Location = New System.Drawing.Point(566, 460)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(60, 24)
        Me.btNext.TabIndex = 179
        Me.btNext.TabStop = False
        Me.btNext.Tag = "bt_next_pop"
        '
        'btCancel
        '
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Location = New System.Drawing.Point(632, 460)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 180
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'dlgStepAccount
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(704, 496)
        Me.Controls.Add(Me.btPrev)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.rdb8)
        Me.Controls.Add(Me.rdb7)
        Me.Controls.Add(Me.rdb6)
        Me.Controls.Add(Me.rdb5)
        Me.Controls.Add(Me.rdb4)
        Me.Controls.Add(Me.rdb3)
        Me.Controls.Add(Me.rdb2)
        Me.Controls.Add(Me.rdb1)
        Me.Controls.Add(Me.LabelControl31)
        Me.Controls.Add(Me.LabelControl32)
        Me.Controls.Add(Me.LabelControl33)
        Me.Controls.Add(Me.LabelControl28)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.LabelControl25)
        Me.Controls.Add(Me.LabelControl26)
        Me.Controls.Add(Me.rdb6555)
        Me.Controls.Add(Me.LabelControl22)
        Me.Controls.Add(Me.LabelControl23)
        Me.Controls.Add(Me.rdb555)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStepAccount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdb555 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdb6555 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rdb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb8 As System.Windows.Forms.RadioButton
    Friend WithEvents btPrev As System.Windows.Forms.PictureBox
    Friend WithEvents btNext As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
End Class
