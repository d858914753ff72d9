Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>Start.exe (003): the list file parsing and the version/date/size comparison of frmTest.</summary>
Public Class UpdaterTests
    Private Shared ReadOnly Start As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Start.exe"))
    Private Const Priv As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Private Shared Function Parse(ByVal frm As Object, ByVal text As String) As Object
        ' Argument array is kept so a(0) is read after Invoke, which writes ByRef arguments back
        ' into it; the created list is passed with a comma as the field delimiter.
        Dim a As Object() = {Activator.CreateInstance(Start.GetType("prjAutoUpdate.IFileLists")), text, ","}
        frm.GetType().GetMethod("SetFileInfo", Priv).Invoke(frm, a)
        Return a(0)
    End Function

    <Fact>
    Public Sub ListLinesOfElevenFieldsAreRead()
        Using frm As Form = Activator.CreateInstance(Start.GetType("prjAutoUpdate.frmTest"))
            ' Only the first line has eleven fields, so the two-field "short,line" is expected to
            ' be skipped and the count to be 1.
            Dim l = Parse(frm, "a.dll,{APP PATH},sub,A.DLL,10,0,VDS,1.0.2.0,12,2024-03-01,1" & vbCrLf & "short,line" & vbCrLf)
            Assert.Equal(1, l.Count)
            Dim f = l(1)
            ' Field order is name, default path, path, add name, add size, an unchecked field,
            ' check flags, version, size, date, register flag; "A.DLL" is expected back
            ' lowercased.
            Assert.Equal({"a.dll", "{APP PATH}", "sub", "a.dll", "VDS", "1.0.2.0", "2024-03-01"}, {f.FileName, f.DefaultPath, f.Path, f.AddFileName, f.DownCheck, f.Version, f.CreateDate})
            Assert.Equal({10.0, 12.0}, {f.AddSize, f.Size})
            Assert.True(f.bRegister)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyChangedOrMissingFilesStay()
        Dim dir = Path.Combine(Path.GetTempPath(), "upd" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' Every file holds 5 bytes and is dated 3/1/2024, except "size" (3 bytes) and "date"
        ' (3/2/2024), so each differs from the list in only its own checked property.
        For Each n In {"same", "size", "date", "ver"}
            File.WriteAllText(Path.Combine(dir, n & ".txt"), If(n = "size", "123", "12345"))
            File.SetLastWriteTime(Path.Combine(dir, n & ".txt"), If(n = "date", #3/2/2024#, #3/1/2024#))
        Next
        ' Each add size is a distinct power of two, so the returned total shows exactly which
        ' entries stayed; "new" has no file on disk.
        Dim lines = {"same,DS,1", "size,S,2", "date,D,4", "ver,V,8", "new,DS,16"}.Select(Function(x) x.Split(","c)).
            Select(Function(x) $"{x(0)}.txt,{{APP PATH}},,{x(0)}.txt,{x(2)},0,{x(1)},1.0.0.0,5,2024-03-01,0")
        Using frm As Form = Activator.CreateInstance(Start.GetType("prjAutoUpdate.frmTest"))
            Dim l = Parse(frm, String.Join(vbCrLf, lines))
            Dim total = frm.GetType().GetMethod("FileCompare", Priv).Invoke(frm, {dir, l})
            ' 2+4+8+16 = 30: only "same" (1) matches on date and size and is dropped.
            Assert.Equal(30.0, total)
            Assert.Equal(4, l.Count)
            ' Casting to Object makes the access to bupgrade late-bound.
            Assert.True(CType(frm, Object).bupgrade)
        End Using
        Directory.Delete(dir, True)
    End Sub

    ' default.lst as a server writes it, ending in a line break: every file named is fetched and the step succeeds.
    <Fact>
    Public Sub DefaultListEndingInALineBreakIsFetched()
        Dim dir = Path.Combine(Path.GetTempPath(), "upd" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "default.lst"), "upgrade.txt" & vbCrLf)
        Dim func = Start.GetType("prjAutoUpdate.basFunc")
        ' These are shared fields and keep their values for later tests in the same process.
        func.GetField("szTargetTempPath").SetValue(Nothing, dir)
        func.GetField("szServerBasicDownPath").SetValue(Nothing, "/brarovan")
        Using frm As Form = Activator.CreateInstance(Start.GetType("prjAutoUpdate.frmTest"))
            Dim down As Object = Activator.CreateInstance(frm.GetType().GetField("pFileDown", Priv).FieldType)
            down.ServerAddr = "http://www.update.example" : down.DownLoadPath = dir
            frm.GetType().GetField("pFileDown", Priv).SetValue(frm, down)
            ' Expected to succeed and to place upgrade.txt, named in default.lst, into the
            ' download path.
            Assert.True(frm.GetType().GetMethod("GetDefaultFileDown", Priv).Invoke(frm, Nothing))
        End Using
        Assert.True(File.Exists(Path.Combine(dir, "upgrade.txt")))
        Directory.Delete(dir, True)
    End Sub
End Class
