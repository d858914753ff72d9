''' <summary>
''' Every amount here is a String that starts empty, so parse it before adding and treat an empty
''' value as missing, not as zero.
''' </summary>
Public Class cDemandBaseList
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
    ''' 청구년월
    ''' </summary>
    Public Demand_Day As String = ""
    ''' <summary>
    ''' 전회이월
    ''' </summary>
    Public Advance As String = ""
    ''' <summary>
    ''' 중도해지
    ''' </summary>
    Public Unpaid As String = ""

    Public Unpaid_Fee As String = ""
    Public Amount As String = ""
    ''' <summary>
    ''' 분할납부금액
    ''' 2019.03.22 Cash --> Allotment 수정
    ''' </summary>
    Public Allotment As String = ""

    ''' <summary>
    ''' Separate from Allotment; setting one leaves the other empty.
    ''' </summary>
    Public Cash As String = ""
    Public Foreign As String = ""
    Public Membership_Fee As String = ""
    Public revolving As String = ""
    Public revolving_Fee As String = ""
    Public Fee As String = ""

#End Region

End Class
