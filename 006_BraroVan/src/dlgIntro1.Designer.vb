<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgIntro1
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
        Me.tmrSlide = New System.Windows.Forms.Timer()
        Me.pic1 = New System.Windows.Forms.Panel()
        Me.pic2 = New System.Windows.Forms.Panel()
        Me.btNext = New System.Windows.Forms.PictureBox()
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrSlide
        '
        Me.tmrSlide.Interval = 10
        '
        'pic1
        '
        Me.pic1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic1.Location = New System.Drawing.Point(0, 0)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(702, 450)
        Me.pic1.TabIndex = 89
        '
        'pic2
        '
        Me.pic2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic2.Location = New System.Drawing.Point(720, 0)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(702, 450)
        Me.pic2.TabIndex = 90
        '
        'btNext
        '
        Me.btNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btNext.Location = New System.Drawing.Point(624, 472)
        Me.btNext.Name = "btNext"
        Me.btNext.Size = New System.Drawing.Size(60, 24)
        Me.btNext.TabIndex = 180
        Me.btNext.TabStop = False
        Me.btNext.Tag = "bt_next_pop"
        '
        'dlgIntro1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(696, 508)
        Me.Controls.Add(Me.btNext)
        Me.Controls.Add(Me.pic2)
        Me.Controls.Add(Me.pic1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgIntro1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "닥터북"
        CType(Me.btNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrSlide As System.Windows.Forms.Timer
    Friend WithEvents pic1 As System.Windows.Forms.Panel
    Friend WithEvents pic2 As System.Windows.Forms.Panel
    Friend WithEvents btNext As System.Windows.Forms.PictureBox
End Class
