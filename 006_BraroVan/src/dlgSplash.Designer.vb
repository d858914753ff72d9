<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlgSplash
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
        Me.lblProg = New DevExpress.XtraEditors.LabelControl()
        Me.tmrStart = New System.Windows.Forms.Timer()
        Me.SuspendLayout()
        '
        'lblProg
        '
        Me.lblProg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblProg.Location = New System.Drawing.Point(30, 229)
        Me.lblProg.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(390, 10)
        Me.lblProg.TabIndex = 0
        Me.lblProg.Tag = "DoctorBook-splash-popup_03.gif"
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 1
        '
        'dlgSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(450, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblProg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "dlgSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "pop_execute"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProg As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
End Class
