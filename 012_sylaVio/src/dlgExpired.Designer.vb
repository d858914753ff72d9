<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgExpired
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
        Me.pnBG = New System.Windows.Forms.Panel
        Me.btClose = New System.Windows.Forms.PictureBox
        Me.pnBG.SuspendLayout()
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnBG
        '
        Me.pnBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBG.Controls.Add(Me.btClose)
        Me.pnBG.Location = New System.Drawing.Point(0, 0)
        Me.pnBG.Name = "pnBG"
        Me.pnBG.Size = New System.Drawing.Size(380, 420)
        Me.pnBG.TabIndex = 49
        '
        'btClose
        '
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Location = New System.Drawing.Point(308, 384)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(60, 24)
        Me.btClose.TabIndex = 127
        Me.btClose.TabStop = False
        Me.btClose.Tag = "bt_close_pop"
        '
        'dlgExpired
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(380, 420)
        Me.Controls.Add(Me.pnBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgExpired"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        Me.pnBG.ResumeLayout(False)
        CType(Me.btClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnBG As System.Windows.Forms.Panel
    Friend WithEvents btClose As System.Windows.Forms.PictureBox
End Class
