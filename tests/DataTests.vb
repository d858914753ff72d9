Imports Xunit

''' <summary>First run and the ledger and trade lists' given SQL on DataFile.AddSampleRows' rows.</summary>

Public Class DataTests
    <Fact>
    Public Sub FirstRunSeedsUserData()
        ' The login ID differs from the file ID, so the check can show that uloginid is taken from
        ' the login.
        Dim f = DataFile.NewFile("u1", "login1")
        Assert.Equal("login1", Scalar(f, "SELECT uloginid FROM userinfo WHERE uid=?", "u1"))
        ' Only inequality is checked: the stored password must not be the plain "pw".
        Assert.NotEqual("pw", Scalar(f, "SELECT uloginpwd FROM userinfo WHERE uid=?", "u1"))
        Assert.Equal(200, Scalar(f, "SELECT unbritem FROM userkey WHERE uid=?", "u1"))
        ' These counts come from the four stored queries that DataFile.NewFile runs.
        Assert.Equal(3, Scalar(f, "SELECT COUNT(*) FROM itemupper WHERE uid=?", "u1"))
        Assert.Equal(20, Scalar(f, "SELECT COUNT(*) FROM itemlower WHERE uid=?", "u1"))
        Assert.Equal("u1_1", Scalar(f, "SELECT iuidx FROM itemlower WHERE ilname=?", "요양급여매출"))
        Assert.Equal(2, Scalar(f, "SELECT COUNT(*) FROM tagmain WHERE uid=?", "u1"))
        Assert.Equal("u1_6", Scalar(f, "SELECT targetidx FROM tagsub WHERE tmidx=?", "u1_1"))
        ' u1_13 shows that the autokeyword UPDATE in NewFile put the ID before the ilidx.
        Assert.Equal("u1_13", Scalar(f, "SELECT ilidx FROM autokeyword WHERE akwkeyword=?", "한국전력"))
        f.MBookCon.Close()
    End Sub

    ''' <summary>
    ''' Checks cond every 20 ms while pumping the message loop, so UI-thread work can finish. After
    ''' 10 seconds it gives up silently and leaves the failure to the test's assertion.
    ''' </summary>
    Friend Shared Sub WaitFor(cond As Func(Of Boolean))
        Dim t = Now.AddSeconds(10)
        While Not cond() AndAlso Now < t : Windows.Forms.Application.DoEvents() : Threading.Thread.Sleep(20) : End While
    End Sub

    <Fact>
    Public Sub LedgerListBalances()
        Dim f = DataFile.NewFile() : DataFile.AddSampleRows(f)
        Dim uc As New braroVanAccount.ucAccountMain With {.ucMFile = f}
        uc.ShowAccount()
        WaitFor(Function() uc.gcLists.DataSource IsNot Nothing)
        Dim t = CType(uc.gcLists.DataSource, DataTable)
        ' Finds the ledger row by aiidx and reads its accountsum; indexing (0) throws if the
        ' ledger is missing.
        Dim bal = Function(id As String) CDbl(t.Select("aiidx='" & id & "'")(0)("accountsum"))
        Assert.Equal(4, t.Rows.Count)
        Assert.Equal(100000 - 2000 + 50000 - 1000, bal("u1_1")) ' card sales: sales add, fees subtract
        Assert.Equal(50000, bal("u1_2"))
        Assert.Equal(500000 - 70000 + 40000, bal("u1_3"))
        Assert.Equal(400000, bal("u1_4")) ' insurance: this year's medicareinfo totals
        Assert.Equal("보통예금", t.Select("aiidx='u1_3'")(0)("atpartname"))
        f.MBookCon.Close()
    End Sub

    <Fact>
    Public Sub TradeListSumsAndBalance()
        Dim f = DataFile.NewFile() : DataFile.AddSampleRows(f)
        Dim uc As New braroVanTrade.ucTListsCommon With {.ucMFile = f, .ucAccountType = 2}
        Dim y = Year(Now)
        ' The full-year range covers every sample row of the bank ledger u1_3: March and April.
        Assert.True(uc.ShowData("u1_3", DateSerial(y, 1, 1).ToShortDateString, DateSerial(y, 12, 31).ToShortDateString))
        Assert.Equal(3, uc.gvLists.DataRowCount)
        ' 500000 plus 40000 gives 540000 in deposits.
        Assert.Equal(540000D, ReportTests.Footer(uc.gvLists, "tilmoney"))
        Assert.Equal(70000D, ReportTests.Footer(uc.gvLists, "tirmoney"))
        ' The third row's running balance: 500000 - 70000 + 40000 = 470000.
        Assert.Equal(470000.0, CDbl(uc.gvLists.GetDataRow(2)("tibmoney")))
        ' April only, so March's 500000 comes in as the opening balance: after -70000 it is
        ' 430000, and after +40000 it is 470000.
        uc.ShowData("u1_3", DateSerial(y, 4, 1).ToShortDateString, DateSerial(y, 4, 30).ToShortDateString)
        Assert.Equal(2, uc.gvLists.DataRowCount)
        Assert.Equal({430000.0, 470000.0}, {CDbl(uc.gvLists.GetDataRow(0)("tibmoney")), CDbl(uc.gvLists.GetDataRow(1)("tibmoney"))}) ' March's 500000 carried in
        ' Row 0 is the April 4 withdrawal, booked to item _9.
        Assert.Equal("임차료", uc.gvLists.GetDataRow(0)("ilname"))
        f.MBookCon.Close()
    End Sub
End Class
