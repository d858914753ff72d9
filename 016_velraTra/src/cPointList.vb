''' <summary>
''' Point_Total is text that starts empty and is kept as given, so parse it before comparing or
''' adding totals.
''' </summary>
Public Class cPointList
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
    ''' 포인트명
    ''' </summary>
    Public Point_Name As String = ""
    ''' <summary>
    ''' 기준일
    ''' </summary>
    Public Point_Day As String = ""
    ''' <summary>
    ''' 합계
    ''' </summary>
    Public Point_Total As String = ""

#End Region

End Class
