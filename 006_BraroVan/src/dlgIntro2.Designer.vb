<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgIntro2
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
        Me.btNext = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'btNext
        '
        Me.btNext.AllowFocus = False
        Me.btNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btNext.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btNext.Appearance.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.btNext.Appearance.Options.UseBackColor = True
        Me.btNext.Appearance.Options.UseFont = True
        Me.btNext.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btNext.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btNext.Location = New System.Drawing.Point(716, 536)
        Me.btNext.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.btNext.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(66, 24)
        Me.btNext.TabIndex = 87
        Me.btNext.Tag = "bt_next_pop"
        '
        'dlgIntro2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(794, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.btNext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "dlgIntro2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "boounge 시작 안내"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btNext As DevExpress.XtraEditors.SimpleButton
End Class
