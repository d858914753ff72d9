''' <summary>
''' 계좌목록
''' </summary>
Public Class cAccountList

#Region "Properties"
    ''' <summary>
    ''' 생성된 객체의 키
    ''' </summary>
    Public Key As String = ""

    ''' <summary>
    ''' Free text that starts empty, so an unset type and a blank one look the same to any reader.
    ''' </summary>
    Public AccountType As String = ""
    '''<summary>계좌명</summary>
    Public AccountName As String = ""
    '''<summary>계좌번호</summary>
    Public AccountNo As String = ""
    '''<summary>현재잔액</summary>
    Public RemainMoney As Double = 0
    Public Etc1 As String = ""
    Public Etc2 As String = ""
#End Region


End Class
