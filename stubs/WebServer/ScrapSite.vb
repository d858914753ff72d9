' Stands in for the scraping script server (www.bookscripts.example, scripts.example), a test bank site (testbank.example)
' and a test card site (testcard.example). Scripts are scrap/<code>.xml, one per institution for every method
' (<code>_cert/_id/_quick.xml); a site's users, accounts (cards) and trades (approvals) are read from scrap/<site>.txt
' on each request.
Module ScrapSite
    Private ReadOnly Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "scrap")
    ' session token -> user ID, and the account number (digits) when logged in by the quick method
    Private ReadOnly Sessions As New Dictionary(Of String, String())

    Private Function Digits(ByVal s As String) As String
        Return New String(If(s, "").Where(AddressOf Char.IsDigit).ToArray())
    End Function

    Private Sub Send(ByVal ctx As HttpListenerContext, ByVal b As Byte(), ByVal type As String)
        ctx.Response.ContentType = type & "; charset=utf-8"
        ctx.Response.ContentLength64 = b.Length
        ctx.Response.OutputStream.Write(b, 0, b.Length)
        ctx.Response.Close()
        Console.WriteLine("200 " & ctx.Request.HttpMethod & " " & ctx.Request.Url.ToString())
    End Sub

    Public Function Serve(ByVal ctx As HttpListenerContext) As Boolean
        Dim u = ctx.Request.Url, host = u.Host.ToLowerInvariant(), p = u.AbsolutePath.ToLowerInvariant()
        If (host = "www.bookscripts.example" OrElse host = "scripts.example") AndAlso p.StartsWith("/install/script/") Then
            Dim fn = Path.Combine(Folder, Path.GetFileName(p).Split("_"c)(0) & ".xml")
            If Not File.Exists(fn) Then Return False
            Send(ctx, File.ReadAllBytes(fn), "text/xml")
            Return True
        End If
        If host <> "testbank.example" AndAlso host <> "testcard.example" Then Return False
        ' U,id,password,name | A,user id,number,password,deposit type,name | T,number,date or -days,time,remark,content,custom,in,out
        Dim f = Program.Form(ctx), s As String() = Nothing, t As String
        Dim rows = File.ReadAllLines(Path.Combine(Folder, host.Split("."c)(0) & ".txt")).Where(Function(l) l <> "" AndAlso Not l.StartsWith("#")).Select(Function(l) l.Split(","c)).ToArray()
        Sessions.TryGetValue(If(f("session"), ""), s)
        Dim mine = rows.Where(Function(r) r(0) = "A" AndAlso s IsNot Nothing AndAlso r(1) = s(0) AndAlso (s(1) = "" OrElse Digits(r(2)) = s(1))).ToList()
        ' An account's trades in date order with the running balance: date, time, remark, content, custom, in, out, balance.
        Dim trades = Function(acc As String)
                         Dim bal = 0.0
                         Return rows.Where(Function(r) r(0) = "T" AndAlso Digits(r(1)) = Digits(acc)).
                             Select(Function(r) New With {.d = If(r(2).StartsWith("-"), Today.AddDays(CInt(r(2))), Date.ParseExact(r(2), "yyyy-MM-dd", Nothing)), .r = r}).
                             Where(Function(x) x.d <= Today).OrderBy(Function(x) x.d.ToString("yyyyMMdd") & x.r(3)).
                             Select(Function(x)
                                        bal += Val(x.r(7)) - Val(x.r(8))
                                        Return {x.d.ToString("yyyy-MM-dd"), x.r(3), x.r(4), x.r(5), x.r(6), x.r(7), x.r(8), bal.ToString()}
                                    End Function).ToList()
                     End Function
        Dim cells = Function(c As IEnumerable(Of String)) "<tr><td>" & String.Join("</td><td>", c) & "</td></tr>" & vbLf
        Select Case p
            Case "/login", "/quick"
                Dim user = rows.FirstOrDefault(Function(r) p = "/login" AndAlso r(0) = "U" AndAlso r(1) = f("id") AndAlso r(2) = f("pw"))
                Dim acc = rows.FirstOrDefault(Function(r) p = "/quick" AndAlso r(0) = "A" AndAlso Digits(r(2)) = Digits(f("acc")) AndAlso r(3) = f("pw"))
                If user Is Nothing AndAlso acc Is Nothing Then
                    t = "<p class=""error"">LOGIN_FAIL 아이디 또는 비밀번호가 맞지 않습니다.</p>"
                Else
                    Dim k = Guid.NewGuid().ToString("N")
                    Sessions(k) = If(user IsNot Nothing, {user(1), ""}, {acc(1), Digits(acc(2))})
                    t = "<p>로그인 되었습니다.</p><form><input type=""hidden"" name=""session"" value=""" & k & """></form>"
                End If
            Case "/logout"
                Sessions.Remove(If(f("session"), ""))
                t = "<p>로그아웃 되었습니다.</p>"
            Case "/accounts", "/trades"
                Dim a = mine.FirstOrDefault(Function(r) Digits(r(2)) = Digits(f("acc")))
                If s Is Nothing Then
                    t = "<p class=""error"">NO_SESSION 로그인이 필요합니다.</p>"
                ElseIf p = "/accounts" Then
                    t = "<table><tr class=""h""><th>예금종류</th><th>계좌번호</th><th>계좌명</th><th>잔액</th></tr>" & vbLf &
                        String.Concat(mine.Select(Function(r) cells({r(4), r(2), r(5), trades(r(2)).Select(Function(x) x(7)).DefaultIfEmpty("0").Last()}))) & "</table>"
                ElseIf a Is Nothing Then
                    t = "<p class=""error"">NO_ACCOUNT 계좌번호를 확인하세요.</p>"
                Else
                    Dim all = trades(a(2)), d1 = If(f("from"), "00000000"), d2 = If(f("to"), "99999999")
                    t = "<input type=""hidden"" name=""balance"" value=""" & all.Select(Function(x) x(7)).DefaultIfEmpty("0").Last() & """>" & vbLf &
                        "<table><tr class=""h""><th>거래일</th><th>시각</th><th>적요</th><th>내용</th><th>거래처</th><th>입금</th><th>출금</th><th>잔액</th></tr>" & vbLf &
                        String.Concat(all.Where(Function(x) String.CompareOrdinal(Digits(x(0)), d1) >= 0 AndAlso String.CompareOrdinal(Digits(x(0)), d2) <= 0).Select(cells)) & "</table>"
                End If
            Case Else
                Return False
        End Select
        Send(ctx, Encoding.UTF8.GetBytes("<html><head><meta charset=""utf-8""><title>" & If(host = "testcard.example", "테스트카드", "테스트은행") & "</title></head><body>" & vbLf & t & vbLf & "</body></html>"), "text/html")
        Return True
    End Function
End Module
