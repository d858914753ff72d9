''' <summary>
''' Every value is a stored String and nothing here derives the remainders, so a limit of "1000000"
''' and a use of "300000" need not sit beside a remainder of "700000".
''' </summary>
Public Class cLimitList

#Region "Properties"
    ''' <summary>
    ''' 생성된 객체의 키
    ''' </summary>
    Public Key As String = ""


    ''' <summary>
    ''' 총한도
    ''' </summary>
    Public Total_Limit As String = ""
    '''<summary>
    '''총이용금액
    '''</summary>
    Public Total_Use As String = ""
    ''' <summary>
    ''' 총가능금액
    ''' </summary>
    Public Total_Remainder As String = ""

    ''' <summary>
    ''' 일시불한도
    ''' </summary>
    Public Payment_Limit As String = ""
    ''' <summary>
    ''' 일시불이용금액
    ''' </summary>
    Public Payment_Use As String = ""
    ''' <summary>
    '''  일시불가능금액
    ''' </summary>
    Public Payment_Remainder As String = ""


    ''' <summary>
    '''  할부한도
    ''' </summary>
    Public Installment_Limit As String = ""
    ''' <summary>
    '''  할부이용금액
    ''' </summary>
    Public Installmen_Use As String = ""
    ''' <summary>
    ''' 할부가능금액
    ''' </summary>
    Public Installmen_Remainder As String = ""


    ''' <summary>
    '''  현금서비스한도
    ''' </summary>
    Public Cash_Limit As String = ""
    ''' <summary>
    ''' 현금서비스이용금액
    ''' </summary>
    Public Cash_use As String = ""
    ''' <summary>
    ''' 현금서비스가능금액
    ''' </summary>
    Public Cash_Remainder As String = ""

#End Region

End Class
