' Stands in for the *.example web servers: login, server time, members, sub-ID permits, institutions, income tax.
' Usage: WebServer.exe [port] [members file] | WebServer.exe adduser ID PASSWORD [NAME] [BIZNAME]
Module Program
    Public ReadOnly Enc As Encoding = Encoding.GetEncoding("euc-kr")
    Private ReadOnly Latin As Encoding = Encoding.GetEncoding(28591)
    Private MembersFile As String = If(Environment.GetEnvironmentVariable("WEBSERVER_MEMBERS"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "members.txt"))
    ' uid, main id, password, name, business name, phone, e-mail, permit (Y/N)
    Private Members As New List(Of String())
    Private ReadOnly Organs As String()() = ("bank:테스트은행:testbank|bank:국민은행:kbstar|bank:신한은행:shinhan|bank:우리은행:woori|" &
        "card:테스트카드:testcard|card:국민카드:kbcard|card:신한카드:shinhancard|card:삼성카드:samsungcard|cash:현금:cash|stock:테스트증권:teststock|" &
        "insu:테스트보험:testinsu|other:건강보험심사평가원:hira|other:여신금융(카드매출):cardsales|other:요양정보(보험매출):medicare|" &
        "other:홈택스(개인):hometaxp|other:홈택스(사업자):hometaxb|asset:자산:asset|debt:부채:debt").Split("|"c).Select(Function(s) s.Split(":"c)).ToArray()

    Function Main(ByVal args() As String) As Integer
        If args.Length > 1 AndAlso args(0) <> "adduser" Then MembersFile = args(1)
        If File.Exists(MembersFile) Then Members = File.ReadAllLines(MembersFile).Where(Function(x) x <> "").Select(Function(x) (x & New String(vbTab, 7)).Split(vbTab).Take(8).ToArray()).ToList()
        If args.Length > 2 AndAlso args(0) = "adduser" Then
            If Find(args(1)) IsNot Nothing Then Console.WriteLine("exists: " & args(1)) : Return 1
            Members.Add({args(1), args(1), args(2), If(args.Length > 3, args(3), args(1)), If(args.Length > 4, args(4), ""), "", "", "Y"})
            Save() : Console.WriteLine("added " & args(1) & " to " & MembersFile) : Return 0
        End If
        Dim l As New HttpListener
        ' Proxy-style requests name other hosts, which Mono matches only on a wildcard prefix; others than 127.0.0.1 are turned away.
        l.Prefixes.Add("http://*:" & If(args.Length > 0, args(0), "8099") & "/")
        l.Start()
        Console.WriteLine("listening on " & l.Prefixes.First() & ", members in " & MembersFile)
        Do
            Dim ctx = l.GetContext()
            If Not IPAddress.IsLoopback(ctx.Request.RemoteEndPoint.Address) Then ctx.Response.Abort() : Continue Do
            Try
                If Not (UpdateSite.Serve(ctx) OrElse ScrapSite.Serve(ctx) OrElse Serve(ctx)) Then
                    Console.WriteLine("404 " & ctx.Request.HttpMethod & " " & ctx.Request.Url.ToString())
                    Reply(ctx, "Not Found", 404)
                End If
            Catch ex As Exception
                Console.WriteLine("500 " & ctx.Request.Url.ToString() & " " & ex.Message)
                Try : Reply(ctx, ex.Message, 500) : Catch : End Try
            End Try
        Loop
    End Function

    ''' <summary>Query and form values, decoded as the program's URLEncode writes them (EUC-KR).</summary>
    Public Function Form(ByVal ctx As HttpListenerContext) As NameValueCollection
        Dim raw = ctx.Request.RawUrl, body = ""
        If ctx.Request.HasEntityBody Then
            Using ms As New MemoryStream : ctx.Request.InputStream.CopyTo(ms) : body = Latin.GetString(ms.ToArray()) : End Using
        End If
        Dim d As New NameValueCollection
        For Each p In (If(raw.Contains("?"), raw.Substring(raw.IndexOf("?"c) + 1), "") & "&" & body).Split("&"c)
            Dim kv = p.Split(New Char() {"="c}, 2)
            If kv(0) <> "" Then d(kv(0)) = Enc.GetString(HttpUtility.UrlDecodeToBytes(Latin.GetBytes(If(kv.Length > 1, kv(1), ""))))
        Next
        Return d
    End Function

    Public Sub Reply(ByVal ctx As HttpListenerContext, ByVal text As String, Optional ByVal status As Integer = 200)
        Dim b = Enc.GetBytes(text)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = "text/plain; charset=euc-kr"
        ctx.Response.ContentLength64 = b.Length
        ctx.Response.OutputStream.Write(b, 0, b.Length)
        ctx.Response.Close()
    End Sub

    Private Function Find(ByVal uid As String) As String()
        Return Members.FirstOrDefault(Function(m) m(0) = uid)
    End Function

    Private Sub Save()
        File.WriteAllLines(MembersFile, Members.Select(Function(m) String.Join(vbTab, m)))
    End Sub

    ' Reverses 012/005 mdWebCom.EncryptPassword: a hex key byte, then "00"/"FF" and one byte per character.
    Private Function Decrypt(ByVal h As String) As String
        Dim k = Convert.ToInt32(h.Substring(0, 2), 16), s = ""
        For i = 2 To h.Length - 4 Step 4
            Dim j = Convert.ToInt32(h.Substring(i + 2, 2), 16)
            s &= ChrW(((If(h.Substring(i, 2) = "FF", j, -j) - k + 234) Mod 256 + 256) Mod 256)
        Next
        Return s
    End Function

    Private Function Serve(ByVal ctx As HttpListenerContext) As Boolean
        Dim f = Form(ctx), t As String, m = Find(f("uid"))
        Const ERRPASS = "ERR" & vbTab & "아이디/비밀번호를 확인하세요."
        Select Case (ctx.Request.Url.Host & ctx.Request.Url.AbsolutePath).ToLowerInvariant()
            Case "www.portal-three.example/brarovan/brarovan_app_login.php"
                m = Find(f("HASHNAME"))
                If f("servicecode") <> "brarovan" Then
                    t = "SERVICEERR"
                ElseIf m Is Nothing Then
                    t = "IDERR"
                ElseIf Decrypt(f("HASHKEY")) <> m(2) Then
                    t = "PSERR"
                Else ' The licence answer always refuses: expired, no days left.
                    t = "EPERR" & vbLf & String.Join(vbTab, {m(1), m(0), "0", m(7), If(m(0) = m(1), "1", "2"), m(3), m(4)})
                End If
            Case "www.portal-main.example/web_prgs/getserverdatetime_xe.php", "www.webservice.example/web_prgs/getserverdatetime_xe.php"
                t = "OK" & vbCrLf & Now.ToString("yyyy-MM-dd HH:mm")
            Case "www.app-service.example/brarovan/brarovan_app_member.php"
                Select Case f("utype")
                    Case "require" ' "0" when free / not a main ID, else "1<TAB>business name"
                        If f("uidtype") = "m" AndAlso m IsNot Nothing AndAlso m(1) <> m(0) Then m = Nothing
                        t = If(m Is Nothing, "0", "1" & vbTab & m(4))
                    Case "register"
                        Dim mid = If(f("mid") = "", f("uid"), f("mid")), main = Find(mid)
                        If f("uid") = "" OrElse f("upass") = "" Then
                            t = "ERR" & vbTab & "아이디와 비밀번호를 입력하세요."
                        ElseIf m IsNot Nothing Then
                            t = "EXIST" & vbTab & "이미 사용중인 아이디입니다."
                        ElseIf mid <> f("uid") AndAlso (main Is Nothing OrElse main(1) <> main(0)) Then
                            t = "ERR" & vbTab & "주 아이디가 등록되어 있지 않습니다."
                        Else
                            Members.Add({f("uid"), mid, Decrypt(f("upass")), f("username"), f("bizname"), f("mphone"), f("email"), If(mid = f("uid"), "Y", "N")})
                            Save() : t = "OK"
                        End If
                    Case "check"
                        t = If(m Is Nothing OrElse Decrypt(f("upass")) <> m(2), ERRPASS, String.Join(vbTab, {"OK", m(3), m(4), m(5), m(6)}))
                    Case "modify"
                        If m Is Nothing Then
                            t = ERRPASS
                        Else
                            m(2) = Decrypt(f("upass")) : m(3) = f("username") : m(4) = f("bizname") : m(5) = f("mphone") : m(6) = f("email")
                            Save() : t = "OK"
                        End If
                    Case Else
                        t = "ERR" & vbTab & "utype?"
                End Select
            Case "www.app-service.example/brarovan/brarovan_app_permit.php"
                m = Find(f("mid"))
                If m Is Nothing OrElse Decrypt(f("mpass")) <> m(2) Then
                    t = ERRPASS
                ElseIf f("utype") = "modify" Then
                    For i = 1 To 5
                        Dim s = Find(f("userid" & i))
                        If s IsNot Nothing AndAlso s(1) = m(0) AndAlso s(0) <> m(0) AndAlso f("permit" & i) <> "" Then s(7) = f("permit" & i)
                    Next
                    Save() : t = "OK"
                Else ' one line per ID under this main ID: name, ID, permit
                    t = "OK" & String.Concat(Members.Where(Function(x) x(1) = m(0)).Select(Function(x) vbLf & x(3) & vbTab & x(0) & vbTab & x(7)))
                End If
            Case "www.ledgerhost.example/web_prgs/get_statusbrarovan.php", "www.webservice.example/web_prgs/get_statusbrarovan.php"
                ' Replies to the requests with an owner type begin with a blank line; fields are split by the texts \n and \t.
                Dim lead = If(f("ownertype") Is Nothing, "", vbLf), part = f("organpart"), n As Integer
                If Integer.TryParse(part, n) Then part = If(n > 0 AndAlso n < 9, {"", "cash", "bank", "card", "stock", "insu", "other", "asset", "debt"}(n), "bank")
                Dim o = Organs.FirstOrDefault(Function(x) x(1) = f("organname"))
                If f("returntype") = "organlists" Then
                    t = lead & "OK\n" & String.Concat(Organs.Where(Function(x) x(0) = part).Select(Function(x) x(1) & "\t" & x(2) & "\n"))
                ElseIf f("returntype") = "status" AndAlso o IsNot Nothing Then
                    Dim quick = If(o(0) = "bank", "Y", "N")
                    t = lead & "OK\n" & String.Join("\t", {o(2), o(1), o(0), "", "", "", "Y", "", "Y", "", quick, If(quick = "Y", "", "빠른조회를 지원하지 않는 기관입니다."),
                        "Y", "N", o(2) & "_cert.xml", o(2) & "_id.xml", o(2) & "_quick.xml"}) & "\n"
                Else
                    t = lead & "ERR:서비스하지 않는 기관입니다."
                End If
            Case "www.taxservice.example/web_prgs/incometaxrate.php"
                Dim y = CInt(Val(f("inputYear"))), money = Val(f("inputMoney")), tax = 0.0, low = 0.0
                Dim lim As Double() = If(y >= 2023, {14, 50, 88, 150, 300, 500, 1000}, If(y >= 2021, {12, 46, 88, 150, 300, 500, 1000},
                    If(y >= 2018, {12, 46, 88, 150, 300, 500}, If(y = 2017, {12, 46, 88, 150, 500}, If(y >= 2014, {12, 46, 88, 150},
                    If(y >= 2012, New Double() {12, 46, 88, 300}, {12, 46, 88}))))))
                For i = 0 To lim.Length
                    Dim hi = If(i < lim.Length, lim(i) * 1000000.0, Double.MaxValue)
                    If money > low Then tax += (Math.Min(money, hi) - low) * {6, 15, 24, 35, 38, 40, 42, 45}(i) / 100
                    low = hi
                Next
                t = Math.Round(tax).ToString(Globalization.CultureInfo.InvariantCulture)
            Case Else
                Return False
        End Select
        Console.WriteLine("200 " & ctx.Request.HttpMethod & " " & ctx.Request.Url.ToString())
        Reply(ctx, t)
        Return True
    End Function
End Module
