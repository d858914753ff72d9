Imports telvivo
Imports Xunit

''' <summary>Settings (menus m7s3, m7s4, m7s5): account subjects, tags and auto-classification rules with CSV.</summary>
Public Class SettingsTests
    Private Shared Function NewFile() As sylaVio.cMBFile
        Dim f = DataFile.NewFile()
        If Not IO.Directory.Exists(f.MBookImagePath) Then f.MBookImagePath = IO.Path.GetFullPath(f.MBookAppPath & "/../006_BraroVan/src/dbimages")
        Return f
    End Function

    <Fact>
    Public Sub AddAccountSubjectAndTag()
        Dim f = NewFile()
        Dim d As New dlgItemInput With {.dlgMFile = f, .dlgUIDX = "u1_2", .dlgUName = "경비"}
        d.Show() : d.txtItemName.Text = "우편요금"
        Assert.True(TradeTests.Call(d, "SaveData"))
        Assert.Equal("u1_2", DataFile.Scalar(f, "SELECT iuidx FROM itemlower WHERE ilname='우편요금'"))
        Dim t As New dlgTagInput With {.dlgMFile = f, .dlgTMidx = ""}
        t.Show() : t.txtTagName.Text = "택배" : t.txtMemo.Text = "메모"
        Assert.True(TradeTests.Call(t, "SaveData"))
        Assert.Equal("메모", DataFile.Scalar(f, "SELECT tmmemo FROM tagmain WHERE tmname='택배'"))
        d.Close() : t.Close()
    End Sub

    <Fact>
    Public Sub RuleFromATradeAndCsvRoundTrip()
        Dim f = NewFile()
        Dim a As New dlgAutoInput With {.dlgMFile = f, .dlgInputData = New dlgAutoInput.AUTOINPUTDATA With {.InputType = 1, .akIDX = "", .akName = "KT 통신",
            .ilIDX = "u1_12", .ilName = "통신비", .akCondition = "포함할 때", .oppIDX = "", .oppName = "지정안함", .AccountCount = "모두"}}
        a.Show() : DataTests.WaitFor(Function() Not a.tmrStart.Enabled)
        Assert.True(TradeTests.Call(a, "SaveData", True))
        Assert.Equal("u1_12", DataFile.Scalar(f, "SELECT ilidx FROM autokeyword WHERE akwkeyword='KT 통신'"))
        Dim csv = IO.Path.Combine(f.MBookMyDataPath, "auto.csv")
        Dim x As New dlgCSV With {.dlgMFile = f}
        Assert.True(TradeTests.Call(x, "LoadDB"))
        x.gvLists.ExportToText(csv, New DevExpress.XtraPrinting.TextExportOptions(","))
        Assert.Contains("KT 통신,0,0,0,통신비,", IO.File.ReadAllText(csv, Text.Encoding.Default)) ' the form's rule with its subject
        Dim y As New dlgCSV With {.dlgMFile = f}
        Assert.True(TradeTests.Call(y, "DisplayCSVFile", csv))
        Assert.Equal(6, y.gvLists.RowCount) ' the header line and five rules
        IO.File.WriteAllText(csv, IO.File.ReadAllText(csv, Text.Encoding.Default).Replace("KT 통신", "SKT") & "LGU,1,0,0,없는과목,," & vbCrLf, Text.Encoding.Default)
        Dim z As New dlgCSV With {.dlgMFile = f}
        Assert.True(TradeTests.Call(z, "DisplayCSVFile", csv))
        Assert.True(TradeTests.Call(z, "SaveKeyWord"))
        Assert.Equal("SKT:통신비:u1:u1_12:u1_202", DataFile.Scalar(f, "SELECT group_concat(akwkeyword||':'||akwlowername||':'||uid||':'||ilidx||':'||akwidx) FROM autokeyword WHERE akwkeyword IN ('SKT','LGU')"))
        a.Close()
    End Sub
End Class
