<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTest
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblCurrSettingFile As System.Windows.Forms.Label
	Public WithEvents picSetting As System.Windows.Forms.Panel
	Public WithEvents imgCancel As System.Windows.Forms.PictureBox
	Public WithEvents lblCurrPercent As System.Windows.Forms.Label
	Public WithEvents lblTotalPercent As System.Windows.Forms.Label
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents lblDownFile As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTest))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picSetting = New System.Windows.Forms.Panel
        Me.shpCurrSettingProgress = New System.Windows.Forms.PictureBox
        Me.shpCurrSetting = New System.Windows.Forms.PictureBox
        Me.lblCurrSettingFile = New System.Windows.Forms.Label
        Me.imgCancel = New System.Windows.Forms.PictureBox
        Me.lblCurrPercent = New System.Windows.Forms.Label
        Me.lblTotalPercent = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblDownFile = New System.Windows.Forms.Label
        Me.shpTotal = New System.Windows.Forms.PictureBox
        Me.shpTotalProgress = New System.Windows.Forms.PictureBox
        Me.shpCurr = New System.Windows.Forms.PictureBox
        Me.shpCurrProgress = New System.Windows.Forms.PictureBox
        Me.lblCurrFile = New System.Windows.Forms.Label
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.picSetting.SuspendLayout()
        CType(Me.shpCurrSettingProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpCurrSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpTotalProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shpCurrProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSetting
        '
        Me.picSetting.BackColor = System.Drawing.Color.White
        Me.picSetting.Controls.Add(Me.shpCurrSettingProgress)
        Me.picSetting.Controls.Add(Me.shpCurrSetting)
        Me.picSetting.Controls.Add(Me.lblCurrSettingFile)
        Me.picSetting.Cursor = System.Windows.Forms.Cursors.Default
        Me.picSetting.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picSetting.Location = New System.Drawing.Point(14, 171)
        Me.picSetting.Name = "picSetting"
        Me.picSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picSetting.Size = New System.Drawing.Size(421, 93)
        Me.picSetting.TabIndex = 5
        Me.picSetting.TabStop = True
        Me.picSetting.Visible = False
        '
        'shpCurrSettingProgress
        '
        Me.shpCurrSettingProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.shpCurrSettingProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpCurrSettingProgress.Location = New System.Drawing.Point(18, 24)
        Me.shpCurrSettingProgress.Name = "shpCurrSettingProgress"
        Me.shpCurrSettingProgress.Size = New System.Drawing.Size(1, 25)
        Me.shpCurrSettingProgress.TabIndex = 9
        Me.shpCurrSettingProgress.TabStop = False
        '
        'shpCurrSetting
        '
        Me.shpCurrSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpCurrSetting.Location = New System.Drawing.Point(18, 24)
        Me.shpCurrSetting.Name = "shpCurrSetting"
        Me.shpCurrSetting.Size = New System.Drawing.Size(385, 25)
        Me.shpCurrSetting.TabIndex = 8
        Me.shpCurrSetting.TabStop = False
        '
        'lblCurrSettingFile
        '
        Me.lblCurrSettingFile.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrSettingFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurrSettingFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrSettingFile.Location = New System.Drawing.Point(16, 66)
        Me.lblCurrSettingFile.Name = "lblCurrSettingFile"
        Me.lblCurrSettingFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrSettingFile.Size = New System.Drawing.Size(387, 16)
        Me.lblCurrSettingFile.TabIndex = 6
        Me.lblCurrSettingFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgCancel
        '
        Me.imgCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCancel.Image = CType(resources.GetObject("imgCancel.Image"), System.Drawing.Image)
        Me.imgCancel.Location = New System.Drawing.Point(482, 364)
        Me.imgCancel.Name = "imgCancel"
        Me.imgCancel.Size = New System.Drawing.Size(46, 19)
        Me.imgCancel.TabIndex = 6
        Me.imgCancel.TabStop = False
        Me.imgCancel.Visible = False
        '
        'lblCurrPercent
        '
        Me.lblCurrPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurrPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrPercent.Location = New System.Drawing.Point(130, 231)
        Me.lblCurrPercent.Name = "lblCurrPercent"
        Me.lblCurrPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrPercent.Size = New System.Drawing.Size(185, 14)
        Me.lblCurrPercent.TabIndex = 3
        Me.lblCurrPercent.Text = "(0/0)"
        Me.lblCurrPercent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCurrPercent.Visible = False
        '
        'lblTotalPercent
        '
        Me.lblTotalPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalPercent.Location = New System.Drawing.Point(129, 178)
        Me.lblTotalPercent.Name = "lblTotalPercent"
        Me.lblTotalPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalPercent.Size = New System.Drawing.Size(185, 14)
        Me.lblTotalPercent.TabIndex = 2
        Me.lblTotalPercent.Text = "(0/0)"
        Me.lblTotalPercent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTotalPercent.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(17, 251)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(415, 18)
        Me.lblStatus.TabIndex = 1
        '
        'lblDownFile
        '
        Me.lblDownFile.BackColor = System.Drawing.Color.Transparent
        Me.lblDownFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDownFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDownFile.Location = New System.Drawing.Point(17, 200)
        Me.lblDownFile.Name = "lblDownFile"
        Me.lblDownFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDownFile.Size = New System.Drawing.Size(416, 20)
        Me.lblDownFile.TabIndex = 0
        Me.lblDownFile.Text = "설치 정보 파일을 읽는 중입니다."
        Me.lblDownFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'shpTotal
        '
        Me.shpTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpTotal.Location = New System.Drawing.Point(14, 171)
        Me.shpTotal.Name = "shpTotal"
        Me.shpTotal.Size = New System.Drawing.Size(419, 25)
        Me.shpTotal.TabIndex = 8
        Me.shpTotal.TabStop = False
        '
        'shpTotalProgress
        '
        Me.shpTotalProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.shpTotalProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpTotalProgress.Location = New System.Drawing.Point(14, 171)
        Me.shpTotalProgress.Name = "shpTotalProgress"
        Me.shpTotalProgress.Size = New System.Drawing.Size(1, 25)
        Me.shpTotalProgress.TabIndex = 10
        Me.shpTotalProgress.TabStop = False
        '
        'shpCurr
        '
        Me.shpCurr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpCurr.Location = New System.Drawing.Point(14, 223)
        Me.shpCurr.Name = "shpCurr"
        Me.shpCurr.Size = New System.Drawing.Size(419, 25)
        Me.shpCurr.TabIndex = 11
        Me.shpCurr.TabStop = False
        '
        'shpCurrProgress
        '
        Me.shpCurrProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.shpCurrProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.shpCurrProgress.Location = New System.Drawing.Point(14, 223)
        Me.shpCurrProgress.Name = "shpCurrProgress"
        Me.shpCurrProgress.Size = New System.Drawing.Size(1, 25)
        Me.shpCurrProgress.TabIndex = 12
        Me.shpCurrProgress.TabStop = False
        '
        'lblCurrFile
        '
        Me.lblCurrFile.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurrFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrFile.Location = New System.Drawing.Point(17, 271)
        Me.lblCurrFile.Name = "lblCurrFile"
        Me.lblCurrFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrFile.Size = New System.Drawing.Size(418, 16)
        Me.lblCurrFile.TabIndex = 13
        Me.lblCurrFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'frmTest
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(452, 302)
        Me.Controls.Add(Me.lblCurrFile)
        Me.Controls.Add(Me.picSetting)
        Me.Controls.Add(Me.imgCancel)
        Me.Controls.Add(Me.lblCurrPercent)
        Me.Controls.Add(Me.lblTotalPercent)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblDownFile)
        Me.Controls.Add(Me.shpTotalProgress)
        Me.Controls.Add(Me.shpCurrProgress)
        Me.Controls.Add(Me.shpTotal)
        Me.Controls.Add(Me.shpCurr)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "패치"
        Me.picSetting.ResumeLayout(False)
        CType(Me.shpCurrSettingProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpCurrSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpTotalProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.shpCurrProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
    Private WithEvents shpCurrSetting As System.Windows.Forms.PictureBox
    Friend WithEvents shpCurrSettingProgress As System.Windows.Forms.PictureBox
    Friend WithEvents shpTotal As System.Windows.Forms.PictureBox
    Friend WithEvents shpTotalProgress As System.Windows.Forms.PictureBox
    Friend WithEvents shpCurr As System.Windows.Forms.PictureBox
    Friend WithEvents shpCurrProgress As System.Windows.Forms.PictureBox
    Public WithEvents lblCurrFile As System.Windows.Forms.Label
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
#End Region
End Class
