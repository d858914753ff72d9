' Supports the trade-entry screens with lookups against an Access-style database: holiday names,
' item names and class types, an account's balance before a date, and the next trade order number.
' A textbox plus ListBoxControl pair forms an autocomplete: KeyUpEventHandle calls SetListData on
' Ctrl+Down to fill the list from the item tables, then SelectedListData to cycle through it. All
' item queries join itemclass, itemupper and itemlower the same way and match on il.lowername.
' getFormType picks which input form to use from an account's part and business type.
Imports DevExpress.XtraEditors

Module mdTrade

    ''' <summary>
    ''' The members after the first take implicit values, so card is 1, business income 2 and
    ''' business outcome 3.
    ''' </summary>
    Enum INPUTFORMTYPE
        ENUM_INPUT_BANK = 0     '은행
        ENUM_INPUT_CARD         '카드
        ENUM_INPUT_BIZ_INCOME   '사업수입
        ENUM_INPUT_BIZ_OUTCOME  '사업지출
    End Enum

    Friend Function ReadHolidayName(ByRef con As ADODB.Connection, ByVal dtDate As DateTime) As String
        Dim rs As ADODB.Recordset = Nothing
        Dim strHolName As String = ""
        Dim strSQL As String = ""

        ' The # delimiters are Access date-literal syntax, so the date is formatted as yyyy-MM-dd
        ' with the time dropped.
        strSQL = "SELECT * FROM holidayinfo WHERE holdate=#" & Format(dtDate, "yyyy-MM-dd") & "#"
        If OpenReadOnlyRecord(con, rs, strSQL) = False Then
            Return ""
        Else
            If Not (rs.EOF And rs.BOF) Then
                rs.MoveFirst()
                ' Concatenating with "" turns a DBNull holname into an empty string; only the
                ' first matching row is used.
                strHolName = Trim("" & rs.Fields("holname").Value)
            End If
            rs.Close()
            rs = Nothing
            Return strHolName
        End If

    End Function

    '키버튼을 눌렀을 때의 처리
    Friend Function KeyUpEventHandle(ByRef con As ADODB.Connection, _
                                     ByRef pLB As DevExpress.XtraEditors.ListBoxControl, _
                                     ByRef pTXT As DevExpress.XtraEditors.TextEdit, _
                                     ByRef pNextF As Object, _
                                     ByVal iEditType As Integer, _
                                     ByVal e As System.Windows.Forms.KeyEventArgs, _
                                     ByVal iItemType As Integer) As Boolean
        ' Any exception is swallowed, and the function returns True whatever happens.
        Try
            ' Ctrl+Down fills the list with names matching the textbox text and shows the list
            ' only when at least one row came back.
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                If e.KeyCode = Keys.Down Then
                    pLB.Visible = SetListData(con, pLB, Trim(pTXT.EditValue), iEditType, iItemType)
                End If
            Else

                ' While the list is showing, Up and Down copy the newly selected entry into the
                ' textbox and select it for overtyping, Enter accepts the current item and moves
                ' focus on, and Escape only hides the list.
                If pLB.Visible = True Then
                    Select Case e.KeyCode
                        Case Keys.Down
                            pTXT.EditValue = SelectedListData(pLB, 1)
                            pTXT.SelectAll()
                        Case Keys.Up
                            pTXT.EditValue = SelectedListData(pLB, -1)
                            pTXT.SelectAll()
                        Case Keys.Enter
                            pTXT.EditValue = pLB.SelectedItem
                            ' pNextF is late-bound Object, so Focus is resolved at run time.
                            pNextF.Focus()
                        Case Keys.Escape
                            pLB.Visible = False

                    End Select
                Else
                    Select Case e.KeyCode
                        Case Keys.Enter
                            pNextF.Focus()

                    End Select
                End If


            End If
        Catch ex As Exception

        End Try

        Return True


    End Function

    '리스트의 포커스를 이동한다.
    Friend Function SelectedListData(ByRef pList As DevExpress.XtraEditors.ListBoxControl, ByVal iMove As Integer) As String
        Dim iCurr As Integer
        Dim iNext As Integer
        Dim strData As String

        iCurr = pList.SelectedIndex
        iNext = iCurr + iMove


        ' Movement wraps around. With 5 items, moving +1 from index 4 gives 5, which resets to 0.
        ' Moving -1 from index 0 gives -1, which jumps to 4.
        If iNext < 0 Then
            pList.SelectedIndex = pList.Items.Count - 1
        ElseIf iNext >= pList.Items.Count Then
            pList.SelectedIndex = 0
        Else
            pList.SelectedIndex = iCurr + iMove
        End If


        ' The string comes from SelectedValue after the index change, not from the old selection.
        strData = pList.SelectedValue

        Return strData

    End Function

    '매출자료, 매입자료를 읽어서 자료를 설정한다.
    Friend Function SetListData(ByRef con As ADODB.Connection, _
                                ByRef pList As DevExpress.XtraEditors.ListBoxControl, _
                                ByVal strValue As String, _
                                ByVal lstType As Integer, _
                                ByVal iItemType As Integer) As Boolean

        Dim rs As New ADODB.Recordset
        Dim bData As Boolean = False
        Dim strKey As String = ""
        Dim strSQL As String = ""

        'Clear the ListBox control
        pList.Items.Clear()

        strSQL = ""
        ' Only list type 0 builds a query; any other value leaves strSQL empty.
        Select Case lstType
            Case 0
                If strValue = "" Then
                    strKey = " "
                Else
                    ' The typed text becomes a substring LIKE filter, with single quotes doubled.
                    ' An empty value adds no filter, so every name of the chosen class types is
                    ' listed.
                    strKey = " AND il.lowername LIKE '%" & Replace(strValue, "'", "''") & "%'"
                End If

                strSQL = "SELECT il.lowername AS lstname FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx" & vbCrLf
                ' Item type 1 lists class type 1, and any other item type lists class types -1 and
                ' 0.
                strSQL = strSQL & "WHERE " & IIf(iItemType = 1, "ic.classtype=1", "ic.classtype IN (-1,0)") & strKey

        End Select

        If OpenReadOnlyRecord(con, rs, strSQL) = True Then
            If rs.RecordCount > 0 Then
                rs.MoveFirst()

                Do Until rs.EOF
                    pList.Items.Add(Trim("" & rs.Fields("lstname").Value))
                    rs.MoveNext()
                Loop

                bData = True
                ' The first entry is preselected, so a later Down moves to index 1 and Enter
                ' without moving takes the first name.
                pList.SelectedIndex = 0
            End If
            rs.Close()
        End If

        Return bData


    End Function

    '다음의 거래고유번호 가지기
    Friend Function getTradeMaxOrder(ByRef con As ADODB.Connection) As Long
        Dim strSQL As String = "SELECT MAX(tdorderidx) AS orderidx FROM tradeinfo"

        ' The current maximum tdorderidx is returned as is, with no increment.
        Return FindFieldValue(con, strSQL, "orderidx")

    End Function

    '무효항목이 존재하는가
    Friend Function InvalidItemExists(ByRef con As ADODB.Connection, ByVal strItem As String) As Boolean
        Dim rs As ADODB.Recordset = Nothing
        ' Matches the lower name exactly across all class types. The result is True when at least
        ' one joined row is found and False when the query fails to open.
        Dim strSQL As String = "SELECT * FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx WHERE il.lowername='" & Replace(strItem, "'", "''") & "'"

        If OpenReadOnlyRecord(con, rs, strSQL) = False Then
            Return False
        Else
            If rs.RecordCount = 0 Then
                rs.Close()
                rs = Nothing
                Return False
            Else
                rs.Close()
                rs = Nothing
                Return True
            End If
        End If

    End Function

    '무효항목이름이 존재하는가 점검
    Friend Function InvalidItemNameCheck(ByRef con As ADODB.Connection, ByVal iType As Integer, ByVal strItem As String) As Boolean
        Dim rs As ADODB.Recordset = Nothing
        ' Choose is 1-based, so iType is shifted by one. iType 0 and 2 map to class type 1, while
        ' iType 1, 3, 4 and 5 map to class type -1.
        Dim strSQL As String = "SELECT * FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx" & _
                                " WHERE ic.classtype=" & Choose(iType + 1, 1, -1, 1, -1, -1, -1).ToString & _
                                " AND il.lowername='" & Replace(strItem, "'", "''") & "'"

        If OpenReadOnlyRecord(con, rs, strSQL) = False Then
            Return False
        Else
            If rs.RecordCount = 0 Then
                rs.Close()
                rs = Nothing
                Return False
            Else
                rs.Close()
                rs = Nothing
                Return True
            End If
        End If

    End Function

    '아이템의 형식 넘기기
    Friend Function getItemClassType(ByRef con As ADODB.Connection, ByVal strLowerName As String) As Integer
        Dim rs As New ADODB.Recordset
        ' -999 is returned when the query fails or no item has this lower name.
        Dim iTmp As Integer = -999
        Dim strSQL As String = "SELECT classtype FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON (ic.classidx=iu.classidx)) LEFT JOIN itemlower AS il ON (iu.upperidx=il.upperidx)"


        strSQL = strSQL & " WHERE il.lowername='" & Replace(strLowerName, "'", "''") & "'"

        If OpenQueryRecord(con, rs, strSQL, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic) = True Then
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                iTmp = rs.Fields("classtype").Value
            End If
            rs.Close()
        End If

        rs = Nothing
        Return iTmp

    End Function

    Friend Function getItemName(ByRef con As ADODB.Connection, _
                                ByVal strLowerName As String, _
                                ByVal iTblType As Integer) As String
        Dim strSQL As String = "SELECT "

        ' iTblType 1, 2 and 3 select the class, upper and lower name respectively. The same index
        ' picks the matching field name for FindFieldValue.
        strSQL = strSQL & _
                Choose(iTblType, "ic.classname", "iu.uppername", "il.lowername") & _
                " FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx WHERE il.lowername='" & Replace(strLowerName, "'", "''") & "'"

        Return FindFieldValue(con, strSQL, Choose(iTblType, "classname", "uppername", "lowername"))

    End Function

    '무효계정의 전일잔고를 계산해넘긴다.
    Friend Function getAccountBeforeMoney(ByRef con As ADODB.Connection, _
                                          ByVal idx As String, _
                                          ByVal strDate As String) As Double
        Dim rs As ADODB.Recordset = Nothing
        Dim dTmp As Double = 0

        ' An empty date short-circuits to a zero balance without querying.
        If strDate = "" Then Return 0

        ' Each trade counts plus titotalmoney when tilmoney is nonzero and minus titotalmoney
        ' otherwise. Rows (tilmoney 5, total 100) and (tilmoney 0, total 30) give 70.
        Dim strSQL As String = "SELECT aiidx, SUM(IIF(tilmoney<>0,titotalmoney,-titotalmoney)) AS total "
        strSQL = strSQL & _
                   "FROM tradeinfo WHERE aiidx='" & Replace(idx, "'", "''") & "' AND tidate<#" & Replace(strDate, "#", "") & "#" & vbCrLf

        strSQL = strSQL & "GROUP BY aiidx"

        If OpenReadOnlyRecord(con, rs, strSQL) = False Then
            Return 0
        Else
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                dTmp = rs.Fields("total").Value
            End If
            rs.Close()
            rs = Nothing
            Return dTmp
        End If

    End Function

    Friend Function getFormType(ByVal iAccountPart As Integer, ByVal iAccountBizType As Integer) As INPUTFORMTYPE

        Select Case iAccountPart
            ' Account parts 3 and 4 use the card form, part 10 uses a business form, and every
            ' other part uses the bank form.
            Case 3, 4
                Return INPUTFORMTYPE.ENUM_INPUT_CARD
            Case 10
                Select Case iAccountBizType
                    Case 1, 3, 5, 6
                        Return INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                    ' Business types 2, 4 and 7 are income. Types 1, 3, 5 and 6 and any unlisted
                    ' type fall to outcome.
                    Case 2, 4, 7
                        Return INPUTFORMTYPE.ENUM_INPUT_BIZ_INCOME
                    Case Else
                        Return INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                End Select
            Case Else
                Return INPUTFORMTYPE.ENUM_INPUT_BANK
        End Select
    End Function

End Module
