Partial Friend Class ucTradeProfit

    ''' <summary>
    ''' Controls such as gcLists and cmbYear exist only after InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

End Class
