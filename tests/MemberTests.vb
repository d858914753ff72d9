Imports System.IO
Imports System.Reflection
Imports sylaVio
Imports Xunit

Public Class MemberTests
    ' The checks dlgMemberJoin's buttons make: uidtype=u is True when the ID is free, uidtype=m when it is a main ID.
    <Fact>
    Public Sub IDCheckAndJoinRules()
        Dim main = NewID(), sub1 = NewID(), r = ""
        ' Builds the same query string that dlgMemberJoin posts. A "u" check succeeds while the ID
        ' is free. An "m" check succeeds when the ID is an existing main ID.
        Dim check = Function(id As String, t As String)
                        Return sylaVio.mdLogin.UserIDExists("uid=" & id & "&uidtype=" & t & "&utype=require&servercode=brarovan", r)
                    End Function
        ' The order matters: the ID is free before the join, taken after it, and from then on it
        ' is accepted as a main ID.
        Assert.True(check(main, "u"))
        Assert.True(Join(main, "pw1"))
        Assert.False(check(main, "u"))
        Assert.True(check(main, "m")) : Assert.Equal("행복의원", r)
        Assert.True(Join(sub1, "pw2", main))
        Assert.False(check(sub1, "m"))
        Dim msg = ""
        ' Registering an ID that already exists is refused, and msg is filled with the server's
        ' text.
        Assert.False(sylaVio.mdLogin.MemberJoin("uid=" & main & "&mid=" & main & "&upass=" & sylaVio.mdWebCom.EncryptPassword("x") & "&utype=register", msg))
        Assert.Equal("이미 사용중인 아이디입니다.", msg)
    End Sub

    <Fact>
    Public Sub InstitutionListOfBanks()
        Dim o As New braroVanOrganRefer.cOrganRefer
        ' The list for kind 2 holds the test bank's entry and leaves out the test card's entry.
        Assert.True(o.GetOrganLists("brarovan", 2))
        Assert.Contains(o.ORLists.Values, Function(x) x.orName = "테스트은행" AndAlso x.orCode = "testbank")
        Assert.DoesNotContain(o.ORLists.Values, Function(x) x.orCode = "testcard")
    End Sub

    ' A logged-in cMBFile with its data file made from the template, as mdmain.InitApp leaves it.
    Private Function LoggedIn(ByVal id As String, ByVal pw As String, Optional ByVal main As String = "") As cMBFile
        Dim f As New cMBFile With {.ServiceName = "brarovan", .ServiceExtName = "dtb", .MBookID = If(main = "", id, main), .MBookLoginID = id,
            .MBookLoginPWD = pw, .MBookUserName = id, .MBookImagePath = AppDir() & "/dbimages", .MBookMyDataPath = Path.GetTempPath().TrimEnd("/"c)}
        ' Builds a fresh data file from the template, then opens it and writes the user's row with
        ' SaveUserInfo.
        NewData(f.MBookMyDataPath & "/" & f.MBookID & ".dtb", "")
        Assert.True(f.MBookFileOpen() AndAlso f.SaveUserInfo(f.MBookCon))
        ' WatchAttribute.After calls DataFile.CloseAll after each test.
        DataFile.Opened.Add(f)
        Return f
    End Function
    Private Shared Sub NewData(ByVal file As String, ByVal sql As String)
        ' Deleting the old file first makes sqlite3 build a new one, rather than running the
        ' template into a file left by an earlier run.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        ' The file name is quoted so a path with spaces stays one argument. UseShellExecute must
        ' be False to redirect standard input.
        Dim p = Process.Start(New ProcessStartInfo("sqlite3", """" & file & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
        ' The template path is relative to the current directory. The extra sql runs after the
        ' template, for example to add a userinfo row to a backup.
        p.StandardInput.Write(IO.File.ReadAllText(Path.GetFullPath("../006_BraroVan/src/resource/mdb.sql")) & sql)
        ' Closing standard input ends sqlite3's input. Waiting for the exit guarantees the file is
        ' complete before it is opened.
        p.StandardInput.Close() : p.WaitForExit()
    End Sub

    ' m8s8: the password check (a wrong one first), then dlgMember with a mismatch, then the change (no e-mail: an empty box).
    <Fact>
    Public Sub MemberInfoChangeAfterThePasswordCheck()
        Dim id = NewID()
        Join(id, "pw1")
        Dim f = LoggedIn(id, "pw1")
        Dim chk As New dlgUserPassCheck With {.dlgAppImagePath = f.MBookImagePath, .dlgAppPass = f.MBookLoginPWD}
        Dim typed = Function(pw As String) OnForm("dlgUserPassCheck", Sub(x)
                                                                          C(x, "txtPWD").Text = pw : Click(x, "btOK")
                                                                      End Sub)
        ' A wrong password is typed first and its message answered, then the right one. The
        ' message counts the failures, showing [1] after one.
        Play(Sub() chk.ShowDialog(), typed("pw9"), Msg(), typed("pw1"))
        Assert.True(chk.dlgIsConfirmed)
        Assert.Equal("비밀번호를 [1]회 틀렸습니다." & vbCrLf & "로그인에 사용한 비밀번호를 입력하세요.", Msgs(0))
        Dim dlg As New dlgMember With {.dlgMFile = f}
        ' The ready check waits until txtHName shows a value, so the edits come after the dialog
        ' has filled in its fields.
        Dim save = Function(p2 As String) OnForm("dlgMember", Sub(x)
                                                                  C(x, "txtPass").EditValue = "pw3" : C(x, "txtPass2").EditValue = p2
                                                                  C(x, "txtTel").EditValue = "010-9999-0000" : Click(x, "btSave")
                                                              End Sub, Function(x) C(x, "txtHName").Text <> "")
        ' The first save uses a mismatched confirmation (pw4) and is refused. The second save
        ' matches pw3 and succeeds.
        Play(Sub() dlg.ShowDialog(), save("pw4"), Msg(), save("pw3"), Msg())
        Assert.Equal({"입력한 비밀번호가 일치하지 않습니다. 비밀번호 확인을 다시 입력하세요.", "고객정보를 변경하였습니다."}, Msgs.ToArray())
        ' After the change, the server accepts pw3 as a good login, returning -1.
        Assert.Equal(-1, Login(id, "pw3"))
        ' Both boxes cleared: the server keeps the password, and so does the program.
        Play(Sub() Call (New dlgMember With {.dlgMFile = f}).ShowDialog(), OnForm("dlgMember", Sub(x)
                                                                                                C(x, "txtPass").EditValue = "" : C(x, "txtPass2").EditValue = "" : Click(x, "btSave")
                                                                                            End Sub, Function(x) C(x, "txtHName").Text <> ""), Msg())
        Assert.Equal({"고객정보를 변경하였습니다.", "pw3"}, {Msgs(0), f.MBookLoginPWD})
        ' The stored password is checked in two places: the registry setting, decrypted with a
        ' fixed key, and the userinfo row, decrypted with the user's ID as the key.
        Dim dec = Function(k As String, v As String) sylaVio.mdCommon.getDecryptData(k, v)
        Assert.Equal("pw3", dec("ENCRYPTION_KEY_PLACEHOLDER", GetSetting("brarovan", "config", "userpwd")))
        Assert.Equal("pw3", dec(id, f.MBookCon.Execute("SELECT userpwd FROM userinfo WHERE userid='" & id & "'").Fields("userpwd").Value))
        f.MBookCon.Close()
    End Sub

    ' m8s9: the main ID approves its sub ID in dlgSubID; the server then lets the sub ID in.
    <Fact>
    Public Sub SubIDPermission()
        Dim main = NewID(), sub1 = NewID(), msg = ""
        Join(main, "pw1") : Join(sub1, "pw2", main)
        Assert.Equal(1, Login(sub1, "pw2", "", msg))
        Dim f As New cMBFile With {.MBookID = main, .MBookLoginID = main, .MBookLoginPWD = "pw1", .MBookImagePath = AppDir() & "/dbimages"}
        Dim dlg As New dlgSubID With {.dlgMFile = f}
        Play(Sub() dlg.ShowDialog(), OnForm("dlgSubID", Sub(x)
                                                             ' gcLists wraps a DataGridView, and the click goes
                                                             ' to that inner grid. The column is found by its
                                                             ' header text rather than by its position.
                                                             Dim g As DataGridView = CType(C(x, "gcLists"), Control).Controls.OfType(Of DataGridView)().First()
                                                             Dim col = g.Columns.Cast(Of DataGridViewColumn)().First(Function(k) k.HeaderText = "확인").Index
                                                             ' Raises a left click on row 0 of the "확인" column,
                                                             ' as CellMouseClick would arrive from the mouse. The
                                                             ' ready check waits until the list holds exactly the
                                                             ' one sub ID.
                                                             GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g,
                                                                 {New DataGridViewCellMouseEventArgs(col, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
                                                             Click(x, "btSave")
                                                         End Sub, Function(x) CType(C(x, "gcLists").DataSource, DataTable).Rows.Count = 1))
        Assert.Equal("승인받지 못한 아이디입니다.", msg)
        Assert.Equal(-1, Login(sub1, "pw2"))
    End Sub

    ' dlgFail restores a .dbk backup over the data file, refusing one that isn't this user's.
    <Fact>
    Public Sub FailWindowRestoresABackup()
        Dim id = NewID(), f As New cMBFile With {.ServiceName = "brarovan"}
        Join(id, "pw1")
        Dim dir = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/닥터북"
        Directory.CreateDirectory(dir & "/data") : Directory.CreateDirectory(dir & "/backup")
        ' There are three files. The data file is built from the template alone. The good backup
        ' carries a userinfo row naming this ID, and the other backup has no such row.
        Dim data = dir & "/data/" & id & ".dtb", good = dir & "/backup/" & id & "_old.dbk", other = dir & "/backup/" & id & "_other.dbk"
        NewData(data, "")
        NewData(good, "INSERT INTO userinfo(uid,uloginid,userid) VALUES('" & id & "','" & id & "','" & id & "');")
        NewData(other, "")
        ' The step skips the program's dlg forms and message boxes, so it acts only on the file
        ' dialog. It types the path into the dialog's editable combo box and presses Open.
        Dim pick = Function(file As String) Function(x As Form) As Action
                                                  If x.GetType().Name.StartsWith("dlg") OrElse x.GetType().Name = "MessageBoxForm" Then Return Nothing
                                                  Return Sub()
                                                             Descendants(x).OfType(Of ComboBox)().First(Function(k) k.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                                             Descendants(x).OfType(Of Button)().First(Function(k) k.Text = "Open").PerformClick()
                                                         End Sub
                                              End Function
        Dim reload = OnForm("dlgFail", Sub(x) Click(x, "btReload"))
        ' The login fails and dlgFail opens. The first reload picks the backup without the ID and
        ' is refused. The second reload picks the good backup and copies it. Powering off dlgLogin
        ' then ends the login, which returns False.
        Assert.False(ShowLogin(f, Typed(id, "bad", "picLogin"), reload, pick(other), Msg(), reload, pick(good), Msg(),
                               OnForm("dlgLogin", Sub(x) Click(x, "picPower"))))
        Assert.Equal({"올바른 파일 선택이 아닙니다. 다시 시도해 주세요.", "파일을 복사했습니다. 다시 로그인하세요."}, Msgs.ToArray())
        ' The data file is now byte for byte the good backup.
        Assert.Equal(File.ReadAllBytes(good), File.ReadAllBytes(data))
        ' The replaced data file is kept in the backup folder under the ID, today's date and
        ' "_err".
        Assert.True(File.Exists(dir & "/backup/" & id & "_" & Now.ToString("yyyy-MM-dd") & "_err.dbk"))
    End Sub
    Private Shared Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first: each child control is followed by all of its own descendants, so controls
        ' inside containers are found too.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function
End Class
