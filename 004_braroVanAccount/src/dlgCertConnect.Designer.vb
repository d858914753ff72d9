<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCertConnect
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
        Me.ucCert = New braroVanOrgan.ucCertLists
        Me.tabOrgan = New DevExpress.XtraTab.XtraTabControl
        Me.tabBank = New DevExpress.XtraTab.XtraTabPage
        Me.tabCard = New DevExpress.XtraTab.XtraTabPage
        Me.tabStock = New DevExpress.XtraTab.XtraTabPage
        Me.tabInsu = New DevExpress.XtraTab.XtraTabPage
        Me.tabETC = New DevExpress.XtraTab.XtraTabPage
        Me.lblAccountPartName = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lueOwner = New DevExpress.XtraEditors.LookUpEdit
        Me.tmrStart = New System.Windows.Forms.Timer
        Me.pgBar = New System.Windows.Forms.ProgressBar
        Me.pnWait = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtCertPWD = New DevExpress.XtraEditors.TextEdit
        Me.btSave = New DevExpress.XtraEditors.LabelControl
        Me.btClose = New DevExpress.XtraEditors.LabelControl
        Me.txtFocus = New DevExpress.XtraEditors.TextEdit
        CType(Me.tabOrgan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOrgan.SuspendLayout()
        CType(Me.lueOwner.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnWait.SuspendLayout()
        CType(Me.txtCertPWD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ucCert
        '
        Me.ucCert.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ucCert.Location = New System.Drawing.Point(16, 12)
        Me.ucCert.Name = "ucCert"
        Me.ucCert.Size = New System.Drawing.Size(632, 116)
        Me.ucCert.TabIndex = 0
        Me.ucCert.ucSelSignName = ""
        Me.ucCert.ucSelSignPath = ""
        Me.ucCert.ucSelSignpublish = ""
        Me.ucCert.ucSelSignType = ""
        Me.ucCert.ucSelSignValid = ""
        '
        'tabOrgan
        '
        Me.tabOrgan.AppearancePage.PageClient.BackColor = System.Drawing.Color.White
        Me.tabOrgan.AppearancePage.PageClient.Options.UseBackColor = True
        Me.tabOrgan.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabOrgan.Location = New System.Drawing.Point(16, 210)
        Me.tabOrgan.LookAndFeel.UseDefaultLookAndFeel = False
        Me.tabOrgan.Name = "tabOrgan"
        Me.tabOrgan.SelectedTabPage = Me.tabBank
        Me.tabOrgan.Size = New System.Drawing.Size(632, 276)
        Me.tabOrgan.TabIndex = 1
        Me.tabOrgan.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabBank, Me.tabCard, Me.tabStock, Me.tabInsu, Me.tabETC})
        '
        'tabBank
        '
        Me.tabBank.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.tabBank.Appearance.PageClient.Options.UseBackColor = True
        Me.tabBank.Name = "tabBank"
        Me.tabBank.Size = New System.Drawing.Size(625, 246)
        Me.tabBank.Text = "은행"
        '
        'tabCard
        '
        Me.tabCard.Name = "tabCard"
        Me.tabCard.Size = New System.Drawing.Size(625, 246)
        Me.tabCard.Text = "카드"
        '
        'tabStock
        '
        Me.tabStock.Name = "tabStock"
        Me.tabStock.Size = New System.Drawing.Size(625, 246)
        Me.tabStock.Text = "증권"
        '
        'tabInsu
        '
        Me.tabInsu.Name = "tabInsu"
        Me.tabInsu.PageVisible = False
        Me.tabInsu.Size = New System.Drawing.Size(625, 246)
        Me.tabInsu.Text = "보험"
        '
        'tabETC
        '
        Me.tabETC.Name = "tabETC"
        Me.tabETC.Size = New System.Drawing.Size(625, 246)
        Me.tabETC.Text = "기타"
        '
        'lblAccountPartName
        '
        Me.lblAccountPartName.Appearance.BackColor = System.Drawing.Color.White
        Me.lblAccountPartName.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountPartName.Appearance.Options.UseBackColor = True
        Me.lblAccountPartName.Appearance.Options.UseFont = True
        Me.lblAccountPartName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountPartName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountPartName.Location = New System.Drawing.Point(136, 164)
        Me.lblAccountPartName.Name = "lblAccountPartName"
        Me.lblAccountPartName.Size = New System.Drawing.Size(512, 28)
        Me.lblAccountPartName.TabIndex = 53
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl3.Location = New System.Drawing.Point(16, 164)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl3.TabIndex = 52
        Me.LabelControl3.Text = "  소유자"
        '
        'lueOwner
        '
        Me.lueOwner.Location = New System.Drawing.Point(141, 168)
        Me.lueOwner.Name = "lueOwner"
        Me.lueOwner.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lueOwner.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lueOwner.Properties.Appearance.Options.UseFont = True
        Me.lueOwner.Properties.Appearance.Options.UseForeColor = True
        Me.lueOwner.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueOwner.Properties.NullText = "소유자를 선택하세요"
        Me.lueOwner.Size = New System.Drawing.Size(502, 20)
        Me.lueOwner.TabIndex = 1
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'pgBar
        '
        Me.pgBar.Location = New System.Drawing.Point(30, 10)
        Me.pgBar.Name = "pgBar"
        Me.pgBar.Size = New System.Drawing.Size(433, 22)
        Me.pgBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgBar.TabIndex = 0
        Me.pgBar.Visible = False
        '
        'pnWait
        '
        Me.pnWait.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnWait.Controls.Add(Me.Label1)
        Me.pnWait.Controls.Add(Me.pgBar)
        Me.pnWait.Location = New System.Drawing.Point(97, 199)
        Me.pnWait.Name = "pnWait"
        Me.pnWait.Size = New System.Drawing.Size(501, 66)
        Me.pnWait.TabIndex = 1
        Me.pnWait.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(33, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(273, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "기관 정보를 읽고 있습니다. 잠시만 기다려주세요."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(136, 134)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(512, 28)
        Me.LabelControl1.TabIndex = 60
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl2.Location = New System.Drawing.Point(16, 134)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(121, 28)
        Me.LabelControl2.TabIndex = 59
        Me.LabelControl2.Text = "  인증서 비밀번호"
        '
        'txtCertPWD
        '
        Me.txtCertPWD.Location = New System.Drawing.Point(141, 138)
        Me.txtCertPWD.Name = "txtCertPWD"
        Me.txtCertPWD.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.txtCertPWD.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.txtCertPWD.Properties.Appearance.Options.UseFont = True
        Me.txtCertPWD.Properties.Appearance.Options.UseForeColor = True
        Me.txtCertPWD.Size = New System.Drawing.Size(502, 20)
        Me.txtCertPWD.TabIndex = 0
        '
        'btSave
        '
        Me.btSave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btSave.Appearance.Options.UseBackColor = True
        Me.btSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btSave.Location = New System.Drawing.Point(505, 492)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(66, 24)
        Me.btSave.TabIndex = 136
        Me.btSave.Tag = "bt_save_pop"
        '
        'btClose
        '
        Me.btClose.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btClose.Appearance.Options.UseBackColor = True
        Me.btClose.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btClose.Location = New System.Drawing.Point(577, 492)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(66, 24)
        Me.btClose.TabIndex = 135
        Me.btClose.Tag = "bt_close_pop"
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(-362, 495)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(84, 21)
        Me.txtFocus.TabIndex = 137
        Me.txtFocus.TabStop = False
        '
        'dlgCertConnect
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(660, 527)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.txtCertPWD)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.pnWait)
        Me.Controls.Add(Me.lueOwner)
        Me.Controls.Add(Me.lblAccountPartName)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.ucCert)
        Me.Controls.Add(Me.tabOrgan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCertConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "인증서 일괄 설정"
        CType(Me.tabOrgan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOrgan.ResumeLayout(False)
        CType(Me.lueOwner.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnWait.ResumeLayout(False)
        Me.pnWait.PerformLayout()
        CType(Me.txtCertPWD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFocus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ucCert As braroVanOrgan.ucCertLists
    Friend WithEvents tabOrgan As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabBank As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabCard As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblAccountPartName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lueOwner As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents tabStock As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabInsu As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabETC As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents pgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents pnWait As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCertPWD As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btClose As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFocus As DevExpress.XtraEditors.TextEdit
End Class
