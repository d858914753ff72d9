' Builds a sales summary report for one book over a chosen date range, shown in four grids.
' ucShowData must be called first: it creates and binds the two small rate tables, then starts a
' one-shot timer that, once ucMFile is set, resets the date selector. Date changes then drive
' DisplayData. DisplayData clears all grids, queries per-category sales totals with an annualized
' estimate, and derives category shares plus card/cash and receipt/cash splits into the rate
' tables. It then lists the detailed other-sales trades and highlights the total row. Every query
' filters by the book ID of ucMFile and runs through its connection.
Option Explicit On

Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports DevExpress.Utils

Public Class ucReport_m3s1
    ''' <summary>
    ''' Supplies the book ID that every query filters uid by and the connection the queries run
    ''' through; the timer tick does nothing while it is Nothing.
    ''' </summary>
    Public Property ucMFile As sylaVio.cMBFile

#Region ":: Initialize"
    Private m_IsFirstLoad As Boolean = True

    ''' <summary>
    ''' Must run before any date change reaches DisplayData, which clears rows of the rate tables
    ''' created here and would fail if those grids were still unbound. The display itself is
    ''' deferred to the timer.
    ''' </summary>
    Public Sub ucShowData()
        CreateDataTable() '/ 테이블 생성

        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled first so each ucShowData call produces at most one tick.
        tmrStart.Enabled = False
        If ucMFile Is Nothing Then Exit Sub

        ' Choosing the first period here is the only selection this class makes; the query work
        ' happens in the DateChanged handler.
        UcDateSelect.ucTermIndex = 0
    End Sub

    Private Sub UcDateSelect_DateChanged(ByVal iSelectIDX As Integer, ByVal strDate1 As String, ByVal strDate2 As String) Handles UcDateSelect.DateChanged
        ' Index -1 means no period is chosen; an empty start or end date also skips the reload,
        ' leaving the grids as they were.
        If UcDateSelect.ucTermIndex = -1 Then Exit Sub

        If strDate1 = "" Or strDate2 = "" Then Exit Sub
        DisplayData(strDate1, strDate2)
    End Sub

#End Region

#Region ":: Grid Event"
    ''' <summary>
    ''' Handles only the etc grid. The ainame footer uses a Custom summary that is computed nowhere
    ''' in this class, so its text is drawn by DrawFooterCellText and Handled suppresses the default
    ''' drawing; other footers draw normally.
    ''' </summary>
    Private Sub gvLists_CustomDrawFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles gvEtc.CustomDrawFooterCell
        Dim sCName As String = e.Column.FieldName

        If sCName = "ainame" Then
            DrawFooterCellText(e, TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView))

            e.Handled = True
        End If
    End Sub

#End Region

