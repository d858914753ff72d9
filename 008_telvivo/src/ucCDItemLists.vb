Imports DevExpress.Utils
Friend Class ucCDItemLists

    ''' <summary>
    ''' Controls stay Nothing until InitializeComponent runs, so use them only after it.
    ''' </summary>
    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가합니다.

    End Sub

End Class
