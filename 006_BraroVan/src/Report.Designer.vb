<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report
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
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.UcReport_m3s1 = New brarovanReport.ucReport_m3s1
        Me.ucMedSum = New brarovanReport.ucMedicare
        Me.ucSaleSum = New brarovanReport.ucCardSaleSum
        Me.SuspendLayout()
        '
        'UcReport_m3s1
        '
        Me.UcReport_m3s1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UcReport_m3s1.Location = New System.Drawing.Point(12, 12)
        Me.UcReport_m3s1.Name = "UcReport_m3s1"
        Me.UcReport_m3s1.Size = New System.Drawing.Size(853, 540)
        Me.UcReport_m3s1.TabIndex = 2
        Me.UcReport_m3s1.ucMFile = Nothing
        Me.UcReport_m3s1.Visible = False
        '
        'ucMedSum
        '
        Me.ucMedSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ucMedSum.Location = New System.Drawing.Point(12, 12)
        Me.ucMedSum.Name = "ucMedSum"
        Me.ucMedSum.Size = New System.Drawing.Size(853, 540)
        Me.ucMedSum.TabIndex = 1
        Me.ucMedSum.ucMFile = Nothing
        Me.ucMedSum.Visible = False
        '
        'ucSaleSum
        '
        Me.ucSaleSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ucSaleSum.Location = New System.Drawing.Point(12, 12)
        Me.ucSaleSum.Name = "ucSaleSum"
        Me.ucSaleSum.Size = New System.Drawing.Size(853, 540)
        Me.ucSaleSum.TabIndex = 0
        Me.ucSaleSum.ucMFile = Nothing
        Me.ucSaleSum.Visible = False
        '
        'Report
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(877, 564)
        Me.ControlBox = False
        Me.Controls.Add(Me.UcReport_m3s1)
        Me.Controls.Add(Me.ucMedSum)
        Me.Controls.Add(Me.ucSaleSum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "Report"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ucSaleSum As brarovanReport.ucCardSaleSum
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents ucMedSum As brarovanReport.ucMedicare
    Friend WithEvents UcReport_m3s1 As brarovanReport.ucReport_m3s1

End Class
