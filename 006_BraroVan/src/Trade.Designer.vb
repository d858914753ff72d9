<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Trade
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
        Me.ucTMain = New braroVanTrade.ucTradeMain
        Me.SuspendLayout()
        '
        'ucTMain
        '
        Me.ucTMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ucTMain.BackColor = System.Drawing.Color.White
        Me.ucTMain.Location = New System.Drawing.Point(12, 12)
        Me.ucTMain.Name = "ucTMain"
        Me.ucTMain.Size = New System.Drawing.Size(937, 636)
        Me.ucTMain.TabIndex = 0
        Me.ucTMain.ucAccountIDX = "0"
        Me.ucTMain.ucInsuTypeIndex = 0
        Me.ucTMain.ucMFile = Nothing
        Me.ucTMain.ucSelectTradeIDX = "0"
        '
        'Trade
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(961, 660)
        Me.Controls.Add(Me.ucTMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Trade"
        Me.Text = "Trade"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ucTMain As braroVanTrade.ucTradeMain

End Class
