<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOwnerLists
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOwnerLists))
        Me.pnAccReg = New DevExpress.XtraEditors.PanelControl
        Me.btPrev = New System.Windows.Forms.PictureBox
        Me.btNext = New System.Windows.Forms.PictureBox
        Me.btCancel = New System.Windows.Forms.PictureBox
        Me.tmrStart = New System.Windows.Forms.Timer
        Me.pnTitle = New System.Windows.Forms.Panel
        Me.UcOwnerLists = New braroVanOwner.ucOwner
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btClose = New System.Windows.Forms.PictureBox
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        Me.btGuide = New System.Windows.Forms.PictureBox
        CType(Me.pnAccReg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnAccReg.SuspendLayout()
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnAccReg
        '
        Me.pnAccReg.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnAccReg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnAccReg.Controls.Add(Me.btPrev)
        Me.pnAccReg.Controls.Add(Me.btNext)
        Me.pnAccReg.Controls.Add(Me.btCancel)
        Me.pnAccReg.Location = New System.Drawing.Point(167, 314)
        Me.pnAccReg.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnAccReg.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnAccReg.Name = "pnAccReg"
        Me.pnAccReg.Size = New System.Drawing.Size(251, 46)
        Me.pnAccReg.TabIndex = 40
        '
        'btPrev
        '
        Me.btPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btPrev.Location = New System.Drawing.Point(54, 13)
        Me.btPrev.Name = "btPrev"
        Me.btPrev.Size = New System.Drawing.Size(60, 24)
        Me.btPrev.TabIndex = 140
        Me.btPrev.TabStop = False
        Me.btPrev.Tag = "bt_previous_pop"
        '
        'btNext
        '
        Me.btNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btNext.Location = New System.Drawing.Point(120, 12)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(60, 24)
        Me.btNext.TabIndex = 141
        Me.btNext.TabStop = False
        Me.btNext.Tag = "bt_next_pop"
        '
        'btCancel
        '
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Location = New System.Drawing.Point(186, 12)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 142
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 50
        '
        'pnTitle
        '
        Me.pnTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnTitle.Name = "pnTitle"
        Me.pnTitle.Size = New System.Drawing.Size(133, 50)
        Me.pnTitle.TabIndex = 67
        Me.pnTitle.Tag = "pop_title_add_proprietor.png"
        '
        'UcOwnerLists
        '
        Me.UcOwnerLists.Location = New System.Drawing.Point(12, 85)
        Me.UcOwnerLists.Name = "UcOwnerLists"
        Me.UcOwnerLists.Size = New System.Drawing.Size(467, 227)
        Me.UcOwnerLists.TabIndex = 0
        Me.UcOwnerLists.ucIsBizType = False
        Me.UcOwnerLists.ucIsSelectMode = False
        Me.UcOwnerLists.ucMFile = Nothing
        Me.UcOwnerLists.ucSelectOwnerIDX = "0"
        Me.UcOwnerLists.ucSelectOwnerName = "0"
        Me.UcOwnerLists.ucSelectOwnerSID = ""
        Me.UcOwnerLists.ucSelectOwnerType = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(94, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(401, 50)
        Me.Panel2.TabIndex = 139
        '
        'btClose
        '
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Location = New System.Drawing.Point(419, 326)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 143
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'lblTitle
        '
        Me.lblTitle.AllowHtmlString = True
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.lblTitle.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lblTitle.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitle.Appearance.Options.UseBackColor = True
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.Appearance.Options.UseForeColor = True
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTitle.Location = New System.Drawing.Point(0, 51)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(393, 28)
        Me.lblTitle.TabIndex = 144
        Me.lblTitle.Tag = "http://www.vendor.example/guide/guideP601.html"
        Me.lblTitle.Text = "등록/설정 > <b>소유자 등록</b>"
        '
        'btGuide
        '
        Me.btGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btGuide.BackgroundImage = CType(resources.GetObject("btGuide.BackgroundImage"), System.Drawing.Image)
        Me.btGuide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btGuide.Location = New System.Drawing.Point(393, 51)
        Me.btGuide.Name = "btGuide"
        Me.btGuide.Size = New System.Drawing.Size(102, 28)
        Me.btGuide.TabIndex = 145
        Me.btGuide.TabStop = False
        Me.btGuide.Tag = "bt_guide"
        '
        'dlgOwnerLists
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(491, 363)
        Me.Controls.Add(Me.btGuide)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnTitle)
        Me.Controls.Add(Me.pnAccReg)
        Me.Controls.Add(Me.UcOwnerLists)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOwnerLists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.pnAccReg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnAccReg.ResumeLayout(False)
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcOwnerLists As ucOwner
    Friend WithEvents pnAccReg As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents pnTitle As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btPrev As System.Windows.Forms.PictureBox
    Friend WithEvents btNext As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btGuide As System.Windows.Forms.PictureBox
End Class
