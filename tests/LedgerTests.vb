Imports braroVanAccount
Imports Xunit

''' <summary>Ledgers (004 ucAccountMain, menu m2s1), hosted as 006 account.vb hosts it; owner u1_o 홍길동, and the
''' institution 테스트은행 from the web stand-in's list. Add is tried behind the expiry check, by the code it guards.</summary>
Public Class LedgerTests
    ''' <summary>The list in 006's account form, or alone where account.vb would hand the request on to 018 and the fetch.</summary>
    Private Shared Function Host(f As sylaVio.cMBFile, Optional alone As Boolean = False) As ucAccountMain
        ' Set before the account form is built; the alone branch instead hands the file straight
        ' to its own list.
        BraroVan.mdmain.gFile = f
        ' Alone means a plain 1000×700 form that hosts a list of its own with ucType 0.
        Dim a As Form = If(alone, New Form With {.Width = 1000, .Height = 700}, New BraroVan.account)
        Dim uc = If(alone, New ucAccountMain With {.ucMFile = f, .ucType = 0}, DirectCast(a, BraroVan.account).ucAccountMain)
        ' A single-line If: both statements run only when alone.
        If alone Then a.Controls.Add(uc) : uc.ShowAccount()
        a.Show()
        Dim t = Now
        ' Pumps messages until the list's start timer stops, or for at most 10 seconds, before
        ' callers read gcLists.
        While uc.tmrStart.Enabled AndAlso (Now - t).TotalSeconds < 10 : Application.DoEvents() : End While
        Return uc
    End Function
    ''' <summary>A data file with the owner, and with the offline ledger u1_1 생활비 at 테스트은행 when given.</summary>
    Private Shared Function NewFile(Optional ledger As Boolean = False) As sylaVio.cMBFile
        Dim f = DataFile.NewFile()
        ' The wizard's owner step later marks this owner's row, the first in its list.
        DataFile.Sql(f, "INSERT INTO ownerinfo (uid,owidx,owname,owsid,owtype,owmemo) VALUES ('u1','u1_o','홍길동','',1,'')")
        If ledger Then
            ' The institution record has an empty login; the ledger below links to it through
            ' u1_g.
            DataFile.Sql(f, "INSERT INTO organinfo (uid,oiidx,owidx,oiname,oiid,oipwd,sgnidx) VALUES ('u1','u1_g','u1_o','테스트은행','','','')")
            ' The account number is stored encrypted under the u1 key, the same form in which
            ' AddOfflineAndIdLedgers finds ainumber after the wizard saves it.
            DataFile.Sql(f, "INSERT INTO account (uid,aiidx,atidx,owidx,oiidx,ainame,ainumber,aipwd,aiexceptnumber,aimemo,airefreshdate,airefreshmethod,airefreshterm,aibalancepos,aidisplayterm,aiisactive) " &
                         "VALUES ('u1','u1_1',3,'u1_o','u1_g','생활비',?,'','','','',0,4,1,0,1)", mdCommon.getEncryptData("u1", "110-123-456789"))
        End If
        Return f
    End Function
    Private Shared Function Row(uc As ucAccountMain, idx As String) As DataRow
        ' idx is spliced into the filter expression; FirstOrDefault returns Nothing when no row
        ' matches.
        Return DirectCast(uc.gcLists.DataSource, DataTable).Select("aiidx='" & idx & "'").FirstOrDefault()
    End Function
    Private Shared Sub Focus(uc As ucAccountMain, idx As String)
        ' Scans handles 0 to RowCount - 1 for the ledger; First throws if it is not listed.
        Dim h = Enumerable.Range(0, uc.gvLists.RowCount).First(Function(i) CStr(uc.gvLists.GetRowCellValue(i, "aiidx")) = idx)
        ' Sets both the focused row and the selection to that handle.
        uc.gvLists.FocusedRowHandle = h : uc.gvLists.SelectRow(h)
    End Sub
    ''' <summary>The wizard as a user steps it: bank, the first owner, then a method on the institution's page.</summary>
    Private Shared Sub Wizard(uc As ucAccountMain, method As Action(Of dlgStepMethod))
        ' Play starts the wizard and answers each dialog as it appears: next on the type step,
        ' then the owner step, then the method step.
        Play(Sub() uc.AddAccountProc(), OnForm("dlgStepAccount", Sub(x) Click(x, "btNext")),
             OnForm("dlgStepOwner", Sub(x)
                                        ' Marks the first owner row as selected in the grid's
                                        ' DataTable before pressing next.
                                        DirectCast(DirectCast(x, dlgStepOwner).ucOwnerSelect.gcLists.DataSource, DataTable).Rows(0)("isselect") = 1
                                        Click(x, "btNext")
                                    End Sub),
             OnForm("dlgStepMethod", Sub(x)
                                         ' The readiness test waits until the page's timer has
                                         ' stopped and 테스트은행 is selected, so method fills a page
                                         ' that has finished loading.
                                         method(x) : Click(x, "btNext")
                                     End Sub, Function(x) Not DirectCast(x, dlgStepMethod).tmrStart.Enabled AndAlso "" & DirectCast(x, dlgStepMethod).lueOrganName.EditValue = "테스트은행"))
    End Sub

    <Fact>
    Public Sub ListShowsBalancesAndGroupRows()
        Dim f = DataFile.NewFile()
        DataFile.AddSampleRows(f)
        Dim uc = Host(f), v = uc.gvLists
        ' Deposits (tilmoney) add, withdrawals subtract; the insurance ledger u1_4 sums its medicare rows.
        Assert.Equal({147000.0, 50000.0, 470000.0, 400000.0}, {"u1_1", "u1_2", "u1_3", "u1_4"}.Select(Function(s) CDbl(Row(uc, s)("accountsum"))).ToArray())
        ' The accountsum group summary item is found by field name so that its value can be read
        ' for each group row.
        Dim sum = v.GroupSummary.Cast(Of DevExpress.XtraGrid.GridGroupSummaryItem)().First(Function(s) s.FieldName = "accountsum")
        ' Group rows take negative handles, starting at -1. Group 2 holds only the bank ledger,
        ' 470000; group 6 holds 147000 + 50000 + 400000 = 597000.
        Assert.Equal({"2:470000", "6:597000"}, {-1, -2}.Select(Function(h) v.GetGroupRowValue(h) & ":" & CDbl(v.GetGroupSummaryValue(h, sum))).ToArray())
    End Sub

    <Fact>
    Public Sub AddOfflineAndIdLedgers()
        ' Hosted alone, so the two request events below reach these handlers.
        Dim f = NewFile(), uc = Host(f, True), req = "", fetch As String() = Nothing
        ' Answers the institution lookup: records the request text, reports success, and returns
        ' one tab-joined row of 20 fields, 6 filled and 14 empty.
        AddHandler uc.RequestAccountLists, Sub(i As String, ByRef ok As Boolean, ByRef o As String)
                                               req = i : ok = True ' one account found at the institution (018 dlgAccountLists answers so)
                                               o = String.Join(vbTab, {"3", "333-22-111111", "입출금", "", "", "1234"}.Concat(Enumerable.Repeat("", 14)))
                                           End Sub
        ' Records which ledger keys the list asks to fetch.
        AddHandler uc.RequestTradeLists, Sub(d As Dictionary(Of String, ucAccountMain.ACCOUNTREFRESHIDXS), reg As Boolean, ByRef redraw As Boolean) fetch = d.Values.Select(Function(x) x.AccountIDX).ToArray()
        Wizard(uc, Sub(m)
                       ' Method 0: an offline ledger, with its name and number typed in.
                       m.rgMethod.EditValue = 0 : m.txtOffAccountName.Text = "생활비" : m.txtOffAccountNumber.Text = "110-123-456789"
                   End Sub)
        Wizard(uc, Sub(m)
                       ' Method 2: login by ID, which raises RequestAccountLists and then
                       ' RequestTradeLists.
                       m.rgMethod.EditValue = 2 : m.txtID.Text = "bankuser" : m.txtIDPWD.Text = "bankpw1"
                   End Sub)
        ' Keys are given in the order of adding: u1_1 for the offline ledger, u1_2 for the ID
        ' ledger.
        Dim a = Row(uc, "u1_1"), b = Row(uc, "u1_2")
        Assert.Equal({"생활비", "110-123-456789", "OFF", "홍길동", "테스트은행"}, {a("ainame"), a("ainumber"), a("methodcaption"), a("owname"), a("oiname")})
        Assert.Equal({"입출금", "333-22-111111", "아이디", "홍길동", "테스트은행"}, {b("ainame"), b("ainumber"), b("methodcaption"), b("owname"), b("oiname")})
        ' The list opened empty: its balance column is still a number (formatted n0) for the ledgers added to it.
        Assert.IsType(Of Double)(b("accountsum"))
        ' The number is stored encrypted under the user's key; decrypting it gives back what was
        ' typed.
        Assert.Equal("110-123-456789", mdCommon.getDecryptData("u1", DataFile.Scalar(f, "SELECT ainumber FROM account WHERE aiidx='u1_1'")))
        ' The institution login is kept encrypted in organinfo and goes with the request for the institution's accounts.
        Dim rs = DataFile.Sql(f, "SELECT oiid,oipwd FROM organinfo")
        Assert.Equal({"bankuser", "bankpw1"}, {mdCommon.getDecryptData("u1", rs.Fields(0).Value), mdCommon.getDecryptData("u1", rs.Fields(1).Value)})
        ' The request text carries the ID, the password and the owner name, joined by tabs.
        Assert.Contains(vbTab & "bankuser" & vbTab & "bankpw1" & vbTab & "홍길동" & vbTab, req)
        ' Only the ID ledger is asked to fetch; the offline one is not.
        Assert.Equal({"u1_2"}, fetch)
        ' Rules the wizard checks against: names and numbers already used (numbers compared without - . and spaces).
        Assert.True(mdAccount.IsDuplicateName(f.MBookCon, "", "생 활비", "u1"))
        ' Leaving out u1_1 itself means its own name is no duplicate, as when editing it.
        Assert.False(mdAccount.IsDuplicateName(f.MBookCon, "u1_1", "생활비", "u1"))
        ' Once the dot and the space are dropped, this matches the stored 110-123-456789.
        Assert.True(mdAccount.IsDuplicateNumber(f.MBookCon, "u1", "", "110.123 456789"))
        Assert.False(mdAccount.IsDuplicateNumber(f.MBookCon, "u1", "", "110-123-456788"))
        ' The login stored for 테스트은행 fills the boxes; switched to an institution without one, none of it stays.
        Dim kept As String() = Nothing
        ' Switching to an institution with no stored login must clear the boxes that the default
        ' institution had filled.
        Wizard(uc, Sub(m)
                       m.lueOrganName.EditValue = "국민은행"
                       kept = {m.txtID.Text, m.txtCertID.Text, m.txtSpeedID.Text, m.txtSpeedPWD.Text, m.txtCertPWD.Text}
                       m.rgMethod.EditValue = 0 : m.txtOffAccountName.Text = "국민" : m.txtOffAccountNumber.Text = "1"
                   End Sub)
        Assert.Equal({"", "", "", "", ""}, kept)
    End Sub

    <Fact>
    Public Sub AddIsGuardedByTheExpiryNotice()
        ' Hosted first and only then marked expired, so the list loads normally before Add is
        ' tried.
        Dim f = NewFile(), uc = Host(f)
        f.MBookIsExpired = True
        ' Calls btAdd_Click by reflection; closing the expiry notice ends the add.
        Play(Sub() TradeTests.Call(uc, "btAdd_Click", uc, EventArgs.Empty), OnForm("dlgExpired", Sub(x) Click(x, "btClose")))
        Assert.Equal(0L, DataFile.Scalar(f, "SELECT COUNT(*) FROM account"))
    End Sub

    <Fact>
    Public Sub EditAndDeleteLedger()
        ' Starts with the offline ledger u1_1 in the list.
        Dim f = NewFile(True), uc = Host(f)
        Focus(uc, "u1_1")
        Play(Sub() TradeTests.Call(uc, "btEdit_Click", uc, EventArgs.Empty),
             OnForm("dlgAccountEdit", Sub(x)
                                          ' The site ID typed here is saved to the institution
                                          ' record, not to the account.
                                          C(x, "txtName").Text = "주거래" : C(x, "txtMemo").Text = "메모" : C(x, "txtSiteID").Text = "id2"
                                          Click(x, "btSave")
                                      End Sub, Function(x) Not DirectCast(x, dlgAccountEdit).tmrStart.Enabled))
        Assert.Equal("주거래", Row(uc, "u1_1")("ainame"))
        Assert.Equal({"주거래", "메모"}, {DataFile.Scalar(f, "SELECT ainame FROM account"), DataFile.Scalar(f, "SELECT aimemo FROM account")})
        ' The new ID is stored encrypted under the u1 key.
        Assert.Equal("id2", mdCommon.getDecryptData("u1", DataFile.Scalar(f, "SELECT oiid FROM organinfo")))
        ' A trade for the ledger, so the delete can be seen to remove it too.
        DataFile.Sql(f, "INSERT INTO tradeinfo (aiidx,tilmoney) VALUES (?,?)", "u1_1", 1000.0)
        Focus(uc, "u1_1")
        ' The confirmation box is answered Yes, and its text is recorded in Msgs.
        Play(Sub() TradeTests.Call(uc, "btDelete_Click", uc, EventArgs.Empty), Msg(DialogResult.Yes))
        Assert.StartsWith("[주거래] 장부를 삭제합니다.", Msgs(0))
        Assert.Equal(0, uc.gvLists.DataRowCount)
        ' Both the ledger and its trade are gone.
        Assert.Equal({0L, 0L}, {CLng(DataFile.Scalar(f, "SELECT COUNT(*) FROM account")), CLng(DataFile.Scalar(f, "SELECT COUNT(*) FROM tradeinfo"))})
        ' A cash ledger (its organ list disabled) whose organ the list lacks keeps that organ when it is renamed.
        DataFile.Sql(f, "INSERT INTO organinfo (uid,oiidx,owidx,oiname,oiid,oipwd,sgnidx) VALUES ('u1','u1_w','u1_o','지갑','','','')")
        ' Ledger u1_2 with atidx 1 points at organ u1_w, added directly and outside the list's
        ' organs.
        DataFile.Sql(f, "INSERT INTO account (uid,aiidx,atidx,owidx,oiidx,ainame,ainumber,aipwd,aiexceptnumber,aimemo,airefreshdate,airefreshmethod,airefreshterm,aibalancepos,aidisplayterm,aiisactive) " &
                     "VALUES ('u1','u1_2',1,'u1_o','u1_w','현금','','','','','',0,4,0,0,1)")
        ' Reloads the list so the new ledger shows, then waits for its start timer to stop.
        uc.ShowAccount() : DataTests.WaitFor(Function() Not uc.tmrStart.Enabled)
        Focus(uc, "u1_2")
        Play(Sub() TradeTests.Call(uc, "btEdit_Click", uc, EventArgs.Empty),
             OnForm("dlgAccountEdit", Sub(x)
                                          C(x, "txtName").Text = "지갑현금" : Click(x, "btSave")
                                      End Sub, Function(x) Not DirectCast(x, dlgAccountEdit).tmrStart.Enabled))
        ' The rename keeps oiidx u1_w.
        Assert.Equal({"지갑현금", "u1_w"}, {DataFile.Scalar(f, "SELECT ainame FROM account"), DataFile.Scalar(f, "SELECT oiidx FROM account")})
    End Sub

    <Fact>
    Public Sub FetchMethodAndPeriodPopups()
        ' Simulated mouse clicks go to the first DataGridView inside the grid control.
        Dim f = NewFile(True), uc = Host(f), g = uc.gcLists.Controls.OfType(Of DataGridView)().First()
        Focus(uc, "u1_1")
        ' A click on a cell opens its editor, which stays open (the licence is unexpired, so the grid's click handler runs
        ' on), and its button opens the popup; an item picked, then the popup's OK; RefreshStatus asks the institution's status.
        Dim pick = Sub(caption As String, choose As Action, ok As Control)
                       ' Finds the cell by column header caption on the current row, then clicks 5
                       ' px inside its corner.
                       Dim r = g.GetCellDisplayRectangle(g.Columns.Cast(Of DataGridViewColumn)().First(Function(k) k.HeaderText = caption).Index, g.CurrentRow.Index, False)
                       ClickAt(g, r.X + 5, r.Y + 5)
                       Dim ed = DirectCast(uc.gvLists.ActiveEditor, DevExpress.XtraEditors.PopupBaseEdit)
                       ' Single() requires exactly one button in the editor; pressing it opens the
                       ' popup.
                       Press(ed.Controls.OfType(Of Button)().Single())
                       Assert.True(ed.IsPopupOpen)
                       choose() : Press(ok)
                       Assert.False(ed.IsPopupOpen)
                   End Sub
        ' Picks refresh method 2 and confirms it with OK.
        pick("조회방법", Sub() uc.rgRefreshType.EditValue = 2, uc.btRTypeOK)
        ' The first three method options are all enabled for this ledger.
        Assert.Equal({True, True, True}, uc.rgRefreshType.Properties.Items.Take(3).Select(Function(i) i.Enabled).ToArray())
        ' Term index 2 shows as 3개월 and is stored as 2.
        pick("기간", Sub() uc.rgRefreshTerm.SelectedIndex = 2, uc.btTermOK)
        Assert.Equal({"아이디", "3개월", "1"}, {uc.gvLists.GetFocusedRowCellDisplayText("methodcaption"), uc.gvLists.GetFocusedRowCellDisplayText("termcaption"), Row(uc, "u1_1")("refreshrun").ToString()})
        ' The database holds 2 for both the method and the term.
        Assert.Equal({2L, 2L}, {CLng(DataFile.Scalar(f, "SELECT airefreshmethod FROM account")), CLng(DataFile.Scalar(f, "SELECT airefreshterm FROM account"))})
    End Sub

    <Fact>
    Public Sub DoubleClickAsksForTheLedgersTrades()
        Dim f = NewFile(True), uc = Host(f), shown = ""
        ' The account form's ShowTradeLists event hands over the ledger key, which is captured
        ' here.
        AddHandler DirectCast(uc.ParentForm, BraroVan.account).ShowTradeLists, Sub(i) shown = i
        Focus(uc, "u1_1")
        ' Calls the double-click handler by reflection with the focused ledger u1_1.
        TradeTests.Call(uc, "gvLists_DoubleClick", uc, EventArgs.Empty)
        Assert.Equal("u1_1", shown)
    End Sub

    <Fact>
    Public Sub CertificateListReadsSignCertUnderNpki()
        ' d is home followed directly by "Low/…", with no separator, so the certificate lands in a
        ' folder beside home, not inside it.
        Dim home = IO.Path.Combine(IO.Path.GetTempPath(), "npki" & Guid.NewGuid().ToString("N")), d = home & "Low/NPKI/yessign/User/cn=Hong"
        IO.Directory.CreateDirectory(d)
        ' A self-signed certificate made with openssl: CN=Hong()0001234567890, OU=TESTBANK, OU=personal4IB, O=yessign, C=KR.
        IO.File.WriteAllBytes(d & "/SignCert.der", Convert.FromBase64String(
            "MIICITCCAcegAwIBAgIUAYf1T967OhdSZz4NLjZmVdyN7gswCgYIKoZIzj0EAwIwZjELMAkGA1UEBhMCS1IxEDAOBgNVBAoMB3llc3NpZ24xFDASBgNVBAsMC3BlcnNvbmFsNElCMREwDwYDVQQLDAhURVNUQkFOSzEcMBoGA1UEAwwTSG9uZygpMDAwMTIzNDU2Nzg5MDAeFw0yNjEyMTUxMzIyMTZaFw0zNjEyMTIxMzIyMTZaMGYxCzAJBgNVBAYTAktSMRAwDgYDVQQKDAd5ZXNzaWduMRQwEgYDVQQLDAtwZXJzb25hbDRJQjERMA8GA1UECwwIVEVTVEJBTksxHDAaBgNVBAMME0hvbmcoKTAwMDEyMzQ1Njc4OTAwWTATBgcqhkjOPQIBBggqhkjOPQMBBwNCAARXVkpUXfcu4SeZ445lBYAxtIvsdBf6nuat5hmwpiDhnTBs0oOYsP01msbAnUBRLSNvkLMQ4bFWhiFm/3E/fakQo1MwUTAdBgNVHQ4EFgQU+nPmf88joAwk4LwPfFpX2RmE3VYwHwYDVR0jBBgwFoAU+nPmf88joAwk4LwPfFpX2RmE3VYwDwYDVR0TAQH/BAUwAwEB/zAKBggqhkjOPQQDAgNIADBFAiEA2Hl+MFJeUUryJTyQ94Dgj0hfQ8r77ZtvFcfTzIGDYLwCIHUuqZ4eRtrn2avKbk+ggy4DmgJoFKx8SRDOF6Zs6iXn"))
        Dim old = Environment.GetEnvironmentVariable("XDG_DATA_HOME") ' Mono's LocalApplicationData
        ' Points the local application data folder at home for this test only.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", home)
        Try
            Dim u As New braroVanOrgan.ucCertLists
            Assert.True(u.ucLoadSignLists())
            Dim r = DirectCast(u.gcLists.DataSource, DataTable).Rows(1)
            ' Reads the certificate's fields from row index 1 of the list.
            Assert.Equal({"Hong()0001234567890", "금융결제원", "2036-12-12", "개인용"}, {r("certname"), r("certpublish"), r("certvalid"), r("certtype")})
            Assert.EndsWith("cn=Hong", CStr(r("certpath")))
        Finally
            ' Restored in Finally, so later tests see the old value even when an assertion fails.
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", old)
        End Try
    End Sub
End Class
