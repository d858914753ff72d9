''' <summary>
''' Classifies dates as days off using a hard-coded table of holidays for 2013 through 2016, and
''' treats any other Sunday as a day off as well. IsHolidayCheck is the single lookup both public
''' methods rely on: it matches a date's month and day against that year's entries and hands back a
''' label through a ByRef argument. getHolidayLists walks a date range through it to build a
''' comma-separated list, and getHolidayName labels one date. Each stores its result in a property,
''' so the properties reflect only the most recent call.
''' </summary>
Friend Class cHoliday
    ''' <summary>
    ''' Holds the comma-separated date list from the last getHolidayLists call, and stays empty
    ''' until then.
    ''' </summary>
    Private _HolidayLists As String = ""
    ''' <summary>
    ''' Holds the label from the last getHolidayName call. It is empty when that date was neither a
    ''' listed holiday nor a Sunday.
    ''' </summary>
    Private _HolidayName As String = ""

    Friend Property HolidayLists() As String
        Get
            Return _HolidayLists
        End Get
        Set(ByVal value As String)
            _HolidayLists = value
        End Set
    End Property


    Friend Property HolidayName() As String
        Get
            Return _HolidayName
        End Get
        Set(ByVal value As String)
            _HolidayName = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the list on every call and caches it in HolidayLists, overwriting any earlier
    ''' range.
    ''' </summary>
    Friend Function getHolidayLists(ByVal datStart As Date, ByVal datEnd As Date) As String
        HolidayLists = getDateLists(datStart, datEnd)
        Return HolidayLists
    End Function

    ''' <summary>
    ''' HolidayName is a property passed ByRef, so Visual Basic writes the label back into it after
    ''' the call. Because IsHolidayCheck clears the name first, a working day leaves HolidayName
    ''' empty instead of keeping the previous result.
    ''' </summary>
    Friend Function getHolidayName(ByVal datInput As Date) As String
        If IsHolidayCheck(datInput, HolidayName) = True Then
            Return HolidayName
        Else
            ' Weekday counts from Sunday as 1 by default, and DayOfWeek.Sunday is 0, so this tests
            ' for Sunday. Table entries win: 2013-02-10 is a Sunday but returns "日(설날)", not the
            ' bare "日".
            If Weekday(datInput) = DayOfWeek.Sunday + 1 Then
                HolidayName = "日"
            End If
            Return HolidayName
        End If
    End Function

    ''' <summary>
    ''' Dates are written with ToShortDateString, so the format of the list follows the current
    ''' culture.
    ''' </summary>
    Private Function getDateLists(ByVal datStart As Date, ByVal datEnd As Date) As String
        Dim strLists As String = ""
        Dim strName As String = ""
        Dim datDate As Date

        datDate = datStart
        ' Do...Loop Until tests at the bottom, so datStart is examined once even when it is later
        ' than datEnd. DateAdd keeps the time of day, and that time counts in the final
        ' comparison.
        Do
            If IsHolidayCheck(datDate, strName) = True Then
                strLists += datDate.ToShortDateString & ","
            Else
                ' A Sunday that is not in the table still counts. For example, 2013-01-01 to
                ' 2013-01-07 yields two entries: the 1st (from the table) and the 6th (a Sunday).
                If Weekday(datDate) = DayOfWeek.Sunday + 1 Then
                    strLists += datDate.ToShortDateString & ","
                End If
            End If
            datDate = DateAdd(DateInterval.Day, 1, datDate)
        Loop Until datDate > datEnd

        ' The loop appends a comma after every date, so "d1,d2," is cut to "d1,d2". IIf returns
        ' Object, which is converted back to String on return.
        Return IIf(strLists.Length > 1, strLists.Substring(0, strLists.Length - 1), strLists)
    End Function

    ''' <summary>
    ''' strName is reset first, so a miss returns an empty name. Only the years 2013 to 2016 have
    ''' entries, and any other year falls through Case Else to False. Adding a year therefore means
    ''' adding another Case block. Each label is a weekday character followed by the holiday name in
    ''' parentheses.
    ''' </summary>
    Private Function IsHolidayCheck(ByVal datInput As Date, ByRef strName As String) As Boolean
        Dim strDateMMdd As String = ""

        strName = ""
        Select Case Year(datInput)
            Case 2013
                ' "MMdd" yields a zero-padded month and day, so 5 May becomes "0505" to match the
                ' four-digit keys below. The first matching line sets the name and returns.
                strDateMMdd = Format(datInput, "MMdd")
                If strDateMMdd = "0101" Then strName = "火(신정)" : Return True 'Tuesday신정 20130101
                If strDateMMdd = "0209" Then strName = "土(설날)" : Return True 'Saturday설날 20130209
                If strDateMMdd = "0210" Then strName = "日(설날)" : Return True 'Sunday설날 20130210
                If strDateMMdd = "0211" Then strName = "月(설날)" : Return True 'Monday설날 20130211
                If strDateMMdd = "0301" Then strName = "金(3.1절)" : Return True 'Friday3.1절 20130301
                If strDateMMdd = "0505" Then strName = "日(어린이날)" : Return True 'Sunday어린이날 20130505
                If strDateMMdd = "0517" Then strName = "金(석가탄신)" : Return True 'Friday석가탄신 20130517
                If strDateMMdd = "0606" Then strName = "木(현충일)" : Return True 'Thursday현충일 20130606
                If strDateMMdd = "0815" Then strName = "木(광복절)" : Return True 'Thursday광복절 20130815
                If strDateMMdd = "0918" Then strName = "水(추석)" : Return True 'Wednesday추석 20130918
                If strDateMMdd = "0919" Then strName = "木(추석)" : Return True 'Thursday추석 20130919
                If strDateMMdd = "0920" Then strName = "金(추석)" : Return True 'Friday추석 20130920
                If strDateMMdd = "1003" Then strName = "木(개천절)" : Return True 'Thursday개천절 20131003
                If strDateMMdd = "1009" Then strName = "水(한글날)" : Return True 'Wednesday한글날 20131009
                If strDateMMdd = "1225" Then strName = "水(성탄절)" : Return True 'Wednesday성탄절 20131225
            Case 2014
                strDateMMdd = Format(datInput, "MMdd")
                If strDateMMdd = "0101" Then strName = "水(신정)" : Return True 'Wednesday신정 20140101
                If strDateMMdd = "0130" Then strName = "木(설날)" : Return True 'Thursday설날 20140130
                If strDateMMdd = "0131" Then strName = "金(설날)" : Return True 'Friday설날 20140131
                If strDateMMdd = "0201" Then strName = "土(설날)" : Return True 'Saturday설날 20140201
                If strDateMMdd = "0301" Then strName = "土(3.1절)" : Return True 'Saturday3.1절 20140301
                If strDateMMdd = "0505" Then strName = "月(어린이날)" : Return True 'Monday어린이날 20140505
                If strDateMMdd = "0506" Then strName = "火(석가탄신)" : Return True 'Tuesday석가탄신 20140506
                If strDateMMdd = "0606" Then strName = "金(현충일)" : Return True 'Friday현충일 20140606
                If strDateMMdd = "0815" Then strName = "金(광복절)" : Return True 'Friday광복절 20140815
                If strDateMMdd = "0907" Then strName = "日(추석)" : Return True 'Sunday추석 20140907
                If strDateMMdd = "0908" Then strName = "月(추석)" : Return True 'Monday추석 20140908
                If strDateMMdd = "0909" Then strName = "火(추석)" : Return True 'Tuesday추석 20140909
                If strDateMMdd = "1003" Then strName = "金(개천절)" : Return True 'Friday개천절 20141003
                If strDateMMdd = "1009" Then strName = "木(한글날)" : Return True 'Thursday한글날 20141009
                If strDateMMdd = "1225" Then strName = "木(성탄절)" : Return True 'Thursday성탄절 20141225
            Case 2015
                strDateMMdd = Format(datInput, "MMdd")
                If strDateMMdd = "0101" Then strName = "木(신정)" : Return True 'Thursday신정  20150101
                If strDateMMdd = "0218" Then strName = "水(설날)" : Return True 'Wednesday설날 20150218
                If strDateMMdd = "0219" Then strName = "木(설날)" : Return True 'Thursday설날 20150219
                If strDateMMdd = "0220" Then strName = "金(설날)" : Return True 'Friday설날 20150220
                If strDateMMdd = "0301" Then strName = "日(3.1절)" : Return True 'Sunday3.1절 20150301
                If strDateMMdd = "0505" Then strName = "火(어린이날)" : Return True 'Tuesday어린이날 20150505
                If strDateMMdd = "0525" Then strName = "月(석가탄신)" : Return True 'Monday석가탄신 20150525
                If strDateMMdd = "0606" Then strName = "土(현충일)" : Return True 'Saturday현충일 20150606
                If strDateMMdd = "0815" Then strName = "土(광복절)" : Return True 'Saturday광복절 20150815
                If strDateMMdd = "0926" Then strName = "土(추석)" : Return True 'Saturday추석 20150926
                If strDateMMdd = "0927" Then strName = "日(추석)" : Return True 'Sunday추석 20150927
                If strDateMMdd = "0928" Then strName = "月(추석)" : Return True 'Monday추석 20150928
                If strDateMMdd = "1003" Then strName = "土(개천절)" : Return True 'Saturday개천절 20151003
                If strDateMMdd = "1009" Then strName = "金(한글날)" : Return True 'Friday한글날 20151009
                If strDateMMdd = "1225" Then strName = "金(성탄절)" : Return True 'Friday성탄절 20151225
            Case 2016
                strDateMMdd = Format(datInput, "MMdd")
                If strDateMMdd = "0101" Then strName = "金(신정)" : Return True 'Friday신정  20160101
                If strDateMMdd = "0208" Then strName = "月(설날)" : Return True 'Monday설날    20160208
                If strDateMMdd = "0209" Then strName = "火(설날)" : Return True 'Tuesday설날   20160209
                If strDateMMdd = "0210" Then strName = "水(설날)" : Return True 'Wednesday설날 20160210
                If strDateMMdd = "0301" Then strName = "火(3.1절)" : Return True 'Tuesday 20160301
                ' 2016 also lists 0413, 0501 and 0717, which the other years do not. Each year's
                ' block has to be written from that year's own dates rather than copied from
                ' another year.
                If strDateMMdd = "0413" Then strName = "水(20대총선)" : Return True 'Wednesday 20대총선 20160413
                If strDateMMdd = "0501" Then strName = "日(근로자의날)" : Return True 'Sunday 근로자의날 20160501
                If strDateMMdd = "0505" Then strName = "木(어린이날)" : Return True 'Thursday어린이날 20160505
                If strDateMMdd = "0514" Then strName = "土(석가탄신)" : Return True 'Saturday석가탄신 20160514
                If strDateMMdd = "0606" Then strName = "月(현충일)" : Return True 'Monday현충일 20160606
                If strDateMMdd = "0717" Then strName = "日(제헌절)" : Return True 'Sunday제헌절 20160717
                If strDateMMdd = "0815" Then strName = "月(광복절)" : Return True 'Monday광복절 20160815
                If strDateMMdd = "0914" Then strName = "水(추석)" : Return True 'Wednesday추석 20160914
                If strDateMMdd = "0915" Then strName = "木(추석)" : Return True 'Thursday추석 20160915
                If strDateMMdd = "0916" Then strName = "金(추석)" : Return True 'Friday추석 20160916
                If strDateMMdd = "1003" Then strName = "月(개천절)" : Return True 'Monday개천절 20161003
                If strDateMMdd = "1009" Then strName = "日(한글날)" : Return True 'Sunday한글날 20161009
                If strDateMMdd = "1225" Then strName = "日(성탄절)" : Return True 'Sunday성탄절 20161225
            Case Else
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Advances one day at a time until Weekday, counted from enmFindDay, equals the numeric value
    ''' of enmFindDay. If datInput already matches, it is returned unchanged. With the default
    ''' Sunday (value 1) this finds the first Sunday on or after the input: 2013-01-01, a Tuesday,
    ''' gives 2013-01-06.
    ''' </summary>
    Private Function getFindFirstDay(ByVal datInput As Date,
                                     Optional ByVal enmFindDay As FirstDayOfWeek = FirstDayOfWeek.Sunday) As Date

        Dim iDay As Integer = 0
        Dim datReturn As Date

        datReturn = datInput
        While Not Weekday(datReturn, enmFindDay) = enmFindDay
            datReturn = DateAdd(DateInterval.Day, 1, datReturn)
        End While

        Return datReturn
    End Function
End Class
