<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgStepOwner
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblReg = New DevExpress.XtraEditors.LabelControl()
        Me.lblMethod = New DevExpress.XtraEditors.LabelControl()
        Me.lblOwner = New DevExpress.XtraEditors.LabelControl()
        Me.lblAccountType = New DevExpress.XtraEditors.LabelControl()
        Me.ucOwnerSelect = New braroVanOwner.ucOwner()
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
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(30, 123)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(520, 12)
        Me.LabelControl2.TabIndex = 48
        Me.LabelControl2.Text = "소유자의 식별번호(개인=생년월일, 사업자=사업자 번호)는 장부를 등록/조회할 때에 이용됩니다."
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("굴림", 13.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(30, 84)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(234, 17)
        Me.LabelControl1.TabIndex = 47
        Me.LabelControl1.Text = "장부의 소유자를 선택합니다."
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(30, 141)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(448, 12)
        Me.LabelControl4.TabIndex = 52
        Me.LabelControl4.Text = "본인 외의 장부도 추가할 수 있습니다. 소유자를 추가한 후에 선택을 하시면 됩니다."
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
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl6.Location = New System.Drawing.Point(12, 74)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(680, 101)
        Me.LabelControl6.TabIndex = 68
        '
        'lblReg
        '
        Me.lblReg.AllowHtmlString = True
        Me.lblReg.Appearance.BackColor = System.Drawing.Color.White
        Me.lblReg.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblReg.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblReg.Appearance.Options.UseBackColor = True
        Me.lblReg.Appearance.Options.UseBorderColor = True
        Me.lblReg.Appearance.Options.UseFont = True
        Me.lblReg.Appearance.Options.UseTextOptions = True
        Me.lblReg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblReg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblReg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblReg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblReg.Location = New System.Drawing.Point(522, 12)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(170, 56)
        Me.lblReg.TabIndex = 149
        Me.lblReg.Tag = ""
        Me.lblReg.Text = "장부등록"
        '
        'lblMethod
        '
        Me.lblMethod.AllowHtmlString = True
        Me.lblMethod.Appearance.BackColor = System.Drawing.Color.White
        Me.lblMethod.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblMethod.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblMethod.Appearance.Options.UseBackColor = True
        Me.lblMethod.Appearance.Options.UseBorderColor = True
        Me.lblMethod.Appearance.Options.UseFont = True
        Me.lblMethod.Appearance.Options.UseTextOptions = True
        Me.lblMethod.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblMethod.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMethod.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMethod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMethod.Location = New System.Drawing.Point(352, 12)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(170, 56)
        Me.lblMethod.TabIndex = 148
        Me.lblMethod.Tag = ""
        Me.lblMethod.Text = "금융기관/등록정보"
        '
        'lblOwner
        '
        Me.lblOwner.AllowHtmlString = True
        Me.lblOwner.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lblOwner.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblOwner.Appearance.Font = New System.Drawing.Font("굴림", 10.0!)
        Me.lblOwner.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblOwner.Appearance.Options.UseBackColor = True
        Me.lblOwner.Appearance.Options.UseBorderColor = True
        Me.lblOwner.Appearance.Options.UseFont = True
        Me.lblOwner.Appearance.Options.UseForeColor = True
        Me.lblOwner.Appearance.Options.UseTextOptions = True
        Me.lblOwner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOwner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOwner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblOwner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOwner.Location = New System.Drawing.Point(182, 12)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(170, 56)
        Me.lblOwner.TabIndex = 147
        Me.lblOwner.Tag = ""
        Me.lblOwner.Text = "소유자"
        '
        'lblAccountType
        '
        Me.lblAccountType.AllowHtmlString = True
        Me.lblAccountType.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.lblAccountType.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.lblAccountType.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblAccountType.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblAccountType.Appearance.Options.UseBackColor = True
        Me.lblAccountType.Appearance.Options.UseBorderColor = True
        Me.lblAccountType.Appearance.Options.UseFont = True
        Me.lblAccountType.Appearance.Options.UseForeColor = True
        Me.lblAccountType.Appearance.Options.UseTextOptions = True
        Me.lblAccountType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAccountType.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAccountType.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAccountType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAccountType.Location = New System.Drawing.Point(12, 12)
        Me.lblAccountType.Name = "lblAccountType"
        Me.lblAccountType.Size = New System.Drawing.Size(170, 56)
        Me.lblAccountType.TabIndex = 146
        Me.lblAccountType.Tag = ""
        Me.lblAccountType.Text = "장부종류선택"
        '
        'ucOwnerSelect
        '
        Me.ucOwnerSelect.Location = New System.Drawing.Point(12, 181)
        Me.ucOwnerSelect.Name = "ucOwnerSelect"
        Me.ucOwnerSelect.Size = New System.Drawing.Size(680, 216)
        Me.ucOwnerSelect.TabIndex = 43
        Me.ucOwnerSelect.ucIsBizType = False
        Me.ucOwnerSelect.ucIsSelectMode = False
        Me.ucOwnerSelect.ucMFile = Nothing
        Me.ucOwnerSelect.ucSelectOwnerIDX = "0"
        Me.ucOwnerSelect.ucSelectOwnerName = "0"
        Me.ucOwnerSelect.ucSelectOwnerSID = ""
        Me.ucOwnerSelect.ucSelectOwnerType = 0
        '
        'btPrev
        '
        Me.btPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btPrev.Location = New System.Drawing.Point(500, 452)
        Me.btPrev.Name = "btPrev"
        Me.btPrev.Size = New System.Drawing.Size(60, 24)
        Me.btPrev.TabIndex = 181
        Me.btPrev.TabStop = False
        Me.btPrev.Tag = "bt_previous_pop"
        '
        'btNext
        '
        Me.btNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btNext.Location = New System.Drawing.Point(566, 452)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(60, 24)
        Me.btNext.TabIndex = 182
        Me.btNext.TabStop = False
        Me.btNext.Tag = "bt_next_pop"
        '
        'btCancel
        '
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Location = New System.Drawing.Point(632, 452)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 183
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'dlgStepOwner
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(704, 488)
        Me.Controls.Add(Me.btPrev)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblAccountType)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.ucOwnerSelect)
        Me.Controls.Add(Me.LabelControl6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStepOwner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.btPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ucOwnerSelect As braroVanOwner.ucOwner
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblReg As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMethod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOwner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAccountType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btPrev As System.Windows.Forms.PictureBox
    Friend WithEvents btNext As System.Windows.Forms.PictureBox
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
End Class
