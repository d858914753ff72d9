Imports braroVanOwner
Imports Xunit

''' <summary>Owners (015, menu m7s1) through cOwner.ShowOwnerLits, as BraroVanMain.ShowOwnerLists opens it.</summary>
Public Class OwnerTests
    ''' <summary>
    ''' Hands the dialog to act as a dlgOwnerLists; the last argument is true only once its tmrStart
    ''' timer has stopped, so the grid is read after the dialog's start-up work.
    ''' </summary>
    Private Shared Function Lists(act As Action(Of dlgOwnerLists)) As Func(Of Form, Action)
        Return OnForm("dlgOwnerLists", Sub(x) act(x), Function(x) Not DirectCast(x, dlgOwnerLists).tmrStart.Enabled)
    End Function
    ''' <summary>
    ''' Fills the owner input dialog, then clicks the named buttons in the order given. type is the
    ''' rgType index: the grid text checked at the end shows 0 listed as 개인 and 1 as 사업자.
    ''' </summary>
    Private Shared Function Input(name As String, type As Integer, sid As String, ParamArray bts() As String) As Func(Of Form, Action)
        Return OnForm("dlgOwnerInput", Sub(x)
                                           C(x, "txtOwnerName").Text = name : C(x, "rgType").SelectedIndex = type : C(x, "txtOwnerSID").Text = sid
                                           For Each b In bts : Click(x, b) : Next
                                       End Sub)
    End Function
    ''' <summary>
    ''' Turns the bound DataTable into one string per row, in table order, e.g. "홍길동 개인
    ''' 800101-*******", so a whole list compares in one assert.
    ''' </summary>
    Private Shared Function Grid(x As dlgOwnerLists) As String()
        Return DirectCast(x.UcOwnerLists.gcLists.DataSource, DataTable).Select().Select(Function(r) $"{r("owname")} {r("ownertype")} {r("dispsid")}").ToArray()
    End Function
    ''' <summary>
    ''' Focuses the first row with that owname; First throws if none matches, failing the test
    ''' rather than acting on another row.
    ''' </summary>
    Private Shared Sub Focus(x As dlgOwnerLists, name As String)
        Dim v = x.UcOwnerLists.gvLists
        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(h) CStr(v.GetRowCellValue(h, "owname")) = name)
    End Sub

    <Fact>
    Public Sub AddEditAndDeleteOwners()
        Dim f = DataFile.NewFile(), seen As New List(Of String)
        ' The steps answer the forms in order: the second 홍길동 is refused even with another ID
        ' number, which is the first expected message; the next input saves 행복상사 and closes.
        Play(Sub() Call (New cOwner With {.mbFile = f}).ShowOwnerLits(False, Nothing),
             Lists(Sub(x) Click(x, "btAdd")), Input("홍길동", 0, "8001011234567", "btSave"), Input("홍길동", 0, "900101", "btSave"), Msg(),
             Input("행복상사", 1, "1234567890", "btSave", "btClose"),
             Lists(Sub(x)
                       DataFile.Sql(f, "UPDATE ownerinfo SET owmemo=NULL") ' an owner stored without a memo
                       ' The snapshot comes before the edit, so seen first holds both owners under
                       ' their first names.
                       seen.AddRange(Grid(x)) : Focus(x, "행복상사") : Click(x, "btEdit")
                   End Sub), Input("행복상사2", 1, "123-45-67891", "btSave"),
             Lists(Sub(x)
                       For Each a In {"u1_1", "u1_1", "u1_2"} ' two ledgers of 홍길동 and one of 행복상사2, each with a trade
                           ' Ids follow the account count, so the loop makes a0 and a1 for u1_1
                           ' (홍길동) and a2 for u1_2; the final a2:ta2 check relies on the table
                           ' starting empty.
                           Dim ai = "a" & DataFile.Scalar(f, "SELECT COUNT(*) FROM account").ToString()
                           DataFile.Sql(f, "INSERT INTO account (uid,aiidx,owidx,ainame) VALUES ('u1',?,?,?)", ai, a, ai)
                           DataFile.Sql(f, "INSERT INTO tradeinfo (uid,tiidx,aiidx) VALUES ('u1',?,?)", "t" & ai, ai)
                       Next
                       ' Deleting an owner that has ledgers asks the confirmation the next step
                       ' answers Yes.
                       Focus(x, "홍길동") : Click(x, "btDel")
                   End Sub), Msg(DialogResult.Yes),
             Lists(Sub(x)
                       seen.AddRange(Grid(x)) : Click(x, "btClose")
                   End Sub))
        Assert.Equal({"해당 소유주는 이미 사용되고 있습니다.", "[홍길동]을 삭제하면, 등록된 장부와 거래내역이 모두 삭제됩니다." & vbCrLf & "그래도 삭제할까요?"}, Msgs.ToArray())
        ' A personal ID shows its first six digits and masks the rest; a business number shows
        ' grouped 3-2-5 with dashes.
        Assert.Equal({"홍길동 개인 800101-*******", "행복상사 사업자 123-45-67890", "행복상사2 사업자 123-45-67891"}, seen.ToArray())
        ' The ID number is kept encrypted through CmpSeed under the book's key.
        Dim enc As String = DataFile.Scalar(f, "SELECT owsid FROM ownerinfo")
        ' The edit entered 123-45-67891, yet the value decrypts to digits only, so dashes are
        ' dropped before encryption.
        Assert.NotEqual("1234567891", enc)
        Assert.Equal("1234567891", mdCommon.getDecryptData(f.MBookID, enc))
        ' The rename keeps key u1_2, rgType index 1 is stored as owtype 2, and the owner counter
        ' stays at 2: the refused duplicate did not advance it and the delete did not lower it.
        Assert.Equal({"u1_2", "행복상사2", "2", "2"}, {DataFile.Scalar(f, "SELECT owidx FROM ownerinfo"), DataFile.Scalar(f, "SELECT owname FROM ownerinfo"),
                     DataFile.Scalar(f, "SELECT owtype FROM ownerinfo").ToString(), DataFile.Scalar(f, "SELECT unbrowner FROM userkey").ToString()})
        Assert.Equal(1L, DataFile.Scalar(f, "SELECT COUNT(*) FROM ownerinfo"))
        ' The cross join gives a single pair only when exactly one account and one trade remain.
        Assert.Equal("a2:ta2", DataFile.Scalar(f, "SELECT group_concat(a.aiidx||':'||t.tiidx) FROM account a, tradeinfo t")) ' the owner's ledgers and their trades went with it
    End Sub

    ' The ledger wizard's owner step (004 dlgStepOwner) checks one owner: the last one clicked, also after a click
    ' outside the rows.
    <Fact>
    Public Sub SelectModeChecksOneOwner()
        Dim f = DataFile.NewFile()
        For Each o In {"u1_a:갑", "u1_b:을"}
            DataFile.Sql(f, "INSERT INTO ownerinfo (uid,owidx,owname,owsid,owtype,owmemo) VALUES ('u1',?,?,'',1,'')", o.Split(":"c)(0), o.Split(":"c)(1))
        Next
        Dim uc As New ucOwner With {.ucMFile = f, .ucIsSelectMode = True}, frm As New Form With {.Width = 800, .Height = 600}
        ' Shown and pumped before measuring, since cell rectangles come from the laid-out grid.
        frm.Controls.Add(uc) : uc.Dock = DockStyle.Fill : frm.Show() : uc.ucLoadOwner() : Application.DoEvents()
        Dim g = uc.gcLists.Controls.OfType(Of DataGridView)().First(), v = uc.gvLists
        Dim click = Sub(h As Integer)
                        ' A negative handle aims 10 pixels above the grid's bottom edge, below
                        ' both rows; otherwise the click lands just inside row h's cell in the 선택
                        ' column.
                        Dim r = If(h < 0, New Rectangle(5, g.Height - 10, 1, 1), g.GetCellDisplayRectangle(g.Columns.Cast(Of DataGridViewColumn)().First(Function(k) k.HeaderText = "선택").Index, h, False))
                        ClickAt(g, r.X + 2, r.Y + 2)
                    End Sub
        ' Row 1, then empty space, then row 0: the end state must show only row 0 checked.
        click(1) : click(-1) : click(0)
        ' Checking row 0 cleared row 1: isselect reads 1 for handle 0 and 0 for handle 1.
        Assert.Equal({1, 0}, {0, 1}.Select(Function(h) CInt(v.GetRowCellValue(h, "isselect"))).ToArray())
        Assert.Equal(CStr(v.GetRowCellValue(0, "owidx")), uc.ucGetSelectOwner())
        frm.Close()
    End Sub
End Class
