Imports System.IO
Imports System.Reflection
Imports sylaVio
Imports Xunit
<Assembly: Watch>

' Test helpers; 012's Friend modules (mdLogin, mdWebCom, mdCommon) are called as the program's own forms call them.
Friend Module Sv
    Function NewID() As String
        Return "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function
    ' Registers a member as dlgMemberJoin.btJoin_Click posts it, without the optional e-mail.
    Function Join(ByVal uid As String, ByVal pw As String, Optional ByVal mid As String = "") As Boolean
        Dim d = "username=" & uid & "&uid=" & uid & "&mid=" & If(mid = "", uid, mid) & "&upass=" & sylaVio.mdWebCom.EncryptPassword(pw) &
            "&bizname=행복의원&mphone=010-1234-5678&email=&utype=register&srvicecode=brarovan"
        Return sylaVio.mdLogin.MemberJoin(d, "")
    End Function
    ' mdLogin.LoginOnLine: returns its code, the server's answer and the message.
    Function Login(ByVal id As String, ByVal pw As String, Optional ByRef answer As String = "", Optional ByRef msg As String = "") As Integer
        Return sylaVio.mdLogin.LoginOnLine("brarovan", id, pw, answer, msg)
    End Function
    ' Folder holding dbimages\ (the program's output folder once 006 builds).
    Function AppDir() As String
        Return If(Directory.Exists("dbimages"), Directory.GetCurrentDirectory(), Path.GetFullPath("../006_BraroVan/src"))
    End Function
    Function HostLog() As String
        Threading.Thread.Sleep(700)
        Dim f = Environment.GetEnvironmentVariable("HOSTPROGS_LOG")
        Return If(f IsNot Nothing AndAlso File.Exists(f), File.ReadAllText(f), "")
    End Function
End Module

' Plays a user on the program's modal forms: while show() runs, a timer hands the top visible form to each step in
' turn; a step gives Nothing until its form is there, else the action, posted to that form. Msg steps read and answer
' message boxes.
Friend Module UI
    Public Msgs As New List(Of String)
    Sub Play(ByVal show As Action, ByVal ParamArray steps() As Func(Of Form, Action))
        Msgs.Clear()
        Dim i = 0, t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible)
                               If f Is Nothing Then Return
                               Dim a = If(i < steps.Length, steps(i)(f), Nothing)
                               If a IsNot Nothing Then i += 1 : f.BeginInvoke(Sub()
                                                                                                    Try : a() : Catch ex As Exception : Msgs.Add(ex.ToString()) : End Try
                                                                                                End Sub)
                           End Sub
        t.Start()
        Try : show() : Finally : t.Stop() : End Try
        Assert.True(i = steps.Length, "stopped at step " & i & "; messages: " & String.Join(" | ", Msgs))
    End Sub
    Function Msg(Optional ByVal answer As DialogResult = DialogResult.OK) As Func(Of Form, Action)
        Return Function(f) If(f.GetType().Name <> "MessageBoxForm", Nothing, Sub()
                                                                               Msgs.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                                                               f.DialogResult = answer
                                                                           End Sub)
    End Function
    Function OnForm(ByVal name As String, ByVal act As Action(Of Form), Optional ByVal ready As Func(Of Form, Boolean) = Nothing) As Func(Of Form, Action)
        Return Function(f) If(f.GetType().Name <> name OrElse (ready IsNot Nothing AndAlso Not ready(f)), Nothing, Sub() act(f))
    End Function
    Function C(ByVal f As Control, ByVal name As String) As Object
        Return f.Controls.Find(name, True).First()
    End Function
    Sub Click(ByVal f As Form, ByVal name As String)
        Press(C(f, name))
    End Sub
    ' A left click at (x, y) on a grid's DataGridView, as the mouse gives it: down, up, click.
    Sub ClickAt(ByVal g As DataGridView, ByVal x As Integer, ByVal y As Integer)
        For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
        Next
    End Sub
    Sub Press(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub
    ' cMBFile.ShowLogin run from the folder holding dbimages\, as the program starts.
    Function ShowLogin(ByVal file As cMBFile, ByVal ParamArray steps() As Func(Of Form, Action)) As Boolean
        Dim cwd = Directory.GetCurrentDirectory(), r = False
        Directory.SetCurrentDirectory(AppDir())
        Try : Play(Sub() r = file.ShowLogin(), steps) : Finally : Directory.SetCurrentDirectory(cwd) : End Try
        Return r
    End Function
    Function Typed(ByVal id As String, ByVal pw As String, ByVal button As String) As Func(Of Form, Action)
        Return OnForm("dlgLogin", Sub(f)
                                      C(f, "txtID").Text = id : C(f, "txtPWD").Text = pw
                                      Click(f, button)
                                  End Sub)
    End Function
End Module

' Each test: a modal window (message box) left unanswered 10 s is closed and fails the test with its text and caller;
' afterwards the forms and data files the test left open are closed and 006's gFile is cleared.
Public Class WatchAttribute
    Inherits Sdk.BeforeAfterTestAttribute
    Private Shared Top As Form, Since As Date, Found As New List(Of String), Dog As Threading.Timer
    Public Overrides Sub Before(m As MethodInfo)
        Found.Clear() : Top = Nothing
        Dog = New Threading.Timer(AddressOf Look, Nothing, 500, 500)
    End Sub
    Private Shared Sub Look(o As Object)
        Try
            Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
            If f IsNot Top Then Top = f : Since = Now
            If f Is Nothing OrElse (Now - Since).TotalSeconds < 10 Then Return
            Since = Date.MaxValue.AddDays(-1)
            f.BeginInvoke(Sub()
                              Dim t = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                              Dim at = Environment.StackTrace.Split(vbLf).Where(Function(l) Not l.Contains(" System.") AndAlso Not l.Contains("Xunit") AndAlso l.Contains(" at "))
                              SyncLock Found : Found.Add(f.GetType().Name & " '" & If(t?.GetValue(f), f.Text) & "'" & String.Join("", at.Skip(1).Take(6))) : End SyncLock
                              f.DialogResult = DialogResult.Cancel
                          End Sub)
        Catch
        End Try
    End Sub
    Public Overrides Sub After(m As MethodInfo)
        Dog.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not x.InvokeRequired).ToArray() : f.Dispose() : Next
        DataFile.CloseAll() : BraroVan.mdmain.gFile = Nothing
        SyncLock Found : Assert.True(Found.Count = 0, "unanswered: " & String.Join(" | ", Found)) : End SyncLock
    End Sub
