''' <summary>
''' 승인내역조회
''' </summary>
Public Class cApproveList

#Region "Properties"
    ''' <summary>
    ''' 생성된 객체의 키
    ''' </summary>
    Public Key As String = ""

    ''' <summary>사용자</summary>
    Public User_Name As String = ""
    ''' <summary>사용자</summary>
    Public User_SID As String = ""

    ''' <summary>
    ''' Unlike the statement classes, amounts in this class are Double and start at 0, so an amount
    ''' that was never set reads as a real zero.
    ''' </summary>
    Public OrganName As String = ""

    ''' <summary>카드번호</summary>
    Public CardNo As String = ""
    ''' <summary>거래일시</summary>
    Public TradeDate As String = ""
    ''' <summary>거래시간</summary>
    Public TradeTime As String = ""
    ''' <summary>거래번호</summary>
    Public TradeNumber As String = ""
    ''' <summary>사용내역</summary>
    Public TradeItem As String = ""

    ''' <summary>
    ''' Free text kept apart from TradeItem; both start empty and neither is filled from the other.
    ''' </summary>
    Public Custom As String = ""
    ''' <summary>사용내역 구분 (ex.승인,승인취소,비승인공제)(입출구분/상태구분)</summary>
    Public TradeType As String = ""
    ''' <summary>할부개월</summary>
    Public TradeMonth As Integer = 0
    ''' <summary>취소금액</summary>
    Public TradeMoney As Double = 0
    ''' <summary>총액</summary>
    Public TradeSignMoney As Double = 0
    ''' <summary>거래상태</summary>
    Public TradeState As String = ""
    ''' <summary>이용카드</summary>
    Public TradeUseCard As String = ""
    ''' <summary>승인번호</summary>
    Public CustomNumber As String = ""
#End Region

End Class
