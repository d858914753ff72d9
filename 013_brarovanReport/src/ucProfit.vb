' Windows Forms user control whose constructor only calls InitializeComponent.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports sylaVio
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid


''' <summary>
''' Friend restricts use to this assembly.
''' </summary>
Friend Class ucProfit
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
