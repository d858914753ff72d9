''' <summary>
''' A period picker: a combo of preset ranges fills two date editors with a start and end date, and
''' the host form hears of each new range through DateChanged. Choosing a preset runs DateSetting,
''' which disables both editors while writing them, so their change handlers ignore those writes.
''' The combo's last item stands for a range the user types. Editing either date by hand switches
''' the combo to that item and keeps the start no later than the end. Through GetFirstTradeDate, the
''' host can supply the earliest year for the "all" preset.
''' </summary>
Public Class ucDateSelect

    Public Event DateChanged(ByVal iSelectIDX As Integer, ByVal strDate1 As String, ByVal strDate2 As String)
    ''' <summary>
    ''' Passed ByRef so a handler can overwrite the default start date that DateSetting sends.
    ''' </summary>
    Public Event GetFirstTradeDate(ByRef dtDate As Date)

    Public ReadOnly Property ucDate1() As String
        Get
            Return Dat1.EditValue
        End Get
    End Property

    Public ReadOnly Property ucDate2() As String
        Get
            Return Dat2.EditValue
        End Get
    End Property

    ''' <summary>
    ''' Setting this index fires SelectedIndexChanged when the value differs, so the editors are
    ''' refilled and DateChanged may be raised.
    ''' </summary>
    Public Property ucTermIndex() As Integer
        Get
            Return cmbDateSelect.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cmbDateSelect.SelectedIndex = value
        End Set
    End Property

    Private Sub cmbDateSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDateSelect.SelectedIndexChanged
        If cmbDateSelect.SelectedIndex = -1 Then
            Exit Sub
        End If

        DateSetting(cmbDateSelect.SelectedIndex)
        ' The last item is the typed range; DateSetting writes no dates for it, so no event is
        ' raised here.
        If cmbDateSelect.SelectedIndex <> cmbDateSelect.Properties.Items.Count - 1 Then
            RaiseEvent DateChanged(cmbDateSelect.SelectedIndex, Me.Dat1.EditValue, Me.Dat2.EditValue)
        End If

    End Sub

    Private Sub Dat1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dat1.EditValueChanged
        ' DateSetting sets Enabled to False before writing preset dates, so those writes stop here
        ' and do not switch the combo to the typed-range item.
        If Dat1.Enabled = False Or Dat2.Enabled = False Then Exit Sub

        cmbDateSelect.SelectedIndex = cmbDateSelect.Properties.Items.Count - 1

        ' If the start passes the end, the end is pulled up to match.
        If Dat1.EditValue > Dat2.EditValue Then
            Dat2.EditValue = Dat1.EditValue
        End If

        RaiseEvent DateChanged(cmbDateSelect.SelectedIndex, Me.Dat1.EditValue, Me.Dat2.EditValue)

    End Sub

    Private Sub Dat2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dat2.EditValueChanged
        If Dat1.Enabled = False Or Dat2.Enabled = False Then Exit Sub
        cmbDateSelect.SelectedIndex = cmbDateSelect.Properties.Items.Count - 1

        ' If the end falls before the start, the start is pulled down to match.
        If Dat1.EditValue > Dat2.EditValue Then
            Dat1.EditValue = Dat2.EditValue
        End If

        RaiseEvent DateChanged(cmbDateSelect.SelectedIndex, Me.Dat1.EditValue, Me.Dat2.EditValue)
    End Sub

    Private Function DateSetting(ByVal idx As Integer) As Boolean
        ' Disabled first so the writes below are ignored by the editors' change handlers.
        Dat1.Enabled = False : Dat2.Enabled = False

        Select Case idx
            Case 0      '모두
                ' Fallback year if no handler of GetFirstTradeDate replaces the value.
                Dim dtFirstTradeDate As Date = "2010-01-01"
                RaiseEvent GetFirstTradeDate(dtFirstTradeDate)
                Dat1.EditValue = DateSerial(Year(dtFirstTradeDate), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 12, 31).ToShortDateString
            Case 1      '올해
                Dat1.EditValue = DateSerial(Year(Now), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 12, 31).ToShortDateString
            Case 2      '작년
                Dat1.EditValue = DateSerial(Year(Now) - 1, 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now) - 1, 12, 31).ToShortDateString
            Case 3      '이번달
                Dat1.EditValue = DateSerial(Year(Now), Month(Now), 1).ToShortDateString
                ' Day 0 of the next month is the last day of this month, e.g. DateSerial(2024, 3,
                ' 0) gives 29 February 2024.
                Dat2.EditValue = DateSerial(Year(Now), Month(Now) + 1, 0)
            Case 4      '지난달
                ' In January the month becomes 0, which DateSerial rolls back to December of last
                ' year, e.g. DateSerial(2024, 0, 1) gives 1 December 2023.
                Dat1.EditValue = DateSerial(Year(Now), Month(Now) - 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), Month(Now), 0).ToShortDateString
            Case 5      '이번주
                ' With Monday as first day, Weekday gives 1 for Monday through 7 for Sunday; on a
                ' Wednesday (3), the start is 2 days back and the end 4 days ahead, a
                ' Monday-to-Sunday week.
                Dat1.EditValue = DateAdd(DateInterval.Day, -Weekday(Now, FirstDayOfWeek.Monday) + 1, Now).ToShortDateString
                Dat2.EditValue = DateAdd(DateInterval.Day, 7 - Weekday(Now, FirstDayOfWeek.Monday), Now).ToShortDateString
            Case 6      '지난주
                ' On a Wednesday (3), the start is 9 days back and the end 3 days back, the Monday
                ' and Sunday of the previous week.
                Dat1.EditValue = DateAdd(DateInterval.Day, -Weekday(Now, FirstDayOfWeek.Monday) - 6, Now).ToShortDateString
                Dat2.EditValue = DateAdd(DateInterval.Day, -Weekday(Now, FirstDayOfWeek.Monday), Now).ToShortDateString
            Case 7      '오늘
                Dat1.EditValue = Now.ToShortDateString
                Dat2.EditValue = Now.ToShortDateString
            Case 8      '어제
                Dat1.EditValue = DateAdd(DateInterval.Day, -1, Now).ToShortDateString
                Dat2.EditValue = DateAdd(DateInterval.Day, -1, Now).ToShortDateString
            Case 9 To 20      '01월 - 12월
                ' Index 9 gives January 1 to DateSerial(y, 2, 0), January 31; index 20 ends at
                ' DateSerial(y, 13, 0), December 31.
                Dat1.EditValue = DateSerial(Year(Now), idx - 8, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), idx - 7, 0).ToShortDateString
            Case 21     '1/4분기
                Dat1.EditValue = DateSerial(Year(Now), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 4, 0).ToShortDateString
            Case 22     '2/4분기
                Dat1.EditValue = DateSerial(Year(Now), 4, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 7, 0).ToShortDateString
            Case 23     '3/4분기
                Dat1.EditValue = DateSerial(Year(Now), 7, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 10, 0).ToShortDateString
            Case 24     '4/4분기
                Dat1.EditValue = DateSerial(Year(Now), 10, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 13, 0).ToShortDateString
            Case 25     '1/2(상반기)
                Dat1.EditValue = DateSerial(Year(Now), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 7, 0).ToShortDateString
            Case 26     '2/2(하반기)
                Dat1.EditValue = DateSerial(Year(Now), 7, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 13, 0).ToShortDateString
            Case 27     '임의기간
                ' Only this case leaves the editors enabled and keeps their current dates.
                Dat1.Enabled = True : Dat2.Enabled = True
            Case Else
                Dat1.EditValue = ""
                Dat2.EditValue = ""
        End Select

        Return True
    End Function

End Class
