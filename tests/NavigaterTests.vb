Imports System.IO
Imports System.Threading
Imports pelbeNo
Imports velraTra
Imports Xunit

''' <summary>017 Navigater's script rules, run on small scripts as 014 ScrapMon runs them; results read from the ScrapSheet.</summary>
Public Class NavigaterTests
    ''' <summary>
    ''' The definitions go between initxml and startscrap, and the body goes inside startscrap. The
    ''' script is written to a temporary file because the sheet takes a file name.
    ''' </summary>
    Private Shared Function Script(ByVal body As String, ByVal defs As String, ByVal kind As String) As String
        Dim f = Path.GetTempFileName()
        File.WriteAllText(f, "<script><initxml><navigate_type>" & kind & "</navigate_type></initxml>" & defs &
                          "<startscrap>" & body & "</startscrap><endscrap/></script>")
        Return f
    End Function

    ' As ScrapMon.WorkStart does: one Navigater per sheet, on an STA thread.
    Private Shared Function Run(ByVal body As String, Optional ByVal defs As String = "", Optional ByVal kind As String = "xml",
                                Optional ByVal sheet As ScrapSheet = Nothing) As ScrapSheet
        ' When no sheet is given, a default with AccountIDX 7 is used. Callers pass sheets
        ' carrying dates or an account number that the script reads as variables.
        sheet = If(sheet, New ScrapSheet With {.AccountIDX = 7})
        sheet.ScriptName = Script(body, defs, kind)
        ' Using disposes the Navigater after WorkStart. t.Join blocks until the run ends, so the
        ' sheet holds its final results when it is returned.
        Dim t As New Thread(Sub()
                                Using n As New Navigater With {.ScrapLst = sheet}
                                    n.WorkStart()
                                End Using
                            End Sub)
        t.SetApartmentState(ApartmentState.STA) : t.Start() : t.Join()
        File.Delete(sheet.ScriptName)
        Return sheet
    End Function

    Private Shared Function Remarks(ByVal s As ScrapSheet) As String
        ' The failure message carries the sheet's error number and status text.
        Assert.True(s.IsSuccess, s.OnErrorNumber & " " & s.OnStatusMessage)
        Return String.Join("|", s.TradeLists.Values.Select(Function(x) x.Remark))
    End Function

    Private Shared Function Row(ByVal remark As String) As String
        Return "<addtradelists><traderemark>" & remark & "</traderemark></addtradelists>"
    End Function

    <Fact>
    Public Sub VariablesAndNestedValues()
        ' Variable names ignore case. Name holds "  abcdef " with its spaces. n becomes "  abcdef
        ' -abc", where left(trim, 3) gives "abc". In k, characters 4 and 5 of n are "bc", which
        ' ucase turns into "BC". startdate_dash turns Date1 20240105 into 2024-01-05, while
        ' enddate keeps Date2 unchanged. urlencode gives %20 for the space and %21 for "!".
        Dim s = Run("<var name='Name'>  abcdef </var><var name='n'>{v:name}-{f:left(trim({v:NAME}),3)}</var>" &
                    "<var name='k'>{f:ucase({f:mid({v:n},4,2)})}</var>" &
                    Row("[{v:n}]") & Row("{v:k}") & Row("{v:startdate_dash}~{v:enddate}") & Row("{s:urlencode(a b!)}"),
                    sheet:=New ScrapSheet With {.Date1 = "20240105", .Date2 = "20240131"})
        Assert.Equal("[  abcdef -abc]|BC|2024-01-05~20240131|a%20b%21", Remarks(s))
    End Sub

    <Fact>
    Public Sub IfTakesTheTrueOrTheFalseBranch()
        ' With a = 7, "gt 10" is false, so the else branch gives "small". "in" is true because
        ' "abc" contains "b". An if without <then> treats the rows before <else> as the true
        ' branch. "ne 7" is false and has no else, so it adds nothing. With no operator, the
        ' values are compared for equality: x7 = x7.
        Dim s = Run("<var name='a'>7</var>" &
                    "<if source='{v:a}' operator='gt' value='10'><then>" & Row("big") & "</then><else>" & Row("small") & "</else></if>" &
                    "<if source='abc' operator='in' value='b'>" & Row("in") & "<else>" & Row("notin") & "</else></if>" &
                    "<if source='{v:a}' operator='ne' value='7'>" & Row("ne") & "</if>" &
                    "<if source='x{v:a}' value='x7'>" & Row("eq") & "</if>")
        Assert.Equal("small|in|eq", Remarks(s))
    End Sub

    <Fact>
    Public Sub ForWithExitForAndLoops()
        ' The for loop adds r1, r3 and r5, then exits at i = 7 before that row, leaving i at 7.
        ' The loop on n checks 0 < 3, increments n to 1 and adds L1, and so on up to L3. The
        ' second loop's k starts at 1, adds K1, and exits at k = 2.
        Dim s = Run("<for name='i' from='1' to='9' step='2'><if source='{v:i}' operator='ge' value='7'><exitfor/></if>" & Row("r{v:i}") & "</for>" &
                    Row("after{v:i}") &
                    "<var name='n'>0</var><loop name='n' source='{v:n}' operator='lt' value='3'>" & Row("L{v:n}") & "</loop>" &
                    "<loop name='k'><if source='{v:k}' value='2'><exitloop/></if>" & Row("K{v:k}") & "</loop>")
        Assert.Equal("r1|r3|r5|after7|L1|L2|L3|K1", Remarks(s))
    End Sub

    <Fact>
    Public Sub FunctionsTakeTheirParameters()
        ' Spaces around the parameter names are trimmed. The return sets m2, which stays set after
        ' the call, so 'plain' reads TEA from the last addrow call.
        Dim defs = "<function id='addrow' params='d, amt ,memo'><return name='m2'>{f:ucase({v:memo})}</return>" &
                   "<addtradelists><tradedate>{v:d}</tradedate><tradelmoney>{v:amt}</tradelmoney><traderemark>{v:m2}</traderemark></addtradelists></function>" &
                   "<function id='plain'>" & Row("plain {v:m2}") & "</function>"
        ' {v:two} is resolved to 2500 before the call. Both dash and dot dates come out as
        ' yyyy/MM/dd.
        Dim s = Run("<var name='two'>2500</var><callfunc>addrow(2024-01-02,1500,coffee)</callfunc>" &
                    "<callfunc>addrow(2024.01.03,{v:two},tea)</callfunc><call>//function[@id='plain']</call>", defs)
        Assert.Equal("COFFEE|TEA|plain TEA", Remarks(s))
        Dim t = s.TradeLists.Values.ToList()
        Assert.Equal({"2024/01/02", "2024/01/03"}, {t(0).TradeDate, t(1).TradeDate})
        Assert.Equal({1500.0, 2500.0}, {t(0).clMoney, t(1).clMoney})
    End Sub

    ' The whole path: ScrapMon runs the sheet, the page's rows become the ScrapSheet's trade list and TradeList is raised.
    <Fact>
    Public Sub PageRowsBecomeTheTradeList()
        ' The page has a header row and two data rows. In each data row, the cells are date,
        ' remark, money out, money in and balance.
        Const page = "<table><tr><th>date</th></tr><tr><td>2024-03-01</td><td>급여</td><td>0</td><td>1,000,000</td><td>1,250,000</td></tr>" &
                     "<tr><td>2024.03.05</td><td>카드대금</td><td>320,500</td><td>0</td><td>929,500</td></tr></table>"
        Dim sheet As New ScrapSheet With {.AccountIDX = 42, .RefreshType1 = "21"}
        ' The rows definition splits the string at each tr pair into row1..rowN and sets
        ' row_count. The for loop starts at 2 to skip the header row. reversetradelists puts the
        ' 03/05 row first.
        sheet.ScriptName = Script("<setstring><![CDATA[" & page & "]]></setstring><loadarrayvalue>//rows[@id='r']</loadarrayvalue>" &
            "<for name='i' from='2' to='{v:row_count}'><setstring>{v:row{v:i}}</setstring><addtradelists>" &
            "<tradedate>{p:gettagvalue(td,0,0)}</tradedate><traderemark>{p:gettagvalue(td,0,1)}</traderemark>" &
            "<tradelmoney>{p:gettagvalue(td,0,2)}</tradelmoney><tradermoney>{p:gettagvalue(td,0,3)}</tradermoney>" &
            "<traderemain>{p:gettagvalue(td,0,4)}</traderemain></addtradelists></for><reversetradelists/>",
            "<rows id='r' name='row' start='&lt;tr&gt;' end='&lt;/tr&gt;'/>", "xml")
        ' AccountIDX 42 is both the sheet's key in ScrapSheets and the value that TradeList
        ' raises.
        Dim sheets As New ScrapSheets : sheets.Add(sheet, 42)
        Dim mon As New velreZa.ScrapMon With {.ScrapLists = sheets}
        ' listed starts at -1 so that a missing TradeList event cannot pass as 42. The wait is
        ' capped at 30 seconds.
        Dim done As New ManualResetEvent(False), listed As Long = -1
        AddHandler mon.TradeList, Sub(i) listed = i
        AddHandler mon.OnJabCompleted, Sub() done.Set()
        mon.AAStart()
        Assert.True(done.WaitOne(30000))
        File.Delete(sheet.ScriptName)
        Assert.Equal(42, listed)
        Assert.Equal(ScrapSheet.enmStatus.enm_End, sheet.RefreshStatus)
        Assert.Equal("카드대금|급여", Remarks(sheet))
        Dim t = sheet.TradeLists("tradelists1")
        ' The commas are dropped from the amounts. tradelmoney maps to clMoney, tradermoney to
        ' crMoney and traderemain to RemainMoney.
        Assert.Equal({"2024/03/05", "320500", "0", "929500"}, {t.TradeDate, CStr(t.clMoney), CStr(t.crMoney), CStr(t.RemainMoney)})
        Assert.Equal(1000000.0, sheet.TradeLists("tradelists2").crMoney)
    End Sub

    <Fact>
    Public Sub SetErrorAndPageCheckFailTheSheet()
        ' seterror with number 0 does not stop the script, since the following if still runs.
        ' Error 731 ends it before Row("b") is added, so only "a" is listed.
        Dim s = Run("<var name='c'>NOPE</var>" & Row("a") & "<seterror number='0'>x</seterror>" &
                    "<if source='{v:c}' value='NOPE'><seterror number='731'>조회 실패 {v:c}</seterror></if>" & Row("b"))
        Assert.False(s.IsSuccess)
        Assert.Equal(ScrapSheet.enmStatus.enm_Error, s.RefreshStatus)
        Assert.Equal({"731", "조회 실패 NOPE"}, {CStr(s.OnErrorNumber), s.OnStatusMessage})
        Assert.Equal(1, s.TradeLists.Count)
        ' The page text contains 로그인, so pagecheck sets 512 and stops before any row is added.
        s = Run("<setstring>로그인 후 이용하세요</setstring><pagecheck result='512' notresult='0'>로그인</pagecheck>" & Row("never"))
        Assert.Equal({"512", "False", "0"}, {CStr(s.OnErrorNumber), CStr(s.IsSuccess), CStr(s.TradeLists.Count)})
    End Sub

    ' A card sheet's last three digits and a zero balance are read, and a repeated approval number keeps the later approval.
    <Fact>
    Public Sub CardDigitsZeroBalanceAndRepeatedApprovals()
        ' cardnumber_r3 takes the last three digits of Account1: "…3456" gives "456".
        Assert.Equal("456", Remarks(Run(Row("{v:cardnumber_r3}"), sheet:=New ScrapSheet With {.Account1 = "1234-5678-9012-3456"})))
        Assert.Equal("0", Remarks(Run("<signchangebalance>0</signchangebalance>" & Row("{v:accountbalance}"))))
        Dim a = Function(n As String) "<addapprovelists><tradenumber>" & n & "</tradenumber></addapprovelists>"
        ' The approval number A appears twice. duplicatecheck drops the earlier A, leaving the
        ' order B then A.
        Dim s = Run(a("A") & a("B") & a("A") & "<duplicatecheck>approvenumber</duplicatecheck>")
        Assert.True(s.IsSuccess, s.OnErrorNumber & " " & s.OnStatusMessage)
        Assert.Equal("B|A", String.Join("|", s.ApproveLists.Values.Select(Function(x) x.TradeNumber)))
    End Sub

    ' An unquoted input value ends at the tag's end, a line is cut at a two-character line key, and binaryencode
    ' writes every byte of mixed text as a hex pair.
    <Fact>
    Public Sub ParserReadsUnquotedValuesAndCrlfLines()
        ' The unquoted value k1 ends at ">". getlinevalue returns the whole line holding "key",
        ' with the line cut at the CR LF pair. In binaryencode, "a" and "b" give 61 and 62, and
        ' the Korean character gives its three UTF-8 bytes, each byte preceded by a space.
        Dim s = Run("<setstring><![CDATA[<input type=hidden name=session value=k1>]]></setstring>" & Row("{p:getinputvalue(session)}") &
                    "<setstring>l1&#13;&#10;key line&#13;&#10;l3</setstring>" & Row("[{p:getlinevalue(key,vbcrlf)}]") &
                    Row("[{p:binaryencode(ab가,true)}]"))
        Assert.Equal("k1|[key line]|[ 61 62 EA B0 80]", Remarks(s))
    End Sub

    ' One real request through smConnector to the web server stand-in (http_proxy), checked by its page checks.
    <Fact>
    Public Sub NavigateReadsThePageAndChecksIt()
        ' The request sends q = {v:w}. The page check fails with 530 unless the fetched page
        ' contains w.
        Const defs = "<navigate id='t'><host>http://www.portal-main.example</host><path>/web_prgs/getserverdatetime_xe.php</path>" &
                     "<method>GET</method><isasync>false</isasync><getdata><naviparam name='q'>{v:w}</naviparam></getdata>" &
                     "<pagecheck result='0' notresult='530'>{v:w}</pagecheck></navigate>"
        ' Reads the first two characters of the fetched page (xmlstring) and the query string that
        ' was sent (getdata), "q=OK".
        Dim s = Run("<var name='w'>OK</var><call>//navigate[@id='t']</call>" & Row("{f:left({v:xmlstring},2)}|{v:getdata}"), defs, "http")
        Assert.Equal("OK|q=OK", Remarks(s))
        ' With w = NOPE, the page check fails, so the sheet ends with 530 and no rows.
        s = Run("<var name='w'>NOPE</var><call>//navigate[@id='t']</call>" & Row("never"), defs, "http")
        Assert.Equal({"530", "False", "0"}, {CStr(s.OnErrorNumber), CStr(s.IsSuccess), CStr(s.TradeLists.Count)})
    End Sub
End Class
