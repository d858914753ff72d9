' Shows one selected row of a planning or profit report as a small two-row table and a chart, and
' lets the user print it or export it to Excel. The caller fills the public dlg* properties and
' then shows the form. Load only dresses the form and starts tmrStart, whose single tick picks the
' mode from dlgGType, binds dlgDataTable to the left list gvLists, builds a string table for
' gcData and fills it from the focused row. Every Read* method clears that table, writes an amount
' row and usually a ratio row, and ends in DrawingGraphExpensive, which turns the table into chart
' points; clicking a list row repeats the Read* step for the same mode. Printing and saving both
' build a composite document of grid and chart through CreatePrintDoc and dispose it afterwards.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports System.Drawing.Printing

Public Class dlgGraph1
    ''' <summary>
    ''' Passed in by the caller; its MBookCon is handed to the lookup initializers and to the query
    ''' in getTradeSaleMoney.
    ''' </summary>
    Private _dlgMFile As sylaVio.cMBFile
    ''' <summary>
    ''' Folder that btSave writes the .xls export into; the file name itself comes from the data
    ''' grid's first column caption.
    ''' </summary>
    Private _dlgXLSPath As String
    ''' <summary>
    ''' Mode key compared in both the timer tick and the row-click handler; a value matching none of
    ''' their cases leaves both grids and the chart unfilled, though the chart is still made
    ''' visible.
    ''' </summary>
    Private _dlgGType As String = ""
    ''' <summary>
    ''' Base folder for the icon and button images; SetFormImage reads it during Load, so it has to
    ''' be set before the form is shown.
    ''' </summary>
    Private _dlgAppPath As String = ""
    Private _dlgSelectItem As String = ""
    ''' <summary>
    ''' Totals that the target-item ratios divide against, by position: 0 last year, 1 this year, 2
    ''' three-month, 3 target, 4 actual, the same order as the five value columns; fewer than five
    ''' elements fails on the index.
    ''' </summary>
    Private _dlgSaleMoney() As Double
    ''' <summary>
    ''' Row handle of gvLists that is focused and read when the form first fills.
    ''' </summary>
    Private _dlgSelectItemIDX As Integer = 0
    Private _dlgDateInfo() As String
    ''' <summary>
    ''' Source for the left list; every DisplayLeft* method binds it and then hides or groups
    ''' columns both by name and by position, so its column order matters.
    ''' </summary>
    Private _dlgDataTable As DataTable
    ''' <summary>
    ''' Year that CreateTableProfit counts back from for its five column captions.
    ''' </summary>
    Private _dlgSelectYear As Integer

    Private Sub dlgGraph1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()  '폼모양 설정

        ' The chart stays hidden until the timer tick has filled it, so the data work runs from
        ' the timer after Load has returned rather than inside Load.
        ctData.Visible = False
        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabling the timer first makes the tick a one-shot, so the tables and chart are built
        ' once whatever the timer interval is.
        tmrStart.Enabled = False

        Select Case dlgGType
            Case "plan_expensive"       '목표매출설정 비용구성데이터
                DisplayExpenseData()
            Case "plan_targetcard"      '목표매출설정 장부
                DisplayTargetCard()
            Case "plan_targetitem"      '목표매출설정 항목
                DisplayTargetItemData()
            Case "report_profit"
                DisplayProfit() '매출이익보고서
            Case "report_profitterm"
                DisplayProfitTerm() '매출이익전기대비
            ' This mode shares the report_profit builders and reader.
            Case "report_profit_trade"
                DisplayProfit() '매출업종 매출이익
            Case "report_profityear"
                DisplayProfitYear() '매출년간비교
        End Select

        ' Shown after whichever builder ran, or with nothing drawn when no case matched.
        ctData.Visible = True
    End Sub

    ''' <summary>
    ''' Group rows go to the handle overloads, which total all child rows of the group; data rows go
    ''' to the DataRow overloads. Modes without a group branch pass GetDataRow straight through, and
    ''' the row overloads return early when the focused handle is negative, which is how the grid
    ''' view numbers group rows.
    ''' </summary>
    Private Sub gvLists_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles gvLists.RowClick
        Dim selRow As DataRow
        Select Case dlgGType
            Case "plan_expensive"       '목표매출설정 비용구성데이터
                If gvLists.IsGroupRow(e.RowHandle) Then
                    ReadExpensiveData(e.RowHandle)
                Else
                    selRow = gvLists.GetDataRow(e.RowHandle)
                    ReadExpensiveData(selRow)
                End If
            Case "plan_targetcard"      '목표매출설정 장부
                selRow = gvLists.GetDataRow(e.RowHandle)
                ' True makes the row overload take its caption from accountname and write only the
                ' amount row.
                ReadTargetItemData(selRow, True)
            Case "plan_targetitem"      '목표매출설정 항목
                If gvLists.IsGroupRow(e.RowHandle) Then
                    ReadTargetItemData(e.RowHandle)
                Else
                    selRow = gvLists.GetDataRow(e.RowHandle)
                    ReadTargetItemData(selRow)
                End If
            Case "report_profit"
                selRow = gvLists.GetDataRow(e.RowHandle)
                ReadProfitData(selRow)
            Case "report_profitterm"
                selRow = gvLists.GetDataRow(e.RowHandle)
                ReadProfitTermData(selRow)
            Case "report_profit_trade"
                selRow = gvLists.GetDataRow(e.RowHandle)
                ReadProfitData(selRow)
            Case "report_profityear"
                selRow = gvLists.GetDataRow(e.RowHandle)
                ReadProfitYearData(selRow)
        End Select


    End Sub

    ''' <summary>
    ''' Each Display* method follows the same order: rebuild the left list, build the right table,
    ''' focus dlgSelectItemIDX, then read whichever row is focused and return what the Read step
    ''' returns.
    ''' </summary>
    Private Function DisplayProfitTrade() As Boolean
        DisplayLeftProfit()
        CreateTableProfit()
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        DisplayProfitTrade = ReadProfitData(gvLists.GetFocusedDataRow)
    End Function

    ''' <summary>
    ''' Twelve-month variant: the table has month1 to month12 columns and the row is read with
    ''' ReadProfitYearData.
    ''' </summary>
    Private Function DisplayProfitYear() As Boolean
        DisplayLeftProfit()
        CreateTableProfitYear()
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        DisplayProfitYear = ReadProfitYearData(gvLists.GetFocusedDataRow)
    End Function

    ''' <summary>
    ''' Three-period variant with sum3, sum2 and sum1 columns.
    ''' </summary>
    Private Function DisplayProfitTerm() As Boolean
        DisplayLeftProfit()
        CreateTableProfitTerm()
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        DisplayProfitTerm = ReadProfitTermData(gvLists.GetFocusedDataRow)
    End Function

    Private Function DisplayProfit() As Boolean
        DisplayLeftProfit()
        CreateTableProfit()
        ' FocusedRowHandle has to be set before GetFocusedDataRow, since the read takes whatever
        ' row is focused at that moment.
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        DisplayProfit = ReadProfitData(gvLists.GetFocusedDataRow)
    End Function

    ''' <summary>
    ''' Account-book mode writes only the amount row, so after drawing, the second series and the
    ''' secondary Y axis are hidden because they carry no points.
    ''' </summary>
    Private Function DisplayTargetCard() As Boolean
        DisplayLeftTargetCard()
        CreateTableTargetItem()
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        ReadTargetItemData(gvLists.GetFocusedDataRow, True)
        ctData.Series(1).Visible = False
        ' The cast takes the chart's diagram to be an XYDiagram with at least one secondary Y
        ' axis.
        Dim diagram As XYDiagram = CType(ctData.Diagram, XYDiagram)
        diagram.SecondaryAxesY(0).Visible = False
        DisplayTargetCard = True
    End Function

    Private Function DisplayTargetItemData() As Boolean
        ' The lookups are filled before the list is bound, so the grouped classidx and upperorder
        ' columns, which use rilueClass and rilueUpper as editors, show names rather than keys.
        InitLookUpClassItem(dlgMFile.MBookCon, rilueClass)
        InitLookUpUpperItem(dlgMFile.MBookCon, rilueUpper)
        DisplayLeftTargetItem()
        CreateTableTargetItem()
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        DisplayTargetItemData = ReadTargetItemData(gvLists.GetFocusedDataRow)
    End Function

    Private Function DisplayExpenseData() As Boolean
        Dim selRow As DataRow
        InitLookUpUpperItem(dlgMFile.MBookCon, rilueUpper)
        DisplayLeftExpenseLists()
        CreateTableExpensive()
        gvLists.FocusedRowHandle = dlgSelectItemIDX
        gvLists.IsRowSelected(dlgSelectItemIDX)
        ' The handle in dlgSelectItemIDX has to point at a data row here, since its lowername is
        ' read directly before ReadExpensiveData runs.
        selRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        gvData.Columns(0).Caption = selRow("lowername")
        ReadExpensiveData(selRow)
        DisplayExpenseData = True
    End Function

    ''' <summary>
    ''' Empties the right-hand table in place, keeping its columns and the grid binding; rows are
    ''' removed from the last index down, so removing one never shifts the index of a row still to
    ''' be visited.
    ''' </summary>
    Private Sub ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource
        Dim rowItem As DataRow
        For iRow As Integer = tbl.Rows.Count - 1 To 0 Step -1
            rowItem = tbl.Rows(iRow)
            tbl.Rows.Remove(rowItem)
        Next
    End Sub
    ''' <summary>
    ''' Group-row overload for the expense list: totals every child row under the clicked group and
    ''' shows the totals as the amount and ratio rows. With no children it returns True and leaves
    ''' the table and chart as they were.
    ''' </summary>
    Private Function ReadExpensiveData(ByVal iParent As Integer) As Boolean
        Dim ht As New Dictionary(Of Integer, DataRow)
        getChildRowHandles(gvLists, ht, iParent)
        If ht.Count = 0 Then
            ReadExpensiveData = True
            Exit Function
        End If

        '소분류명, 금액1, 금액2, 누적금액1, 누적금액2, 비율1, 비율2, 누적비율1, 누적비율2
        Dim selRow As DataRow
        ' Child rows are taken in the dictionary's enumeration order; only the first one supplies
        ' the caption.
        Dim rowSelList As Dictionary(Of Integer, DataRow).ValueCollection = ht.Values
        Dim iRow As Integer

        ' Slots start as Nothing, which late-bound addition treats as zero, so the first += simply
        ' takes the first value; slot 0 holds the caption, 1 to 4 the money sums and 5 to 8 the
        ' rate sums.
        Dim objValues(9) As Object
        For iRow = 0 To ht.Count - 1
            selRow = rowSelList(iRow)

            If iRow = 0 Then
                ' At tree depth 2 the group is labelled with its class name, otherwise with its
                ' upper-group name, both resolved through the lookup editors.
                If getTreeDeepth(gvLists, iParent) = 2 Then
                    objValues(0) = rilueClass.GetDisplayValueByKeyValue(selRow("classidx"))
                Else
                    objValues(0) = rilueUpper.GetDisplayValueByKeyValue(selRow("upperidx"))
                End If
            End If
            objValues(1) += selRow("tgmoney1")
            objValues(2) += selRow("exemoney1")
            objValues(3) += selRow("tgmoney2")
            objValues(4) += selRow("exemoney2")
            ' Rates are summed just like amounts, so a group's ratio is the sum of its children's
            ' ratios: children at 12.5 and 7.5 show 20.
            objValues(5) += selRow("exprate")
            objValues(6) += selRow("exerate1")
            objValues(7) += selRow("exprate2")
            objValues(8) += selRow("exerate2")
        Next
        ' The table is cleared only once the totals are done; its first column caption becomes the
        ' group name, which also feeds the chart title and the export file name.
        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource

        gvData.Columns(0).Caption = objValues(0)
        Dim row As DataRow = tbl.NewRow
        row("itemname") = "금액"
        ' #,##0 adds thousands separators and drops decimals, so 1234567 shows as 1,234,567.
        row("estmate") = Format(objValues(1), "#,##0")
        row("excute") = Format(objValues(2), "#,##0")
        row("accestmate") = Format(objValues(3), "#,##0")
        row("accexcute") = Format(objValues(4), "#,##0")
        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("itemname") = "비율"
        row("estmate") = Format(objValues(5), "#,##0.#0")
        row("excute") = Format(objValues(6), "#,##0.#0")
        row("accestmate") = Format(objValues(7), "#,##0.#0")
        row("accexcute") = Format(objValues(8), "#,##0.#0")
        tbl.Rows.Add(row)

        Erase objValues
        ht.Clear()
        ht = Nothing
        rowSelList = Nothing
        ReadExpensiveData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Row overload for the expense list: copies the row's four money fields into the amount row
    ''' and its four rate fields into the ratio row, as formatted text. Returns True without
    ''' touching anything when no data row is focused.
    ''' </summary>
    Private Function ReadExpensiveData(ByVal selRow As DataRow) As Boolean
        If gvLists.FocusedRowHandle < 0 Then
            ReadExpensiveData = True
            Exit Function
        End If
        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource
        Dim row As DataRow

        gvData.Columns(0).Caption = selRow("lowername")

        row = tbl.NewRow
        row("itemname") = "금액"
        row("estmate") = Format(selRow("tgmoney1"), "#,##0")
        row("excute") = Format(selRow("exemoney1"), "#,##0")
        row("accestmate") = Format(selRow("tgmoney2"), "#,##0")
        row("accexcute") = Format(selRow("exemoney2"), "#,##0")
        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("itemname") = "비율"
        row("estmate") = Format(selRow("exprate"), "#,##0.#0")
        row("excute") = Format(selRow("exerate1"), "#,##0.#0")
        row("accestmate") = Format(selRow("exprate2"), "#,##0.#0")
        row("accexcute") = Format(selRow("exerate2"), "#,##0.#0")
        tbl.Rows.Add(row)
        ReadExpensiveData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Group overload for target items: sums five money fields over the child rows, then derives
    ''' each ratio once from that sum and the matching dlgSaleMoney entry through getRateValue, so
    ''' ratios here are not sums of the child ratios.
    ''' </summary>
    Private Function ReadTargetItemData(ByVal iParent As Integer) As Boolean
        Dim ht As New Dictionary(Of Integer, DataRow)
        getChildRowHandles(gvLists, ht, iParent)

        If ht.Count = 0 Then
            ReadTargetItemData = True
            Exit Function
        End If

        Dim selRow As DataRow
        Dim iRow As Integer
        Dim igTree As Integer        '그룹나무구조
        Dim objValues(10) As Object
        ' Depth decides whether the caption comes from rilueClass (depth 2) or from rilueUpper.
        igTree = getTreeDeepth(gvLists, iParent)
        Dim rowSelList As Dictionary(Of Integer, DataRow).ValueCollection = ht.Values
        For iRow = 0 To rowSelList.Count - 1
            selRow = rowSelList(iRow)

            If iRow = 0 Then
                If igTree = 2 Then
                    objValues(0) = rilueClass.GetDisplayValueByKeyValue(selRow("classidx"))
                Else
                    objValues(0) = rilueUpper.GetDisplayValueByKeyValue(selRow("upperidx"))
                End If
            End If
            objValues(1) += selRow("lastyear")
            objValues(2) += selRow("nowyear")
            objValues(3) += selRow("monthago")
            objValues(4) += selRow("targetmoney")
            objValues(5) += selRow("nowmonth")
        Next
        objValues(6) = getRateValue(objValues(1), dlgSaleMoney(0))
        objValues(7) = getRateValue(objValues(2), dlgSaleMoney(1))
        objValues(8) = getRateValue(objValues(3), dlgSaleMoney(2))
        objValues(9) = getRateValue(objValues(4), dlgSaleMoney(3))
        objValues(10) = getRateValue(objValues(5), dlgSaleMoney(4))

        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource


        gvData.Columns(0).Caption = objValues(0)
        Dim row As DataRow = tbl.NewRow
        row("itemname") = "금액"
        row("lastyear") = Format(objValues(1), "#,##0")
        row("nowyear") = Format(objValues(2), "#,##0")
        row("3month") = Format(objValues(3), "#,##0")
        row("tmoney") = Format(objValues(4), "#,##0")
        row("emoney") = Format(objValues(5), "#,##0")
        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("itemname") = "비율"
        ' Ratio cells take getRateValue's result as it is, with no Format pattern, unlike the
        ' amount row above.
        row("lastyear") = objValues(6)
        row("nowyear") = objValues(7)
        row("3month") = objValues(8)
        row("tmoney") = objValues(9)
        row("emoney") = objValues(10)
        tbl.Rows.Add(row)

        ht.Clear()
        ht = Nothing
        Erase objValues
        ReadTargetItemData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Row overload shared by the target-item and account-book modes. With IsTargetCard the caption
    ''' comes from accountname and only the amount row is written, so DrawingGraphExpensive adds
    ''' points to the first series only.
    ''' </summary>
    Private Function ReadTargetItemData(ByVal selRow As DataRow, Optional ByVal IsTargetCard As Boolean = False) As Boolean
        If gvLists.FocusedRowHandle < 0 Then
            ReadTargetItemData = True
            Exit Function
        End If
        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource
        Dim row As DataRow

        If IsTargetCard Then
            gvData.Columns(0).Caption = selRow("accountname")
        Else
            gvData.Columns(0).Caption = selRow("lowername")
        End If


        row = tbl.NewRow
        row("itemname") = "금액"
        row("lastyear") = Format(selRow("lastyear"), "#,##0")
        row("nowyear") = Format(selRow("nowyear"), "#,##0")
        row("3month") = Format(selRow("monthago"), "#,##0")
        row("tmoney") = Format(selRow("targetmoney"), "#,##0")
        row("emoney") = Format(selRow("nowmonth"), "#,##0")
        tbl.Rows.Add(row)

        If Not IsTargetCard Then
            row = tbl.NewRow
            row("itemname") = "비율"
            ' Each ratio divides against the dlgSaleMoney entry at the same position as its
            ' column.
            row("lastyear") = getRateValue(selRow("lastyear"), dlgSaleMoney(0))
            row("nowyear") = getRateValue(selRow("nowyear"), dlgSaleMoney(1))
            row("3month") = getRateValue(selRow("monthago"), dlgSaleMoney(2))
            row("tmoney") = getRateValue(selRow("targetmoney"), dlgSaleMoney(3))
            row("emoney") = getRateValue(selRow("nowmonth"), dlgSaleMoney(4))
            tbl.Rows.Add(row)
        End If
        ReadTargetItemData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Twelve-month profit row: month1 to month12 go into the amount row and rate1 to rate12 into
    ''' the ratio row.
    ''' </summary>
    Private Function ReadProfitYearData(ByVal selRow As DataRow) As Boolean
        If gvLists.FocusedRowHandle < 0 Then
            ReadProfitYearData = True
            Exit Function
        End If
        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource
        Dim row As DataRow
        gvData.Columns(0).Caption = selRow("lowername").ToString.Trim

        row = tbl.NewRow
        row("itemname") = "금액"
        ' Only month1 is tested: when it is DBNull all twelve cells show 0 and the other months
        ' are not read. rate1 plays the same role for the ratio row.
        If System.DBNull.Value.Equals(selRow("month1")) Then
            For i As Integer = 1 To 12
                row("month" + i.ToString) = Format(0, "#,##0")
            Next i
        Else
            For i As Integer = 1 To 12
                row("month" + i.ToString) = Format(selRow("month" + i.ToString), "#,##0")
            Next i
        End If

        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("itemname") = "비율"
        If System.DBNull.Value.Equals(selRow("rate1")) Then
            For i As Integer = 1 To 12
                row("month" + i.ToString) = Format(0, "#,##0.#0")
            Next i
        Else
            For i As Integer = 1 To 12
                row("month" + i.ToString) = Format(selRow("rate" + i.ToString), "#,##0.#0")
            Next i
        End If
        tbl.Rows.Add(row)

        ReadProfitYearData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Fills the columns in the order sum3, sum2, sum1, captioned two periods back, one back and
    ''' current; the rate fields go into the same sum columns of the ratio row.
    ''' </summary>
    Private Function ReadProfitTermData(ByVal selRow As DataRow) As Boolean
        If gvLists.FocusedRowHandle < 0 Then
            ReadProfitTermData = True
            Exit Function
        End If
        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource
        Dim row As DataRow
        gvData.Columns(0).Caption = selRow("lowername").ToString.Trim

        row = tbl.NewRow
        row("itemname") = "금액"
        ' A DBNull sum3 zeroes all three amount cells; sum2 and sum1 are then not checked.
        If System.DBNull.Value.Equals(selRow("sum3")) Then
            row("sum3") = Format(0, "#,##0")
            row("sum2") = Format(0, "#,##0")
            row("sum1") = Format(0, "#,##0")
        Else
            row("sum3") = Format(selRow("sum3"), "#,##0")
            row("sum2") = Format(selRow("sum2"), "#,##0")
            row("sum1") = Format(selRow("sum1"), "#,##0")
        End If

        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("itemname") = "비율"
        If System.DBNull.Value.Equals(selRow("rate3")) Then
            row("sum3") = Format(0, "#,##0.#0")
            row("sum2") = Format(0, "#,##0.#0")
            row("sum1") = Format(0, "#,##0.#0")
        Else
            row("sum3") = Format(selRow("rate3"), "#,##0.#0")
            row("sum2") = Format(selRow("rate2"), "#,##0.#0")
            row("sum1") = Format(selRow("rate1"), "#,##0.#0")
        End If

        tbl.Rows.Add(row)

        ReadProfitTermData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Five-year profit row: sum5 to sum2 fill year5 to year2, while the current-year expected
    ''' column year1 takes expsum1 and exprate1 instead of sum1 and rate1. A DBNull in sum5 or rate5
    ''' zeroes that whole row.
    ''' </summary>
    Private Function ReadProfitData(ByVal selRow As DataRow) As Boolean
        If gvLists.FocusedRowHandle < 0 Then
            ReadProfitData = True
            Exit Function
        End If
        ClearDataLists()
        Dim tbl As DataTable = gcData.DataSource
        Dim row As DataRow
        gvData.Columns(0).Caption = selRow("lowername").ToString.Trim

        row = tbl.NewRow
        row("itemname") = "금액"
        If System.DBNull.Value.Equals(selRow("sum5")) Then
            row("year5") = Format(0, "#,##0")
            row("year4") = Format(0, "#,##0")
            row("year3") = Format(0, "#,##0")
            row("year2") = Format(0, "#,##0")
            row("year1") = Format(0, "#,##0")
        Else
            row("year5") = Format(selRow("sum5"), "#,##0")
            row("year4") = Format(selRow("sum4"), "#,##0")
            row("year3") = Format(selRow("sum3"), "#,##0")
            row("year2") = Format(selRow("sum2"), "#,##0")
            row("year1") = Format(selRow("expsum1"), "#,##0")
        End If

        tbl.Rows.Add(row)

        row = tbl.NewRow
        row("itemname") = "비율"
        If System.DBNull.Value.Equals(selRow("rate5")) Then
            row("year5") = Format(0, "#,##0.#0")
            row("year4") = Format(0, "#,##0.#0")
            row("year3") = Format(0, "#,##0.#0")
            row("year2") = Format(0, "#,##0.#0")
            row("year1") = Format(0, "#,##0.#0")
        Else
            row("year5") = Format(selRow("rate5"), "#,##0.#0")
            row("year4") = Format(selRow("rate4"), "#,##0.#0")
            row("year3") = Format(selRow("rate3"), "#,##0.#0")
            row("year2") = Format(selRow("rate2"), "#,##0.#0")
            row("year1") = Format(selRow("exprate1"), "#,##0.#0")
        End If

        tbl.Rows.Add(row)

        ReadProfitData = DrawingGraphExpensive()
    End Function

    ''' <summary>
    ''' Each CreateTable* method gives gcData a fresh all-string table, because the Read* methods
    ''' store preformatted text. PopulateColumns then creates one grid column per table column in
    ''' the same order, which DrawingGraphExpensive relies on when pairing cells with captions.
    ''' </summary>
    Private Function CreateTableExpensive() As Boolean
        Dim tbl As New DataTable("expdata")
        Dim col As DataColumn
        col = New DataColumn("itemname", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("estmate", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("excute", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("accestmate", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("accexcute", Type.GetType("System.String"))
        tbl.Columns.Add(col)

        gcData.DataSource = tbl
        gvData.PopulateColumns()

        gvData.Columns("itemname").Caption = ""
        gvData.Columns("estmate").Caption = "매출대비예산"
        gvData.Columns("excute").Caption = "매출대비결산"
        gvData.Columns("accestmate").Caption = "누적목표"
        gvData.Columns("accexcute").Caption = "누적결산"

        ' Column 0 keeps its default alignment; every value column is right-aligned.
        CreateTableExpensive = setAppearanceCell(gvData, 1)
    End Function

    Private Function CreateTableTargetItem() As Boolean
        Dim tbl As New DataTable("expdata")
        Dim col As DataColumn
        col = New DataColumn("itemname", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("lastyear", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("nowyear", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("3month", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("tmoney", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("emoney", Type.GetType("System.String"))
        tbl.Columns.Add(col)

        gcData.DataSource = tbl
        gvData.PopulateColumns()

        gvData.Columns("itemname").Caption = ""
        gvData.Columns("lastyear").Caption = "작년평균"
        gvData.Columns("nowyear").Caption = "올해평균"
        gvData.Columns("3month").Caption = "3개월평균"
        gvData.Columns("tmoney").Caption = "목표금액"
        gvData.Columns("emoney").Caption = "실제금액"

        CreateTableTargetItem = setAppearanceCell(gvData, 1)
    End Function

    Private Function CreateTableProfitYear() As Boolean
        Dim tbl As New DataTable("expdata")
        Dim col As DataColumn
        col = New DataColumn("itemname", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        For i As Integer = 1 To 12
            col = New DataColumn("month" + i.ToString, Type.GetType("System.String"))
            tbl.Columns.Add(col)
        Next i

        gcData.DataSource = tbl
        gvData.PopulateColumns()

        ' Without auto width the columns keep fixed sizes: 110 for the label plus 12 × 90 for the
        ' months, 1190 pixels in all.
        gvData.OptionsView.ColumnAutoWidth = False

        ' The grid grows by 17 pixels taken from the chart's top, so the chart's bottom edge stays
        ' where it was; each call shifts them again.
        gcData.Height += 17
        ctData.Height -= 17
        ctData.Top += 17

        With gvData
            .Columns("itemname").Caption = ""
            .Columns("itemname").MinWidth = 100
            .Columns("itemname").MaxWidth = 110
            .Columns("itemname").Width = 110
            For i As Integer = 1 To 12
                .Columns("month" + i.ToString).Caption = i.ToString + "월"
                .Columns("month" + i.ToString).MinWidth = 90
                .Columns("month" + i.ToString).MaxWidth = 90
                .Columns("month" + i.ToString).Width = 90
            Next i
        End With
        CreateTableProfitYear = setAppearanceCell(gvData, 1)
    End Function

    Private Function CreateTableProfitTerm() As Boolean
        Dim tbl As New DataTable("expdata")
        Dim col As DataColumn
        col = New DataColumn("itemname", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("sum3", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("sum2", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("sum1", Type.GetType("System.String"))
        tbl.Columns.Add(col)

        gcData.DataSource = tbl
        gvData.PopulateColumns()

        With gvData
            .Columns("itemname").Caption = ""
            .Columns("sum3").Caption = "전전기"
            .Columns("sum2").Caption = "전기"
            .Columns("sum1").Caption = "당기"
        End With

        CreateTableProfitTerm = setAppearanceCell(gvData, 1)
    End Function

    ''' <summary>
    ''' Captions count back from dlgSelectYear: with year Y selected, year5 to year2 read Y-4 to Y-1
    ''' and year1 reads Y with the expected suffix.
    ''' </summary>
    Private Function CreateTableProfit() As Boolean
        Dim tbl As New DataTable("expdata")
        Dim col As DataColumn
        col = New DataColumn("itemname", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("year5", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("year4", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("year3", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("year2", Type.GetType("System.String"))
        tbl.Columns.Add(col)
        col = New DataColumn("year1", Type.GetType("System.String"))
        tbl.Columns.Add(col)

        gcData.DataSource = tbl
        gvData.PopulateColumns()

        With gvData
            .Columns("itemname").Caption = ""
            .Columns("year5").Caption = (dlgSelectYear - 4).ToString + "년"
            .Columns("year4").Caption = (dlgSelectYear - 3).ToString + "년"
            .Columns("year3").Caption = (dlgSelectYear - 2).ToString + "년"
            .Columns("year2").Caption = (dlgSelectYear - 1).ToString + "년"
            .Columns("year1").Caption = dlgSelectYear.ToString + "년 예상"
        End With
        CreateTableProfit = setAppearanceCell(gvData, 1)
    End Function

    ''' <summary>
    ''' Clearing the columns and the data source before rebinding keeps old columns from surviving
    ''' PopulateColumns. Groups by upperorder shown through rilueUpper, hides the key columns, then
    ''' hides every column from position 6 on, which takes the named columns to sit in the first six
    ''' positions.
    ''' </summary>
    Private Function DisplayLeftExpenseLists() As Boolean
        gvLists.Columns.Clear()
        gcLists.DataSource = Nothing
        gcLists.DataSource = dlgDataTable
        gvLists.PopulateColumns()
        gvLists.Columns("upperidx").Visible = False
        gvLists.Columns("upperorder").ColumnEdit = rilueUpper
        gvLists.Columns("upperorder").Caption = "중분류"
        gvLists.Columns("upperorder").GroupIndex = 0
        gvLists.Columns("upperorder").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        gvLists.Columns("upperorder").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.Columns("upperorder").Visible = False
        gvLists.Columns("uppername").Visible = False
        gvLists.Columns("loweridx").Visible = False
        gvLists.Columns("lowerorder").Visible = False
        gvLists.Columns("lowername").Caption = "계정과목"
        For i As Integer = 6 To (gvLists.Columns.Count - 1)
            gvLists.Columns(i).Visible = False
        Next
        DisplayLeftExpenseLists = True
    End Function

    ''' <summary>
    ''' Two-level grouping, classidx then upperorder, gives the tree whose depth getTreeDeepth
    ''' reports to the group overloads; columns from position 7 on are hidden.
    ''' </summary>
    Private Function DisplayLeftTargetItem() As Boolean
        gvLists.Columns.Clear()
        gcLists.DataSource = Nothing
        gcLists.DataSource = dlgDataTable
        gvLists.PopulateColumns()
        gvLists.Columns("classidx").ColumnEdit = rilueClass
        gvLists.Columns("classidx").Visible = False
        gvLists.Columns("classidx").Caption = "대분류"
        gvLists.Columns("classidx").GroupIndex = 0
        gvLists.Columns("classidx").SortIndex = 0
        gvLists.Columns("classidx").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.Columns("classidx").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        gvLists.Columns("classtype").Visible = False
        gvLists.Columns("upperidx").Visible = False
        gvLists.Columns("upperorder").Visible = False
        gvLists.Columns("upperorder").ColumnEdit = rilueUpper
        gvLists.Columns("upperorder").GroupIndex = 1
        gvLists.Columns("upperorder").Caption = "중분류"
        gvLists.Columns("upperorder").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        gvLists.Columns("upperorder").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.Columns("loweridx").Visible = False
        gvLists.Columns("lowerorder").Visible = False
        gvLists.Columns("lowername").Caption = "계정과목"
        For i As Integer = 7 To (gvLists.Columns.Count - 1)
            gvLists.Columns(i).Visible = False
        Next
        DisplayLeftTargetItem = True
    End Function

    ''' <summary>
    ''' Account-book list: accountname is captioned, and every column from position 2 on is hidden.
    ''' </summary>
    Private Function DisplayLeftTargetCard() As Boolean
        gvLists.Columns.Clear()
        gcLists.DataSource = Nothing
        gcLists.DataSource = dlgDataTable
        gvLists.PopulateColumns()
        gvLists.Columns("accountidx").Visible = False
        gvLists.Columns("accountname").Caption = "장부명"
        For i As Integer = 2 To (gvLists.Columns.Count - 1)
            gvLists.Columns(i).Visible = False
        Next
        DisplayLeftTargetCard = True
    End Function

    ''' <summary>
    ''' Profit list: hides the style and order columns and everything from position 5 on, then adds
    ''' the grey row style keyed on rowstyle.
    ''' </summary>
    Private Function DisplayLeftProfit() As Boolean
        gvLists.Columns.Clear()
        gcLists.DataSource = Nothing
        gcLists.DataSource = dlgDataTable
        With gvLists
            .PopulateColumns()
            .Columns("lowername").Caption = "계정과목"
            .Columns("rowstyle").Visible = False
            .Columns("roworder").Visible = False
            .Columns("upperorder").Visible = False
            .Columns("lowerorder").Visible = False
            For i As Integer = 5 To (gvLists.Columns.Count - 1)
                .Columns(i).Visible = False
            Next i
        End With
        DisplayLeftProfit = SetGridRowStyle()
    End Function

    ''' <summary>
    ''' Rebuilds the chart from the right table. Row 0 feeds series 0 and row 1 series 1 by
    ''' position, one point per value column, with the grid column caption as argument and the cell
    ''' text as value. Clearing and legends address the series by the names smoney and srate, so the
    ''' code takes those to be the first two series in that order.
    ''' </summary>
    Private Function DrawingGraphExpensive() As Boolean
        ctData.Series("smoney").Points.Clear()
        ctData.Series("srate").Points.Clear()

        Dim tbl As DataTable = gcData.DataSource
        Dim selRow As DataRow

        For iTypeRecode As Integer = 0 To tbl.Rows.Count - 1
            selRow = tbl.Rows(iTypeRecode)
            For iField As Integer = 1 To tbl.Columns.Count - 1 Step 1
                ctData.Series(iTypeRecode).Points.Add(New SeriesPoint(gvData.Columns(iField).Caption, New String() {CStr(selRow(iField))}))
            Next
        Next

        ' The title and the amount legend both take the item caption written by the Read* step.
        CType(ctData.Titles(0), ChartTitle).Text = "□" & gvData.Columns(0).Caption

        With ctData.Series("smoney")
            .LegendText = gvData.Columns(0).Caption
            .ShowInLegend = True
        End With


        With ctData.Series("srate")
            .LegendText = "구성비율"
            .ShowInLegend = True
        End With

        DrawingGraphExpensive = True
    End Function

    ''' <summary>
    ''' Same row-to-series mapping as DrawingGraphExpensive, but for any chart and table, converting
    ''' each cell with CDbl; arguments come from the DataColumn captions, which default to the
    ''' column names.
    ''' </summary>
    Private Function CreateSeriesPoint(ByRef pChart As ChartControl, ByRef tbl As DataTable) As Boolean
        Dim selRow As DataRow

        For iTypeRecode As Integer = 0 To tbl.Rows.Count - 1
            selRow = tbl.Rows(iTypeRecode)
            For iField As Integer = 1 To tbl.Columns.Count - 1 Step 1
                pChart.Series(iTypeRecode).Points.Add(New SeriesPoint(tbl.Columns(iField).Caption, New Double() {CDbl(selRow(iField))}))
            Next
        Next
        CreateSeriesPoint = True
    End Function
    ''' <summary>
    ''' Sums tdtmoney over trade rows between the two dates for items whose upper group has classidx
    ''' 1, counting null amounts as zero. Any # is stripped from both inputs before they are wrapped
    ''' in # date delimiters; Val turns a missing or non-numeric result into 0.
    ''' </summary>
    Private Function getTradeSaleMoney(ByVal strStart As String, ByVal strEnd As String) As Double
        Dim strSQL As String

        strSQL = "SELECT SUM(IIF(ISNULL(td.tdtmoney),0,td.tdtmoney)) AS salemoney "
        strSQL &= "FROM (SELECT * FROM itemupper AS iu LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx WHERE iu.classidx=1)  AS itm "
        strSQL &= "LEFT JOIN (SELECT * FROM tradeinfo WHERE tddate BETWEEN #" & Replace(strStart, "#", "") & "# AND #" & Replace(strEnd, "#", "") & "#)  AS td " & _
                  "ON itm.lowername=td.lowername"
        getTradeSaleMoney = Val(FindFieldValue(dlgMFile.MBookCon, strSQL, "salemoney"))
    End Function

    ''' <summary>
    ''' Finds the first list row whose classidx is 1, takes its group row value, and reads the group
    ''' summaries from iStartColumn up to the column count. Returns Nothing when no such row exists
    ''' or when no summary passes the numeric check.
    ''' </summary>
    Private Function getSaleMoneyByLists(ByVal iStartColumn As Integer) As Double()
        Dim selRV As DataRowView
        Dim selRow As DataRow
        Dim dblMoney As Double()
        Dim i As Integer
        ' -999 marks that no class-1 row was found.
        Dim iSalesIDX As Integer = -999
        For i = 0 To gvLists.RowCount - 1
            selRV = gvLists.GetRow(i)
            selRow = selRV.Row
            If selRow("classidx") = 1 Then
                iSalesIDX = gvLists.GetGroupRowValue(i)
                Exit For
            End If
        Next

        If iSalesIDX = -999 Then
            getSaleMoneyByLists = Nothing
            Exit Function
        End If

        Dim objVal As Object
        Dim iSum As Integer = 0
        For i = iStartColumn To gvLists.Columns.Count - 1
            objVal = gvLists.GetGroupSummaryValue(iSalesIDX, gvLists.GroupSummary(i))
            ' A summary is kept only when its text equals the text of its Val: 1500 passes, while
            ' 1,500 gives Val 1 and is skipped.
            If objVal.ToString() = Val(objVal).ToString Then
                ReDim Preserve dblMoney(iSum)
                dblMoney(iSum) = Val(objVal)
                iSum += 1
            End If
        Next
        getSaleMoneyByLists = dblMoney
    End Function

    ''' <summary>
    ''' Like the other dlg* properties, set before Show; the timer tick and row clicks read them
    ''' directly.
    ''' </summary>
    Public Property dlgMFile As sylaVio.cMBFile
        Get
            dlgMFile = Me._dlgMFile
        End Get
        Set(ByVal value As sylaVio.cMBFile)
            Me._dlgMFile = value
        End Set
    End Property
    Public Property dlgXLSPath As String
        Get
            dlgXLSPath = _dlgXLSPath
        End Get
        Set(ByVal value As String)
            _dlgXLSPath = value
        End Set
    End Property
    Public Property dlgGType As String
        Get
            dlgGType = Me._dlgGType
        End Get
        Set(ByVal value As String)
            Me._dlgGType = value
        End Set
    End Property

    Public Property dlgAppPath As String
        Get
            dlgAppPath = Me._dlgAppPath
        End Get
        Set(ByVal value As String)
            Me._dlgAppPath = value
        End Set
    End Property

    Public Property dlgSelectItem As String
        Get
            dlgSelectItem = Me._dlgSelectItem
        End Get
        Set(ByVal value As String)
            Me._dlgSelectItem = value
        End Set
    End Property

    Public Property dlgSaleMoney As Double()
        Get
            dlgSaleMoney = Me._dlgSaleMoney
        End Get
        Set(ByVal value As Double())
            Me._dlgSaleMoney = value
        End Set
    End Property

    Public Property dlgSelectItemIDX As Integer
        Get
            dlgSelectItemIDX = Me._dlgSelectItemIDX
        End Get
        Set(ByVal value As Integer)
            Me._dlgSelectItemIDX = value
        End Set
    End Property

    Public Property dlgDateInfo As String()
        Get
            dlgDateInfo = Me._dlgDateInfo
        End Get
        Set(ByVal value As String())
            Me._dlgDateInfo = value
        End Set
    End Property

    Public Property dlgDataTable As DataTable
        Get
            dlgDataTable = Me._dlgDataTable
        End Get
        Set(ByVal value As DataTable)
            Me._dlgDataTable = value
        End Set
    End Property

    Public Property dlgSelectYear As Integer
        Get
            dlgSelectYear = Me._dlgSelectYear
        End Get
        Set(ByVal value As Integer)
            Me._dlgSelectYear = value
        End Set
    End Property

#Region " 폼속성 "
    Private Sub SetFormImage()
        ' Each path joins dlgAppPath with a control's Tag, so every button Tag names a pair of
        ' _up.png and _dn.png files under images\pop.
        Me.Icon = New System.Drawing.Icon(dlgAppPath & "\images\service.ico")
        Panel1.BackgroundImage = Image.FromFile(dlgAppPath & "\images\title\" & Panel1.Tag)
        btClose.Appearance.Image = Image.FromFile(dlgAppPath & "\images\pop\" & btClose.Tag & "_up.png")
        btPrint.Appearance.Image = Image.FromFile(dlgAppPath & "\images\pop\" & btPrint.Tag & "_up.png")
        btSave.Appearance.Image = Image.FromFile(dlgAppPath & "\images\pop\" & btSave.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown, btSave.MouseDown, btPrint.MouseDown
        ' Image.FromFile keeps its file open until the image is disposed, so the image being
        ' replaced is disposed after the swap. MouseUp does the same to switch back to the up
        ' image.
        Dim oldImage As Image = sender.Appearance.Image
        sender.Appearance.Image = Image.FromFile(dlgAppPath & "\images\pop\" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp, btSave.MouseUp, btPrint.MouseUp
        Dim oldImage As Image = sender.Appearance.Image
        sender.Appearance.Image = Image.FromFile(dlgAppPath & "\images\pop\" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rows whose rowstyle equals 0 get a grey 205,205,205 background across the whole row, and row
    ''' previews are drawn through mdGrid. Any exception is swallowed and True is returned either
    ''' way.
    ''' </summary>
    Private Function SetGridRowStyle() As Boolean
        Try
            Dim StyleCondition As New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, _
                    gvLists.Columns("rowstyle"), Nothing, 0, Nothing, True)
            StyleCondition.Appearance.BackColor = Color.FromArgb(205, 205, 205)
            gvLists.FormatConditions.Add(StyleCondition)
            AddHandler gvLists.CustomDrawRowPreview, AddressOf gvLists_CustomDrawRowPreview
        Catch ex As Exception
        End Try
        SetGridRowStyle = True
    End Function
    Private Sub gvLists_CustomDrawRowPreview(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs)
        mdGrid.DrawRowPreviewBack(sender, e)
    End Sub
    ''' <summary>
    ''' Right-aligns every column from iStart to the last one.
    ''' </summary>
    Private Function setAppearanceCell(ByRef gv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal iStart As Integer) As Boolean
        For iCol As Integer = iStart To gv.Columns.Count - 1
            gv.Columns(iCol).AppearanceCell.Options.UseTextOptions = True
            gv.Columns(iCol).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Next iCol

        setAppearanceCell = True
    End Function
#End Region

#Region " 엑셀 "
    ''' <summary>
    ''' Rebuilt by CreatePrintDoc for each print or save and disposed when that action finishes.
    ''' </summary>
    Dim WithEvents ComLink As DevExpress.XtraPrintingLinks.CompositeLink
    ''' <summary>
    ''' Builds one document from the data grid followed by the chart, 10 units apart. It then sets
    ''' portrait, a 1.0 scale, fit to one page wide and the A4 margins. A document creation error is
    ''' shown in a message box and returns False.
    ''' </summary>
    Private Function CreatePrintDoc() As Boolean

        Dim printSystem1 As New DevExpress.XtraPrinting.PrintingSystem()

        ComLink = New DevExpress.XtraPrintingLinks.CompositeLink()
        ComLink.PrintingSystem = printSystem1

        Dim pcl As DevExpress.XtraPrinting.PrintableComponentLink
        pcl = New DevExpress.XtraPrinting.PrintableComponentLink()
        pcl.Component = gcData
        ComLink.Links.Add(pcl)
        ComLink.BreakSpace = 10

        pcl = New DevExpress.XtraPrinting.PrintableComponentLink()
        pcl.Component = ctData
        ComLink.Links.Add(pcl)

        Try
            ComLink.CreateDocument()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "boounge")
            CreatePrintDoc = False
            Exit Function
        End Try

        '현재 페이지 셋답으로 할 경우...
        ComLink.PrintingSystem.PageSettings.Landscape = False
        ComLink.PrintingSystem.Document.ScaleFactor = 1.0F
        ComLink.PrintingSystem.Document.AutoFitToPagesWidth = 1

        If Not SetPrinterMargin(ComLink.PrintingSystem.PageSettings) Then
            CreatePrintDoc = False
            Exit Function
        End If
        CreatePrintDoc = True
    End Function

    ''' <summary>
    ''' Margins of 40 left and right and 50 top and bottom on A4; orientation follows IsLandScape,
    ''' portrait by default.
    ''' </summary>
    Friend Overloads Function SetPrinterMargin(ByRef pPageSet As DevExpress.XtraPrinting.XtraPageSettings, Optional ByVal IsLandScape As Boolean = False) As Boolean
        Try
            With pPageSet
                .LeftMargin = 40
                .TopMargin = 50
                .RightMargin = 40
                .BottomMargin = 50
                .Landscape = IsLandScape
                .PaperKind = PaperKind.A4
            End With
            SetPrinterMargin = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "프린터 마진 설정 오류")
            SetPrinterMargin = False
        End Try

    End Function

    ''' <summary>
    ''' The preview runs on the freshly built document; afterwards the link is disposed and any
    ''' error from that is ignored.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        If Not CreatePrintDoc() Then
            Exit Sub
        End If

        ComLink.ShowPreview()

        Try
            DisposeComLink()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DisposeComLink()
        Try
            ComLink.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' The file is the trimmed item caption in dlgXLSPath, so a caption of " Rent " saves
        ' Rent.xls; the open prompt comes only after a successful save.
        If SaveXLS(dlgXLSPath & "\" & Trim(gvData.Columns(0).Caption) & ".xls") Then
            ShowOpenFile(dlgXLSPath & "\" & Trim(gvData.Columns(0).Caption) & ".xls")
        End If
    End Sub

    ''' <summary>
    ''' Chooses the exporter from the text after the last dot, ignoring case: csv, xls or xlsx. Any
    ''' other extension disposes the link and returns False with no message; export errors are shown
    ''' and also return False.
    ''' </summary>
    Private Function SaveXLS(ByVal strFileName As String) As Boolean
        Dim arrStr() As String = strFileName.Split("."c)
        If arrStr.Length = 0 Then
            SaveXLS = False
            Exit Function
        End If
        If Not CreatePrintDoc() Then
            SaveXLS = False
            Exit Function
        End If

        '이전 리포트 사이즈를 기억하지 못합니다. 설정해주어야 함.
        ComLink.PrintingSystem.PageSettings.Landscape = True
        ' Landscape is switched on after CreatePrintDoc has set portrait, so exports use landscape
        ' while the print preview stays portrait.
        Try
            Select Case LCase(arrStr(arrStr.Length - 1))
                Case "csv"
                    ComLink.PrintingSystem.ExportToCsv(strFileName)
                Case "xls"
                    ComLink.PrintingSystem.ExportToXls(strFileName)
                Case "xlsx"
                    ComLink.PrintingSystem.ExportToXlsx(strFileName)
                Case Else
                    DisposeComLink()

                    SaveXLS = False
                    Exit Function
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "엑셀저장")

            DisposeComLink()
            SaveXLS = False
            Exit Function
        End Try

        DisposeComLink()
        SaveXLS = True
    End Function

    Friend Sub ShowOpenFile(ByVal fileName As String)
        ' Only on Yes is the file started with the Open verb, which opens it with the program
        ' registered for its type; a failure is shown in a message box.
        If MsgBox("[" & fileName & "] 파일을 열까요?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "파일열기") = MsgBoxResult.Yes Then
            Try
                Dim _process As New Process
                _process.StartInfo.FileName = fileName
                _process.StartInfo.Verb = "Open"
                _process.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                _process.Start()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "파일열기")
            End Try
        End If
    End Sub

#End Region

End Class
