<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgExpireNotice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRemain = New DevExpress.XtraEditors.LabelControl
        Me.btBuy = New DevExpress.XtraEditors.LabelControl
        Me.pnBG = New System.Windows.Forms.Panel
        Me.btClose = New System.Windows.Forms.PictureBox
        Me.pnBG.SuspendLayout()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRemain
        '
        Me.lblRemain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblRemain.Appearance.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblRemain.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblRemain.Appearance.Options.UseBackColor = True
        Me.lblRemain.Appearance.Options.UseFont = True
        Me.lblRemain.Appearance.Options.UseForeColor = True
        Me.lblRemain.Appearance.Options.UseTextOptions = True
        Me.lblRemain.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblRemain.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblRemain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblRemain.Location = New System.Drawing.Point(111, 193)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.Size = New System.Drawing.Size(32, 16)
        Me.lblRemain.TabIndex = 41
        Me.lblRemain.Text = "10"
        '
        'btBuy
        '
        Me.btBuy.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btBuy.Appearance.Options.UseBackColor = True
        Me.btBuy.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.btBuy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBuy.Location = New System.Drawing.Point(12, 371)
        Me.btBuy.Name = "btBuy"
        Me.btBuy.Size = New System.Drawing.Size(158, 24)
        Me.btBuy.TabIndex = 50
        Me.btBuy.Tag = "bt_apply_paid_service_pop"
        Me.btBuy.Visible = False
        '
        'pnBG
        '
        Me.pnBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBG.Controls.Add(Me.btClose)
        Me.pnBG.Controls.Add(Me.lblRemain)
        Me.pnBG.Location = New System.Drawing.Point(0, 0)
        Me.pnBG.Name = "pnBG"
        Me.pnBG.Size = New System.Drawing.Size(380, 420)
        Me.pnBG.TabIndex = 51
        '
        'btClose
        '
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Location = New System.Drawing.Point(283, 371)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 128
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'dlgExpireNotice
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(380, 420)
        Me.Controls.Add(Me.btBuy)
        Me.Controls.Add(Me.pnBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgExpireNotice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        Me.pnBG.ResumeLayout(False)
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRemain As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btBuy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnBG As System.Windows.Forms.Panel
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
End Class
