<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BraroVanMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BraroVanMain))
        Me.pnTop = New System.Windows.Forms.Panel
        Me.btGuide = New System.Windows.Forms.PictureBox
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        Me.pnSub = New System.Windows.Forms.Panel
        Me.btPrint = New System.Windows.Forms.PictureBox
        Me.btFileSave = New System.Windows.Forms.PictureBox
        Me.btFindTrade = New System.Windows.Forms.PictureBox
        Me.tabSubMM8 = New ucMBookTabs
        Me.tabSubMM7 = New ucMBookTabs
        Me.tabSubMM6 = New ucMBookTabs
        Me.tabSubMM5 = New ucMBookTabs
        Me.tabSubMM4 = New ucMBookTabs
        Me.tabSubMM3 = New ucMBookTabs
        Me.tabSubMM2 = New ucMBookTabs
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.tabMM = New ucMBookTabs
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tmrEvent = New System.Windows.Forms.Timer
        Me.tmrStart = New System.Windows.Forms.Timer
        Me.pnTop.SuspendLayout()
        CType(Me.btGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnSub.SuspendLayout()
        CType(Me.btPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btFileSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btFindTrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnTop
        '
        Me.pnTop.BackColor = System.Drawing.Color.White
        Me.pnTop.Controls.Add(Me.btGuide)
        Me.pnTop.Controls.Add(Me.lblTitle)
        Me.pnTop.Controls.Add(Me.pnSub)
        Me.pnTop.Controls.Add(Me.picLogo)
        Me.pnTop.Controls.Add(Me.tabMM)
        Me.pnTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTop.Location = New System.Drawing.Point(0, 0)
        Me.pnTop.Name = "pnTop"
        Me.pnTop.Size = New System.Drawing.Size(1008, 149)
        Me.pnTop.TabIndex = 1
        '
        'btGuide
        '
        Me.btGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btGuide.BackgroundImage = CType(resources.GetObject("btGuide.BackgroundImage"), System.Drawing.Image)
        Me.btGuide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btGuide.Location = New System.Drawing.Point(895, 118)
        Me.btGuide.Name = "btGuide"
        Me.btGuide.Size = New System.Drawing.Size(102, 28)
        Me.btGuide.TabIndex = 13
        Me.btGuide.TabStop = False
        Me.btGuide.Tag = "bt_guide"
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
        Me.lblTitle.Location = New System.Drawing.Point(8, 118)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(886, 28)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "장부/거래관리 > <b>장부 등록/조회</b>"
        '
        'pnSub
        '
        Me.pnSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnSub.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.pnSub.Controls.Add(Me.btPrint)
        Me.pnSub.Controls.Add(Me.btFileSave)
        Me.pnSub.Controls.Add(Me.btFindTrade)
        Me.pnSub.Controls.Add(Me.tabSubMM8)
        Me.pnSub.Controls.Add(Me.tabSubMM7)
        Me.pnSub.Controls.Add(Me.tabSubMM6)
        Me.pnSub.Controls.Add(Me.tabSubMM5)
        Me.pnSub.Controls.Add(Me.tabSubMM4)
        Me.pnSub.Controls.Add(Me.tabSubMM3)
        Me.pnSub.Controls.Add(Me.tabSubMM2)
        Me.pnSub.Location = New System.Drawing.Point(0, 44)
        Me.pnSub.Name = "pnSub"
        Me.pnSub.Size = New System.Drawing.Size(1008, 70)
        Me.pnSub.TabIndex = 11
        '
        'btPrint
        '
        Me.btPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrint.Location = New System.Drawing.Point(932, 49)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(58, 16)
        Me.btPrint.TabIndex = 130
        Me.btPrint.TabStop = False
        Me.btPrint.Tag = "bt_quickmenu_print"
        '
        'btFileSave
        '
        Me.btFileSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btFileSave.BackColor = System.Drawing.Color.White
        Me.btFileSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btFileSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btFileSave.Location = New System.Drawing.Point(932, 27)
        Me.btFileSave.Name = "btFileSave"
        Me.btFileSave.Size = New System.Drawing.Size(58, 16)
        Me.btFileSave.TabIndex = 129
        Me.btFileSave.TabStop = False
        Me.btFileSave.Tag = "bt_quickmenu_savefile"
        '
        'btFindTrade
        '
        Me.btFindTrade.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btFindTrade.BackColor = System.Drawing.Color.White
        Me.btFindTrade.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btFindTrade.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btFindTrade.Location = New System.Drawing.Point(932, 5)
        Me.btFindTrade.Name = "btFindTrade"
        Me.btFindTrade.Size = New System.Drawing.Size(58, 16)
        Me.btFindTrade.TabIndex = 128
        Me.btFindTrade.TabStop = False
        Me.btFindTrade.Tag = "bt_quickmenu_search"
        '
        'tabSubMM8
        '
        Me.tabSubMM8.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM8.ImageInterval = 0
        Me.tabSubMM8.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM8.Name = "tabSubMM8"
        Me.tabSubMM8.SelectedTabName = ""
        Me.tabSubMM8.Size = New System.Drawing.Size(731, 70)
        Me.tabSubMM8.TabIndex = 16
        '
        'tabSubMM7
        '
        Me.tabSubMM7.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM7.ImageInterval = 0
        Me.tabSubMM7.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM7.Name = "tabSubMM7"
        Me.tabSubMM7.SelectedTabName = ""
        Me.tabSubMM7.Size = New System.Drawing.Size(731, 70)
        Me.tabSubMM7.TabIndex = 15
        '
        'tabSubMM6
        '
        Me.tabSubMM6.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM6.ImageInterval = 0
        Me.tabSubMM6.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM6.Name = "tabSubMM6"
        Me.tabSubMM6.SelectedTabName = ""
        Me.tabSubMM6.Size = New System.Drawing.Size(731, 70)
        Me.tabSubMM6.TabIndex = 14
        '
        'tabSubMM5
        '
        Me.tabSubMM5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM5.ImageInterval = 0
        Me.tabSubMM5.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM5.Name = "tabSubMM5"
        Me.tabSubMM5.SelectedTabName = ""
        Me.tabSubMM5.Size = New System.Drawing.Size(731, 70)
        Me.tabSubMM5.TabIndex = 13
        '
        'tabSubMM4
        '
        Me.tabSubMM4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM4.ImageInterval = 0
        Me.tabSubMM4.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM4.Name = "tabSubMM4"
        Me.tabSubMM4.SelectedTabName = ""
        Me.tabSubMM4.Size = New System.Drawing.Size(731, 70)
        Me.tabSubMM4.TabIndex = 12
        '
        'tabSubMM3
        '
        Me.tabSubMM3.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM3.ImageInterval = 0
        Me.tabSubMM3.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM3.Name = "tabSubMM3"
        Me.tabSubMM3.SelectedTabName = ""
        Me.tabSubMM3.Size = New System.Drawing.Size(734, 70)
        Me.tabSubMM3.TabIndex = 11
        '
        'tabSubMM2
        '
        Me.tabSubMM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabSubMM2.ImageInterval = 0
        Me.tabSubMM2.Location = New System.Drawing.Point(13, 0)
        Me.tabSubMM2.Name = "tabSubMM2"
        Me.tabSubMM2.SelectedTabName = ""
        Me.tabSubMM2.Size = New System.Drawing.Size(674, 70)
        Me.tabSubMM2.TabIndex = 10
        '
        'picLogo
        '
        Me.picLogo.Location = New System.Drawing.Point(13, 9)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(178, 30)
        Me.picLogo.TabIndex = 9
        Me.picLogo.TabStop = False
        Me.picLogo.Tag = "img_logo"
        '
        'tabMM
        '
        Me.tabMM.BackColor = System.Drawing.Color.White
        Me.tabMM.ImageInterval = 0
        Me.tabMM.Location = New System.Drawing.Point(236, 12)
        Me.tabMM.Name = "tabMM"
        Me.tabMM.SelectedTabName = ""
        Me.tabMM.Size = New System.Drawing.Size(739, 31)
        Me.tabMM.TabIndex = 8
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'BraroVanMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.pnTop)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "BraroVanMain"
        Me.Text = "세무 Risk 예방솔루션"
        Me.pnTop.ResumeLayout(False)
        CType(Me.btGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnSub.ResumeLayout(False)
        CType(Me.btPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btFileSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btFindTrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnTop As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tmrEvent As System.Windows.Forms.Timer
    Friend WithEvents tabMM As ucMBookTabs
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnSub As System.Windows.Forms.Panel
    Friend WithEvents tabSubMM2 As ucMBookTabs
    Friend WithEvents tabSubMM8 As ucMBookTabs
    Friend WithEvents tabSubMM7 As ucMBookTabs
    Friend WithEvents tabSubMM6 As ucMBookTabs
    Friend WithEvents tabSubMM5 As ucMBookTabs
    Friend WithEvents tabSubMM4 As ucMBookTabs
    Friend WithEvents tabSubMM3 As ucMBookTabs
    Friend WithEvents btPrint As System.Windows.Forms.PictureBox
    Friend WithEvents btFileSave As System.Windows.Forms.PictureBox
    Friend WithEvents btFindTrade As System.Windows.Forms.PictureBox
    Friend WithEvents btGuide As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
End Class
