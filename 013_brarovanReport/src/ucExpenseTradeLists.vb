' Partial class whose constructor runs InitializeComponent for each new instance.
Partial Class ucExpenseTradeLists

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