#Region ":: Public Functions:"
    ''' <summary>
    ''' Each run rebuilds the report from scratch. The rate tables are emptied because ComputeRate
    ''' appends to them, and the sale and etc grids lose their columns so PopulateColumns can
    ''' recreate them from the new tables.
    ''' </summary>
    Private Function DisplayData(ByVal strStartDate As String, ByVal strEndDate As String) As Boolean
        With CType(gcSaleType.DataSource, DataTable)
            .Rows.Clear()
        End With
        With CType(gcCashRate.DataSource, DataTable)
            .Rows.Clear()
        End With
        gcSale.DataSource = Nothing
        gvSale.Columns.Clear()
        gcEtc.DataSource = Nothing
        gvEtc.Columns.Clear()


        '매출구분
        DisplaySaleLists(strStartDate, strEndDate)

        ' Captions are set after DisplaySaleLists because its PopulateColumns recreates the
        ' columns; the selected period text becomes the header of the period-total column and of
        ' both rate1 columns.
        gvSale.Columns("tsum1").Caption = UcDateSelect.cmbDateSelect.EditValue
        gvSaleType.Columns("rate1").Caption = gvSale.Columns("tsum1").Caption
        gvCashRate.Columns("rate1").Caption = gvSale.Columns("tsum1").Caption

        '기타매출상세(etc)
        DisplayEtcLists(strStartDate, strEndDate)

        ' Applied last so the highlight condition binds to the dsporder column created by this
        ' run.
        Return SetGridRowStyle_Sum()

    End Function

#Region ": detail -(etc):"
    ''' <summary>
    ''' Lists each trade under items tagged 기타매출 for this book within the date range, with its
    ''' account name and amount. The date test sits in the outer WHERE, so tag or item rows without
    ''' a matching trade in range drop out despite the LEFT JOINs. The book ID has single quotes
    ''' doubled, and the dates go unchanged between # delimiters, the Access date literal form.
    ''' </summary>
    Private Function DisplayEtcLists(ByVal strStartDate As String, ByVal strEndDate As String) As Boolean
        Dim tblNV As DataTable = New DataTable("etclists")
        Dim sSQL As String

        sSQL = "SELECT trd.tidate,il.ilname,trd.tiremark,trd.timemo,acc.ainame,trd.titotalmoney" & vbCrLf
        sSQL &= "FROM ((((SELECT * FROM tagmain WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND tmname='기타매출') AS tm LEFT JOIN tagsub ON tm.tmidx=tagsub.tmidx)"
        sSQL &= " LEFT JOIN itemlower AS il ON tagsub.targetidx=il.ilidx)" & vbCrLf
        sSQL &= " LEFT JOIN tradeinfo AS trd ON il.ilidx=trd.ilidx)"
        sSQL &= " LEFT JOIN account AS acc ON trd.aiidx=acc.aiidx" & vbCrLf
        sSQL &= "WHERE trd.tidate BETWEEN #" & strStartDate & "# AND #" & strEndDate & "# "
        sSQL &= "ORDER BY trd.tidate ASC,acc.ainame ASC"

        GridDataBound(ucMFile.MBookCon, tblNV, sSQL)

        gcEtc.DataSource = tblNV
        gvEtc.PopulateColumns()

        Return setColumnHeader_ETC()
    End Function

    Private Function setColumnHeader_ETC() As Boolean
        gvEtc.BestFitColumns()

        ColumnSize(gvEtc.Columns("tidate"), "거래일자", 80, 80, False)
        ColumnSize(gvEtc.Columns("ilname"), "계정과목", 100, 100, False)
        ColumnSize(gvEtc.Columns("tiremark"), "거래처", 130, 250, False)
        ColumnSize(gvEtc.Columns("timemo"), "메모", 0, 0, False)
        ColumnSize(gvEtc.Columns("ainame"), "정리장부", 200, 250, False)
        ' This Custom summary has no computed value; its footer text comes from the
        ' CustomDrawFooterCell handler.
        CreateSummaryItem(gvEtc.Columns("ainame"), gvEtc.Columns("ainame").FieldName, SummaryItemType.Custom, "{0}")
        ColumnSize(gvEtc.Columns("titotalmoney"), "금액", 150, 150, False)
        ColumnStyleCurrency(gvEtc.Columns("titotalmoney"))
        ' The amount footer totals all listed trades.
        CreateSummaryItem(gvEtc.Columns("titotalmoney"), gvEtc.Columns("titotalmoney").FieldName, SummaryItemType.Sum, "{0:n0}")

        Return True
    End Function
#End Region

#Region ": 1 - 매출구분:"
    ''' <summary>
    ''' Returns one row per sales category: dsporder 1 to 5 for the five named items, 6 for items
    ''' tagged 현금매출, and 7 for the rest, such as items tagged 기타매출. For tagged items, itmname is the
    ''' tag name. Amounts from medicareinfo and tradeinfo are unioned and left-joined, so a category
    ''' with no trades still appears with zero sums.
    ''' </summary>
    Private Function DisplaySaleLists(ByVal strStartDate As String, ByVal strEndDate As String) As Boolean
        Dim tblNV As DataTable = New DataTable("salelst")
        Dim sSQL As String

        sSQL = "SELECT loweritem.dsporder,loweritem.itmname,(MONTH(NOW())-1) AS month1,SUM(IIF(ISNULL(tradelists.money1),0,tradelists.money1)) AS tsum1,"
        ' expsum annualizes the year-to-date total over completed months. In April month1 is 3, so
        ' a tsum2 of 300 gives 300/3*12 = 1200. In January month1 is 0, so tsum2 and expsum are
        ' forced to 0, avoiding division by zero. exprate is a placeholder that ComputeRate
        ' overwrites.
        sSQL &= "SUM(IIF(month1=0,0,IIF(ISNULL(tradelists.money2),0,tradelists.money2))) AS tsum2,IIF(month1=0,0,IIF(tsum2=0,0,tsum2/month1*12)) AS expsum,'0.00%' AS exprate" & vbCrLf
        sSQL &= "FROM (SELECT IIF(il.ilname='요양급여매출',1,IIF(il.ilname='의료급여매출',2,IIF(il.ilname='요양정보기타매출',3,IIF(il.ilname='신용카드매출',4,IIF(il.ilname='현금영수증매출',5,IIF(taglst.tmname='현금매출',6,7)))))"
        sSQL &= ") AS dsporder,il.ilidx,IIF(taglst.tmname IN ('현금매출','기타매출'),taglst.tmname,il.ilname) AS itmname FROM (SELECT * FROM itemlower WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "') AS il "
        sSQL &= " LEFT JOIN (SELECT tm.tmname,ts.targetidx FROM (SELECT * FROM tagmain WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "') AS tm" & vbCrLf
        sSQL &= "LEFT JOIN (SELECT * FROM tagsub WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "') "
        sSQL &= "AS ts ON tm.tmidx=ts.tmidx" & vbCrLf
        sSQL &= "WHERE tmname IN ('현금매출','기타매출'))  AS taglst ON il.ilidx=taglst.targetidx" & vbCrLf
        sSQL &= "WHERE il.ilname IN ('요양급여매출','의료급여매출','요양정보기타매출','신용카드매출','현금영수증매출') OR taglst.tmname IN ('현금매출','기타매출'))  AS loweritem" & vbCrLf
        sSQL &= "LEFT JOIN (SELECT ilidx, midate AS tdate,"

        sSQL &= "IIF(midate BETWEEN #" & strStartDate & "# AND #" & strEndDate & "#,mitreasurymoney,0) AS money1,"
        ' DATESERIAL with day 0 yields the last day of the previous month, so money2 covers
        ' January 1 through the end of last month, while money1 covers the selected range. A row
        ' counts in both when the ranges overlap.
        sSQL &= "(MONTH(NOW())-1) AS nowmonth,IIF(nowmonth=0,0,IIF(midate BETWEEN DATESERIAL(YEAR(NOW()),1,1) AND DATESERIAL(YEAR(NOW()),MONTH(NOW()),0),mitreasurymoney,0)) AS money2" & vbCrLf
        ' Only rows falling in either range are fetched.
        sSQL &= "FROM medicareinfo WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND ((midate BETWEEN #" & strStartDate & "# AND #" & strEndDate & "#) OR (midate BETWEEN DATESERIAL(YEAR(NOW()),1,1) AND DATESERIAL(YEAR(NOW()),MONTH(NOW()),0)))" & vbCrLf
        sSQL &= "UNION ALL SELECT ilidx,tidate AS tdate,IIF(tidate BETWEEN #" & strStartDate & "# AND #" & strEndDate & "#,titotalmoney,0) AS money1,"
        sSQL &= "(MONTH(NOW())-1) AS nowmonth,IIF(nowmonth=0,0,IIF(tidate BETWEEN DATESERIAL(YEAR(NOW()),1,1) AND DATESERIAL(YEAR(NOW()),MONTH(NOW()),0),titotalmoney,0)) AS money2" & vbCrLf
        sSQL &= "FROM tradeinfo WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND ilidx<>'' AND ((tidate BETWEEN #" & strStartDate & "# AND #" & strEndDate & "#) OR (tidate BETWEEN DATESERIAL(YEAR(NOW()),1,1) AND DATESERIAL(YEAR(NOW()),MONTH(NOW()),0))) ) " & " AS tradelists"
        sSQL &= " ON loweritem.ilidx=tradelists.ilidx" & vbCrLf
        sSQL &= "GROUP BY loweritem.dsporder,loweritem.itmname"
        GridDataBound(ucMFile.MBookCon, tblNV, sSQL)

        ' Must run before binding: it appends the total row to tbl and fills the two rate tables
        ' from it.
        ComputeRate(tblNV)

        gcSale.DataSource = tblNV
        gvSale.PopulateColumns()

        Return setColumnHeader_Sum()

    End Function

    ''' <summary>
    ''' Hides the ordering key, the month count and the raw year-to-date sum; only the category,
    ''' period total, estimate and share are shown.
    ''' </summary>
    Private Function setColumnHeader_Sum() As Boolean
        With gvSale
            .Columns("dsporder").Visible = False
            .Columns("month1").Visible = False
            .Columns("tsum2").Visible = False
            ColumnType_String(.Columns("itmname"), "매출구분", 0, 0, HorzAlignment.Near, HorzAlignment.Center)
            ColumnStyleCurrency(.Columns("tsum1"))
            ColumnSize(.Columns("expsum"), "올해추정", 0, 0, False)
            ColumnStyleCurrency(.Columns("expsum"))
            ColumnType_String(.Columns("exprate"), "비중", 0, 0, HorzAlignment.Far, HorzAlignment.Center)
        End With

        Return True
    End Function

    ''' <summary>
    ''' Reads rows by position, so the table must hold the seven categories in dsporder order: index
    ''' 3 card, 4 cash receipt, 5 cash and 6 the last category. The first loop sums every row but
    ''' the last into the share base. Shares and the card ratio therefore exclude the last row,
    ''' while the 매출합계 total row (dsporder 8) includes it.
    ''' </summary>
    Private Function ComputeRate(ByRef tbl As DataTable) As Boolean
        Dim dblTotExpanded As Double = 0
        Dim dblTotExpSum As Double = 0
        Dim rowDiv, rowTotal, nrTsum As DataRow
        Dim tblST As DataTable

        For i As Integer = 0 To tbl.Rows.Count - 2
            rowDiv = tbl.Rows(i)
            dblTotExpSum += +rowDiv.Item("expsum")
            dblTotExpanded += rowDiv.Item("tsum1")
        Next

        ' With seven rows, index 6 is the last category, which is added only into the grand total.
        rowTotal = tbl.Rows(6)
        nrTsum = tbl.NewRow()
        nrTsum.Item("dsporder") = 8
        nrTsum.Item("itmname") = "매출합계"
        nrTsum.Item("tsum1") = dblTotExpanded + rowTotal.Item("tsum1")
        nrTsum.Item("expsum") = dblTotExpSum + rowTotal.Item("expsum")
        nrTsum.Item("exprate") = "100%"
        tbl.Rows.Add(nrTsum)

        ' The range stops before the new total row so its 100% stays. Example: an expsum of 250
        ' against a base of 1000 gives 25 before formatting.
        For i As Integer = 0 To tbl.Rows.Count - 2
            rowDiv = tbl.Rows(i)
            ' 기타매출 gets no share because it is outside the share base.
            If rowDiv.Item("itmname") = "기타매출" Then
                rowDiv.Item("exprate") = ""
            ElseIf dblTotExpSum = 0 Then
                rowDiv.Item("exprate") = "0.00%"
            Else
                rowDiv.Item("exprate") = IIf(dblTotExpSum = 0, "0.00%", Format(rowDiv.Item("expsum") / dblTotExpSum * 100, "##0.#0") & "%")
            End If
        Next

        '' 결제유형 비율
        rowDiv = tbl.Rows(3)
        ' The card share of the period total (row 3 over the base) becomes the 카드매출 row; 현금매출 is
        ' its complement, so the two rows sum to 100.
        tblST = gcSaleType.DataSource
        nrTsum = tblST.NewRow()
        nrTsum.Item("salename") = "카드매출"
        If dblTotExpanded = 0 Then
            nrTsum.Item("rate1") = "0.00%"
        Else
            nrTsum.Item("rate1") = IIf(dblTotExpanded = 0, "0.00%", Format(rowDiv.Item("tsum1") / dblTotExpanded * 100, "##0.#0") & "%")
        End If
        nrTsum.Item("rate2") = rowDiv.Item("exprate")
        tblST.Rows.Add(nrTsum)
        nrTsum = tblST.NewRow()
        nrTsum.Item("salename") = "현금매출"
        If dblTotExpanded = 0 Then
            nrTsum.Item("rate1") = "0.00%"
        Else
            nrTsum.Item("rate1") = Format(100 - IIf(dblTotExpanded = 0, 0, rowDiv.Item("tsum1") / dblTotExpanded * 100), "##0.#0") & "%"
        End If
        ' The estimated complement turns the card share string back into a number after stripping
        ' commas and the percent sign; an empty string reads as 0 under Val.
        nrTsum.Item("rate2") = Format(100 - Val(Replace(Replace(rowDiv.Item("exprate"), ",", ""), "%", "")), "##0.#0") & "%"
        tblST.Rows.Add(nrTsum)

        '' 현금관련 비율
        rowDiv = tbl.Rows(4)
        ' Cash receipts (row 4) and cash (row 5) are compared only with each other: receipts of 30
        ' and cash of 70 give 30% and 70%. A zero sum yields 0.00% for both instead of dividing.
        rowTotal = tbl.Rows(5)
        tblST = gcCashRate.DataSource
        nrTsum = tblST.NewRow()
        nrTsum.Item("salename") = "현금영수증 비율"
        If rowDiv.Item("tsum1") + rowTotal.Item("tsum1") = 0 Then
            nrTsum.Item("rate1") = "0.00%"
        Else
            nrTsum.Item("rate1") = Format(IIf(rowDiv.Item("tsum1") + rowTotal.Item("tsum1") = 0, 0, rowDiv.Item("tsum1") / (rowDiv.Item("tsum1") + rowTotal.Item("tsum1")) * 100), "##0.#0") & "%"
        End If

        If rowDiv.Item("expsum") + rowTotal.Item("expsum") = 0 Then
            nrTsum.Item("rate2") = "0.00%"
        Else
            nrTsum.Item("rate2") = Format(IIf(rowDiv.Item("expsum") + rowTotal.Item("expsum") = 0, 0, rowDiv.Item("expsum") / (rowDiv.Item("expsum") + rowTotal.Item("expsum")) * 100), "##0.#0") & "%"
        End If
        tblST.Rows.Add(nrTsum)
        nrTsum = tblST.NewRow()
        nrTsum.Item("salename") = "현금 비율"

        If rowDiv.Item("tsum1") + rowTotal.Item("tsum1") = 0 Then
            nrTsum.Item("rate1") = "0.00%"
        Else
            nrTsum.Item("rate1") = Format(100 - IIf(rowDiv.Item("tsum1") + rowTotal.Item("tsum1") = 0, 0, rowDiv.Item("tsum1") / (rowDiv.Item("tsum1") + rowTotal.Item("tsum1")) * 100), "##0.#0") & "%"
        End If


        If (rowDiv.Item("expsum") + rowTotal.Item("expsum") = 0) Then
            nrTsum.Item("rate2") = "0.00%"
        Else
            nrTsum.Item("rate2") = Format(100 - IIf(rowDiv.Item("expsum") + rowTotal.Item("expsum") = 0, 0, rowDiv.Item("expsum") / (rowDiv.Item("expsum") + rowTotal.Item("expsum")) * 100), "##0.#0") & "%"
        End If
        tblST.Rows.Add(nrTsum)

        Return True
    End Function
#End Region

#End Region

#Region ":: Create Tables:"
    ''' <summary>
    ''' Creates the two three-column string tables that ComputeRate fills, and binds them to their
    ''' grids. The same column array is refilled for the second table. If adding columns fails, a
    ''' message is shown and the method exits, leaving that grid and any later one unbound.
    ''' </summary>
    Private Sub CreateDataTable()
        Dim acc_cols(2) As DataColumn
        Dim tblST, tblCash As DataTable

        tblST = New DataTable("saletype")

        '' 결제유형 비율
        tblST = New DataTable("signlists")
        tblST.BeginInit()
        Try
            acc_cols(0) = NewDataColumn("salename", "결제유형 비율", "System.String")
            acc_cols(1) = NewDataColumn("rate1", "올해", "System.String")
            acc_cols(2) = NewDataColumn("rate2", "올해추정", "System.String")
            tblST.Columns.AddRange(acc_cols)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "결제유형 비율 테이블 생성")
            tblST.EndInit()
            Exit Sub
        End Try
        tblST.EndInit()
        gcSaleType.DataSource = tblST
        gvSaleType.PopulateColumns()

        '' 현금관련 비율
        tblCash = New DataTable("salecash")
        tblCash.BeginInit()
        Try
            acc_cols(0) = NewDataColumn("salename", "현금관련 비율", "System.String")
            acc_cols(1) = NewDataColumn("rate1", "올해", "System.String")
            acc_cols(2) = NewDataColumn("rate2", "올해추정", "System.String")
            tblCash.Columns.AddRange(acc_cols)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "현금관련 비율 테이블 생성")
            tblCash.EndInit()
            Exit Sub
        End Try
        tblCash.EndInit()
        gcCashRate.DataSource = tblCash
        gvCashRate.PopulateColumns()

        setColumnHeader_Rate(gvSaleType, -1)
        setColumnHeader_Rate(gvCashRate, 0)
    End Sub

    ''' <summary>
    ''' isType follows VB truth values: -1 (True) picks the payment-type caption and 0 the cash
    ''' caption. The return value is that of the last column call.
    ''' </summary>
    Private Function setColumnHeader_Rate(ByRef pLst As DevExpress.XtraGrid.Views.Grid.GridView, ByVal isType As Integer) As Boolean
        pLst.BestFitColumns()

        With pLst
            ColumnType_String(.Columns("salename"), IIf(isType, "결제유형 비율", "현금관련 비율"), 0, 0, HorzAlignment.Near, HorzAlignment.Center)
            ColumnType_String(.Columns("rate1"), "올해", 0, 0, HorzAlignment.Far, HorzAlignment.Center)
            Return ColumnType_String(.Columns("rate2"), "올해추정", 0, 0, HorzAlignment.Far, HorzAlignment.Center)
        End With
    End Function

#End Region

#Region ":: Others:"
    ''' <summary>
    ''' Highlights the total row (dsporder 8, added by ComputeRate) with a light background.
    ''' Clearing the conditions, and removing the handler before adding it, keeps one of each across
    ''' repeated runs, since removing a handler that is not attached does nothing. Any exception is
    ''' swallowed, and True is returned regardless.
    ''' </summary>
    Private Function SetGridRowStyle_Sum() As Boolean
        Dim pFC As DevExpress.XtraGrid.StyleFormatCondition

        Try
            pFC = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, gvSale.Columns("dsporder"), Nothing, 8, Nothing, True)
            pFC.Appearance.BackColor = Color.FromArgb(223, 232, 247)
            gvSale.FormatConditions.Clear()
            gvSale.FormatConditions.Add(pFC)

            RemoveHandler gvSale.CustomDrawRowPreview, AddressOf gvLists_CustomDrawRowPreview
            AddHandler gvSale.CustomDrawRowPreview, AddressOf gvLists_CustomDrawRowPreview
        Catch ex As Exception

        End Try

        Return True
    End Function
    Private Sub gvLists_CustomDrawRowPreview(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs)
        mdGrid.DrawRowPreviewBack(sender, e)
    End Sub
#End Region

End Class
