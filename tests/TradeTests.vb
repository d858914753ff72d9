Imports braroVanTrade
Imports Xunit

''' <summary>Trades (menu m2s2) on DataFile.AddSampleRows' bank ledger u1_3: +500000 (3/3), -70000 (4/4), +40000 (4/5).</summary>
Public Class TradeTests
    ''' <summary>
    ''' Invokes a non-public instance method by name through reflection; an unknown or public name
    ''' leaves GetMethod returning Nothing and the call throws, and errors inside the method arrive
    ''' wrapped in TargetInvocationException.
    ''' </summary>
    Friend Shared Function [Call](o As Object, name As String, ParamArray a() As Object) As Object
        Return o.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, a)
    End Function

    ''' <summary>The bank list of ledger u1_3 as ucTListsCommon shows it, on a shown form.</summary>
    Private Shared Function BankList(ByRef f As sylaVio.cMBFile, Optional inOut As Integer = 0, Optional items As Integer = 0, Optional pre As String = "") As ucTListsCommon
        ' f is ByRef, so the caller gets the new sample book to query afterwards.
        f = DataFile.NewFile() : DataFile.AddSampleRows(f)
        ' pre runs before the list loads, so its change shows in the rows.
        If pre <> "" Then DataFile.Sql(f, pre)
        If Not IO.Directory.Exists(f.MBookImagePath) Then f.MBookImagePath = IO.Path.GetFullPath(f.MBookAppPath & "/../006_BraroVan/src/dbimages")
        ' Ledger <book>_3 is u1_3, and the dates span every sample trade.
        Dim uc As New ucTListsCommon With {.ucMFile = f, .ucAccountIDX = f.MBookID & "_3", .ucAccountType = 2, .ucAccountPart = 1, .ucDate1 = "2000-01-01", .ucDate2 = "2100-12-31"}
        Dim frm As New Form : frm.Controls.Add(uc) : frm.Show()
        ' The nav bar is filled first; the classification tests use its subject groups.
        [Call](uc, "DisplayNavBar", f.MBookID)
        ' The filters are set before DisplayData loads the rows.
        uc.cmbInOut.SelectedIndex = inOut : uc.cmbItems.SelectedIndex = items
        [Call](uc, "DisplayData", uc.ucAccountIDX, f.MBookID, uc.ucDate1, uc.ucDate2)
        Return uc
    End Function

    Private Shared Function Rows(uc As ucTListsCommon) As DataRow()
        ' Data rows in display order, by row handle.
        Return Enumerable.Range(0, uc.gvLists.RowCount).Select(Function(i) uc.gvLists.GetDataRow(i)).ToArray()
    End Function

    <Fact>
    Public Sub BalanceRunsFromTheOpeningBalance()
        Dim f As sylaVio.cMBFile = Nothing
        Dim uc = BankList(f)
        ' Running balance: 0+500000 = 500000, less 70000 = 430000, plus 40000 = 470000.
        Assert.Equal({500000.0, 430000.0, 470000.0}, Rows(uc).Select(Function(r) CDbl(r("tibmoney"))).ToArray())
        ' The balance before 4/5 counts only 3/3 and 4/4: 500000-70000 = 430000.
        Assert.Equal(430000.0, mdTrade.getAccountBeforeMoney(f.MBookCon, f.MBookID & "_3", Year(Now) & "-04-05"))
    End Sub

    <Fact>
    Public Sub FiltersInOutAndClassified()
        Dim f As sylaVio.cMBFile = Nothing
        ' inOut 2 keeps only money out, the 70000 of 4/4.
        Assert.Equal({70000.0}, Rows(BankList(f, 2)).Select(Function(r) CDbl(r("tirmoney"))).ToArray())
        ' items 2 shows unclassified trades; with u1_t9's subject cleared, it is the only one.
        Assert.Equal({"u1_t9"}, Rows(BankList(f, 0, 2, "UPDATE tradeinfo SET ilidx='' WHERE tiidx='u1_t9'")).Select(Function(r) CStr(r("tiidx"))).ToArray())
    End Sub

    <Fact>
    Public Sub ClassificationRulesOfTheRows()
        Dim f As sylaVio.cMBFile = Nothing
        Dim uc = BankList(f), r = Rows(uc)
        ' Deposits only (3/3, 4/5) give 1, the withdrawal alone -1, and a mix 2.
        Assert.Equal(1, [Call](uc, "getTradeRowsType", CObj(New DataRow() {r(0), r(2)})))
        Assert.Equal(-1, [Call](uc, "getTradeRowsType", CObj(New DataRow() {r(1)})))
        Assert.Equal(2, [Call](uc, "getTradeRowsType", CObj(New DataRow() {r(0), r(1)})))
        ' First items of the sales (upper_u1_1) and cost (upper_u1_2) groups.
        Dim sales = uc.nbItem.Groups("upper_u1_1").ItemLinks(0), cost = uc.nbItem.Groups("upper_u1_2").ItemLinks(0)
        Assert.True([Call](uc, "InvalidDragLists", New DataRow() {r(0), r(2)}, sales))
        Assert.True([Call](uc, "InvalidDragLists", New DataRow() {r(1)}, cost))
    End Sub

    <Fact>
    Public Sub DragClassifyAndClear()
        Dim f As sylaVio.cMBFile = Nothing
        Dim uc = BankList(f), r = Rows(uc)
        Dim link = uc.nbItem.Groups("upper_u1_1").ItemLinks(6) ' 기타매출 u1_7
        ' Classifies the two deposits under u1_7 in the database.
        Assert.True([Call](uc, "DragDownDataSave_ItemLists", New DataRow() {r(0), r(2)}, link))
        Assert.Equal(2L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE ilidx='u1_7' AND aiidx='u1_3'"))
        ' The release drop works on the grid's selection, so rows 0 and 2 are selected first.
        uc.gvLists.ClearSelection() : uc.gvLists.SelectRow(0) : uc.gvLists.SelectRow(2)
        [Call](uc, "lblItemRelease_DragDrop", uc, New DragEventArgs(New DataObject(DataFormats.StringFormat, "x"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal(2L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE ilidx='' AND aiidx='u1_3'"))
        ' The grid's own DataRow is updated as well as the table.
        Assert.Equal("", r(2)("ilname"))
    End Sub

    <Fact>
    Public Sub PasteAndDelete()
        Dim f As sylaVio.cMBFile = Nothing
        Dim uc = BankList(f), r = Rows(uc)
        Dim k = f.UserKeyTrade
        ' Copies of rows 1 and 2 are inserted, giving 5 rows; the key counter advances once per
        ' copy.
        [Call](uc, "SaveCopyData", CObj(New DataRow() {r(1), r(2)}))
        Assert.Equal(5, uc.gvLists.RowCount)
        Assert.Equal(k + 2, DataFile.Scalar(f, "SELECT unbrtrade FROM userkey"))
        Assert.Equal(2L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE tiremark='거래처' AND tiidx LIKE 'u1_0000%'"))
        ' btDel acts on the focused, selected row 0, leaving 5 - 1 = 4.
        uc.gvLists.ClearSelection() : uc.gvLists.FocusedRowHandle = 0 : uc.gvLists.SelectRow(0)
        [Call](uc, "btDel_Click", uc, EventArgs.Empty)
        Assert.Equal(4L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE aiidx='u1_3'"))
        Assert.Equal(4, uc.gvLists.RowCount)
    End Sub

    <Fact>
    Public Sub EnterOneTradeAndBatchEdit()
        Dim f As sylaVio.cMBFile = Nothing
        Dim uc = BankList(f, pre:="UPDATE tradeinfo SET tiorder=10 WHERE tiidx='u1_t7'"), t = CType(uc.gcLists.DataSource, DataTable)
        ' A blank row of the grid's table with an empty tiidx makes SaveData insert a new trade.
        Dim d As New dlgCommImput With {.dlgMFile = f, .dlgAccountIDX = "u1_3", .dlgAccountType = 2, .dlgAccountPart = 1, .dlgDataRow = t.NewRow()}
        d.dlgDataRow("tiidx") = ""
        d.Show() : [Call](d, "DisplayData")
        ' txtRMoney is the money-out amount, stored as titotalmoney 45000.
        d.txtRemark.EditValue = "문구점" : d.txtRMoney.EditValue = 45000 : d.txtCardNumber.EditValue = "9410-1234"
        Assert.Equal(-1, [Call](d, "SaveData"))
        Assert.Equal(45000.0, DataFile.Scalar(f, "SELECT titotalmoney FROM tradeinfo WHERE tiremark='문구점'"))
        Assert.Equal("9410-1234", "" & DataFile.Scalar(f, "SELECT ticardnumber FROM tradeinfo WHERE tiremark='문구점'"))
        ' The two edited trades move to the end of the date-sorted list, their order flipped by tiorder (3/3's made 10), and stay the selected, focused rows in display order.
        Dim edited = Rows(uc).Take(2).ToArray()
        ' Both rows are selected and row 0 focused before the batch edit opens.
        uc.gvLists.ClearSelection() : uc.gvLists.FocusedRowHandle = 0 : uc.gvLists.SelectRow(0) : uc.gvLists.SelectRow(1)
        Dim b As New dlgBatchEdit With {.dlgMFile = f, .dlgAccountIDX = "u1_3", .dlgAccountType = 2, .dlgAccountPart = 1, .dlgDataRows = edited, .dlgItemType = 1}
        b.Show() : DataTests.WaitFor(Function() Not b.tmrStart.Enabled)
        b.isMemo.Checked = True : b.txtMemo.EditValue = "일괄"
        ' 5 December of this year is after every sample date, so both rows sort to the end.
        b.isDate.Checked = True : b.txtDate.EditValue = New Date(Year(Now), 12, 5)
        Assert.True([Call](b, "DataSave"))
        Assert.Equal(2L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE timemo='일괄'"))
        ' The selection still holds exactly the edited rows, compared in the order of edited.
        Assert.Equal(edited, uc.gvLists.GetSelectedRows().Select(Function(h) uc.gvLists.GetDataRow(h)).OrderBy(Function(r) Array.IndexOf(edited, r)).ToArray())
        Assert.Same(edited(0), uc.gvLists.GetDataRow(uc.gvLists.FocusedRowHandle))
        ' Selected handles come back ascending, that is, in display order.
        Assert.Equal(uc.gvLists.GetSelectedRows().OrderBy(Function(h) h), uc.gvLists.GetSelectedRows())
        d.Close() : b.Close()
    End Sub

    ' The trades page's add button opens dlgCommImput; both amounts emptied save a trade of 0, as the form's checks allow.
    ' The dialog stays open; a sale (u1_6 현금매출) then entered as money out is refused, as before the save.
    <Fact>
    Public Sub EmptiedAmountsSaveAsZero()
        Dim f = DataFile.NewFile() : DataFile.AddSampleRows(f)
        ' The Trade form opens on ledger u1_3 of the sample book.
        BraroVan.mdmain.gFile = f : BraroVan.mdmain.gTradeForm.iAccountIDX = "u1_3"
        Using t As New BraroVan.Trade
            t.Show()
            ' Waits until the list is bound before pressing add.
            DataTests.WaitFor(Function() t.ucTMain.ucTCLists.gcLists.DataSource IsNot Nothing)
            Play(Sub() Press(t.ucTMain.ucTCLists.btAdd), OnForm("dlgCommImput", Sub(x)
                                                                                    Dim d = DirectCast(x, dlgCommImput)
                                                                                    ' u1_6 is a sales subject; both amounts are emptied
                                                                                    ' before saving.
                                                                                    d.txtRemark.Text = "빈금액" : d.glueItem.EditValue = "u1_6" : d.txtLMoney.Text = "" : d.txtRMoney.Text = ""
                                                                                    Press(d.btSave)
                                                                                End Sub, Function(x) Not DirectCast(x, dlgCommImput).tmrStart.Enabled),
                 OnForm("dlgCommImput", Sub(x)
                                            ' The same dialog, now with 30000 as money out on the
                                            ' sales subject, which the check refuses.
                                            DirectCast(x, dlgCommImput).txtRMoney.Text = "30000" : Click(x, "btSave")
                                        End Sub), Msg(), OnForm("dlgCommImput", Sub(x) Click(x, "btClose")))
            Assert.Equal({"매출계정과목이 선택되었습니다. [입금]란에 입력하세요."}, Msgs)
            ' The emptied amounts were saved once, as zeros.
            Assert.Equal(1L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE tiremark='빈금액' AND tilmoney=0 AND tirmoney=0"))
            ' The refused entry wrote nothing.
            Assert.Equal(0L, DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo WHERE tirmoney=30000"))
        End Using
    End Sub
End Class
