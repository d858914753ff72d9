' Shows one account's trade records for a date range in a DevExpress grid. It picks one of five
' queries and column layouts from ucAccountPart: cash, card, insurance, medicine or bill lists. A
' caller sets the uc properties and calls ShowData, which either starts tmrStart so the load runs
' on the next tick or loads at once with the given account and dates. Both paths go through
' DisplayData, whose branch clears the grid, builds a SQL string with #-delimited dates, fills a
' new DataTable through mdGrid.GridDataBound on ucMFile.MBookCon, rebuilds columns, applies its
' layout and focuses a row. The three tradeinfo lists save the user's sort before the rebuild and
' restore it afterwards.
Imports sylaVio
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports System.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Public Class ucTListsSales

#Region "ucLists Declarations"
    ''' <summary>
    ''' Must be assigned before any load, because every query reads MBookID from it and runs against
    ''' its MBookCon connection.
    ''' </summary>
    Public Property ucMFile As cMBFile = Nothing
    ''' <summary>
    ''' Row to focus after a load, matched against the tiidx column; an empty value focuses the last
    ''' row instead.
    ''' </summary>
    Public Property ucFocusIDX As String = ""
    ''' <summary>
    ''' Account key used as the aiidx filter in every query; ShowData with arguments overwrites it
    ''' so later timer loads reuse the same account.
    ''' </summary>
    Public Property ucAccountIDX As String = ""
    ''' <summary>
    ''' Start and end of the inclusive BETWEEN range on each list's date column; any '#' is stripped
    ''' by SqlDate before the value is embedded.
    ''' </summary>
    Public Property ucDate1 As String = ""
    Public Property ucDate2 As String = ""
    Public Property ucAccountType As Integer = 2
    ''' <summary>
    ''' Chooses the branch in DisplayData: 3 is cash, 8 and 12 are card, 9 and 11 are insurance, 10
    ''' is medicine, and any other value is bills. It also picks the auto-width threshold on Resize
    ''' for 9 and 10.
    ''' </summary>
    Public Property ucAccountPart As Integer = 1
    ''' <summary>
    ''' Matched against mitype in the insurance query; the exact value "의료급여" switches two column
    ''' captions in the insurance layout.
    ''' </summary>
    Public Property ucMedicareType As String = ""
    ''' <summary>
    ''' Field names captured by getSortInfo before the columns are cleared, in sort priority order,
    ''' and reapplied by setSortInfo after the new columns exist.
    ''' </summary>
    Private m_SortColumns() As String
    ''' <summary>
    ''' Only one direction is kept, taken from the first sorted column and applied to every saved
    ''' column on restore.
    ''' </summary>
    Private m_SortOrder As DevExpress.Data.ColumnSortOrder
    ''' <summary>
    ''' Opening balance read in ComputeReminMoney; it seeds the running balance that is written into
    ''' each row.
    ''' </summary>
    Private m_BeforeMoney As Double = 0
    ''' <summary>
    ''' Stays False until the first timer-driven load finishes, so Resize events raised while the
    ''' control is still being laid out leave the grid widths alone.
    ''' </summary>
    Private m_IsFormLoad As Boolean = False
#End Region

#Region "UserDefined Function"

    ''' <summary>
    ''' Deferred load: enabling the timer lets the control finish appearing before the query runs.
    ''' It returns True at once, whatever the load later does.
    ''' </summary>
    Public Function ShowData() As Boolean
        tmrStart.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Immediate load. The arguments are also stored in the properties so a later timer load shows
    ''' the same account and range. Clearing sorting first means the card, bill and cash lists fall
    ''' back to the default tidate then tiorder ascending sort, because getSortInfo then sees no
    ''' sorted columns. The insurance filter still comes from ucMedicareType.
    ''' </summary>
    Public Function ShowData(ByVal iAccIDX As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        ucAccountIDX = iAccIDX
        ucDate1 = strDate1
        ucDate2 = strDate2
        gvLists.ClearSorting()
        Return DisplayData(iAccIDX, ucMedicareType, ucMFile.MBookID, strDate1, strDate2)
    End Function

#End Region

#Region "Timmer EventArgs"

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled first so each enable yields exactly one load, even if DisplayData is slow.
        tmrStart.Enabled = False
        DisplayData(ucAccountIDX, ucMedicareType, ucMFile.MBookID, ucDate1, ucDate2)
        m_IsFormLoad = True
    End Sub

#End Region

#Region "User Control EventArds"

    ''' <summary>
    ''' Auto-width is switched only for parts 9 and 10. For example, part 9 in a grid 1400 wide
    ''' keeps natural column widths with horizontal scrolling, and at 1536 or more the columns
    ''' stretch to fill. Other parts keep what their layout or SheetResize set.
    ''' </summary>
    Private Sub ucTListsCommon_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_IsFormLoad = False Then Exit Sub
        Select Case ucAccountPart
            Case 9
                If gcLists.Width > 1535 Then
                    gvLists.OptionsView.ColumnAutoWidth = True
                Else
                    gvLists.OptionsView.ColumnAutoWidth = False
                End If
            Case 10 '의료기관
                If gcLists.Width > 1000 Then
                    gvLists.OptionsView.ColumnAutoWidth = True
                Else
                    gvLists.OptionsView.ColumnAutoWidth = False
                End If
        End Select
    End Sub

