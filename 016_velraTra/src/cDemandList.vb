''' <summary>
''' One billed line per instance. Amounts, Fee and Allotment_Term are Strings that start empty, so
''' parse them before summing; adding two Strings joins them, turning "1000" and "500" into
''' "1000500".
''' </summary>
Public Class cDemandList

#Region "Properties"
    ''' <summary>
    ''' 생성된 객체의 키
    ''' </summary>
    Public Key As String = ""

    ''' <summary>
    ''' 사용자
    ''' </summary>
    Public Use_Name As String = ""
    ''' <summary>
    ''' 주민번호
    ''' </summary>
    Public Jumin_No As String = ""
    ''' <summary>
    ''' 카드사
    ''' </summary>
    Public Card_Company As String = ""
    ''' <summary>
    ''' 카드번호
    ''' </summary>
    Public Card_No As String = ""
    ''' <summary>
    ''' 승인일자
    ''' </summary>
    Public Demand_Day As String = ""
    ''' <summary>
    ''' 이용일자
    ''' </summary>
    Public Use_Day As String = ""
    ''' <summary>
    ''' 가맹점명
    ''' </summary>
    Public Member_Shop As String = ""

    ''' <summary>
    ''' 거래내역이모션구분
    ''' </summary>
    Public Division As String = ""

    ''' <summary>
    ''' 이용금액
    ''' </summary>
    Public Use_Amount As String = ""

    ''' <summary>
    ''' 할부기간
    ''' </summary>
    Public Allotment_Term As String = ""

    ''' <summary>
    ''' 청구금액
    ''' </summary>
    Public Demand_Amount As String = ""

    ''' <summary>
    ''' 수수료
    ''' </summary>
    Public Fee As String = ""

    ''' <summary>
    ''' 잔여금액
    ''' </summary>
    Public Balance_Amount As String = ""
#End Region

End Class
