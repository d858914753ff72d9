Imports telvivo
Imports Xunit

''' <summary>Settings (menus m7s3, m7s4, m7s5): account subjects, tags and auto-classification rules with CSV.</summary>
Public Class SettingsTests
    Private Shared Function NewFile() As sylaVio.cMBFile
        Dim f = DataFile.NewFile()
        ' When the book's image folder is missing, it is pointed at ../006_BraroVan/src/dbimages
        ' relative to MBookAppPath, so dialogs reading MBookImagePath find a real folder.
        If Not IO.Directory.Exists(f.MBookImagePath) Then f.MBookImagePath = IO.Path.GetFullPath(f.MBookAppPath & "/../006_BraroVan/src/dbimages")
        Return f
    End Function

    <Fact>
    Public Sub AddAccountSubjectAndTag()
        Dim f = NewFile()
        ' dlgUIDX names the upper subject; the new item is then found stored with iuidx u1_2.
        Dim d As New dlgItemInput With {.dlgMFile = f, .dlgUIDX = "u1_2", .dlgUName = "경비"}
        d.Show() : d.txtItemName.Text = "우편요금"
        ' SaveData is private and reached through TradeTests.Call; True means it saved.
        Assert.True(TradeTests.Call(d, "SaveData"))
        Assert.Equal("u1_2", DataFile.Scalar(f, "SELECT iuidx FROM itemlower WHERE ilname='우편요금'"))
        ' An empty dlgTMidx gives a new tag, found by name afterwards.
        Dim t As New dlgTagInput With {.dlgMFile = f, .dlgTMidx = ""}
        t.Show() : t.txtTagName.Text = "택배" : t.txtMemo.Text = "메모"
        Assert.True(TradeTests.Call(t, "SaveData"))
        Assert.Equal("메모", DataFile.Scalar(f, "SELECT tmmemo FROM tagmain WHERE tmname='택배'"))
        d.Close() : t.Close()
        ' Through the menus' lists: the first tag of a book without tags, and an item on a tab without items, show in the grid.
        DataFile.Sql(f, "DELETE FROM tagmain") : DataFile.Sql(f, "DELETE FROM itemlower WHERE iuidx='u1_2'")
        Dim shown As New List(Of String)
        ' Enters text and saves; Finally clicks btClose even if the save throws, so the input
        ' dialog never stays open to block the steps after it.
        Dim add = Function(input As String, box As String, text As String) OnForm(input, Sub(x)
                                                                                              C(x, box).Text = text
                                                                                              Try : Click(x, "btSave") : Finally : Click(x, "btClose") : End Try
                                                                                          End Sub)
        Dim grid = Function(lists As String, col As String) OnForm(lists, Sub(x)
                                                                              ' TryCast leaves rows Nothing when no DataTable is
                                                                              ' bound, so nothing is recorded and the final
                                                                              ' comparison fails instead of this step throwing.
                                                                              Dim rows = TryCast(DirectCast(C(x, "gcLists"), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
                                                                              If rows IsNot Nothing Then shown.AddRange(rows.Select().Select(Function(r) CStr(r(col))))
                                                                              Click(x, "btClose")
                                                                          End Sub)
        ' Add from the list, save the tag in the input dialog, then read the list again after the
        ' input closes.
        Play(Sub() Call (New dlgTagLists With {.dlgMFile = f}).ShowDialog(), OnForm("dlgTagLists", Sub(x) Click(x, "btAdd")), add("dlgTagInput", "txtTagName", "첫태그"), grid("dlgTagLists", "tmname"))
        Play(Sub() Call (New dlgItemLists With {.dlgMFile = f}).ShowDialog(), OnForm("dlgItemLists", Sub(x) Click(x, "btAdd")), add("dlgItemInput", "txtItemName", "첫과목"), grid("dlgItemLists", "ilname"))
        Assert.Equal({"첫태그", "첫과목"}, shown.ToArray())
        ' Neither run raised a message box.
        Assert.Empty(Msgs)
    End Sub

    <Fact>
    Public Sub RuleFromATradeAndCsvRoundTrip()
        Dim f = NewFile()
        ' InputType 1 with no akIDX gives a new rule under subject 통신비 (u1_12).
        Dim a As New dlgAutoInput With {.dlgMFile = f, .dlgInputData = New dlgAutoInput.AUTOINPUTDATA With {.InputType = 1, .akIDX = "", .akName = "KT 통신",
            .ilIDX = "u1_12", .ilName = "통신비", .akCondition = "포함할 때", .oppIDX = "", .oppName = "지정안함", .AccountCount = "모두"}}
        ' The dialog finishes loading on tmrStart, so saving waits for it to stop.
        a.Show() : DataTests.WaitFor(Function() Not a.tmrStart.Enabled)
        Assert.True(TradeTests.Call(a, "SaveData", True))
        Assert.Equal("u1_12", DataFile.Scalar(f, "SELECT ilidx FROM autokeyword WHERE akwkeyword='KT 통신'"))
        Dim csv = IO.Path.Combine(f.MBookMyDataPath, "auto.csv")
        Dim x As New dlgCSV With {.dlgMFile = f}
        Assert.True(TradeTests.Call(x, "LoadDB"))
        ' Exports the rules grid with comma separators; the file is then read back by fresh
        ' dialogs.
        x.gvLists.ExportToText(csv, New DevExpress.XtraPrinting.TextExportOptions(","))
        Assert.Contains("KT 통신,0,0,0,통신비,", IO.File.ReadAllText(csv, Text.Encoding.Default)) ' the form's rule with its subject
        Dim y As New dlgCSV With {.dlgMFile = f}
        Assert.True(TradeTests.Call(y, "DisplayCSVFile", csv))
        Assert.Equal(6, y.gvLists.RowCount) ' the header line and five rules
        ' Renames the new rule to SKT and appends LGU with a subject the book lacks, written in
        ' the encoding the file was read with.
        IO.File.WriteAllText(csv, IO.File.ReadAllText(csv, Text.Encoding.Default).Replace("KT 통신", "SKT") & "LGU,1,0,0,없는과목,," & vbCrLf, Text.Encoding.Default)
        Dim z As New dlgCSV With {.dlgMFile = f}
        Assert.True(TradeTests.Call(z, "DisplayCSVFile", csv))
        Assert.True(TradeTests.Call(z, "SaveKeyWord"))
        ' Only SKT is stored, resolved to 통신비 and u1_12 under a new key; the LGU line with the
        ' unknown subject was not saved.
        Assert.Equal("SKT:통신비:u1:u1_12:u1_202", DataFile.Scalar(f, "SELECT group_concat(akwkeyword||':'||akwlowername||':'||uid||':'||ilidx||':'||akwidx) FROM autokeyword WHERE akwkeyword IN ('SKT','LGU')"))
        a.Close()
        ' Rules entered one after another: after a save, the all-books box still sets the books' rows.
        DataFile.Sql(f, "INSERT INTO account (uid,aiidx,atidx,ainame) VALUES ('u1','u1_1',3,'생활비')")
        Dim b As New dlgAutoInput With {.dlgMFile = f, .dlgInputData = New dlgAutoInput.AUTOINPUTDATA With {.InputType = 2, .akIDX = "", .ilIDX = "u1_12", .oppIDX = "", .AccountCount = "모두"}}
        b.Show() : DataTests.WaitFor(Function() Not b.tmrStart.Enabled)
        ' After the save the dialog stays open for the next rule.
        b.txtKeyWord.Text = "우체국" : Press(b.btSave)
        b.chkALL.EditValue = False
        Assert.Equal({"우체국", "0"}, {DataFile.Scalar(f, "SELECT akwkeyword FROM autokeyword WHERE akwkeyword='우체국'"), DirectCast(b.gcLists.DataSource, DataTable).Rows(0)("isselect").ToString()})
        b.Close()
        ' A rule linked to this ledger and to one deleted since shows this ledger checked.
        DataFile.Sql(f, "INSERT INTO autokeyaccount (akwidx,aiidx) VALUES ('k9','u1_1'),('k9','u1_gone')")
        Dim c As New dlgAutoInput With {.dlgMFile = f, .dlgInputData = New dlgAutoInput.AUTOINPUTDATA With {.InputType = 2, .akIDX = "k9", .ilIDX = "u1_12", .oppIDX = "", .AccountCount = "2개 장부"}}
        c.Show() : DataTests.WaitFor(Function() Not c.tmrStart.Enabled)
        ' The dangling u1_gone link does not stop the listed ledger from showing checked.
        Assert.Equal("1", DirectCast(c.gcLists.DataSource, DataTable).Rows(0)("isselect").ToString())
        c.Close()
    End Sub
End Class