#End Region

#Region "Gridview CustomDraw"

    ''' <summary>
    ''' The insurance, card, bill and cash layouts alias a text column as ticustom and give it a
    ''' Custom footer summary. That footer cell is drawn by mdGrid, and Handled stops the grid's
    ''' default drawing on top of it.
    ''' </summary>
    Private Sub gvLists_CustomDrawFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles gvLists.CustomDrawFooterCell

        Dim strField As String = e.Column.FieldName ' 현재 칼럼 설정
        Select Case strField
            Case "ticustom"
                mdGrid.DrawFooterCellText(e, TryCast(sender, GridView))
                e.Handled = True

        End Select
    End Sub

    ''' <summary>
    ''' Custom summaries receive Start, Calculate and Finalize calls. Only Finalize sets a value, so
    ''' the ticustom footer ends up holding the "합 계" label rather than an aggregate of the column's
    ''' text values.
    ''' </summary>
    Private Sub grdView_CustomSummaryCalculate(ByVal sender As Object, ByVal e As DevExpress.Data.CustomSummaryEventArgs) Handles gvLists.CustomSummaryCalculate
        If e.SummaryProcess = DevExpress.Data.CustomSummaryProcess.Finalize Then
            Dim item As DevExpress.XtraGrid.GridSummaryItem = e.Item
            Dim strField As String = item.FieldName
            Select Case strField
                Case "ticustom"
                    e.TotalValue = "합 계"
            End Select
        End If
    End Sub

#End Region

