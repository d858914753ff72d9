' Reconciles scraped account data with the book's trade tables and classifies trades.
' InsertBalanceMoney walks the refresh work lists and records each account's refresh date and
' balance position. It then compares the scraped balance figures with the sum of trades still
' flagged new, and passes any nonzero gap to UpdateBalanceMoney, which adjusts an existing balance
' trade or appends a new one. The keyword helpers turn one joined recordset row into a replacement
' item name plus a status, and getDragDropTradeType remaps a trade type when a trade moves between
' account parts. All queries go through mdDB on dlgMFile's connection and are scoped by its
' MBookID.
Imports ADODB

Imports sylaVio
Imports velraTra
Imports velreZa

Partial Public Class dlgTradeLists
    Inherits System.Windows.Forms.Form

#Region "거래 관련 Member(HTMLParse)"
    ''' <summary>
    ''' Maps a dragged trade's type to the type it takes on the target account. From a bank source,
    ''' a move onto an expense card turns income and spending into their internal counterparts and
    ''' leaves other types as they are. Any other target reduces every type to plain income or
    ''' spending.
    ''' </summary>
    Private Function getDragDropTradeType(ByVal isrcAccountPart As Integer, ByVal isrcTradeType As Integer, ByVal itgtAccountPart As Integer) As Integer
        If isrcAccountPart = ACCOUNTPART.BANK Then
            Select Case itgtAccountPart
                Case ACCOUNTPART.EXPENSECARD
                    Select Case isrcTradeType
                        Case TRADETYPE.INCOME : Return TRADETYPE.INTERNALCOME
                        Case TRADETYPE.SPENDING : Return TRADETYPE.INTERNALSPENDING
                        Case Else : Return isrcTradeType
                    End Select
                Case Else
                    Select Case isrcTradeType
                        Case TRADETYPE.INCOME : Return TRADETYPE.INCOME
                        Case TRADETYPE.SPENDING : Return TRADETYPE.SPENDING
                        Case TRADETYPE.INTERNALCOME : Return TRADETYPE.INCOME
                        ' Every type besides the three listed, INTERNALSPENDING included, falls to
                        ' SPENDING here.
                        Case Else : Return TRADETYPE.SPENDING
                    End Select
            End Select
        Else
            ' For a non-bank source the direction flips: income becomes spending or internal
            ' spending, and spending becomes income or internal come. For example, a card income
            ' moved onto a bank returns SPENDING.
            Select Case itgtAccountPart
                Case ACCOUNTPART.EXPENSECARD
                    Select Case isrcTradeType
                        Case TRADETYPE.INCOME : Return TRADETYPE.INTERNALSPENDING
                        Case TRADETYPE.SPENDING : Return TRADETYPE.INTERNALCOME
                        Case TRADETYPE.INTERNALCOME : Return TRADETYPE.INTERNALSPENDING
                        Case Else : Return TRADETYPE.INTERNALCOME
                    End Select
                Case Else
                    Select Case isrcTradeType
                        Case TRADETYPE.INCOME : Return TRADETYPE.SPENDING
                        Case TRADETYPE.SPENDING : Return TRADETYPE.INCOME
                        Case TRADETYPE.INTERNALCOME : Return TRADETYPE.SPENDING
                        Case Else : Return TRADETYPE.INCOME
                    End Select
            End Select
        End If
    End Function
    Private Function getAutoKeyChangeItemName(ByRef rst As Recordset, ByRef iStatus As Integer) As String
        iStatus = 2 : Dim awType = rst.Fields("akwconditionidx").Value
        ' The condition index picks the text test: FULL needs equality, SEARCH a substring, START
        ' a prefix, and any other value a suffix. Memo is tested before place, and each only when
        ' its flag is set.
        If awType = AUTOWORDCONDITION.FULL Then
            If CBool(rst.Fields("akwisitem").Value) AndAlso ((rst.Fields("onmemo").Value = rst.Fields("akwkeyword").Value)) Then
                Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso ((rst.Fields("ontuseplace").Value = rst.Fields("akwkeyword").Value)) Then
                Return rst.Fields("akwlowername").Value
            End If

        ElseIf awType = AUTOWORDCONDITION.SEARCH Then

            If CBool(rst.Fields("akwisitem").Value) AndAlso (rst.Fields("onmemo").Value.ToString).Contains(rst.Fields("akwkeyword").Value.ToString) Then
                Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso (rst.Fields("ontuseplace").Value.ToString).Contains(rst.Fields("akwkeyword").Value.ToString) Then
                Return rst.Fields("akwlowername").Value
            End If

        ElseIf awType = AUTOWORDCONDITION.START Then

            If CBool(rst.Fields("akwisitem").Value) AndAlso (rst.Fields("onmemo").Value.ToString).StartsWith(rst.Fields("akwkeyword").Value.ToString) Then
                Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso (rst.Fields("ontuseplace").Value.ToString).StartsWith(rst.Fields("akwkeyword").Value.ToString) Then
                Return rst.Fields("akwlowername").Value
            End If

        Else

            If CBool(rst.Fields("akwisitem").Value) AndAlso (rst.Fields("onmemo").Value.ToString).EndsWith(rst.Fields("akwkeyword").Value.ToString) Then
                Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso (rst.Fields("ontuseplace").Value.ToString).EndsWith(rst.Fields("akwkeyword").Value.ToString) Then
                Return rst.Fields("akwlowername").Value
            End If

        End If

        ' Money rules run only after no text rule has returned, in the order left, right, total,
        ' and the first hit wins. They compare the amount's string form with the keyword, so
        ' keyword "5000" matches 5000 but "5,000" does not.
        If CBool(rst.Fields("akwislmoney").Value) AndAlso (rst.Fields("ontlmoney").Value.ToString) = (rst.Fields("akwkeyword").Value.ToString) Then
            Return rst.Fields("akwlowername").Value
        ElseIf CBool(rst.Fields("akwisrmoney").Value) AndAlso (rst.Fields("ontrmoney").Value.ToString) = (rst.Fields("akwkeyword").Value.ToString) Then
            Return rst.Fields("akwlowername").Value
        ElseIf CBool(rst.Fields("akwistotal").Value) AndAlso (rst.Fields("onttotalmoney").Value.ToString) = (rst.Fields("akwkeyword").Value.ToString) Then
            Return rst.Fields("akwlowername").Value
        Else
            iStatus = 1 : Return rst.Fields("ontlowername").Value
        End If
    End Function
    ''' <summary>
    ''' Same rule evaluation for rows with td* fields, but memo and place tests lowercase both
    ''' sides, so keyword "Cafe" matches memo "my cafe" under SEARCH. IsApplay becomes True only on
    ''' a memo or place match; a money match returns akwlowername with iStatus 2 and IsApplay False.
    ''' The fallback name comes from lowername.
    ''' </summary>
    Private Function getAutoKeyChangeItemName(ByRef rst As Recordset, ByRef iStatus As Integer, ByRef IsApplay As Boolean) As String
        IsApplay = False : iStatus = 2
        Dim awType = rst.Fields("akwconditionidx").Value
        If awType = AUTOWORDCONDITION.FULL Then

            If CBool(rst.Fields("akwisitem").Value) AndAlso (LCase(rst.Fields("tdmemo").Value) = LCase(rst.Fields("akwkeyword").Value)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso (LCase(rst.Fields("tduseplace").Value) = LCase(rst.Fields("akwkeyword").Value)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If

        ElseIf awType = AUTOWORDCONDITION.SEARCH Then

            If CBool(rst.Fields("akwisitem").Value) AndAlso LCase(rst.Fields("tdmemo").Value.ToString).Contains(LCase(rst.Fields("akwkeyword").Value.ToString)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso LCase(rst.Fields("tduseplace").Value.ToString).Contains(LCase(rst.Fields("akwkeyword").Value.ToString)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If

        ElseIf awType = AUTOWORDCONDITION.START Then

            If CBool(rst.Fields("akwisitem").Value) AndAlso LCase(rst.Fields("tdmemo").Value.ToString).StartsWith(LCase(rst.Fields("akwkeyword").Value.ToString)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso LCase(rst.Fields("tduseplace").Value.ToString).StartsWith(LCase(rst.Fields("akwkeyword").Value.ToString)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If

        Else

            If CBool(rst.Fields("akwisitem").Value) AndAlso LCase(rst.Fields("tdmemo").Value.ToString).EndsWith(LCase(rst.Fields("akwkeyword").Value.ToString)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If
            If CBool(rst.Fields("akwisplace").Value) AndAlso LCase(rst.Fields("tduseplace").Value.ToString).EndsWith(LCase(rst.Fields("akwkeyword").Value.ToString)) Then
                IsApplay = True : Return rst.Fields("akwlowername").Value
            End If

        End If

        ' Amount comparisons use the same plain string equality as the other overload.
        If CBool(rst.Fields("akwislmoney").Value) AndAlso (rst.Fields("tdlmoney").Value.ToString) = (rst.Fields("akwkeyword").Value.ToString) Then
            Return rst.Fields("akwlowername").Value
        ElseIf CBool(rst.Fields("akwisrmoney").Value) AndAlso (rst.Fields("tdrmoney").Value.ToString) = (rst.Fields("akwkeyword").Value.ToString) Then
            Return rst.Fields("akwlowername").Value
        ElseIf CBool(rst.Fields("akwistotal").Value) AndAlso (rst.Fields("tdtmoney").Value.ToString) = (rst.Fields("akwkeyword").Value.ToString) Then
            Return rst.Fields("akwlowername").Value
        Else
            iStatus = 1 : Return rst.Fields("lowername").Value
        End If
    End Function
    ''' <summary>
    ''' Clears the new flag on every tradeinfoon row of the current book in one statement and
    ''' returns mdDB.ExecuteNonQuery's result. strServiceName does not enter the query.
    ''' </summary>
    Private Function ChangeSourceStatus(ByVal strServiceName As String) As Boolean
        Dim strQuery As String = "UPDATE tradeinfoon SET tiisnew=FALSE" & _
                                 " WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' AND tiisnew=TRUE"
        Return mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "신규->저장")
    End Function
    ''' <summary>
    ''' Stores the refresh date and balance position on the account row keyed by book ID, underscore
    ''' and account index, e.g. book "B1" and index 7 give aiidx "B1_7". Quotes in the date and book
    ''' ID are doubled for the SQL literal.
    ''' </summary>
    Private Function UpdateLastRefreshDate(ByVal iAccIDX As Long, ByVal strDate As String, ByVal iPos As Integer) As Boolean
        Dim strQuery As String = "UPDATE account SET airefreshdate='" & Replace(strDate, "'", "''") & "',aibalancepos=" & iPos & _
                    " WHERE aiidx='" & Replace(dlgMFile.MBookID, "'", "''") & "_" & iAccIDX.ToString & "'"
        Return mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "최종 조회일자")
    End Function
    Private Function InsertBalanceMoney() As Boolean
        ' strTradeIDX and bIsTopTrade are reassigned in every branch that reaches
        ' UpdateBalanceMoney, so no value carries over from a previous account.
        Dim bIsTopTrade As Boolean = False, dBalanceMoney As Double = 0, strTradeIDX As String
        Dim wkList As ScrapSheet, lstWk As Dictionary(Of String, REFRESHINFO).ValueCollection = dlgRWorkLists.Values
        For ix As Integer = 0 To lstWk.Count - 1
            wkList = lstWk(ix).riWorkList
            ' Failed scrapes are skipped entirely, including the refresh-date update.
            If (wkList.IsSuccess) Then
                UpdateLastRefreshDate(wkList.AccountIDX, wkList.RefreshDate, wkList.BalancePosition)
                ' NONE leaves the balance alone. TODAY passes an empty trade index and a
                ' today-dated flag. Any other position targets the account's first balance trade
                ' and marks a new one as a top trade.
                Select Case wkList.BalancePosition
                    Case BALANCEPOS.NONE : Continue For
                    Case BALANCEPOS.TODAY : strTradeIDX = "" : bIsTopTrade = False
                    Case Else : strTradeIDX = GetFirstBalanceTradeIDX(dlgMFile.MBookCon, wkList.AccountIDX, True) : bIsTopTrade = True
                End Select
                ' Gap is Account7 minus Account6, less the signed sum of new trades; e.g. 150000 −
                ' 100000 − 30000 = 20000 is passed on, while exactly 0 means nothing to adjust.
                dBalanceMoney = (wkList.Account7 - wkList.Account6) - getOnNewTradeSum(wkList.AccountIDX)
                If dBalanceMoney = 0 Then Continue For
                UpdateBalanceMoney(lstWk(ix), strTradeIDX, dBalanceMoney, bIsTopTrade)
            End If
        Next
        ' Returns True whatever the per-account outcomes were.
        Return True
    End Function
    ''' <summary>
    ''' Sums this account's new tradeinfoon rows, counting titotalmoney as positive when tilmoney
    ''' exceeds tirmoney and negative otherwise, so ties count negative. Rows (5000, 0, 5000) and
    ''' (0, 2000, 2000) give 3000.
    ''' </summary>
    Private Function getOnNewTradeSum(ByVal iAccountIDX As Long) As Double
        Dim rstTemp As Recordset = Nothing, strQuery As String
        strQuery = "SELECT SUM(IIF(tilmoney>tirmoney,titotalmoney,-titotalmoney)) AS tsum FROM tradeinfoon" & _
                   " WHERE aiidx='" & Replace(dlgMFile.MBookID, "'", "''") & "_" & iAccountIDX.ToString & "' AND tiisnew=TRUE" & vbCrLf
        ' An open failure, an empty result and a NULL sum from no matching rows all yield 0.
        If Not mdDB.OpenReadOnlyRecord(dlgMFile.MBookCon, rstTemp, strQuery) Then Return 0
        If (rstTemp.EOF() And rstTemp.BOF()) Then rstTemp.Close() : rstTemp = Nothing : Return 0
        rstTemp.MoveFirst()
        Dim dSum As Double = 0
        If Not DBNull.Value.Equals(rstTemp.Fields("tsum").Value) Then dSum = CDbl(rstTemp.Fields("tsum").Value)
        rstTemp.Close() : rstTemp = Nothing
        Return dSum
    End Function
    ''' <summary>
    ''' Expense and prepaid card parts take the internal types; every other part takes income or
    ''' spending. The sign flag picks between the two.
    ''' </summary>
    Private Function getBalanceTradeType(ByVal iAccountPart As Integer, ByVal IsPlus As Boolean) As Integer
        Select Case iAccountPart
            Case ACCOUNTPART.EXPENSECARD, ACCOUNTPART.PREPAIDCARD : Return IIf(IsPlus, TRADETYPE.INTERNALCOME, TRADETYPE.INTERNALSPENDING)
            Case Else : Return IIf(IsPlus, TRADETYPE.INCOME, TRADETYPE.SPENDING)
        End Select
    End Function
    ''' <summary>
    ''' Applies a balance gap to one trade. With exactly one matching tradeinfo row, that row's
    ''' signed amount, positive when tilmoney &gt;= tirmoney, gets dBalMoney added. Otherwise a new
    ''' row holding just the gap is appended. Either way the row is rewritten from the result's
    ''' sign.
    ''' </summary>
    Private Function UpdateBalanceMoney(ByVal wkLst As REFRESHINFO, ByVal iTrdIDX As String, ByVal dBalMoney As Double, ByVal IsTop As Boolean) As Boolean
        Dim rsTrade As Recordset = New Recordset, iTradeType As Integer, dSrcBalanceMoney As Double = 0
        Dim wkList As ScrapSheet = wkLst.riWorkList
        ' The dynamic, pessimistically locked cursor is opened for the in-place edit and AddNew
        ' below. On open failure nothing is written and False is returned.
        If Not mdDB.OpenQueryRecord(dlgMFile.MBookCon, rsTrade, "SELECT * FROM tradeinfo WHERE tiidx='" & Replace(iTrdIDX, "'", "''") & "'", CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) Then _
           rsTrade = Nothing : Return False

        If rsTrade.RecordCount = 1 Then

            rsTrade.MoveFirst()
            ' e.g. a row with tirmoney 10000 and titotalmoney 10000 counts as −10000, and a gap of
            ' 25000 gives 15000.
            dSrcBalanceMoney = CDbl(IIf(rsTrade.Fields("tilmoney").Value >= rsTrade.Fields("tirmoney").Value, rsTrade.Fields("titotalmoney").Value, -rsTrade.Fields("titotalmoney").Value) + dBalMoney)

        Else

            ' The user trade counter is raised and saved before use, so the new key is not handed
            ' out again.
            dlgMFile.UserKeyTrade += 1 : dlgMFile.UpdateUserKeyData(cMBFile.enumKEYUPDATETYPE.enum_KEY_TRADE)
            rsTrade.AddNew()
            ' Key is the book ID, an underscore, and the counter left-padded with zeros to 15
            ' digits: counter 42 becomes "_000000000000042" after the book ID.
            rsTrade.Fields("tiidx").Value = dlgMFile.MBookID & "_" & Strings.Right("000000000000000" & dlgMFile.UserKeyTrade.ToString, 15)
            rsTrade.Fields("aiidx").Value = dlgMFile.MBookID & "_" & wkList.AccountIDX.ToString
            rsTrade.Fields("tiorder").Value = dlgMFile.UserKeyTrade

            dSrcBalanceMoney = dBalMoney
            ' A top trade is dated December 31 of the year five years before Date1, which is
            ' earlier than Date1. Otherwise the row gets today's date as yyyy-MM-dd.
            rsTrade.Fields("tidate").Value = IIf(IsTop, DateSerial(Year(DateAdd(DateInterval.Year, -5, CDate2(wkList.Date1))), 12, 31), Format(Now, "yyyy-MM-dd"))
            rsTrade.Fields("titime").Value = "00:00"
            ' The remaining descriptive fields are blanked or zeroed, so a new row carries no
            ' card, tax or file data.
            rsTrade.Fields("tistatus").Value = TRADEVALIDATE.NORMAL
            rsTrade.Fields("ilidx").Value = ""
            rsTrade.Fields("tiremark").Value = ""
            rsTrade.Fields("ticardname").Value = ""
            rsTrade.Fields("ticardnumber").Value = ""
            rsTrade.Fields("tibiznumber").Value = ""
            rsTrade.Fields("titaxtype").Value = ""
            rsTrade.Fields("tibiztype").Value = ""
            rsTrade.Fields("tibiztypename").Value = ""
            rsTrade.Fields("titaxmoney").Value = 0
            rsTrade.Fields("tideduct").Value = ""
            rsTrade.Fields("tidate1").Value = ""
            rsTrade.Fields("uid").Value = dlgMFile.MBookID
            rsTrade.Fields("tiisaddfile").Value = False

        End If

        iTradeType = IIf(wkLst.riAccountTypeName = "신용카드", TRADETYPE.INTERNALSPENDING, IIf(wkLst.riAccountTypeName = "선불카드", TRADETYPE.INTERNALSPENDING, TRADETYPE.INTERNALCOME))
        ' The result's sign decides what is written. Nonnegative results go to tilmoney with the
        ' income adjustment memo; negative ones go to tirmoney as an absolute value with the
        ' spending memo. titotalmoney always holds the absolute value, so 15000 gives tilmoney
        ' 15000 and tirmoney 0.
        rsTrade.Fields("timemo").Value = IIf(dSrcBalanceMoney >= 0, "수입잔액맞추기", "지출잔액맞추기")
        rsTrade.Fields("tilmoney").Value = IIf(dSrcBalanceMoney >= 0, dSrcBalanceMoney, 0)
        rsTrade.Fields("tirmoney").Value = IIf(dSrcBalanceMoney >= 0, 0, Math.Abs(dSrcBalanceMoney))
        rsTrade.Fields("titotalmoney").Value = Math.Abs(dSrcBalanceMoney)
        ' Update commits the edited or new row before the recordset is closed.
        rsTrade.Update() : rsTrade.Close() : rsTrade = Nothing

        Return True
    End Function
#End Region


End Class
