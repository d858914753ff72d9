Imports velraTra
Imports Xunit

Public Class DataStoreTests
    <Fact>
    Public Sub StoreSerializesItsSets()
        Dim ds As New smDataSet With {.ColumnCount = 2, .ColumnName = {"A", "B"}}
        Dim r = ds.NewRow() : r(0) = "1" : r(1) = "2"
        ds.AddRow(r, "k")
        Dim st As New smDataStore
        st.AddSet(ds, "s1")
        ' GetAllStr writes each set as a marker line around its name, then the column names, then
        ' one comma-joined line per row, each ended by CrLf.
        Assert.Equal("@SMSTORE@s1@SMSTORE@" & vbCrLf & "A,B" & vbCrLf & "1,2" & vbCrLf, st.GetAllStr())
        Assert.Equal("2", st("s1")("k")(1))
    End Sub
End Class
