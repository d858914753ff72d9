Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

''' <summary>Start-up: the menu tabs' layout and hit-testing (MakeUp), and 006's first-run steps.</summary>
Public Class StartupTests
    ''' <summary>
    ''' Raises a left click at x and returns the key the SelectItem event reported, or Nothing.
    ''' </summary>
    Private Class Tabs
        Inherits Global.BraroVan.ucMBookTabs
        Public Hit As String
        Function ClickAt(x As Integer) As String
            ' Cleared first, so a click between or past the tabs returns Nothing.
            Hit = Nothing
            ' y of 5 falls inside the 30-pixel-high images, so only x decides the hit.
            OnMouseClick(New MouseEventArgs(MouseButtons.Left, 1, x, 5, 0))
            Return Hit
        End Function
        Private Sub Me_SelectItem(key As String) Handles Me.SelectItem
            Hit = key
        End Sub
    End Class

    <Fact>
    Public Sub MenuTabsLayOutByImageWidthAndInterval()
        Dim t As New Tabs With {.ImageInterval = 10}
        t.Add("mm1", New Bitmap(77, 30)) : t.Add("mm2", New Bitmap(50, 30)) : t.Add("mm3", New Bitmap(60, 30))
        ' mm1 0..76, gap 77..86, mm2 87..136, gap, mm3 147..206
        Assert.Equal("mm1", t.ClickAt(76))
        Assert.Null(t.ClickAt(80))
        Assert.Equal("mm2", t.ClickAt(87))
        Assert.Equal("mm3", t.ClickAt(206))
        Assert.Null(t.ClickAt(207))
        ' Clicks on empty space leave the last hit tab selected.
        Assert.Equal("mm3", t.SelectedTabName)
        t.Remove("mm2")
        ' With mm2 gone, mm3 moves up to 87..146, one interval after mm1.
        Assert.Equal("mm3", t.ClickAt(87))
        Assert.Null(t.ClickAt(150))
    End Sub

    <Fact>
    Public Sub FirstRunSeedsOnceThenAsksForAnOwner()
        Dim f = DataFile.NewFile("first")
        Dim tbls = {"itemupper", "itemlower", "tagmain", "tagsub"}
        ' Row counts of the four seeded tables for this book's uid.
        Dim count = Function() tbls.Select(Function(n) CInt(Scalar(f, "SELECT COUNT(*) FROM " & n & " WHERE uid=?", "first"))).ToArray()
        Dim counts = count()
        Assert.True(IO.File.Exists(IO.Path.Combine(f.MBookMyDataPath, "first.dtb")))
        Global.BraroVan.mdmain.gFile = f
        Assert.True(Global.BraroVan.mdMig.setDefaultValues())
        ' Running the seeding on an already seeded book adds no rows.
        Assert.Equal(counts, count())
        For Each n In tbls : DataFile.Sql(f, "DELETE FROM " & n & " WHERE uid=?", "first") : Next
        Assert.True(Global.BraroVan.mdMig.setDefaultValues())
        ' Once the tables are emptied, it reseeds exactly the first counts.
        Assert.Equal(counts, count())
        ' Seeded rules point at subject keys prefixed with the book's uid.
        Assert.Equal("first_13", Scalar(f, "SELECT ilidx FROM autokeyword WHERE akwkeyword=?", "한국전력"))
        Dim o As New braroVanOwner.cOwner With {.mbFile = f}
        ' A fresh book has no owner yet.
        Assert.False(o.IsOwnerExists())
        f.MBookCon.Close()
    End Sub
End Class
