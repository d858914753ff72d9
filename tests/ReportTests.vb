Imports brarovanReport
Imports Xunit

''' <summary>The three reports of menu m3 on DataFile.AddSampleRows' rows (March and April of this year), driven by their period selectors.</summary>
Public Class ReportTests
    Private Shared Function NewSampleFile() As sylaVio.cMBFile
        Dim f = DataFile.NewFile() : DataFile.AddSampleRows(f) : Return f
    End Function

    ''' <summary>The footer value of a column's summary, as the grid draws it.</summary>
    Friend Shared Function Footer(gv As DevExpress.XtraGrid.Views.Grid.GridView, field As String) As Object
        ' CalcSummary is non-public, so it is invoked by reflection over data rows 0 to
        ' DataRowCount-1, giving the value the footer would draw.
        Dim m = GetType(DevExpress.XtraGrid.Views.Grid.GridView).GetMethod("CalcSummary", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return m.Invoke(gv, {gv.Columns(field).SummaryItem, 0, gv.DataRowCount - 1, 0})
    End Function

    <Fact>
    Public Sub SalesSummaryByPeriod()
        Dim f = NewSampleFile()
        Dim uc As New ucReport_m3s1 With {.ucMFile = f}
        ' ucShowData finishes on a timer; the grids are read only after tmrStart stops.
        uc.ucShowData() : DataTests.WaitFor(Function() Not uc.tmrStart.Enabled)
        ' Setting ucTermIndex reloads the grids, which are read straight after.
        uc.UcDateSelect.ucTermIndex = 0 ' 올해
        Dim t = CType(uc.gcSale.DataSource, DataTable)
        ' Seven sale kinds plus a total row.
        Assert.Equal(8, t.Rows.Count)
        ' 요양급여 210000 (insurer share), 의료급여 100000, 요양정보기타 0, card 150000, cash receipt 50000, cash (tag) 500000, other (tag) 40000
        Assert.Equal({210000.0, 100000.0, 0.0, 150000.0, 50000.0, 500000.0, 40000.0, 1050000.0}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("tsum1"))).ToArray())
        Dim m1 = Now.Month - 1, past = If(m1 >= 4, 1050000.0, If(m1 = 3, 810000.0, 0.0)) ' year to the end of last month
        ' The past months scale to twelve: in June m1 is 5, so 1050000 / 5 * 12 = 2520000; in
        ' January m1 is 0 and 0 is expected.
        Assert.Equal(If(m1 = 0, 0, past / m1 * 12), CDbl(t.Rows(7)("expsum")), 3)
        ' 1010000 is the 1050000 total less the 40000 other-tag sale.
        Assert.Equal("14.85%", CType(uc.gcSaleType.DataSource, DataTable).Rows(0)("rate1")) ' 150000 / 1010000
        Assert.Equal("9.09%", CType(uc.gcCashRate.DataSource, DataTable).Rows(0)("rate1"))  ' 50000 / (50000 + 500000)
        Assert.Equal(1, uc.gvEtc.DataRowCount)
        ' The one etc row is the 40000 other-tag sale, summed as Decimal.
        Assert.Equal(40000D, Footer(uc.gvEtc, "titotalmoney"))
        uc.UcDateSelect.ucTermIndex = 4 ' 03월
        t = CType(uc.gcSale.DataSource, DataTable)
        ' March holds card 100000 and cash receipts 30000, while 의료급여 and the other tag fall in
        ' April: 210000+100000+30000+500000 = 840000.
        Assert.Equal({210000.0, 0.0, 0.0, 100000.0, 30000.0, 500000.0, 0.0, 840000.0}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("tsum1"))).ToArray())
        ' The other-tag sale is in April, so March lists none.
        Assert.Equal(0, uc.gvEtc.DataRowCount)
        uc.UcDateSelect.ucTermIndex = 19 ' 하반기, the list's last item: July to December hold no sample rows
        Assert.Equal(0.0, CDbl(CType(uc.gcSale.DataSource, DataTable).Rows(7)("tsum1")))
        f.MBookCon.Close()
    End Sub

    <Fact>
    Public Sub CardAndCashReceiptSalesByYear()
        Dim f = NewSampleFile()
        Dim uc As New ucCardSaleSum With {.ucMFile = f}
        uc.ucShowData() : DataTests.WaitFor(Function() Not uc.tmrStart.Enabled)
        ' The last item is this year; one step back is last year.
        uc.cmbYear.SelectedIndex = uc.cmbYear.Properties.Items.Count - 1
        Dim t = CType(uc.gcCard.DataSource, DataTable)
        Assert.Equal({"KB카드", "KB카드", "신한카드", "신한카드", "합계", "합계"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("ticardname")).ToArray())
        ' Each card has a sales row and a fee row; the totals' fee row is named 수수료.
        Assert.Equal({"매출액", "카드수수료", "매출액", "카드수수료", "매출액", "수수료"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("itemname")).ToArray())
        ' Fees are 2% of sales here: 2000 on KB's 100000 in March, 1000 on 신한's 50000 in April.
        Assert.Equal({100000.0, 2000, 0, 0, 100000, 2000}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("03"))).ToArray())
        Assert.Equal({0.0, 0, 50000, 1000, 50000, 1000}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("04"))).ToArray())
        Assert.Equal({100000.0, 2000, 50000, 1000, 150000, 3000}, t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("tsum"))).ToArray())
        Dim c = CType(uc.gcCash.DataSource, DataTable).Rows(0)
        ' Cash receipts 30000 + 20000 = 50000, the same figure as in the sales summary.
        Assert.Equal({30000.0, 20000, 50000}, {CDbl(c("03")), CDbl(c("04")), CDbl(c("tsum"))})
        uc.cmbYear.SelectedIndex -= 1 ' last year: no rows
        ' A year without sales still yields rows, with zero totals.
        Assert.Equal(0.0, CDbl(CType(uc.gcCash.DataSource, DataTable).Rows(0)("tsum")))
        Assert.Equal(0.0, CDbl(CType(uc.gcCard.DataSource, DataTable).Rows(0)("tsum")))
        f.MBookCon.Close()
    End Sub

    <Fact>
    Public Sub InsuranceSalesByYear()
        Dim f = NewSampleFile()
        Dim uc As New ucMedicare With {.ucMFile = f}
        uc.ucShowData() : DataTests.WaitFor(Function() Not uc.tmrStart.Enabled)
        uc.cmbYear.SelectedIndex = uc.cmbYear.Properties.Items.Count - 1
        Dim t = CType(uc.gcMedi.DataSource, DataTable)
        Assert.Equal(34, t.Rows.Count)
        ' Reads column m of the one row with that mtypename and saleidx; Single throws if there is
        ' no such row or more than one.
        Dim v = Function(name As String, k As Integer, m As String) CDbl(t.Rows.Cast(Of DataRow).Single(Function(r) r("mtypename") = name AndAlso r("saleidx") = k)(m))
        ' In March, 요양급여's saleidx 1 (300000) is the sum of 2 (90000) and 3 (210000); 210000 is
        ' the figure the sales summary shows.
        Assert.Equal({300000.0, 90000, 210000, 300000}, {v("요양급여매출", 1, "03"), v("요양급여매출", 2, "03"), v("요양급여매출", 3, "03"), v("요양급여매출", 1, "tsum")})
        Assert.Equal({100000.0, 0, 100000, 0}, {v("의료급여매출", 1, "04"), v("의료급여매출", 2, "04"), v("의료급여매출", 3, "04"), v("의료급여매출", 1, "03")})
        ' 합계 (saleidx 4) totals each month: 300000 in March, 100000 in April, 400000 in all.
        Assert.Equal({300000.0, 100000, 400000}, {v("합계", 4, "03"), v("합계", 4, "04"), v("합계", 4, "tsum")})
        uc.cmbYear.SelectedIndex -= 1
        ' Row 33 is the last of the 34.
        Assert.Equal(0.0, CDbl(CType(uc.gcMedi.DataSource, DataTable).Rows(33)("tsum")))
        f.MBookCon.Close()
    End Sub
End Class
