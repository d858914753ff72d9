<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUserPassCheck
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
        Me.pnBG = New System.Windows.Forms.Panel
        Me.btCancel = New System.Windows.Forms.PictureBox
        Me.btOK = New System.Windows.Forms.PictureBox
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.pnBG.SuspendLayout()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btOK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnBG
        '
        Me.pnBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBG.Controls.Add(Me.btCancel)
        Me.pnBG.Controls.Add(Me.btOK)
        Me.pnBG.Controls.Add(Me.txtPWD)
        Me.pnBG.Location = New System.Drawing.Point(0, 0)
        Me.pnBG.Name = "pnBG"
        Me.pnBG.Size = New System.Drawing.Size(380, 334)
        Me.pnBG.TabIndex = 129
        Me.pnBG.Tag = "pop_user_confirm.png"
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Location = New System.Drawing.Point(280, 284)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 128
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'btOK
        '
        Me.btOK.BackColor = System.Drawing.Color.White
        Me.btOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btOK.Location = New System.Drawing.Point(214, 284)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(60, 24)
        Me.btOK.TabIndex = 129
        Me.btOK.TabStop = False
        Me.btOK.Tag = "bt_confrim_pop"
        '
        'txtPWD
        '
        Me.txtPWD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPWD.Font = New System.Drawing.Font("맑은 고딕", 10.0!)
        Me.txtPWD.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtPWD.Location = New System.Drawing.Point(153, 226)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(126, 18)
        Me.txtPWD.TabIndex = 130
        '
        'dlgUserPassCheck
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(380, 334)
        Me.Controls.Add(Me.pnBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "dlgUserPassCheck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.pnBG.ResumeLayout(False)
        Me.pnBG.PerformLayout()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnBG As System.Windows.Forms.Panel
    Friend WithEvents btOK As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
End Class
