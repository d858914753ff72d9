<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLogin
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgLogin))
        Me.txtPWD = New System.Windows.Forms.TextBox()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.chkPWDSave = New System.Windows.Forms.CheckBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.chkIDSave = New System.Windows.Forms.CheckBox()
        Me.imglstLogin = New System.Windows.Forms.ImageList(Me.components)
        Me.btGoHome = New System.Windows.Forms.PictureBox()
        Me.picLogin = New System.Windows.Forms.PictureBox()
        Me.lblChkPWD = New DevExpress.XtraEditors.LabelControl()
        Me.lblChkID = New DevExpress.XtraEditors.LabelControl()
        Me.btMemberJoin = New System.Windows.Forms.PictureBox()
        Me.picPower = New System.Windows.Forms.PictureBox()
        Me.pnBG = New System.Windows.Forms.Panel()
        CType(Me.btGoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btMemberJoin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPower, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBG.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPWD
        '
        Me.txtPWD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPWD.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.txtPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtPWD.Location = New System.Drawing.Point(126, 183)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(119, 18)
        Me.txtPWD.TabIndex = 1
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'chkPWDSave
        '
        Me.chkPWDSave.AutoSize = True
        Me.chkPWDSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkPWDSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPWDSave.Location = New System.Drawing.Point(227, 223)
        Me.chkPWDSave.Name = "chkPWDSave"
        Me.chkPWDSave.Size = New System.Drawing.Size(12, 11)
        Me.chkPWDSave.TabIndex = 4
        Me.chkPWDSave.TabStop = False
        Me.chkPWDSave.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtID.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.txtID.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtID.Location = New System.Drawing.Point(126, 151)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(119, 18)
        Me.txtID.TabIndex = 0
        '
        'chkIDSave
        '
        Me.chkIDSave.AutoSize = True
        Me.chkIDSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIDSave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.chkIDSave.FlatAppearance.BorderSize = 0
        Me.chkIDSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkIDSave.Location = New System.Drawing.Point(126, 223)
        Me.chkIDSave.Name = "chkIDSave"
        Me.chkIDSave.Size = New System.Drawing.Size(12, 11)
        Me.chkIDSave.TabIndex = 3
        Me.chkIDSave.UseVisualStyleBackColor = True
        '
        'imglstLogin
        '
        Me.imglstLogin.ImageStream = CType(resources.GetObject("imglstLogin.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstLogin.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstLogin.Images.SetKeyName(0, "bt_login_dn")
        Me.imglstLogin.Images.SetKeyName(1, "bt_login_up")
        Me.imglstLogin.Images.SetKeyName(2, "bt_websitelink_dn")
        Me.imglstLogin.Images.SetKeyName(3, "bt_websitelink_up")
        '
        'btGoHome
        '
        Me.btGoHome.BackColor = System.Drawing.Color.White
        Me.btGoHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btGoHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btGoHome.Location = New System.Drawing.Point(61, 425)
        Me.btGoHome.Name = "btGoHome"
        Me.btGoHome.Size = New System.Drawing.Size(150, 36)
        Me.btGoHome.TabIndex = 16
        Me.btGoHome.TabStop = False
        Me.btGoHome.Tag = "bt_go_homepage"
        '
        'picLogin
        '
        Me.picLogin.BackColor = System.Drawing.Color.White
        Me.picLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogin.Location = New System.Drawing.Point(267, 148)
        Me.picLogin.Name = "picLogin"
        Me.picLogin.Size = New System.Drawing.Size(110, 56)
        Me.picLogin.TabIndex = 17
        Me.picLogin.TabStop = False
        Me.picLogin.Tag = "bt_login"
        '
        'lblChkPWD
        '
        Me.lblChkPWD.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblChkPWD.Appearance.Options.UseBackColor = True
        Me.lblChkPWD.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblChkPWD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblChkPWD.Location = New System.Drawing.Point(241, 218)
        Me.lblChkPWD.Name = "lblChkPWD"
        Me.lblChkPWD.Size = New System.Drawing.Size(71, 17)
        Me.lblChkPWD.TabIndex = 19
        '
        'lblChkID
        '
        Me.lblChkID.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblChkID.Appearance.Options.UseBackColor = True
        Me.lblChkID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblChkID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblChkID.Location = New System.Drawing.Point(140, 217)
        Me.lblChkID.Name = "lblChkID"
        Me.lblChkID.Size = New System.Drawing.Size(60, 19)
        Me.lblChkID.TabIndex = 20
        '
        'btMemberJoin
        '
        Me.btMemberJoin.BackColor = System.Drawing.Color.White
        Me.btMemberJoin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btMemberJoin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btMemberJoin.Location = New System.Drawing.Point(222, 425)
        Me.btMemberJoin.Name = "btMemberJoin"
        Me.btMemberJoin.Size = New System.Drawing.Size(150, 36)
        Me.btMemberJoin.TabIndex = 21
        Me.btMemberJoin.TabStop = False
        Me.btMemberJoin.Tag = "bt_go_reg"
        '
        'picPower
        '
        Me.picPower.BackColor = System.Drawing.Color.White
        Me.picPower.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picPower.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPower.Location = New System.Drawing.Point(356, 36)
        Me.picPower.Name = "picPower"
        Me.picPower.Size = New System.Drawing.Size(36, 36)
        Me.picPower.TabIndex = 22
        Me.picPower.TabStop = False
        Me.picPower.Tag = "bt_logout"
        '
        'pnBG
        '
        Me.pnBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBG.Controls.Add(Me.lblChkID)
        Me.pnBG.Controls.Add(Me.lblChkPWD)
        Me.pnBG.Location = New System.Drawing.Point(0, 0)
        Me.pnBG.Name = "pnBG"
        Me.pnBG.Size = New System.Drawing.Size(437, 541)
        Me.pnBG.TabIndex = 23
        '
        'dlgLogin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(437, 541)
        Me.Controls.Add(Me.picPower)
        Me.Controls.Add(Me.btMemberJoin)
        Me.Controls.Add(Me.picLogin)
        Me.Controls.Add(Me.btGoHome)
        Me.Controls.Add(Me.txtPWD)
        Me.Controls.Add(Me.chkPWDSave)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.chkIDSave)
        Me.Controls.Add(Me.pnBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "pop_login"
        Me.Text = "파일매니저"
        CType(Me.btGoHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btMemberJoin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPower, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBG.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btGoHome As System.Windows.Forms.PictureBox
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents chkPWDSave As System.Windows.Forms.CheckBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents chkIDSave As System.Windows.Forms.CheckBox
    Friend WithEvents imglstLogin As System.Windows.Forms.ImageList
    Friend WithEvents picLogin As System.Windows.Forms.PictureBox
    Friend WithEvents lblChkPWD As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChkID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btMemberJoin As System.Windows.Forms.PictureBox
    Friend WithEvents picPower As System.Windows.Forms.PictureBox
    Friend WithEvents pnBG As System.Windows.Forms.Panel
End Class
