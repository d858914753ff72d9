' Maps transaction labels to numeric trade types, keeps the "tiisnew" selection flag in step
' between the bound grid table and the database, finds a balance-adjustment entry at either end of
' an account's history, and lays out the gvTrade grid for each kind of data source. On the bulk
' path, UpdateInputDataRow first sets "ischeck" on every row of the gcTrade DataSource and then
' hands off to UpdateInputListAll, so the screen changes before the database does. UpdateInputList
' does the same write for a single row. Each SetColumnHeader_ variant expects gvTrade to be bound
' already to a table with the field names it uses, and they share the riInput, riTxtInput and
' riTxtOut editors.
Imports System.Windows.Forms
Imports System.Linq
Imports System.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

Imports velraTra
Imports sylaVio
Imports ADODB

Partial Public Class dlgTradeLists
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a code chosen by the label: 결제 gives 2, 일시불 3, 할부 5, 현금서비스 4, 입금 0 and 출금 1. Any
    ''' other label falls back on the amount, so an unknown label with LMoney 1500 gives 0 and with
    ''' LMoney 0 gives 1. LMoney is read only in that fallback.
    ''' </summary>
    Private Function getTradeType(ByVal LMoney As Double, ByVal strName As String) As Integer
        Select Case strName
            Case "결제"
                getTradeType = 2
            Case "일시불"
                getTradeType = 3
            Case "할부"
                getTradeType = 5
            Case "현금서비스"
                getTradeType = 4
            Case "입금"
                getTradeType = 0
            Case "출금"
                getTradeType = 1
            Case Else
                ' IIf returns Object and evaluates both branches; here the result is converted
                ' implicitly to the Integer return value.
                getTradeType = IIf(LMoney <> 0, 0, 1)
        End Select
    End Function

    ''' <summary>
    ''' A nonzero iVal sets every bound row's ischeck to True and zero sets it to False, then the
    ''' same flag is written over the focused account's date range. An empty table returns True
    ''' without any query; otherwise the result is UpdateInputListAll's.
    ''' </summary>
    Private Function UpdateInputDataRow(ByVal iVal As Integer) As Boolean
        Dim dRow As DataRow
        ' The grid's DataSource is converted implicitly, so it has to be a DataTable for this
        ' method to run.
        Dim dTable As DataTable = gcTrade.DataSource

        For i As Integer = 0 To dTable.Rows.Count - 1
            dRow = dTable.Rows(i)
            dRow("ischeck") = (iVal <> 0)
        Next

        ' With no rows there is nothing on screen for the range UPDATE to match, so success is
        ' reported and the database is left untouched.
        If dTable.Rows.Count <= 0 Then
            UpdateInputDataRow = True
            Exit Function
        End If

        UpdateInputDataRow = UpdateInputListAll(iVal)
    End Function

    ''' <summary>
    ''' Looks up the ScrapSheet in dlgRWorkLists whose AccountIDX equals the focused gvLists row's
    ''' "accountidx". It then sets tiisnew on every tradeinfoon row of that account whose tidate
    ''' falls inside Date1..Date2. It returns False when no work list matches; otherwise it returns
    ''' whatever ExecuteNonQuery returns.
    ''' </summary>
    Private Function UpdateInputListAll(ByVal iVal As Integer) As Boolean
        Dim riWork As ScrapSheet = Nothing
        ' The loop does not stop at a match, so if several entries share the account index the
        ' last one found is used.
        For i As Integer = 0 To dlgRWorkLists.Values.Count - 1
            If gvLists.GetFocusedDataRow()("accountidx") = dlgRWorkLists.Values.ElementAtOrDefault(i).riWorkList.AccountIDX Then
                riWork = dlgRWorkLists.Values.ElementAtOrDefault(i).riWorkList
            End If
        Next

        If riWork Is Nothing Then Return False

        ' The aiidx key is InETC1, an underscore, and the account index, so InETC1 "ab" with
        ' AccountIDX 7 gives 'ab_7'. Single quotes are doubled to keep the value inside the
        ' literal. Dates go in #-delimited literals, and BETWEEN includes both end dates.
        Dim strWHERE As String = "aiidx='" & Replace(riWork.InETC1, "'", "''") & "_" & riWork.AccountIDX.ToString & "' AND " & _
                        "(tidate BETWEEN #" & CStr(mdCommon.CDate2(riWork.Date1)) & "# AND #" & CStr(mdCommon.CDate2(riWork.Date2)) & "#)"
        ' CStr of a Boolean produces "True" or "False", so the statement reads tiisnew=True or
        ' tiisnew=False.
        Dim strSQL As String = "UPDATE tradeinfoon SET tiisnew=" & CStr(iVal <> 0) & " WHERE " & strWHERE

        UpdateInputListAll = mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strSQL, "데이터 선택(on)")
    End Function

    ''' <summary>
    ''' Writes one row's ischeck back to tiisnew in the table named by that row's tblname, matching
    ''' on its tiidx. The row must therefore carry tblname, ischeck and tiidx. Concatenating the
    ''' Boolean inserts the text True or False.
    ''' </summary>
    Private Function UpdateInputList(ByVal dRow As DataRow) As Boolean
        Dim strSQL As String

        strSQL = "UPDATE " & dRow("tblname") & " SET tiisnew=" & CBool(dRow("ischeck")) & " WHERE tiidx='" & Replace(dRow("tiidx").ToString(), "'", "''") & "'"
        UpdateInputList = mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strSQL, "데이터 선택")
    End Function

    ''' <summary>
    ''' Returns the tiidx of the account's earliest tradeinfo record when bFirst is True, or its
    ''' latest when False, ordered by tidate and then titime. A tiidx comes back only when that
    ''' record's trimmed timemo is one of the three 잔액맞추기 labels. In every other case, including a
    ''' failed open or no rows, the result stays "".
    ''' </summary>
    Private Function GetFirstBalanceTradeIDX(ByRef con As ADODB.Connection, ByVal iAccountIDX As Long, Optional ByVal bFirst As Boolean = True) As String
        GetFirstBalanceTradeIDX = ""

        Dim rs As New ADODB.Recordset
        ' The account key is MBookID, an underscore, and the account index, with quotes doubled as
        ' elsewhere.
        Dim strSQL As String = "SELECT TOP 1 tiidx, timemo FROM tradeinfo WHERE aiidx='" & Replace(dlgMFile.MBookID, "'", "''") & "_" & iAccountIDX.ToString & "'"
        ' With bFirst True this appends " ORDER BY tidate  ASC,titime  ASC", so TOP 1 picks the
        ' oldest date and, within that date, the earliest time.
        strSQL += " ORDER BY tidate " & IIf(bFirst, " ASC", " DESC") & ",titime " & IIf(bFirst, " ASC", " DESC")
        ' If the query cannot be opened, the function leaves with the "" assigned at the start.
        If mdDB.OpenQueryRecord(con, rs, strSQL, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) = False Then
            rs = Nothing
            Exit Function
        End If

        ' An empty result closes the recordset and keeps the empty return value.
        If rs.RecordCount = 0 Then
            rs.Close()
            rs = Nothing
            Exit Function
        End If

        rs.MoveFirst()
        ' Prefixing "" turns a null memo into an empty string before Trim, so a null memo simply
        ' fails the label test below.
        Dim sString As String = Trim("" & rs.Fields("timemo").Value)
        If (sString = "잔액맞추기") OrElse (sString = "수입잔액맞추기") OrElse (sString = "지출잔액맞추기") Then
            ' A null tiidx on a matching record also yields "" rather than DBNull.
            GetFirstBalanceTradeIDX = IIf(System.DBNull.Value.Equals(rs.Fields("tiidx").Value), "", rs.Fields("tiidx").Value)
        End If

        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Layout for card data. It hides tiidx, tblname and tiorder, attaches riInput to ischeck, sets
    ''' captions and widths through mdGrid.ColumnSize, hides timemo, and gives all three amount
    ''' columns the riTxtInput editor. Every column named here must exist in the bound table. The
    ''' function always returns True.
    ''' </summary>
    Private Function SetColumnHeader_Card() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tiidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tidate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)
        tCol = gvTrade.Columns("titime")
        mdGrid.ColumnSize(tCol, "시간", 30, 50, False)

        gvTrade.Columns("tiremark").Caption = "가맹점"
        tCol = gvTrade.Columns("tibiznumber")  '사업자등록번호'
        mdGrid.ColumnSize(tCol, "사업자번호", 100, 100, False)

        tCol = gvTrade.Columns("ticardnumber")
        mdGrid.ColumnSize(tCol, "카드번호", 50, 50, False)

        gvTrade.Columns("timemo").Visible = False

        tCol = gvTrade.Columns("tirmoney")
        tCol.ColumnEdit = Me.riTxtInput
        mdGrid.ColumnSize(tCol, "공급가액", 60, 70, False)

        tCol = gvTrade.Columns("titaxmoney") '세액'
        tCol.ColumnEdit = Me.riTxtInput
        mdGrid.ColumnSize(tCol, "세액", 60, 70, False)

        tCol = gvTrade.Columns("titotalmoney") '합계금액'
        tCol.ColumnEdit = Me.riTxtInput
        mdGrid.ColumnSize(tCol, "함계금액", 60, 70, False)

        SetColumnHeader_Card = True
    End Function
    ''' <summary>
    ''' Layout for business trade data, whose fields use the trade prefix instead of ti; tradeidx is
    ''' the hidden key. Unlike the card layout, the supply, tax and sum columns get three different
    ''' editors: riTxtInput, riTxtOut and ritxtMoney.
    ''' </summary>
    Private Function SetColumnHeader_Biz() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tradeidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tradedate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)
        tCol = gvTrade.Columns("tradetime")
        mdGrid.ColumnSize(tCol, "시간", 30, 50, False)

        tCol = gvTrade.Columns("tradecontents") '거래처'
        mdGrid.ColumnSize(tCol, "거래처", 120, 130, False)
        gvTrade.Columns("tradebiznumber").Caption = "사업자번호"

        tCol = gvTrade.Columns("trademoney")
        mdGrid.ColumnSize(tCol, "공급가액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtInput

        tCol = gvTrade.Columns("tradetax") '세액'
        mdGrid.ColumnSize(tCol, "세액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        tCol = gvTrade.Columns("tradesum") '합계금액'
        mdGrid.ColumnSize(tCol, "합계", 70, 90, False)
        tCol.ColumnEdit = Me.ritxtMoney

        SetColumnHeader_Biz = True
    End Function

    ''' <summary>
    ''' Layout with no time column. Here ticardnumber is captioned 업종코드 and tibiztypename 업종명, so
    ''' the same field carries different captions from one layout to the next. The supply amount
    ''' uses riTxtInput, while tax and total use riTxtOut.
    ''' </summary>
    Private Function SetColumnHeader_62() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tiidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tidate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)

        gvTrade.Columns("tiremark").Caption = "가맹점"
        gvTrade.Columns("tibiznumber").Caption = "사업자번호"
        tCol = gvTrade.Columns("ticardnumber")
        mdGrid.ColumnSize(tCol, "업종코드", 50, 50, False)

        tCol = gvTrade.Columns("tibiztypename")
        mdGrid.ColumnSize(tCol, "업종명", 50, 50, False)

        tCol = gvTrade.Columns("tirmoney")
        mdGrid.ColumnSize(tCol, "공급가액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtInput

        tCol = gvTrade.Columns("titaxmoney")
        mdGrid.ColumnSize(tCol, "세액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        tCol = gvTrade.Columns("titotalmoney")
        mdGrid.ColumnSize(tCol, "합계금액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        SetColumnHeader_62 = True
    End Function
    ''' <summary>
    ''' Takes the supply amount from tilmoney rather than tirmoney and shows the time column wider
    ''' (60/80). Here ticardnumber is captioned 승인번호 and ticardname 공급받는자. The approval column is
    ''' given 0, 0 as its sizes.
    ''' </summary>
    Private Function SetColumnHeader_63() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tiidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tidate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)
        tCol = gvTrade.Columns("titime")
        mdGrid.ColumnSize(tCol, "시간", 60, 80, False)

        tCol = gvTrade.Columns("ticardnumber") '승인번호'
        mdGrid.ColumnSize(tCol, "승인번호", 0, 0, False)

        tCol = gvTrade.Columns("ticardname")
        mdGrid.ColumnSize(tCol, "공급받는자", 50, 50, False)

        tCol = gvTrade.Columns("tilmoney")
        mdGrid.ColumnSize(tCol, "공급가액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtInput

        tCol = gvTrade.Columns("titaxmoney")
        mdGrid.ColumnSize(tCol, "세액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        tCol = gvTrade.Columns("titotalmoney")
        mdGrid.ColumnSize(tCol, "합계금액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        SetColumnHeader_63 = True
    End Function
    ''' <summary>
    ''' Has no time column; ticardnumber is captioned 품목. The 상호, 사업자번호 and 대표자명 columns are passed
    ''' 0, 0 as sizes. The amount editors match the other ti-based layouts.
    ''' </summary>
    Private Function SetColumnHeader_64() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tiidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tidate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)

        tCol = gvTrade.Columns("ticardnumber") '품목'
        mdGrid.ColumnSize(tCol, "품목", 80, 80, False)

        tCol = gvTrade.Columns("tiremark") '상호
        mdGrid.ColumnSize(tCol, "상호", 0, 0, False)

        tCol = gvTrade.Columns("tibiznumber") '사업자번호
        mdGrid.ColumnSize(tCol, "사업자번호", 0, 0, False)

        tCol = gvTrade.Columns("ticardname") '대표자명
        mdGrid.ColumnSize(tCol, "대표자명", 0, 0, False)

        tCol = gvTrade.Columns("tirmoney")
        mdGrid.ColumnSize(tCol, "공급가액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtInput

        tCol = gvTrade.Columns("titaxmoney")
        mdGrid.ColumnSize(tCol, "세액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        tCol = gvTrade.Columns("titotalmoney")
        mdGrid.ColumnSize(tCol, "합계금액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        SetColumnHeader_64 = True
    End Function
    ''' <summary>
    ''' Matches SetColumnHeader_64 except that it also sizes titime at 60/80.
    ''' </summary>
    Private Function SetColumnHeader_65() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tiidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tidate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)
        tCol = gvTrade.Columns("titime")
        mdGrid.ColumnSize(tCol, "시간", 60, 80, False)

        tCol = gvTrade.Columns("ticardnumber") '품목'
        mdGrid.ColumnSize(tCol, "품목", 80, 80, False)

        tCol = gvTrade.Columns("tiremark") '상호
        mdGrid.ColumnSize(tCol, "상호", 0, 0, False)

        tCol = gvTrade.Columns("tibiznumber") '사업자번호
        mdGrid.ColumnSize(tCol, "사업자번호", 0, 0, False)

        tCol = gvTrade.Columns("ticardname") '대표자명
        mdGrid.ColumnSize(tCol, "대표자명", 0, 0, False)

        tCol = gvTrade.Columns("tirmoney")
        mdGrid.ColumnSize(tCol, "공급가액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtInput

        tCol = gvTrade.Columns("titaxmoney")
        mdGrid.ColumnSize(tCol, "세액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        tCol = gvTrade.Columns("titotalmoney")
        mdGrid.ColumnSize(tCol, "합계금액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        SetColumnHeader_65 = True
    End Function
    ''' <summary>
    ''' Adds tidate1 as 매입일자 and captions ticardname 카드사 and tiremark 카드종류. Only two amounts are set
    ''' up: tilmoney as 매출금액 with riTxtInput and tirmoney as 수수료 with riTxtOut.
    ''' </summary>
    Private Function SetColumnHeader_68() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("tiidx").Visible = False
        gvTrade.Columns("tblname").Visible = False
        gvTrade.Columns("tiorder").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)

        tCol = gvTrade.Columns("tidate")  '거래일자'
        mdGrid.ColumnSize(tCol, "날짜", 60, 80, False)
        tCol = gvTrade.Columns("titime")
        mdGrid.ColumnSize(tCol, "시간", 30, 50, False)

        tCol = gvTrade.Columns("tidate1")
        mdGrid.ColumnSize(tCol, "매입일자", 80, 80, False)

        gvTrade.Columns("ticardname").Caption = "카드사"

        gvTrade.Columns("ticardnumber").Caption = "카드번호"

        tCol = gvTrade.Columns("tiremark")
        mdGrid.ColumnSize(tCol, "카드종류", 80, 80, False)

        tCol = gvTrade.Columns("tilmoney")
        mdGrid.ColumnSize(tCol, "매출금액", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtInput

        tCol = gvTrade.Columns("tirmoney") '수수료
        mdGrid.ColumnSize(tCol, "수수료", 70, 90, False)
        tCol.ColumnEdit = Me.riTxtOut

        SetColumnHeader_68 = True
    End Function
    ''' <summary>
    ''' Layout for a different record set keyed by miidx, with no tiorder column to hide. Its amount
    ''' columns are formatted with mdGrid.ColumnStyleCurrency rather than given editors.
    ''' </summary>
    Private Function SetColumnHeader_69() As Boolean
        Dim tCol As DevExpress.XtraGrid.Columns.GridColumn
        gvTrade.Columns("miidx").Visible = False
        gvTrade.Columns("tblname").Visible = False

        tCol = gvTrade.Columns("ischeck")
        tCol.ColumnEdit = Me.riInput
        mdGrid.ColumnSize(tCol, "저장", 30, 40, False)
        ' Hiding comes after ColumnSize, so ischeck ends up hidden whatever that call set; rows
        ' cannot be toggled from this layout even though the editor is attached.
        tCol.Visible = False

        tCol = gvTrade.Columns("mipaydate") '보험 지급일자
        mdGrid.ColumnSize(tCol, "지급일자", 60, 80, False)

        tCol = gvTrade.Columns("mitype") '의료보험 구분
        mdGrid.ColumnSize(tCol, "보험구분", 80, 80, False)

        tCol = gvTrade.Columns("midoedate") '진료년월
        mdGrid.ColumnSize(tCol, "진료년월", 60, 60, False)

        tCol = gvTrade.Columns("miclaimdate") '청구일자
        mdGrid.ColumnSize(tCol, "청구일자", 60, 60, False)

        tCol = gvTrade.Columns("miselfmoney") '본인부담금
        mdGrid.ColumnSize(tCol, "본인부담금", 0, 0, False)
        ' This same currency styling is repeated for each of the eight amount columns that follow.
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("miselfmoney"))
        tCol = gvTrade.Columns("mitreasurymoney") '공단 국고부담금
        mdGrid.ColumnSize(tCol, "공단(국고)부담금", 0, 0, False)
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("mitreasurymoney"))

        tCol = gvTrade.Columns("mitotalmoney") '진료비 총액
        mdGrid.ColumnSize(tCol, "총진료비", 0, 0, False)
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("mitotalmoney"))

        tCol = gvTrade.Columns("miincometax") '소득세
        mdGrid.ColumnSize(tCol, "소득세", 0, 0, False)
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("miincometax"))

        tCol = gvTrade.Columns("miresidenttax") '주민세
        mdGrid.ColumnSize(tCol, "주민세", 0, 0, False)
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("miresidenttax"))

        tCol = gvTrade.Columns("mitaxtotal") '세액계
        mdGrid.ColumnSize(tCol, "세액계", 0, 0, False)
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("mitaxtotal"))

        tCol = gvTrade.Columns("miclaimmoney") '청구금액
        mdGrid.ColumnSize(tCol, "청구금액", 0, 0, False)
        mdGrid.ColumnStyleCurrency(gvTrade.Columns("miclaimmoney"))

        SetColumnHeader_69 = True
    End Function
End Class
