Imports velraTra

Partial Public Class dlgTradeLists

    ' Shows the focused ledger's trades and money again, as a click on the list does.
    Private Sub DisplayFocusedRowData()
        Dim idx As Object = Me.gvLists.GetFocusedRowCellValue("accountidx")
        ' No focused row, or an empty cell, leaves the display unchanged.
        If idx Is Nothing OrElse IsDBNull(idx) Then Exit Sub
        If DisplayTradeData(idx) Then
            ' Scrolls to the last trades. For example, 100 rows, a grid height of 200 and a row
            ' height of 20 give 100 - 10 + 2 = 92.
            Me.gvTrade.TopRowIndex = Me.gvTrade.RowCount - (Me.gcTrade.Height \ Me.gvTrade.RowHeight) + 2
            DisplayMoney(idx)
        End If
        setFocusedIDXRow()
    End Sub

    ' Writes the fetched trades that tradeinfoon does not hold yet to tradeinfotmp as new (checked) rows;
    ' OutData1 gets their count.
    Private Sub SaveNewData(ByVal pList As ScrapSheet, ByVal pFrm As dlgProg)
        Dim aiidx As String = pList.InETC1 & "_" & pList.AccountIDX.ToString
        ' Keeps a count for each stored trade key, so identical trades are matched one for one.
        ' With two equal stored rows and three fetched rows, one row is inserted.
        Dim known As New Dictionary(Of String, Integer)
        Dim rs As ADODB.Recordset = RunParamSQL("SELECT tidate,titime,tilmoney,tirmoney,tiremark FROM tradeinfoon WHERE aiidx=?", aiidx)
        Do While Not rs.EOF
            Dim k As String = TradeKey(rs.Fields("tidate").Value, rs.Fields("titime").Value, rs.Fields("tilmoney").Value, rs.Fields("tirmoney").Value, rs.Fields("tiremark").Value)
            known(k) = If(known.ContainsKey(k), known(k), 0) + 1
            rs.MoveNext()
        Loop
        ' date, time, in, out, remark, memo, card name, card number, business number
        Dim rows As New List(Of Object())
        If pList.TradeLists IsNot Nothing Then
            For Each t As cTradeList In pList.TradeLists.Values
                rows.Add(New Object() {t.TradeDate, t.TradeTime, t.clMoney, t.crMoney, t.Remark, t.Content, "", "", ""})
            Next
        End If
        If pList.ApproveLists IsNot Nothing Then
            For Each t As cApproveList In pList.ApproveLists.Values
                ' Approvals have 0 for money in, and their amount as money out.
                rows.Add(New Object() {t.TradeDate, t.TradeTime, 0.0, t.TradeMoney, t.Custom, t.TradeItem, t.OrganName, t.CardNo, t.CustomNumber})
            Next
        End If
        Dim n As Integer = 0
        pFrm.ProgMSG = "[" & rows.Count.ToString & "]개의 조회 내역을 확인합니다."
        For Each r As Object() In rows
            Dim dt As Date = CDate2(r(0)), k As String = TradeKey(dt, r(1), r(2), r(3), r(4))
            ' A fetched row that matches a stored one uses up one count and is not inserted.
            If known.ContainsKey(k) AndAlso known(k) > 0 Then known(k) -= 1 : Continue For
            dlgMFile.UserKeyTrade += 1
            ' tiidx is MBookID, "_" and the counter padded to 15 digits, such as
            ' "000000000000042". The total column is the absolute value of in plus out.
            RunParamSQL("INSERT INTO tradeinfotmp (tiidx,aiidx,tiorder,tidate,titime,tidayname,tistatus,tiisnew,ilidx,tilmoney,tirmoney,tiremark,ticardname,ticardnumber,tibiznumber,titaxtype,tibiztype,tibiztypename,titaxmoney,titotalmoney,tideduct,tidate1,timemo,uid)" &
                        " VALUES (?,?,?,?,?,'',?,?,'',?,?,?,?,?,?,'','','',0,?,'','',?,?)",
                        dlgMFile.MBookID & "_" & Strings.Right("000000000000000" & dlgMFile.UserKeyTrade.ToString, 15), aiidx, CDbl(dlgMFile.UserKeyTrade),
                        dt, CStr(r(1)), CDbl(TRADEVALIDATE.NORMAL), True, CDbl(r(2)), CDbl(r(3)), CStr(r(4)), CStr(r(6)), CStr(r(7)), CStr(r(8)),
                        Math.Abs(CDbl(r(2)) + CDbl(r(3))), CStr(r(5)), dlgMFile.MBookID)
            n += 1
        Next
        ' The counter is saved only when something was inserted.
        If n > 0 Then dlgMFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_TRADE)
        pList.OutData1 = n.ToString
    End Sub

    Private Function TradeKey(ByVal d As Object, ByVal t As Object, ByVal l As Object, ByVal r As Object, ByVal rm As Object) As String
        ' Amounts go through Val, so "1000" and 1000.0 give the same key. The date uses only
        ' yyyyMMdd.
        Return Format(CDate(d), "yyyyMMdd") & vbTab & Trim("" & t) & vbTab & Val("" & l) & vbTab & Val("" & r) & vbTab & Trim("" & rm)
    End Function

    Private Function RunParamSQL(ByVal strSQL As String, ByVal ParamArray vals() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = dlgMFile.MBookCon
        cmd.CommandText = strSQL
        ' Values bind to the "?" marks in order. Date, Boolean and Double values get their own
        ' types and everything else is sent as text, which is why callers wrap numbers in CDbl.
        For Each v As Object In vals
            Dim t As ADODB.DataTypeEnum = ADODB.DataTypeEnum.adVarWChar
            If TypeOf v Is Date Then t = ADODB.DataTypeEnum.adDate
            If TypeOf v Is Boolean Then t = ADODB.DataTypeEnum.adBoolean
            If TypeOf v Is Double Then t = ADODB.DataTypeEnum.adDouble
            cmd.Parameters.Append(cmd.CreateParameter("", t, ADODB.ParameterDirectionEnum.adParamInput, Len("" & v) + 1, v))
        Next
        Return cmd.Execute()
    End Function

End Class
