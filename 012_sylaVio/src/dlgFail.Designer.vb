<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFail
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
        Me.btCancel = New System.Windows.Forms.PictureBox()
        Me.picGoHome = New System.Windows.Forms.PictureBox()
        Me.btRetry = New System.Windows.Forms.PictureBox()
        Me.btReload = New System.Windows.Forms.PictureBox()
        Me.dlgFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.lblMSG = New System.Windows.Forms.Label()
        Me.pnBG = New System.Windows.Forms.Panel()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGoHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btRetry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btReload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBG.SuspendLayout()
        Me.SuspendLayout()
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Location = New System.Drawing.Point(336, 212)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 8
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'picGoHome
        '
        Me.picGoHome.BackColor = System.Drawing.Color.White
        Me.picGoHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picGoHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picGoHome.Location = New System.Drawing.Point(138, 431)
        Me.picGoHome.Name = "picGoHome"
        Me.picGoHome.Size = New System.Drawing.Size(150, 36)
        Me.picGoHome.TabIndex = 9
        Me.picGoHome.TabStop = False
        Me.picGoHome.Tag = "bt_go_homepage"
        '
        'btRetry
        '
        Me.btRetry.BackColor = System.Drawing.Color.White
        Me.btRetry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btRetry.Location = New System.Drawing.Point(69, 212)
        Me.btRetry.Name = "btRetry"
        Me.btRetry.Size = New System.Drawing.Size(100, 24)
        Me.btRetry.TabIndex = 10
        Me.btRetry.TabStop = False
        Me.btRetry.Tag = "bt_retry_login"
        '
        'btReload
        '
        Me.btReload.BackColor = System.Drawing.Color.White
        Me.btReload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btReload.Location = New System.Drawing.Point(22, 418)
        Me.btReload.Name = "btReload"
        Me.btReload.Size = New System.Drawing.Size(74, 18)
        Me.btReload.TabIndex = 12
        Me.btReload.TabStop = False
        Me.btReload.Tag = "btn_backup_open"
        Me.btReload.Visible = True
        '
        'dlgFileOpen
        '
        Me.dlgFileOpen.Title = "머니북 백업 데이터 선택"
        '
        'lblMSG
        '
        Me.lblMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.lblMSG.Location = New System.Drawing.Point(67, 152)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(329, 41)
        Me.lblMSG.TabIndex = 15
        Me.lblMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnBG
        '
        Me.pnBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBG.Controls.Add(Me.btRetry)
        Me.pnBG.Controls.Add(Me.btCancel)
        Me.pnBG.Location = New System.Drawing.Point(0, 0)
        Me.pnBG.Name = "pnBG"
        Me.pnBG.Size = New System.Drawing.Size(432, 541)
        Me.pnBG.TabIndex = 16
        '
        'dlgFail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(432, 541)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.btReload)
        Me.Controls.Add(Me.picGoHome)
        Me.Controls.Add(Me.pnBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " 닥터북"
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGoHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btRetry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btReload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBG.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picGoHome As System.Windows.Forms.PictureBox
    Friend WithEvents btRetry As System.Windows.Forms.PictureBox
    Friend WithEvents btReload As System.Windows.Forms.PictureBox
    Friend WithEvents dlgFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Friend WithEvents pnBG As System.Windows.Forms.Panel
End Class
