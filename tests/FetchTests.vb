Imports System.Reflection
Imports System.Windows.Forms
Imports braroVanAccount
Imports Xunit

''' <summary>Finding accounts and fetching trades against the test bank of the web server stand-in, from behind the expiry check:
''' the code that btAdd / gvLists_Click guard is called, and a timer acts in the dialogs as the user would.</summary>
Public Class FetchTests
    ' Runs work() while a timer offers every open form to act (it returns True once it has acted on it).
    Private Shared Sub Drive(work As Action, act As Func(Of Form, Boolean))
        Dim done As New HashSet(Of Form), t As New Timer With {.Interval = 300}, limit = Now.AddSeconds(90)
        AddHandler t.Tick, Sub()
                               For Each fm In Application.OpenForms.Cast(Of Form).ToList()
                                   If fm.Visible AndAlso Not done.Contains(fm) AndAlso act(fm) Then done.Add(fm)
                                   If Now > limit AndAlso fm.Modal Then fm.Hide()
                               Next
                           End Sub
        t.Start() : work() : t.Dispose()
    End Sub

    ' The rows of a query, fields joined by "|" and rows by ",".
    ' dlgTradeLists clears frmProg just before it redraws its trades grid.
    Private Shared Function ProgOf(d As zenvoDor.dlgTradeLists) As Object
        Return GetType(zenvoDor.dlgTradeLists).GetField("_frmProg", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)
    End Function
    Private Shared Function Query(f As sylaVio.cMBFile, sql As String) As String
        Dim rs = DataFile.Sql(f, sql), l As New List(Of String)
        Do While Not rs.EOF
            l.Add(String.Join("|", Enumerable.Range(0, rs.Fields.Count).Select(Function(i) CStr(If(IsDBNull(rs.Fields(i).Value), "", rs.Fields(i).Value))))) : rs.MoveNext()
        Loop
        Return String.Join(",", l)
    End Function

    ' A data file with one owner, the ledger window (006 account) and its ucAccountMain.
    Private Shared Function Prepare(id As String, ByRef uc As ucAccountMain, ByRef frm As Form) As sylaVio.cMBFile
        Dim f = DataFile.NewFile(id)
        f.MBookIsExpired = True
        DataFile.Sql(f, "INSERT INTO ownerinfo (uid,owidx,owname,owsid,owtype) VALUES (?,?,'홍길동','',1)", id, id & "_1")
        BraroVan.mdmain.gFile = f
        frm = New BraroVan.account
        frm.Show() : Application.DoEvents()
        uc = CType(frm, BraroVan.account).ucAccountMain
        Return f
    End Function

    ' What the wizard runs after its last page (AddnewAccount): organ, dlgAccountLists, SaveAccountON; returns the new keys.
    ' The test bank's ledgers, or with card the test card's.
    Private Shared Function AddByID(uc As ucAccountMain, pwd As String, act As Func(Of Form, Boolean), Optional card As Boolean = False) As String
        Dim s1 As New dlgStepAccount With {.dlgAccountType = If(card, 3, 2), .dlgAccountTypeName = If(card, "신용카드", "은행")}
        Dim s2 As New dlgStepOwner With {.dlgOwnerIDX = uc.ucMFile.MBookID & "_1", .dlgOwnerName = "홍길동", .dlgOwnerType = 1}
        Dim s3 As New dlgStepMethod With {.dlgStep = 4, .dlgRefreshType = 2, .dlgOwnerIDX = s2.dlgOwnerIDX, .dlgOrganName = If(card, "테스트카드", "테스트은행"),
            .dlgOrganCode = If(card, "testcard", "testbank"), .dlgSiteID = If(card, "carduser", "bankuser"), .dlgSitePWD = pwd, .dlgScriptName = If(card, "testcard_id.xml", "testbank_id.xml")}
        Dim a As Object() = {s1, s2, s3, ""}
        Drive(Sub() TradeTests.Call(uc, "AddNewAccountNextStep", a), act)
        Return a(3)
    End Function

    ' In dlgAccountLists once it lists: save when a row is chosen, else cancel; rows gets the list.
    Private Shared Function Pick(fm As Form, ByRef rows As DataTable) As Boolean
        Dim d = TryCast(fm, zenvoDor.dlgAccountLists)
        If d Is Nothing OrElse Not TypeOf d.gcLists.DataSource Is DataTable OrElse CType(d.gcLists.DataSource, DataTable).Rows.Count = 0 Then Return False
        rows = CType(d.gcLists.DataSource, DataTable).Copy()
        Press(If(d.btNext.Enabled AndAlso rows.Columns.Contains("isselect") AndAlso rows.Select("isselect=1").Length > 0, d.btNext, d.btCancel))
        Return True
    End Function

    ' In dlgTradeLists once every ledger has a status: list and trades get its grids; saves on success, else closes.
    Private Shared Function Reviewed(fm As Form, ByRef list As DataTable, ByRef trades As DataTable) As Boolean
        Dim d = TryCast(fm, zenvoDor.dlgTradeLists), st = If(d Is Nothing, Nothing, TryCast(d.gcLists.DataSource, DataTable))
        If st Is Nothing OrElse st.Rows.Cast(Of DataRow).Any(Function(r) "" & r("status") = "") OrElse Application.OpenForms.OfType(Of zenvoDor.dlgProg).Any() OrElse ProgOf(d) IsNot Nothing Then Return False
        list = st.Copy() : trades = CType(d.gcTrade.DataSource, DataTable).Copy()
        Press(If(d.btSave.Enabled AndAlso "" & st.Rows(0)("status") = "성공", d.btSave, d.btClose))
        Return True
    End Function

    <Fact>
    Public Sub FindAccountsListsTheBankAccountsAndRegistersThem()
        Dim uc As ucAccountMain = Nothing, frm As Form = Nothing, f = Prepare("find", uc, frm), rows As DataTable = Nothing
        Using frm
        Dim sel = Function(fm As Form) Pick(fm, rows)
        ' A wrong bank password: one row with the script's error.
        Assert.Equal("", AddByID(uc, "nope", sel))
        Assert.Equal({"220", "아이디/패스워드를 확인하세요."}, rows.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
        Dim keys = AddByID(uc, "bank1234", sel)
        Assert.Equal("'find_1','find_2'", keys)
        Assert.Equal({"110-123-456789|3495500|1", "110-555-000111|5000000|1"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("accnumber") & "|" & r("accmoney") & "|" & r("isselect")))
        Assert.Equal("테스트보통예금-1|3|2,테스트정기예금-2|5|2", Query(f, "SELECT ainame,atidx,airefreshmethod FROM account ORDER BY aiidx"))
        ' Found again: both numbers are in use (-1, not selectable), nothing is registered; a name in use is refused.
        Assert.Equal("", AddByID(uc, "bank1234", sel))
        Assert.Equal({-1, -1}, rows.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("isselect"))))
        Assert.True(uc.IsDuplicateName("", "테스트보통예금-1"))
        Assert.True(uc.IsDuplicateNumber("", "110-555-000111"))
        End Using
    End Sub

    <Fact>
    Public Sub FetchSavesNewTradesClassifiesAndBalancesOnce()
        Dim uc As ucAccountMain = Nothing, frm As Form = Nothing, f = Prepare("fetch", uc, frm), list As DataTable = Nothing, trades As DataTable = Nothing, asked = 0
        Using frm
        AddByID(uc, "bank1234", Function(fm) Pick(fm, Nothing))
        DataFile.Sql(f, "UPDATE organinfo SET oiid='',oipwd=''")   ' dlgInputData has to ask for them
        Dim act = Function(fm As Form)
                      Dim inp = TryCast(fm, BraroVan.dlgInputData)
                      If inp IsNot Nothing Then
                          inp.txtSiteID.Text = "bankuser" : inp.txtSitePWD.Text = "bank1234" : asked += 1 : Press(inp.btSave) : Return True
                      End If
                      Return Reviewed(fm, list, trades)
                  End Function
        Dim one = Function(from As Date) New Dictionary(Of String, ucAccountMain.ACCOUNTREFRESHIDXS) From {{"refresh1",
            New ucAccountMain.ACCOUNTREFRESHIDXS With {.IDX = 1, .AccountIDX = "fetch_1", .Date1 = from.ToString("yyyy-MM-dd"), .Date2 = Today.ToString("yyyy-MM-dd")}}}
        Dim ok As Boolean
        Drive(Sub() ok = BraroVan.mdRefresh.GetTradeLists(one(Today.AddDays(-30)), Nothing, False), act)
        Assert.True(ok)
        Assert.Equal(1, asked)
        Assert.Equal({"성공", "5", "3495500"}, {CStr(list.Rows(0)("status")), CStr(list.Rows(0)("newcount")), CStr(list.Rows(0)("currentmoney"))})
        Assert.Equal(5, trades.Rows.Count)
        Dim saved = Function() Query(f, "SELECT tiremark,tilmoney,tirmoney,ilidx,tistatus,timemo FROM tradeinfo WHERE aiidx='fetch_1' ORDER BY tidate,tiorder")
        ' Five trades of the period, 한국전력 classified by its rule, and the balance entry for what came before the period.
        Const want = "|1000000|0||0|수입잔액맞추기,급여|2500000|0||1|정기급여,카드대금|0|350000||1|국민카드,임대료|0|800000||1|사무실임대료,진료비입금|1230000|0||1|카드매출,한국전력|0|84500|fetch_13|2|전기요금"
        Assert.Equal(want, saved())
        Assert.Equal(3495500.0, CDbl(DataFile.Scalar(f, "SELECT SUM(tilmoney-tirmoney) FROM tradeinfo WHERE aiidx='fetch_1'")))
        Assert.Equal(0L, CLng(DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfotmp")))
        ' The ledger had no account password: none is saved for it.
        Assert.Equal("", BraroVan.mdCommon.getDecryptData("fetch", Query(f, "SELECT aipwd FROM account WHERE aiidx='fetch_1'")))
        ' The same period again adds nothing; the credentials are kept now.
        Drive(Sub() ok = BraroVan.mdRefresh.GetTradeLists(one(Today.AddDays(-30)), Nothing, False), act)
        Assert.Equal({"성공", "0", "1"}, {CStr(list.Rows(0)("status")), CStr(list.Rows(0)("newcount")), CStr(asked)})
        Assert.Equal(want, saved())
        ' A wrong bank password: the ledger fails with the script's error and nothing is saved. The stored ID, which
        ' holds "temp", is shown and kept as it is.
        DataFile.Sql(f, "UPDATE organinfo SET oiid=?,oipwd=''", BraroVan.mdCommon.getEncryptData("fetch", "tempbank"))
        Dim bad = Function(fm As Form)
                      Dim inp = TryCast(fm, BraroVan.dlgInputData)
                      If inp Is Nothing Then Return act(fm)
                      inp.txtSitePWD.Text = "wrong" : Press(inp.btSave) : Return True
                  End Function
        Drive(Sub() ok = BraroVan.mdRefresh.GetTradeLists(one(Today.AddDays(-30)), Nothing, False), bad)
        Assert.False(ok)
        Assert.Equal({"실패", "220", "아이디/패스워드를 확인하세요."}, {CStr(list.Rows(0)("status")), CStr(trades.Rows(0)(0)), CStr(trades.Rows(0)(1))})
        Assert.Equal(want, saved())
        Assert.Equal("tempbank", BraroVan.mdCommon.getDecryptData("fetch", Query(f, "SELECT oiid FROM organinfo")))
        End Using
    End Sub

    <Fact>
    Public Sub CardFetchFindsTheCardAndSavesItsApprovalsOnce()
        Dim uc As ucAccountMain = Nothing, frm As Form = Nothing, f = Prepare("card", uc, frm), rows As DataTable = Nothing, list As DataTable = Nothing, trades As DataTable = Nothing
        Using frm
        Assert.Equal("'card_1'", AddByID(uc, "card1234", Function(fm) Pick(fm, rows), True))
        Assert.Equal("1|9410-1234-5678-9012|테스트비즈카드-1", String.Join(",", rows.Rows.Cast(Of DataRow).Select(Function(r) r("isselect") & "|" & r("accnumber") & "|" & r("accname"))))
        Assert.Equal("테스트비즈카드-1|10|2", Query(f, "SELECT ainame,atidx,airefreshmethod FROM account"))
        Dim one As New Dictionary(Of String, ucAccountMain.ACCOUNTREFRESHIDXS) From {{"refresh1", New ucAccountMain.ACCOUNTREFRESHIDXS With {
            .IDX = 1, .AccountIDX = "card_1", .Date1 = Today.AddDays(-30).ToString("yyyy-MM-dd"), .Date2 = Today.ToString("yyyy-MM-dd")}}}
        Dim ok As Boolean, saved = Function() Query(f, "SELECT tiremark,titime,tilmoney,tirmoney,ticardname,ticardnumber,tibiznumber,timemo FROM tradeinfo WHERE aiidx='card_1' ORDER BY tidate")
        Drive(Sub() ok = BraroVan.mdRefresh.GetTradeLists(one, Nothing, False), Function(fm) Reviewed(fm, list, trades))
        Assert.True(ok)
        Assert.Equal({"성공", "3"}, {CStr(list.Rows(0)("status")), CStr(list.Rows(0)("newcount"))})
        Const want = "한빛약국|12:30:00|0|45000|테스트카드|9410123456789012|123-45-67890|의약품,서울식당|19:05:00|0|38000|테스트카드|9410123456789012|234-56-78901|식대," &
            "오피스마트|09:40:00|0|120000|테스트카드|9410123456789012|345-67-89012|사무용품"
        Assert.Equal(want, saved())
        ' The same period again adds nothing.
        Drive(Sub() ok = BraroVan.mdRefresh.GetTradeLists(one, Nothing, False), Function(fm) Reviewed(fm, list, trades))
        Assert.Equal({"성공", "0"}, {CStr(list.Rows(0)("status")), CStr(list.Rows(0)("newcount"))})
        Assert.Equal(want, saved())
        End Using
    End Sub
End Class
