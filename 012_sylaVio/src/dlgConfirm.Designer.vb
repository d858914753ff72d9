<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConfirm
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
        Me.btCancel = New System.Windows.Forms.PictureBox
        Me.btInit = New System.Windows.Forms.PictureBox
        Me.pnBG = New System.Windows.Forms.Panel
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btInit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Location = New System.Drawing.Point(306, 371)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(60, 24)
        Me.btCancel.TabIndex = 126
        Me.btCancel.TabStop = False
        Me.btCancel.Tag = "bt_cancel_pop"
        '
        'btInit
        '
        Me.btInit.BackColor = System.Drawing.Color.White
        Me.btInit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btInit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btInit.Location = New System.Drawing.Point(228, 371)
        Me.btInit.Name = "btInit"
        Me.btInit.Size = New System.Drawing.Size(72, 24)
        Me.btInit.TabIndex = 127
        Me.btInit.TabStop = False
        Me.btInit.Tag = "bt_init"
        '
        'pnBG
        '
        Me.pnBG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBG.Location = New System.Drawing.Point(0, 0)
        Me.pnBG.Name = "pnBG"
        Me.pnBG.Size = New System.Drawing.Size(380, 420)
        Me.pnBG.TabIndex = 128
        '
        'dlgConfirm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(380, 420)
        Me.ControlBox = False
        Me.Controls.Add(Me.btInit)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.pnBG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "dlgConfirm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.btCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btInit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btCancel As System.Windows.Forms.PictureBox
    Friend WithEvents btInit As System.Windows.Forms.PictureBox
    Friend WithEvents pnBG As System.Windows.Forms.Panel
End Class
