''' <summary>
''' Computes a refresh range as a two-element array of start date and today, with the time of day
''' dropped by a short-date round trip. The start is the first day of the month one, three or six
''' months back, or of this month for other indexes.
''' </summary>
Public Class cDateComp
    Public Function RefeeshDateCompute(ByVal iTermIDX As Integer, ByVal strLastDate As String) As Date()
        Dim dtArray(1) As DateTime
        Select Case iTermIDX
            Case 0 '마지막 업데이트 일자 기준
                Try
                    ' Case 0 starts on strLastDate's day; text CDate cannot parse falls back to
                    ' the first of the previous month, as case 1 does.
                    dtArray(0) = CDate(CDate(strLastDate).ToShortDateString)
                Catch ex As Exception
                    dtArray(0) = DateAdd(DateInterval.Month, -1, Now())
                    dtArray(0) = CDate(DateSerial(Year(dtArray(0)), Month(dtArray(0)), 1).ToShortDateString)
                End Try
            Case 1 ' 1달
                dtArray(0) = DateAdd(DateInterval.Month, -1, Now())
                dtArray(0) = CDate(DateSerial(Year(dtArray(0)), Month(dtArray(0)), 1).ToShortDateString)
            Case 2 ' 1분기 (3달)
                dtArray(0) = DateAdd(DateInterval.Month, -3, Now())
                dtArray(0) = CDate(DateSerial(Year(dtArray(0)), Month(dtArray(0)), 1).ToShortDateString)
            Case 3 ' 2분기 (6달)
                dtArray(0) = DateAdd(DateInterval.Month, -6, Now())
                dtArray(0) = CDate(DateSerial(Year(dtArray(0)), Month(dtArray(0)), 1).ToShortDateString)
            Case Else '선택 없을 시 이번 달 시작 1일부터 오늘까지 조회 
                dtArray(0) = CDate(DateSerial(Year(Now()), Month(Now()), 1).ToShortDateString)
        End Select
        dtArray(1) = CDate(Now.ToShortDateString)
        Return dtArray
    End Function
End Class
