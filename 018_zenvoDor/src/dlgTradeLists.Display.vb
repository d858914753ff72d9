' Moves newly scraped transactions from a temporary table into the user's trade ledger, and also
' builds the grid column lists and the scrape-error display. AddNewTradeON calls RefitTradeListOn,
' copies rows marked new from tradeinfotmp into tradeinfoon, then empties tradeinfotmp.
' MoveTradeLists matches the new tradeinfoon rows against auto-keywords to get a status and lower
' item, writes one tradeinfo row per trade, and collects opponent-account pairs. AddOpponentTrades
' then adds a mirrored trade for each pair. Trade ids come from the shared counter
' dlgMFile.UserKeyTrade, and UpdateUserKeyData must run after the counter is advanced.
Imports sylaVio.cMBFile

Partial Public Class dlgTradeLists
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns a comma-separated SELECT column list chosen by account type and, for Medicare, by
	''' account part; each list aliases a flag column or a constant TRUE as ischeck.
	''' </summary>
	Private Function MakeSelectClause(ByVal strServiceName As String, ByVal iAccountType As Integer, ByVal iAccountPart As Integer) As String
		
		Dim strClause As String = ""
		
		Select Case iAccountType
			
			' Medicare parts outside 1 to 12 get an empty clause.
			Case enmAccountType.ecMedicare
				
				' Each part picks the columns for its view; parts 9 and 11 share one list drawn
				' from mi-prefixed columns, part 10 uses mc-prefixed columns, and the rest use
				' ti-prefixed trade columns.
				Select Case iAccountPart
					' 출금 (나가는돈)
					Case 1
						strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,tiremark,tibiznumber,ticardnumber,timemo,tirmoney,titaxmoney,titotalmoney"
					
					' 입금 
					Case 2
						strClause = "tiidx,tiisnew AS ischeck,tidate,tiorder,tiremark,tibiznumber,ticardnumber,tibiztypename,tirmoney,titaxmoney,titotalmoney"

						' 할부이자 (2014.07.28 추가)
					Case 3
						strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,ticardnumber,ticardname,tilmoney,titaxmoney,titotalmoney"

					Case 4
						strClause = "tiidx,tiisnew AS ischeck,tidate,tiorder,ticardnumber,tiremark,tibiznumber,ticardname,tirmoney,titaxmoney,titotalmoney"

					' 할부금
					Case 5
						strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,ticardnumber,tiremark,tibiznumber,ticardname,tirmoney,titaxmoney,titotalmoney"

					Case 6
						strClause = "tiidx,tiisnew AS ischeck,tidate,tiorder,ticardnumber,tiremark,tibiznumber,ticardname,tirmoney,titaxmoney,titotalmoney"

					Case 7
						strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,ticardnumber,tiremark,tibiznumber,ticardname,tirmoney,titaxmoney,titotalmoney"

					Case 8
						strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,tidate1,ticardname,ticardnumber,tiremark,tilmoney,tirmoney"

					Case 9
						strClause = "miidx,TRUE AS ischeck,mipaydate,mitype,midoedate,miclaimdate,miselfmoney,mitreasurymoney,mitotalmoney,miincometax,miresidenttax,mitaxtotal,miclaimmoney"

					Case 10
						strClause = "mcidx,TRUE AS ischeck,mcenterdate,mcname,mcsupply,mcsupplynumber,mcunitprice,mcsupplymoney,mcexpireddate"

					Case 11
						strClause = "miidx,TRUE AS ischeck,mipaydate,mitype,midoedate,miclaimdate,miselfmoney,mitreasurymoney,mitotalmoney,miincometax,miresidenttax,mitaxtotal,miclaimmoney"

					Case 12
						strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,tidate1,ticardname,ticardnumber,tiremark,tilmoney,tirmoney"

				End Select

			Case enmAccountType.ecCard
				strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,tiremark,tibiznumber,ticardnumber,timemo,tirmoney,titaxmoney,titotalmoney"

			' Cash, securities and any other account type get the same nine-column list.
			Case enmAccountType.ecCash
				strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,timemo,tiremark,tilmoney,tirmoney"

			Case enmAccountType.ecSecurities
				strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,timemo,tiremark,tilmoney,tirmoney"

			Case Else
				strClause = "tiidx,tiisnew AS ischeck,tidate,titime,tiorder,timemo,tiremark,tilmoney,tirmoney"
		End Select

		' The result is returned by assigning to the function name.
		MakeSelectClause = strClause
	End Function
	
	''' <summary>
	''' Rebinds the grid to a new two-column error table, regenerates its columns from that table,
	''' sizes the error-number column, then adds the single error row through Display_ErrorData.
	''' </summary>
	Private Function Display_Error(ByRef pList As velraTra.ScrapSheet) As Boolean
		Dim dt As DataTable = New DataTable("typeerror")
		Dim dc(1) As DataColumn
		dc(0) = NewDataColumn("errnumber", "오류번호", "System.String")
		dc(1) = NewDataColumn("errmsg", "메시지", "System.String")
		
		dt.BeginInit()
		dt.Columns.AddRange(dc)
		dt.EndInit()
		
		gcTrade.DataSource = dt
		gvTrade.PopulateColumns()

		ColumnSize(gvTrade.Columns.Item("errnumber"), "", 60, 80, False)
		Return Display_ErrorData(pList)
	End Function
	
	''' <summary>
	''' Casts the grid's current data source to DataTable, so it must run after Display_Error has
	''' bound the typeerror table with errnumber and errmsg columns.
	''' </summary>
	Private Function Display_ErrorData(ByRef pList As velraTra.ScrapSheet) As Boolean
		Dim dt As DataTable = gcTrade.DataSource
		Dim dr As DataRow = dt.NewRow()
		dr.Item("errnumber") = pList.OnErrorNumber
		dr.Item("errmsg") = pList.OnStatusMessage
		dt.Rows.Add(dr)
		
		Return True
	End Function
	
	''' <summary>
	''' Publishes pending trades: each step's failure returns False and stops the later steps.
	''' </summary>
	Private Function AddNewTradeON() As Boolean

		' RefitTradeListOn runs before the insert, so it renumbers only rows already in
		' tradeinfoon marked new, not the rows this insert adds.
		If RefitTradeListOn() = False Then Return False
		Dim strQuery As String
		Dim iRet As Boolean = False
		
		strQuery = "INSERT INTO tradeinfoon (tiidx,aiidx,tiorder,tidate,titime,tidayname,tistatus,tiisnew,ilidx,tilmoney,tirmoney,tiremark,ticardname,ticardnumber,tibiznumber,titaxtype,tibiztype,tibiztypename,titaxmoney,titotalmoney,tideduct,tidate1,timemo,uid)" & vbCrLf
		' Only rows flagged tiisnew for this user are copied; apostrophes in the user id are
		' doubled so the quoted literal stays intact.
		strQuery &= "SELECT tiidx,aiidx,tiorder,tidate,titime,tidayname,tistatus,tiisnew,ilidx,tilmoney,tirmoney,tiremark,ticardname,ticardnumber,tibiznumber,titaxtype,tibiztype,tibiztypename,titaxmoney,titotalmoney,tideduct,tidate1,timemo,uid FROM tradeinfotmp WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND tiisnew=TRUE"
		
		If ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "신규 내역 원장(ALL)추가") = False Then Return False
		
		' 임시 내역 모두 삭제
		strQuery = "DELETE * FROM tradeinfotmp WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "'"
		
		' Reached only when the insert succeeded, so the temporary rows are not removed if copying
		' failed.
		Return ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "임시 내역 삭제")
	End Function
	
	' 2012.03.23 추가
	Private Function RefitTradeListOn() As Boolean
		' Reassigns tiidx and tiorder on this user's new tradeinfoon rows in date, time and order
		' sequence, using a locked updatable recordset and the shared trade counter.
		Dim rs As New ADODB.Recordset
		Dim strQuery As String = "SELECT * FROM tradeinfoon WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND tiisnew=TRUE ORDER BY tidate,titime,tiorder"
		If OpenQueryRecord(dlgMFile.MBookCon, rs, strQuery, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) = False Then
			rs = Nothing
			Return False
		End If
		
		' With no rows the counter is untouched, so nothing needs persisting and the method
		' succeeds.
		If rs.RecordCount <= 0 Then
			rs.Close()
			rs = Nothing
			Return True
		End If
		
		rs.MoveFirst()
		Do Until rs.EOF
			dlgMFile.UserKeyTrade += 1
			' The id is the book id, an underscore and the counter left-padded with zeros to 15
			' digits; counter 42 gives suffix 000000000000042.
			rs.Fields("tiidx").Value = dlgMFile.MBookID & "_" & Strings.Right("000000000000000" & dlgMFile.UserKeyTrade.ToString, 15)
			rs.Fields("tiorder").Value = dlgMFile.UserKeyTrade
			rs.Update()
			rs.MoveNext()
		Loop
		
		' Saves the advanced counter so later id generation continues after the last number used
		' here.
		dlgMFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_TRADE)
		rs.Close()
		
		Return True
	End Function
	
	Private Function MoveTradeLists(ByRef pFrm As dlgProg) As Boolean
		
		
		' Builds a two-branch UNION ALL query that pairs each new trade with matching
		' auto-keywords; tistatus is 1 when no keyword matched and 2 when one did.
		Dim rsz As ADODB.Recordset
		Dim rsv As ADODB.Recordset = Nothing
		
		' 2012.05.16 상대거래내역 검색 추가
		Dim strQuery As String = "SELECT trd.tiidx,trd.aiidx,trd.tiorder,trd.tidate,trd.titime,trd.tidayname,IIF(ISNULL(akw.akwidx),1,IIF(akw.akwidx='',1,2)) AS [tistatus],"
		
		' 2012.03.23 하위항목 조건 추가 (UID - 무)
		strQuery &= "IIF(trd.ilidx='',IIF(ISNULL(akw.ilidx),'',CHOOSE(CINT(RIGHT(akw.iuidx,1)),IIF(trd.tilmoney<>0,akw.ilidx,''),IIF(trd.tirmoney<>0,akw.ilidx,''),akw.ilidx)),trd.ilidx) AS [loweridx],"
		
		' loweridx keeps a trade's existing ilidx; otherwise it takes the keyword's ilidx
		' according to the last digit of iuidx, where 1 applies it only when tilmoney is nonzero,
		' 2 only when tirmoney is nonzero, and 3 always.
		strQuery &= "trd.tilmoney,trd.tirmoney,trd.tiremark,trd.ticardname,trd.ticardnumber,trd.tibiznumber,"
		strQuery &= "trd.titaxtype,trd.tibiztype,trd.tibiztypename,trd.titaxmoney,trd.titotalmoney,trd.tideduct,trd.tidate1,trd.timemo,'" & Replace(dlgMFile.MBookID, "'", "''") & "' AS [uid],'' AS [titagvalue],FALSE AS [tiisaddfile],IIF(ISNULL(akw.akwopponentidx),'',akw.akwopponentidx) AS [akwopponentidx]" & vbCrLf
		strQuery &= "FROM (SELECT * FROM tradeinfoon WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND tiisnew=TRUE)  AS trd LEFT JOIN"
		strQuery &= " (SELECT akk.*,il.iuidx FROM "

		' 계좌 유형의 키워드(계좌구분이 TRUE인 항목)와 LEFT JOIN
		strQuery &= "(SELECT * FROM autokeyword WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND akwallaccount=TRUE) AS akk LEFT JOIN itemlower AS il ON (akk.ilidx=il.ilidx)"
		
		strQuery &= ") AS akw" & vbCrLf
		
		' akwconditionidx selects the match rule: 0 contains, 1 equals, 2 starts with, 3 ends
		' with; keyword ABC with condition 2 becomes tiremark LIKE 'ABC%'.
		strQuery &= "ON"

		' 거래 문자열의 키워드와 비교
		strQuery &= " CHOOSE(akw.akwconditionidx+1,trd.tiremark LIKE '%' & akw.akwkeyword & '%',trd.tiremark=akw.akwkeyword,trd.tiremark LIKE akw.akwkeyword & '%',trd.tiremark LIKE '%' & akw.akwkeyword)" & vbCrLf


		' The first branch is a LEFT JOIN, so every new trade appears at least once; this second
		' branch adds rows only for keywords limited to specific accounts.
		strQuery += "UNION ALL "
		' 2012.03.23 하위항목 조건 추가 (UID - 무)
		strQuery += "SELECT trd.tiidx,trd.aiidx,trd.tiorder,trd.tidate,trd.titime,trd.tidayname,IIF(ISNULL(akw.akwidx),1,IIF(akw.akwidx='',1,2)) AS [tistatus],IIF(trd.ilidx='',IIF(ISNULL(akw.ilidx),'',CHOOSE(CINT(RIGHT(akw.iuidx,1)),IIF(trd.tilmoney<>0,akw.ilidx,''),IIF(trd.tirmoney<>0,akw.ilidx,''),akw.ilidx)),trd.ilidx) AS [loweridx],"
		strQuery += "trd.tilmoney,trd.tirmoney,trd.tiremark,trd.ticardname,trd.ticardnumber,trd.tibiznumber,"
		strQuery += "trd.titaxtype,trd.tibiztype,trd.tibiztypename,trd.titaxmoney,trd.titotalmoney,trd.tideduct,trd.tidate1,trd.timemo,'" & Replace(dlgMFile.MBookID, "'", "''") & "' AS [uid],'' AS [titagvalue],FALSE AS [tiisaddfile],IIF(ISNULL(akw.akwopponentidx),'',akw.akwopponentidx) AS [akwopponentidx]" & vbCrLf
		strQuery += "FROM ((" & _
			"SELECT akk.*,il.iuidx FROM (SELECT * FROM autokeyword WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND akwallaccount=FALSE) AS akk LEFT JOIN itemlower AS il ON akk.ilidx=il.ilidx" & _
			") AS akw LEFT JOIN autokeyaccount AS aka ON akw.akwidx=aka.akwidx)"

		' Account-limited keywords reach trades through autokeyaccount by account id, and the
		' WHERE clause then keeps only trades whose remark matches.
		strQuery += " LEFT JOIN (SELECT * FROM tradeinfoon WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND tiisnew=TRUE)  AS trd ON aka.aiidx=trd.aiidx" & vbCrLf


		strQuery += "WHERE"
		strQuery += " CHOOSE(akw.akwconditionidx+1,trd.tiremark LIKE '%' & akw.akwkeyword & '%',trd.tiremark=akw.akwkeyword,trd.tiremark LIKE akw.akwkeyword & '%',trd.tiremark LIKE '%' & akw.akwkeyword)" & vbCrLf
		' Sorting by loweridx descending within each tiidx puts a row with a non-empty lower item
		' before empty ones, because only the first row per trade is stored.
		strQuery += "ORDER BY trd.tiidx ASC,[loweridx] DESC"

		
		If OpenReadOnlyRecord(dlgMFile.MBookCon, rsv, strQuery) = False Then Return False
		
		' 신규 내역이 없으면
		If rsv.RecordCount <= 0 Then
			rsv.Close()
			rsv = Nothing
			Return True
		End If
		
		Dim i As Integer
		Dim strProcTid As String
		
		rsz = New ADODB.Recordset
		strProcTid = ""
		strQuery = "SELECT * FROM tradeinfo WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "'"
		
		' tradeinfo is opened for locked updates; on failure the already open keyword recordset is
		' closed first.
		If OpenQueryRecord(dlgMFile.MBookCon, rsz, strQuery, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) = False Then
			rsv.Close()
			rsv = Nothing
			Return False
		End If
		
		' The total counts joined rows, so a trade matched by several keywords adds more than one
		' to the total while the step advances only once per trade.
		pFrm.ProgTotal = rsv.RecordCount
		pFrm.ProgMSG = "[" & rsv.RecordCount.ToString & "]개의 신규 내역을 저장합니다."
		
		' 2016.03.16
		Dim arLists As ArrayList
		' --------------------
		
		rsv.MoveFirst()
		
		' 2016.03.16 추가
		arLists = New ArrayList
		arLists.Clear()
		' --------------------
		
		For i = 0 To rsv.RecordCount - 1
			
			
			' Only the first row of each tiidx is written; the following rows for the same trade
			' are skipped, relying on the ORDER BY grouping.
			If rsv.Fields("tiidx").Value <> strProcTid Then
				
				pFrm.ProgCurrentStep = i + 1
				
				rsz.AddNew()
				
				rsz.Fields("tiidx").Value = rsv.Fields("tiidx").Value
				rsz.Fields("aiidx").Value = rsv.Fields("aiidx").Value
				rsz.Fields("tiorder").Value = rsv.Fields("tiorder").Value
				rsz.Fields("tidate").Value = rsv.Fields("tidate").Value
				rsz.Fields("titime").Value = rsv.Fields("titime").Value
				rsz.Fields("tistatus").Value = rsv.Fields("tistatus").Value
				' The computed loweridx, not the original trade ilidx, becomes the stored ilidx.
				rsz.Fields("ilidx").Value = rsv.Fields("loweridx").Value
				rsz.Fields("tilmoney").Value = rsv.Fields("tilmoney").Value
				rsz.Fields("tirmoney").Value = rsv.Fields("tirmoney").Value
				rsz.Fields("tiremark").Value = rsv.Fields("tiremark").Value
				rsz.Fields("ticardname").Value = rsv.Fields("ticardname").Value
				rsz.Fields("ticardnumber").Value = rsv.Fields("ticardnumber").Value
				rsz.Fields("tibiznumber").Value = rsv.Fields("tibiznumber").Value
				rsz.Fields("titaxtype").Value = rsv.Fields("titaxtype").Value
				rsz.Fields("tibiztype").Value = rsv.Fields("tibiztype").Value
				rsz.Fields("tibiztypename").Value = rsv.Fields("tibiztypename").Value
				rsz.Fields("titaxmoney").Value = rsv.Fields("titaxmoney").Value
				rsz.Fields("titotalmoney").Value = rsv.Fields("titotalmoney").Value
				rsz.Fields("tideduct").Value = rsv.Fields("tideduct").Value
				rsz.Fields("tidate1").Value = rsv.Fields("tidate1").Value
				rsz.Fields("timemo").Value = rsv.Fields("timemo").Value
				rsz.Fields("uid").Value = rsv.Fields("uid").Value
				rsz.Fields("titagvalue").Value = rsv.Fields("titagvalue").Value
				rsz.Fields("tiisaddfile").Value = rsv.Fields("tiisaddfile").Value
				
				rsz.Update()
				
				strProcTid = rsv.Fields("tiidx").Value

				' 2016.03.16 추가
				' 해당 거래가 저장되었을 때 상대거래 대상이 있으면
				If Not DBNull.Value.Equals(rsv.Fields("akwopponentidx").Value) Then
					' Each entry is "opponentAccountId,tradeId", taken only from the row that was
					' written for that trade.
					If rsv.Fields("akwopponentidx").Value <> "" Then
						arLists.Add(Trim("" & rsv.Fields("akwopponentidx").Value) & "," & Trim("" & rsz.Fields("tiidx").Value))
					End If
				End If
				' ------------------------------------------------------
			End If
			
			
			rsv.MoveNext()
			
		Next
		
		' Both recordsets are closed before opponent trades are added, so the new tradeinfo rows
		' are already saved when AddOpponentTrades reads them back.
		rsz.Close()
		rsz = Nothing
		rsv.Close()
		rsv = Nothing
		
		' 2016.03.16 추가
		Return AddOpponentTrades(arLists)
		
	End Function
	
	' 2016.03.16 신규 내역에 대한 상대거래 추가
	' 파라메타: 거래ID ArrayList
	'   거래정보 [계좌ID,거래ID] 배열로 구성됨
	Private Function AddOpponentTrades(ByRef arLists As ArrayList) As Boolean
		' 추가할 거래가 없으면 종료
		If arLists.Count = 0 Then Return True
		
		' For each "account,trade" entry, copies the saved trade into the opponent account with
		' debit and credit swapped and a fresh id, skipping accounts whose type part is 10.
		Dim i, j As Integer
		Dim rs, rsz As ADODB.Recordset
		Dim strData, strAcc, strTid As String
		Dim strQuery As String
		
		rsz = New ADODB.Recordset
		
		Try
			' The table is opened directly with a keyset cursor; the tiidx index is set only when
			' the provider supports index, seek and adding records.
			rsz.CursorLocation = ADODB.CursorLocationEnum.adUseServer
			rsz.Open("tradeinfo", dlgMFile.MBookCon, _
			         ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic, _
			         ADODB.CommandTypeEnum.adCmdTableDirect)
			
			If rsz.Supports(ADODB.CursorOptionEnum.adIndex) And _
				   rsz.Supports(ADODB.CursorOptionEnum.adSeek) And _
				   rsz.Supports(ADODB.CursorOptionEnum.adAddNew) Then
				rsz.Index = "tiidx"
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "상대거래 추가 오류")
			rsz = Nothing
			Return False
		End Try
		
		For i = 0 To arLists.Count - 1
			
			strData = arLists.Item(i).ToString()
			strAcc = strData.Split(","c)(0)
			strQuery = "SELECT att.atpart FROM account AS ai LEFT JOIN accounttype AS att ON ai.atidx=att.atidx " & _
				"WHERE ai.aiidx='" & Replace(strAcc, "'", "''") & "'"
			
			' Val turns an empty or non-numeric lookup result into 0, so an unknown account is
			' treated like any other non-10 part.
			j = Val(FindFieldValue(dlgMFile.MBookCon, strQuery, "atpart"))
			
			If j = 10 Then
				Continue For
			End If
			
			' The entry's second field is the tiidx written by MoveTradeLists, used to re-read the
			' stored trade with its account type.
			strTid = strData.Split(","c)(1)
			strQuery = "SELECT att.atpart,ti.* FROM " & _
				"(tradeinfo AS ti LEFT JOIN account AS acc ON ti.aiidx=acc.aiidx)" & _
				" LEFT JOIN accounttype AS att ON acc.atidx=att.atidx " & _
				"WHERE ti.tiidx='" & Replace(strTid, "'", "''") & "'"
			
			rs = New ADODB.Recordset
			If OpenQueryRecord(dlgMFile.MBookCon, rs, strQuery, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) = False Then
				rs = Nothing
				Continue For
			End If
			
			' Entries whose trade cannot be opened or found are skipped without advancing the id
			' counter.
			If rs.RecordCount = 0 Then
				rs.Close()
				rs = Nothing
				Continue For
			End If
			
			' 거래내역을 읽음
			rs.MoveFirst()
			
			' 거래 정보 추가
			rsz.AddNew()
			
			dlgMFile.UserKeyTrade += 1
			
			' Uses the same 15-digit zero-padded counter scheme as RefitTradeListOn, so opponent
			' ids continue the shared sequence.
			rsz.Fields("tiidx").Value = dlgMFile.MBookID & "_" & Strings.Right("000000000000000" & dlgMFile.UserKeyTrade.ToString, 15)
			rsz.Fields("aiidx").Value = strAcc
			rsz.Fields("tiorder").Value = dlgMFile.UserKeyTrade
			rsz.Fields("tidate").Value = rs.Fields("tidate").Value
			rsz.Fields("titime").Value = rs.Fields("titime").Value
			' Status maps 0 to 0 and both 1 and 2 to 2; a source trade with status 1 gives an
			' opponent with status 2.
			rsz.Fields("tistatus").Value = Choose(rs.Fields("tistatus").Value + 1, 0, 2, 2)
			rsz.Fields("ilidx").Value = ""
			' tilmoney and tirmoney are swapped so the opponent records the opposite side of the
			' same amount.
			rsz.Fields("tilmoney").Value = rs.Fields("tirmoney").Value
			rsz.Fields("tirmoney").Value = rs.Fields("tilmoney").Value
			rsz.Fields("tiremark").Value = rs.Fields("tiremark").Value
			rsz.Fields("ticardname").Value = rs.Fields("ticardname").Value
			rsz.Fields("ticardnumber").Value = rs.Fields("ticardnumber").Value
			rsz.Fields("tibiznumber").Value = rs.Fields("tibiznumber").Value
			rsz.Fields("titaxtype").Value = rs.Fields("titaxtype").Value
			rsz.Fields("tibiztype").Value = rs.Fields("tibiztype").Value
			rsz.Fields("tibiztypename").Value = rs.Fields("tibiztypename").Value
			rsz.Fields("titaxmoney").Value = rs.Fields("titaxmoney").Value
			rsz.Fields("titotalmoney").Value = rs.Fields("titotalmoney").Value
			rsz.Fields("tideduct").Value = rs.Fields("tideduct").Value
			rsz.Fields("tidate1").Value = rs.Fields("tidate1").Value
			rsz.Fields("timemo").Value = rs.Fields("timemo").Value
			rsz.Fields("uid").Value = rs.Fields("uid").Value
			rsz.Fields("titagvalue").Value = rs.Fields("titagvalue").Value
			rsz.Fields("tiisaddfile").Value = rs.Fields("tiisaddfile").Value
			
			rsz.Update()
			
			rs.Close()
			rs = Nothing
		Next
		
		' 거래ID 키 값 갱신
		dlgMFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_TRADE)
		
		rsz.Close()
		rsz = Nothing
		
		' Returns True once the loop ends, even if some entries were skipped.
		AddOpponentTrades = True
		
	End Function
	
End Class