#Region "Sales Data Display"

    ''' <summary>
    ''' Returns whatever the chosen list loader returns. Parts 9 and 11 read ucMedicareType directly
    ''' rather than strMedType; both callers pass that same property, so the two agree.
    ''' </summary>
    Private Function DisplayData(ByVal iAccountIDX As String, ByVal strMedType As String, ByVal strUID As String, _
                                  ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        Select Case ucAccountPart
            Case 3 '현금매입
                DisplayData = DisplayData_CashSales(iAccountIDX, strUID, strDate1, strDate2)
            Case 8 '카드매출
                DisplayData = DisplayData_CardSales(iAccountIDX, strUID, strDate1, strDate2)
            Case 9 '건강보험
                DisplayData = DisplayData_InsuSales(iAccountIDX, ucMedicareType, strUID, strDate1, strDate2)
            Case 10 '의료기관
                DisplayData = DisplayData_Medicine(iAccountIDX, strMedType, strUID, strDate1, strDate2)
            Case 11 '자동차보험
                DisplayData = DisplayData_InsuSales(iAccountIDX, ucMedicareType, strUID, strDate1, strDate2)
            Case 12 '신용카드
                DisplayData = DisplayData_CardSales(iAccountIDX, strUID, strDate1, strDate2)
            Case Else '나머지
                DisplayData = DisplayData_BillSales(iAccountIDX, strUID, strDate1, strDate2)
        End Select
    End Function

#Region "Medicine Tradelist"
    ''' <summary>
    ''' Loads medicine receipts for one user book and account. This path neither saves nor restores
    ''' the user's sort, so each reload shows rows in the query's mcenterdate order.
    ''' </summary>
    Private Function DisplayData_Medicine(ByVal iAccountIdX As String, ByVal strMedType As String, ByVal strUID As String, _
                                  ByVal strDate1 As String, ByVal strDate2 As String) As Boolean


        ' Detaching the source and clearing columns first lets PopulateColumns build a fresh
        ' column set from the new table, whose fields differ from the previous list's.
        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()
        Dim tbl As New DataTable("tradelists")
        Dim strQ As String
        strQ = "SELECT mcidx,mcenterdate,mcname,mctype,mcsupply,mcsummarycode,mcstandardcode,mcdangertype,mcdangergrade,mcpacketunit,"
        strQ &= "mcsupplynumber,mcunitprice,mcsupplymoney,mcreturn,mcmanufacture,mcexpireddate" & vbCrLf
        ' SqlText doubles quotes inside the '...' literals and SqlDate strips '#' from the values
        ' placed between the # date delimiters.
        strQ &= "FROM medicineinfo WHERE uid='" & SqlText(strUID) & "' AND aiidx='" & SqlText(iAccountIdX) & _
                    "' AND (mcenterdate BETWEEN #" & SqlDate(strDate1) & "# AND #" & SqlDate(strDate2) + "#)"
        strQ &= "ORDER BY mcenterdate"

        ' The table is passed to mdGrid together with the book connection and the query, and only
        ' then bound, so the grid receives the loaded rows in one step.
        mdGrid.GridDataBound(ucMFile.MBookCon, tbl, strQ)
        gcLists.DataSource = tbl
        gvLists.PopulateColumns()
        setColumnHeader_Medicine(gvLists)
        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    ''' <summary>
    ''' Starts with auto-width off so BestFitColumns yields natural widths. ColumnSize then fixes
    ''' captions and widths, and SheetResize finally decides auto-width from the summed visible
    ''' widths.
    ''' </summary>
    Private Function setColumnHeader_Medicine(ByRef gv As GridView) As Boolean
        gv.OptionsView.ColumnAutoWidth = False
        With gv
            .BestFitColumns()
            .Columns("mcidx").Visible = False

            mdGrid.ColumnSize(.Columns("mcenterdate"), "입고일자", 80, 80, False)
            .Columns("mcenterdate").ColumnEdit = RIDateEdit
            mdGrid.ColumnSize(.Columns("mcname"), "약품명", 250, 0, False)
            mdGrid.ColumnSize(.Columns("mctype"), "의약품분류", 100, 0, False)
            mdGrid.ColumnSize(.Columns("mcsupply"), "공급업체", 120, 0, False)
            mdGrid.ColumnSize(.Columns("mcsummarycode"), "약기코드", 100, 100, False)
            mdGrid.ColumnSize(.Columns("mcstandardcode"), "표준코드", 100, 100, False)
            mdGrid.ColumnSize(.Columns("mcdangertype"), "마약분류", 80, 80, False)
            mdGrid.ColumnSize(.Columns("mcdangergrade"), "위해등급", 80, 80, False)

            ' Numeric columns get currency formatting and a footer summary. mcpacketunit gets a
            ' Custom summary, while the supply quantity and money columns get n0-formatted sums.
            Dim gcol As GridColumn = .Columns("mcpacketunit")
            mdGrid.ColumnSize(gcol, "포장단위", 80, 80, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            gcol = .Columns("mcsupplynumber")
            mdGrid.ColumnSize(gcol, "공급수량", 80, 80, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mcunitprice")
            mdGrid.ColumnSize(gcol, "공급단가", 100, 100, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mcsupplymoney")
            mdGrid.ColumnSize(gcol, "공급금액", 100, 100, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")


            mdGrid.ColumnSize(.Columns("mcreturn"), "반송사유", 100, 100, False)
            mdGrid.ColumnSize(.Columns("mcmanufacture"), "제조번호", 120, 120, False)
            mdGrid.ColumnSize(.Columns("mcexpireddate"), "유효기간", 80, 80, False)

        End With

        SheetResize()
        Return True

    End Function
#End Region

#Region "Insurance Tradelist"
    ''' <summary>
    ''' Loads insurance payment records filtered by user book, account and mitype, ordered by
    ''' payment date. The claim date is aliased as ticustom so its footer cell carries the total
    ''' label.
    ''' </summary>
    Private Function DisplayData_InsuSales(ByVal iAccountIdX As String, ByVal strMedType As String, ByVal strUID As String, _
                                                                                              ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()
        Dim tbl As New DataTable("tradelists")
        Dim strQ As String
        strQ = "SELECT miidx,miorder,mipaydate,mitask,midoedate,miclaimdate AS ticustom,miselfmoney,mitreasurymoney,mitotalmoney,miincometax,"
        strQ &= "miresidenttax,mitaxtotal,miclaimmoney,miholdmoney,mirealpaymoney,mireturnselfmoney,mivirtualmoney,mirestorationmoney" & vbCrLf
        strQ &= "FROM medicareinfo WHERE uid='" & SqlText(strUID) & "' AND aiidx='" & SqlText(iAccountIdX) & "' AND mitype='" & SqlText(strMedType) & _
                                "' AND (mipaydate BETWEEN #" & SqlDate(strDate1) & "# AND #" & SqlDate(strDate2) + "#)"
        strQ &= "ORDER BY mipaydate"

        mdGrid.GridDataBound(ucMFile.MBookCon, tbl, strQ)
        gcLists.DataSource = tbl
        gvLists.PopulateColumns()
        ' isPayType is True only when the type text equals "의료급여" exactly; any other value,
        ' including empty, uses the other captions.
        setColumnHeader_InsuSales(gvLists, (strMedType = "의료급여"))
        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    Private Function setColumnHeader_InsuSales(ByRef gv As GridView, ByVal isPayType As Boolean) As Boolean
        ' Only the two key columns are hidden. Every amount column gets an n0 sum, with total fees
        ' shown in blue and claimed and actually paid amounts in red.
        gv.OptionsView.ColumnAutoWidth = False
        With gv
            .BestFitColumns()
            .Columns("miidx").Visible = False
            .Columns("miorder").Visible = False

            mdGrid.ColumnSize(.Columns("mipaydate"), "지급일자", 80, 80, False)
            .Columns("mipaydate").ColumnEdit = RIDateEdit
            mdGrid.ColumnSize(.Columns("mitask"), "업무구분", 80, 80, False)
            mdGrid.ColumnSize(.Columns("midoedate"), "진료년월", 80, 80, False)

            Dim gcol As GridColumn = .Columns("ticustom")
            mdGrid.ColumnSize(gcol, "청구일자", 80, 80, False)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            gcol = .Columns("miselfmoney")
            mdGrid.ColumnSize(gcol, "본인부담금", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mitreasurymoney")
            mdGrid.ColumnSize(gcol, "공단(국고)부담금", 120, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mitotalmoney")
            mdGrid.ColumnSize(gcol, "총진료비", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Blue)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("miincometax")
            mdGrid.ColumnSize(gcol, "소득세", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("miresidenttax")
            mdGrid.ColumnSize(gcol, "주민세", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mitaxtotal")
            mdGrid.ColumnSize(gcol, "세액계", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("miclaimmoney")
            mdGrid.ColumnSize(gcol, "청구액", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Red)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("miholdmoney")
            mdGrid.ColumnSize(gcol, "지급불능및보류", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mirealpaymoney")
            mdGrid.ColumnSize(gcol, "실지급액", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Red)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mireturnselfmoney")
            mdGrid.ColumnSize(gcol, "본인부담환급금", 100, 0, False)
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            ' The same two stored fields are captioned differently depending on isPayType; only
            ' the header text changes, not the data or the summary.
            gcol = .Columns("mivirtualmoney")
            If isPayType = True Then
                mdGrid.ColumnSize(gcol, "검사기관지급액", 100, 0, False)
            Else
                mdGrid.ColumnSize(gcol, "가지급정산금", 100, 0, False)
            End If
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("mirestorationmoney")
            If isPayType = True Then
                mdGrid.ColumnSize(gcol, "환수상계액", 100, 0, False)
            Else
                mdGrid.ColumnSize(gcol, "환수금정산급", 100, 0, False)
            End If
            mdGrid.ColumnStyleCurrency(gcol)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")
        End With

        ' Recomputes auto-width after the fixed widths are set, so a wide insurance list scrolls
        ' instead of squeezing columns.
        SheetResize()

        Return True
    End Function

#End Region

#Region "Card Tradelist"
    ''' <summary>
    ''' Loads card trades for the account and range. Sort state is captured before Columns.Clear,
    ''' which would otherwise discard it.
    ''' </summary>
    Private Function DisplayData_CardSales(ByVal iAccountIdX As String, ByVal strUID As String, _
                                       ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()
        Dim tbl As New DataTable("tradelists")
        Dim strQ As String
        ' The LEFT JOIN keeps trade rows without a matching itemlower row, and the IIF shows an
        ' empty account-subject name when ilidx is an empty string. The uid filter applies only to
        ' the joined itemlower rows, not to tradeinfo.
        strQ = "SELECT ti.tiidx,ti.tiorder,ti.tidate,ti.titime,ti.tidate1,il.ilidx,IIF(il.ilidx='','',il.ilname) AS [ilname],ti.ticardname,"
        strQ &= "ti.ticardnumber,ti.tiremark AS ticustom,ti.tilmoney,ti.tirmoney" & vbCrLf
        strQ &= "FROM (SELECT * FROM tradeinfo WHERE aiidx='" & SqlText(iAccountIdX) & _
                    "' AND (tidate BETWEEN #" & SqlDate(strDate1) & "# AND #" & SqlDate(strDate2) + "#)) AS ti LEFT JOIN "
        strQ &= "(SELECT * FROM itemlower WHERE uid='" & SqlText(strUID) & "') AS il ON ti.ilidx=il.ilidx" & vbCrLf
        strQ &= "ORDER BY ti.tidate,ti.titime,ti.tiorder"

        mdGrid.GridDataBound(ucMFile.MBookCon, tbl, strQ)
        gcLists.DataSource = tbl
        gvLists.PopulateColumns()
        setColumnHeader_CardSales(gvLists)
        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    ''' <summary>
    ''' Stretches columns to the grid width after best-fit sizing. The card fee column is shown in
    ''' red and the sales amount in blue, each with its own editor.
    ''' </summary>
    Private Function setColumnHeader_CardSales(ByRef gv As GridView) As Boolean
        gv.OptionsView.ColumnAutoWidth = True
        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False

            mdGrid.ColumnSize(.Columns("tidate"), "거래일자", 80, 80, False)
            .Columns("tidate").ColumnEdit = RIDateEdit
            mdGrid.ColumnSize(.Columns("titime"), "거래시간", 80, 80, False)
            mdGrid.ColumnSize(.Columns("tidate1"), "매입일자", 80, 80, False)
            .Columns("ilidx").Visible = False
            mdGrid.ColumnSize(.Columns("ilname"), "계정과목", 100, 100, False)

            mdGrid.ColumnSize(.Columns("ticardname"), "카드사", 80, 80, False)
            mdGrid.ColumnSize(.Columns("ticardnumber"), "카드번호", 100, 0, False)
            Dim gcol As GridColumn = .Columns("ticustom")
            mdGrid.ColumnSize(gcol, "카드종류", 80, 80, False)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            gcol = .Columns("tilmoney")
            mdGrid.ColumnSize(gcol, "매출금액", 100, 100, False)
            gcol.ColumnEdit = RItxtLMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Blue)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            gcol = .Columns("tirmoney")
            mdGrid.ColumnSize(gcol, "수수료", 100, 100, False)
            gcol.ColumnEdit = RItxtRMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Red)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")


        End With

        ' The sort is reapplied after the columns exist, because setSortInfo finds them by field
        ' name. The default tidate and tiorder pair is selected by all three tradeinfo queries.
        Return setSortInfo()

    End Function

#End Region

#Region "Bill Tradelist"

    ''' <summary>
    ''' Same tradeinfo and itemlower join as the card list, but it selects tax and total amounts.
    ''' ticardname is aliased as ticustom, so that column carries the footer label.
    ''' </summary>
    Private Function DisplayData_BillSales(ByVal iAccountIdX As String, ByVal strUID As String, _
                                       ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()

        Dim tbl As New DataTable("tradelists")
        Dim strQ As String
        strQ = "SELECT ti.tiidx,ti.tiorder,ti.tidate,ti.titime,il.ilidx,IIF(il.ilidx='','',il.ilname) AS [ilname],ti.ticardnumber,"
        strQ &= "ti.tiremark,ti.tibiznumber,ti.ticardname AS ticustom,ti.tilmoney,ti.titaxmoney,ti.titotalmoney" & vbCrLf
        strQ &= "FROM (SELECT * FROM tradeinfo WHERE aiidx='" & SqlText(iAccountIdX) & _
                    "' AND (tidate BETWEEN #" & SqlDate(strDate1) & "# AND #" & SqlDate(strDate2) + "#)) AS ti LEFT JOIN "
        strQ &= "(SELECT * FROM itemlower WHERE uid='" & SqlText(strUID) & "') AS il ON ti.ilidx=il.ilidx" & vbCrLf
        strQ &= "ORDER BY ti.tidate,ti.titime,ti.tiorder"

        mdGrid.GridDataBound(ucMFile.MBookCon, tbl, strQ)
        gcLists.DataSource = tbl
        gvLists.PopulateColumns()
        setColumnHeader_BillSales(gvLists)
        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    Private Function setColumnHeader_BillSales(ByRef gv As GridView) As Boolean
        gv.OptionsView.ColumnAutoWidth = True
        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False

            mdGrid.ColumnSize(.Columns("tidate"), "거래일자", 80, 80, False)
            .Columns("tidate").ColumnEdit = RIDateEdit
            mdGrid.ColumnSize(.Columns("titime"), "거래시간", 80, 80, False)
            .Columns("ilidx").Visible = False
            mdGrid.ColumnSize(.Columns("ilname"), "계정과목", 100, 100, False)
            ' tradeinfo fields are reused with list-specific meanings: ticardnumber is captioned
            ' as an item here and as an approval number in the cash list, and tiremark as a
            ' business name here.
            mdGrid.ColumnSize(.Columns("ticardnumber"), "품목", 120, 120, False)
            mdGrid.ColumnSize(.Columns("tiremark"), "상호", 100, 0, False)
            mdGrid.ColumnSize(.Columns("tibiznumber"), "사업자번호", 100, 0, False)

            Dim gcol As GridColumn = .Columns("ticustom")
            mdGrid.ColumnSize(gcol, "대표자명", 80, 80, False)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            gcol = .Columns("tilmoney")
            mdGrid.ColumnSize(gcol, "공급가액", 70, 80, False)
            gcol.ColumnEdit = RItxtRMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Black)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")


            gcol = .Columns("titaxmoney")
            mdGrid.ColumnSize(gcol, "세액", 70, 80, False)
            gcol.ColumnEdit = RItxtLMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Black)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")


            gcol = .Columns("titotalmoney")
            mdGrid.ColumnSize(gcol, "합계금액", 70, 80, False)
            gcol.ColumnEdit = RItxtLMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Blue)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

        End With

        Return setSortInfo()
    End Function

#End Region

#Region "Cash Tradelist"

    ''' <summary>
    ''' Same join and sort handling as the card list; tiremark is aliased as ticustom and the select
    ''' list matches the bill list's amount columns.
    ''' </summary>
    Private Function DisplayData_CashSales(ByVal iAccountIdX As String, ByVal strUID As String, _
                                       ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()

        Dim tbl As New DataTable("tradelists")
        Dim strQ As String
        strQ = "SELECT ti.tiidx,ti.tiorder,ti.tidate,ti.titime,il.ilidx,IIF(il.ilidx='','',il.ilname) AS [ilname],ti.ticardnumber,"
        strQ &= "ti.ticardname,ti.tiremark AS ticustom,ti.tilmoney,ti.titaxmoney,ti.titotalmoney" & vbCrLf
        strQ &= "FROM (SELECT * FROM tradeinfo WHERE aiidx='" & SqlText(iAccountIdX) & _
                    "' AND (tidate BETWEEN #" & SqlDate(strDate1) & "# AND #" & SqlDate(strDate2) + "#)) AS ti LEFT JOIN "
        strQ &= "(SELECT * FROM itemlower WHERE uid='" & SqlText(strUID) & "') AS il ON ti.ilidx=il.ilidx" & vbCrLf
        strQ &= "ORDER BY ti.tidate,ti.titime,ti.tiorder"

        mdGrid.GridDataBound(ucMFile.MBookCon, tbl, strQ)
        gcLists.DataSource = tbl
        gvLists.PopulateColumns()
        setColumnHeader_CashSales(gvLists)
        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    Private Function setColumnHeader_CashSales(ByRef gv As GridView) As Boolean
        gv.OptionsView.ColumnAutoWidth = True
        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False

            mdGrid.ColumnSize(.Columns("tidate"), "거래일자", 80, 80, False)
            .Columns("tidate").ColumnEdit = RIDateEdit
            mdGrid.ColumnSize(.Columns("titime"), "거래시간", 80, 80, False)
            .Columns("ilidx").Visible = False
            mdGrid.ColumnSize(.Columns("ilname"), "계정과목", 100, 100, False)
            ' ticardnumber and ticardname are captioned as the cash list's approval number and
            ' recipient.
            mdGrid.ColumnSize(.Columns("ticardnumber"), "승인번호", 120, 0, False)
            mdGrid.ColumnSize(.Columns("ticardname"), "공급받는자", 100, 0, False)
            Dim gcol As GridColumn = .Columns("ticustom")
            mdGrid.ColumnSize(gcol, "발급수단", 80, 80, False)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            gcol = .Columns("tilmoney")
            mdGrid.ColumnSize(gcol, "공급가액", 70, 80, False)
            gcol.ColumnEdit = RItxtRMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Black)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")


            gcol = .Columns("titaxmoney")
            mdGrid.ColumnSize(gcol, "세액", 70, 80, False)
            gcol.ColumnEdit = RItxtLMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Black)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")


            gcol = .Columns("titotalmoney")
            mdGrid.ColumnSize(gcol, "합계금액", 70, 80, False)
            gcol.ColumnEdit = RItxtLMoney
            mdGrid.ColumnStyleCurrency(gcol, System.Drawing.Color.Blue)
            mdGrid.CreateSummaryItem(gcol, gcol.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

        End With

        Return setSortInfo()
    End Function

#End Region

    ''' <summary>
    ''' Doubles each single quote so the value stays inside one quoted literal; for example O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        Return Replace(strValue, "'", "''")
    End Function

    ''' <summary>
    ''' Removes every '#' so the value cannot end the #...# date delimiter early; the remaining text
    ''' is used as given.
    ''' </summary>
    Private Function SqlDate(ByVal strValue As String) As String
        Return Replace(strValue, "#", "")
    End Function

    ''' <summary>
    ''' With no user sort, the defaults are tidate then tiorder ascending; ReDim(1) gives two slots.
    ''' If the user sorted by tidate descending and then titime ascending, the array becomes tidate,
    ''' titime and the saved order is Descending.
    ''' </summary>
    Private Function getSortInfo() As Boolean

        If gvLists.SortedColumns.Count = 0 Then

            ReDim m_SortColumns(1)
            m_SortColumns(0) = "tidate"
            m_SortColumns(1) = "tiorder"
            m_SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Else
            ReDim m_SortColumns(gvLists.SortedColumns.Count - 1)
            For i As Integer = 0 To gvLists.SortedColumns.Count - 1 Step 1
                m_SortColumns(i) = gvLists.SortedColumns(i).FieldName
            Next
            m_SortOrder = gvLists.SortedColumns(0).SortOrder
        End If
        Return True
    End Function

    ''' <summary>
    ''' BeginSort and EndSort batch the changes so the grid sorts once. SortIndex i sets priority in
    ''' saved order, and SortMode Value sorts by the underlying values rather than the displayed
    ''' text.
    ''' </summary>
    Private Function setSortInfo() As Boolean
        With gvLists
            .BeginSort()
            .ClearSorting()
            For i As Integer = 0 To m_SortColumns.Length - 1 Step 1
                .Columns(m_SortColumns(i)).SortIndex = i
                .Columns(m_SortColumns(i)).SortOrder = m_SortOrder
                .Columns(m_SortColumns(i)).SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            Next

            .EndSort()

        End With
        Return True
    End Function

    ''' <summary>
    ''' Builds a running balance from the opening balance before ucDate1. For example, with an
    ''' opening 1000, a row with tilmoney 500 and tirmoney 0 stores 1500 in tibmoney, and a next row
    ''' with 0 and 200 stores 1300. An account key of 0 skips the work, and CDbl needs the key to be
    ''' numeric text.
    ''' </summary>
    Private Function ComputeReminMoney(ByVal tbl As DataTable) As Boolean
        If CDbl(ucAccountIDX) = 0 Then Return True
        With Me
            .m_BeforeMoney = getAccountBeforeMoney(ucMFile.MBookCon, ucAccountIDX, ucDate1)
            Dim dblRemain As Double = .m_BeforeMoney
            Dim dr As DataRow
            For rowIdx As Integer = 0 To tbl.Rows.Count - 1 Step 1
                dr = tbl.Rows(rowIdx)
                dblRemain += dr.Item("tilmoney") - dr.Item("tirmoney")
                dr.Item("tibmoney") = dblRemain
            Next

        End With
        Return True
    End Function

    ''' <summary>
    ''' Drops the old focus and selection before choosing the new row. With an empty key and 100
    ''' rows, a 400-pixel grid and 20-pixel rows, \ binds before subtraction, so the top row is 100
    ''' - 20 - 1 = 79 and row 99 gets focus, keeping the last rows in view.
    ''' </summary>
    Private Function setFocusedIDXRow(ByVal idx As String) As Boolean
        gvLists.FocusedRowHandle = -1
        gvLists.ClearSelection()
        If idx = "" Then
            gvLists.TopRowIndex = gvLists.RowCount - gcLists.Height \ gvLists.RowHeight - 1
            gvLists.FocusedRowHandle = gvLists.RowCount - 1
        Else
            ' Otherwise the row whose tiidx equals the key is looked up through mdGrid, and that
            ' row is then selected and given keyboard focus.
            gvLists.FocusedRowHandle = mdGrid.FindRowNumberByView(gvLists, "tiidx", idx)
        End If
        gvLists.SelectRow(gvLists.FocusedRowHandle)

        gvLists.Focus()
        Return True
    End Function

    ''' <summary>
    ''' Adds up the widths of visible columns only. If they exceed the control width, for example
    ''' 1700 against 1200, auto-width is turned off and the grid scrolls; otherwise columns stretch
    ''' to fill the space.
    ''' </summary>
    Private Function SheetResize() As Boolean
        Dim iSum As Integer
        For i As Integer = 0 To gvLists.Columns.Count - 1
            iSum += IIf(gvLists.Columns(i).Visible = True, gvLists.Columns(i).Width, 0)
        Next
        If iSum > gcLists.Width Then
            gvLists.OptionsView.ColumnAutoWidth = False
        Else
            gvLists.OptionsView.ColumnAutoWidth = True
        End If
        Return True

    End Function

#End Region


End Class
