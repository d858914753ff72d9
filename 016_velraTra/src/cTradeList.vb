''' <summary>
''' 거래내역
''' </summary>
Public Class cTradeList

#Region "Properties"
    ''' <summary>
    ''' 생성된 객체의 키
    ''' </summary>
    Public Key As String = ""

    '''<summary>거래일자</summary>    
    Public TradeDate As String = ""
    '''<summary>거래시간</summary>
    Public TradeTime As String = ""
    '''<summary>적요</summary>
    Public Remark As String = ""
    '''<summary>출금액</summary>
    Public clMoney As Double = 0
    '''<summary>입금액</summary>
    Public crMoney As Double = 0
    '''<summary>잔액</summary>
    Public RemainMoney As Double = 0
    '''<summary>거래내용</summary>
    Public Content As String = ""
    '''<summary>통장표시내용 혹은 거래지점</summary>
    Public Custom As String = ""
#End Region


End Class
