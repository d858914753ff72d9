<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgProg))
        Me.lblTotalMSG = New System.Windows.Forms.Label
        Me.pgTotal = New System.Windows.Forms.ProgressBar
        Me.lblMsg = New System.Windows.Forms.Label
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pgCurrent = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.picAni = New System.Windows.Forms.PictureBox
        Me.picBG = New System.Windows.Forms.PictureBox
        Me.btCancel = New DevExpress.XtraEditors.LabelControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.picAni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTotalMSG
        '
        Me.lblTotalMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalMSG.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTotalMSG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblTotalMSG.Location = New System.Drawing.Point(15, 26)
        Me.lblTotalMSG.Name = "lblTotalMSG"
        Me.lblTotalMSG.Size = New System.Drawing.Size(419, 16)
        Me.lblTotalMSG.TabIndex = 10
        Me.lblTotalMSG.Text = "작업 준비중입니다. 잠시만 기다리세요."
        Me.lblTotalMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pgTotal
        '
        Me.pgTotal.Location = New System.Drawing.Point(17, 13)
        Me.pgTotal.Name = "pgTotal"
        Me.pgTotal.Size = New System.Drawing.Size(413, 10)
        Me.pgTotal.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgTotal.TabIndex = 9
        '
        'lblMsg
        '
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(15, 62)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(421, 16)
        Me.lblMsg.TabIndex = 8
        Me.lblMsg.Text = "작업 준비중입니다. 잠시만 기다리세요."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.pgCurrent)
        Me.Panel1.Controls.Add(Me.lblMsg)
        Me.Panel1.Controls.Add(Me.lblTotalMSG)
        Me.Panel1.Controls.Add(Me.pgTotal)
        Me.Panel1.Location = New System.Drawing.Point(0, 196)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(446, 87)
        Me.Panel1.TabIndex = 93
        '
        'pgCurrent
        '
        Me.pgCurrent.Location = New System.Drawing.Point(17, 48)
        Me.pgCurrent.Name = "pgCurrent"
        Me.pgCurrent.Size = New System.Drawing.Size(413, 10)
        Me.pgCurrent.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgCurrent.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(88, 299)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(270, 15)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Copyright ©  2014 Fabrikam all rights reserved."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picAni
        '
        Me.picAni.Location = New System.Drawing.Point(135, 91)
        Me.picAni.Name = "picAni"
        Me.picAni.Size = New System.Drawing.Size(204, 7)
        Me.picAni.TabIndex = 7
        Me.picAni.TabStop = False
        '
        'picBG
        '
        Me.picBG.Image = CType(resources.GetObject("picBG.Image"), System.Drawing.Image)
        Me.picBG.Location = New System.Drawing.Point(0, 0)
        Me.picBG.Name = "picBG"
        Me.picBG.Size = New System.Drawing.Size(446, 190)
        Me.picBG.TabIndex = 92
        Me.picBG.TabStop = False
        '
        'btCancel
        '
        Me.btCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCancel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btCancel.Appearance.Options.UseBackColor = True
        Me.btCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Location = New System.Drawing.Point(370, 293)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(66, 24)
        Me.btCancel.TabIndex = 144
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(79, 300)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(291, 14)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Copyright © 2008 Contoso Ledger All rights reserved."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dlgProg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(447, 326)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picAni)
        Me.Controls.Add(Me.picBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgProg"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        CType(Me.picAni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picAni As System.Windows.Forms.PictureBox
    Friend WithEvents lblTotalMSG As System.Windows.Forms.Label
    Friend WithEvents pgTotal As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents picBG As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btCancel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pgCurrent As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
