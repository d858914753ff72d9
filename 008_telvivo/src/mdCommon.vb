' Fiscal-year helpers, a decryption wrapper, a text-input check and a flexible date parser for use
' across the forms. getFiscalMonth reads the fiscal start month for a holder index through
' mdDB.FindFieldValue. That month drives both setFiscalYearItem, which fills a year combo, and
' getFiscalDate, which turns the chosen combo entry into a comma-joined start and end date pair.
' The combo's first entry is the same literal that getFiscalDate treats as the current year, so
' the two must stay in step.
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports MyTaxBookTelmevik
Imports System.Windows.Forms

Module mdCommon
    ''' <summary>전년도 4월달을 접수로 한다.</summary>
    ''' <param name="con"></param>
    ''' <param name="strSelYear">기준년도</param>
    ''' <param name="iMonth">회계년도 시작 월</param>
    ''' <returns>2012-03-31,2012-04-01 식으로 리턴</returns>
    ''' <remarks></remarks>
    Friend Function getFiscalDate(ByRef con As ADODB.Connection, ByVal strSelYear As String, ByVal iMonth As Integer) As String
        Dim toDay As Date
        Dim fromDay As Date
        Dim sYear As String
        Dim iYear As Integer

        ' This literal matches the first item that setFiscalYearItem adds; any other text must be
        ' a number, or CInt throws.
        If strSelYear = "올해" Then
            iYear = Year(Now)
        Else
            iYear = CInt(strSelYear)
        End If

        ' A start date still in the future means the fiscal year began in the previous calendar
        ' year. With month 4 and Now in February 2013, 2013-04-01 becomes 2012-04-01, and this
        ' rollback also applies to an explicit year later than today.
        fromDay = DateSerial(iYear, iMonth, 1)
        If fromDay > Now Then
            fromDay = DateAdd(DateInterval.Year, -1, fromDay)
        End If

        toDay = DateAdd(DateInterval.Year, 1, fromDay)
        ' Day 0 gives the last day of the previous month, so a start of 2012-04-01 ends at
        ' 2013-03-31; both dates use the current culture's short date format.
        toDay = DateSerial(Year(toDay), Month(toDay), 0)
        sYear = fromDay.ToShortDateString & "," & toDay.ToShortDateString

        Return sYear
    End Function

    ''' <summary>
    ''' 세무사의 회계년도 시작 월 구하기
    ''' </summary>
    ''' <param name="con"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function getFiscalMonth(ByRef con As Connection, ByVal hpIDX As Long) As Integer
        Dim strQ As String = "SELECT fiscalmonth FROM config WHERE hlidx=" & hpIDX.ToString

        ' If the lookup fails, FindFieldValue returns Nothing, which Convert.ToInt16 turns into 0.
        Return Convert.ToInt16(mdDB.FindFieldValue(con, strQ, "fiscalmonth"))
    End Function

    ''' <summary>회계년도 선택 콤보박스 아이템 채우기(2010년부터)</summary>
    ''' <param name="cmb"></param>
    ''' <param name="iMonth"></param>
    ''' <remarks></remarks>
    Friend Sub setFiscalYearItem(ByRef cmb As ComboBoxItemCollection, ByVal iMonth As Integer)
        Dim dYear As Date
        Dim i As Integer
        Dim iFromYear As Integer

        cmb.Clear()
        ' The fiscal year in progress starts here, or a year earlier if that month has not yet
        ' arrived.
        dYear = DateSerial(Year(Now), iMonth, 1)
        If dYear > Now Then
            dYear = DateAdd(DateInterval.Year, -1, dYear)
        End If
        cmb.Add("올해")
        ' Counts calendar-year boundaries from 2010. With month 4 and Now in June 2013 this is 3,
        ' so the loop adds 2012, 2011 and 2010 in descending order after the current-year entry,
        ' as Integer values that getFiscalDate later reads back with CInt.
        iFromYear = DateDiff(DateInterval.Year, CDate("2010-01-01"), dYear)

        For i = iFromYear - 1 To 0 Step -1
            cmb.Add(Year(DateAdd(DateInterval.Year, i, CDate("2010-01-01"))))
        Next
    End Sub

    ''' <summary>
    ''' 암호화 된 데이타 복호화 하여 리턴
    ''' </summary>
    ''' <param name="strID"></param>
    ''' <param name="strData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        Dim oSeed As CmpSeed
        Dim sR As String

        ' A new instance is made on each call, so no state carries between calls; the decryption
        ' key is derived from strID.
        oSeed = New CmpSeed
        sR = ""
        oSeed.SeedKey = "SEED_KEY_PLACEHOLDER"
        sR = oSeed.GetDeCryptData(oSeed.GetSeedKeyID(strID), strData)
        oSeed = Nothing

        Return sR
    End Function
    ''' <summary>
    ''' 텍스트 입력 체크
    ''' </summary>
    ''' <param name="pTxt">확인할 텍스트박스</param>
    ''' <param name="strHeader">메세지박스 제목</param>
    ''' <param name="strMsg">메세지내용</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function InvalidText(ByRef pTxt As TextEdit, ByVal strHeader As String, ByVal strMsg As String) As Boolean
        ' Returns True only for non-blank text that has no single quote. On failure it shows the
        ' message and puts focus on the box so the user can correct it. The quote is refused
        ' because queries in these modules are built by string concatenation.
        If Trim(pTxt.Text) = "" Then
            MsgBox(strMsg, MsgBoxStyle.Information, strHeader)
            pTxt.Focus()
            Return False
        ElseIf pTxt.Text.Contains("'") Then
            MsgBox("['] 기호는 사용할 수 없습니다. 다시 입력하세요.", MsgBoxStyle.Information, strHeader)
            pTxt.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' '.' 문자가 포함된 문자를 체크하여 날짜로 리턴
    ''' 12.02 11.02
    ''' </summary>
    ''' <param name="strInput"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function CDate2(ByVal strInput As String) As Date
        Dim result As Date

        ' Length 8 covers two forms. With a separator, characters 4-5 are the month, the last two
        ' are the day, and the year is inferred: with Now in June 2013, "13.11.02" gives
        ' 2012-11-02 because month 11 is still ahead this year. Without a separator it is read as
        ' yyyyMMdd, so "20121102" gives 2012-11-02.
        Select Case Len(strInput)
            Case 8
                If InStr(1, strInput, ".") + InStr(1, strInput, "-") + InStr(1, strInput, "/") > 0 Then
                    If (Val(Month(Now)) < Val(Mid(strInput, 4, 2))) Then
                        result = DateSerial(Year(Now) - 1, Val(Mid(strInput, 4, 2)), Val(Right(strInput, 2)))
                    Else
                        result = DateSerial(Year(Now), Val(Mid(strInput, 4, 2)), Val(Right(strInput, 2)))
                    End If
                Else
                    result = DateSerial(Left(strInput, 4), Mid(strInput, 5, 2), Right(strInput, 2))
                End If
            Case 10
                ' A 10-character date such as "2012.11.02" becomes "2012/11/02" before parsing.
                ' Other lengths go straight to CDate, which throws on text it cannot read.
                result = CDate(Replace(Replace(strInput, ".", "/"), " ", "/"))
            Case Else
                result = CDate(strInput)
        End Select

        Return result
    End Function
End Module