End Class

Public Class LoginTests
    <Fact>
    Public Sub GoodLoginIsTheExpiredModeWithTheMembersValues()
        Dim id = NewID(), ans = ""
        Assert.True(Join(id, "pw1"))
        Assert.Equal(-1, Login(id, "pw1", ans))
        Dim f As New cMBFile
        GetType(cMBFile).GetMethod("SetLoginValue", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {ans})
        Assert.True(f.MBookIsExpired)
        Assert.Equal({id, "0", "True", id, "행복의원", "1"}, {f.MBookID, f.MBookRemainDay.ToString(), f.MBookIsPermission.ToString(), f.MBookUserName, f.MBookCompanyName, f.MBookUserLevel.ToString()})
    End Sub

    <Fact>
    Public Sub WrongPasswordAndUnknownIDAreRefused()
        Dim id = NewID(), ans = "", msg = ""
        Join(id, "pw1")
        Assert.Equal(1, Login(id, "pw2", ans, msg))
        Assert.Equal({"PSERR", "아이디/비밀번호를 확인하세요."}, {ans, msg})
        Assert.Equal(1, Login(NewID(), "pw1", ans, msg))
        Assert.Equal({"IDERR", "아이디/비밀번호를 확인하세요."}, {ans, msg})
        ' The password goes to the server in a form that its decryption gives back, at any time of day.
        Assert.Equal(" pw1~", sylaVio.mdWebCom.DecryptPassword(sylaVio.mdWebCom.EncryptPassword(" pw1~")))
    End Sub

    <Fact>
    Public Sub ServerTimeComesFromTheServer()
        Dim s As String = sylaVio.mdWebCom.GetServerTime()
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d$", s)
        Assert.InRange((Date.Parse(s) - Now).TotalMinutes, -2, 2)
    End Sub

    ' Login through dlgLogin: the homepage link, then a good login.
    <Fact>
    Public Sub LoginWindowOpensTheHomepageAndLogsIn()
        Dim id = NewID(), f As New cMBFile With {.ServiceName = "brarovan"}
        Join(id, "pw1")
        Assert.True(ShowLogin(f, OnForm("dlgLogin", Sub(x) Click(x, "btGoHome")), Typed(id.ToUpper(), "pw1", "picLogin")))
        Assert.Equal({id, id, "True"}, {f.MBookID, f.MBookLoginID, f.MBookIsExpired.ToString()})
        Assert.Contains("IExplore.exe http://www.homepage.example", HostLog())
    End Sub

    ' A wrong password shows dlgFail with the server's refusal; its vendor link opens; cancel ends the login.
    <Fact>
    Public Sub WrongPasswordShowsTheFailWindow()
        Dim id = NewID(), f As New cMBFile With {.ServiceName = "brarovan"}, shown = ""
        Join(id, "pw1")
        Assert.False(ShowLogin(f, Typed("", "", "picLogin"), Msg(), Typed(id, "bad", "picLogin"),
            OnForm("dlgFail", Sub(x)
                                  shown = C(x, "lblMSG").Text
                                  Click(x, "picGoHome") : Click(x, "btCancel")
                              End Sub)))
        Assert.Equal({"로그인 아이디를 입력하세요.", "아이디/비밀번호를 확인하세요."}, {Msgs(0), shown})
        Assert.Contains("IExplore.exe http://www.vendor-home.example", HostLog())
    End Sub

    ' Member join from the login window, with the code's messages for an empty field and a taken ID.
    <Fact>
    Public Sub MemberJoinFromTheLoginWindow()
        Dim main = NewID(), id = NewID(), f As New cMBFile With {.ServiceName = "brarovan"}
        Join(main, "pw1")
        Dim fill = OnForm("dlgMemberJoin", Sub(x)
                                               C(x, "txtMID").Text = main : Click(x, "btMCheck")
                                               For Each kv In {"txtPWD=pw2", "txtPWD2=pw2", "txtName=Kim", "txtPhone=010-2222-3333", "txtEMail=k@b.example"}
                                                   C(x, kv.Split("="c)(0)).Text = kv.Split("="c)(1)
                                               Next
                                               C(x, "rgAgreement").SelectedIndex = 0 : C(x, "rgPIAgreement").SelectedIndex = 0
                                               Click(x, "btJoin")
                                           End Sub)
        Assert.False(ShowLogin(f, OnForm("dlgLogin", Sub(x) Click(x, "btMemberJoin")),
            OnForm("dlgMemberJoin", Sub(x) Click(x, "btJoin")), Msg(),
            OnForm("dlgMemberJoin", Sub(x)
                                        C(x, "txtUID").Text = main : Click(x, "btUCheck")
                                    End Sub), Msg(),
            OnForm("dlgMemberJoin", Sub(x)
                                        C(x, "txtUID").Text = id : Click(x, "btUCheck")
                                    End Sub), Msg(),
            OnForm("dlgMemberJoin", Sub(x) C(x, "txtUID").Text = id & "b"), fill, Msg(), Msg(),
            OnForm("dlgMemberJoin", Sub(x)
                                        C(x, "txtUID").Text = id : Click(x, "btUCheck")
                                    End Sub), Msg(),
            fill, Msg(), Msg(DialogResult.No), OnForm("dlgLogin", Sub(x) Click(x, "picPower"))))
        ' An ID edited after its check is checked again before the join.
        Assert.Equal({"사용아이디는 필수 입력입니다.", "[" & main & "]는(은) 이미 사용중입니다. 다른 아이디를 입력하세요.", "사용가능한 아이디입니다..",
                      "주 아이디를 확인했습니다..", "사용 아이디 중복 확인을 해야 합니다.", "사용가능한 아이디입니다..",
                      "주 아이디를 확인했습니다..", "[" & id & "] 회원가입 되었습니다." & vbCrLf & "보조 사용자 가입을 계속하시겠습니까?"}, Msgs.ToArray())
        Dim said = ""
        Assert.Equal(1, Login(id, "pw2", "", said))
        Assert.Equal("승인받지 못한 아이디입니다.", said)
    End Sub
End Class
