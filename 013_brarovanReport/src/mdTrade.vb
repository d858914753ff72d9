''' <summary>
''' Supports the trade-entry forms: it drives a pop-up pick list of item names from the keyboard,
''' checks item names against the itemclass/itemupper/itemlower tables, works out an account's
''' balance before a date, picks an input form type from account codes, and checks grid selections
''' for batch editing. KeyUpEventHandle fills the list through SetListData and moves through it with
''' SelectedListData, so the list box's Visible flag is the state that decides how later keys are
''' handled. Every query is built as text, with single quotes doubled, and run through
''' OpenReadOnlyRecord or FindFieldValue on the caller's connection.
''' </summary>
Module mdTrade
#Region "Trade Input Form Data Check"
    Friend Enum INPUTFORMTYPE
        ENUM_INPUT_BANK = 0
        ENUM_INPUT_CARD = 1
        ENUM_INPUT_BIZ_INCOME = 2
        ENUM_INPUT_BIZ_OUTCOME = 3
    End Enum

    '리스트 관련 함수에 대한 Key Event 처리
    Friend Function KeyUpEventHandle(ByRef con As ADODB.Connection, ByRef pLB As DevExpress.XtraEditors.ListBoxControl, ByRef pTXT As DevExpress.XtraEditors.TextEdit, ByRef pNextF As Object, _
                                     ByVal iEditType As Integer, ByVal e As System.Windows.Forms.KeyEventArgs, ByVal iItemType As Integer) As Boolean
        '거래내용 리스트 관련 Key Event Handling
        On Error GoTo KeyUpEventHandle_Error

        ' The comparison is for Ctrl held alone, so Ctrl+Shift+Down does not reload the list; the
        ' list is shown only when SetListData found at least one match for the current text.
        If Control.ModifierKeys = Keys.Control Then
            '주입항목을 다시 검색해서 가져온다.
            If e.KeyCode = Keys.Down Then pLB.Visible = mdTrade.SetListData(con, pLB, Trim(pTXT.EditValue), iEditType, iItemType)
        Else
            ' While the list is shown, Up and Down copy the newly selected entry into the text box
            ' and select it all, so the next typed character replaces it; Enter commits and moves
            ' focus, and Escape hides the list without changing the text.
            If pLB.Visible Then
                Select Case e.KeyCode
                    Case Keys.Down
                        pTXT.EditValue = mdTrade.SelectedListData(pLB, 1)
                        pTXT.SelectAll()
                    Case Keys.Up
                        pTXT.EditValue = mdTrade.SelectedListData(pLB, -1)
                        pTXT.SelectAll()
                    Case Keys.Enter
                        pTXT.EditValue = pLB.SelectedItem
                        ' pNextF is typed Object, so Focus is a late-bound call on whatever
                        ' control the caller passes.
                        pNextF.Focus()
                    Case Keys.Escape
                        pLB.Visible = False
                End Select
            Else
                If e.KeyCode = Keys.Enter Then pNextF.Focus()
            End If
        End If

' Both the normal path and the error path reach this label, so the function returns True in every
' case.
KeyUpEventHandle_Exit:
        KeyUpEventHandle = True
        Exit Function

KeyUpEventHandle_Error:
        Resume KeyUpEventHandle_Exit
    End Function
    Friend Function SelectedListData(ByRef pList As DevExpress.XtraEditors.ListBoxControl, ByVal iMove As Integer) As String
        '리스트에서 선택된 항목을 찾아 리턴한다.
        On Error GoTo SelectedListData_ERROR
        Dim idx As Integer

        ' Moves the selection by iMove and wraps around at both ends; with 5 items, index 4 plus 1
        ' gives 0, and index 0 minus 1 gives 4.
        idx = pList.SelectedIndex
        If idx + iMove < 0 Then
            pList.SelectedIndex = pList.Items.Count - 1
        ElseIf idx + iMove >= pList.Items.Count Then
            pList.SelectedIndex = 0
        Else
            pList.SelectedIndex = idx + iMove
        End If

        SelectedListData = pList.SelectedValue

SelectedListData_EXIT:
        Exit Function

SelectedListData_ERROR:
        Resume Next
    End Function
    Friend Function SetListData(ByRef con As ADODB.Connection, ByRef pList As DevExpress.XtraEditors.ListBoxControl, ByVal strValue As String, ByVal lstType As Integer, ByVal iItemType As Integer) As Boolean
        '리스트에 항목을 생성한다.
        On Error GoTo SetListData_ERROR

        Dim rst As ADODB.Recordset, strCmd As String, strAdd As String

        rst = New ADODB.Recordset
        SetListData = False
        strAdd = ""

        ' The list is emptied first, so on no match or a failed query it is left empty and the
        ' function returns False.
        pList.Items.Clear()

        strCmd = ""
        Select Case lstType
            Case 0  '항목 리스트 설정
                ' An empty search string adds no name filter and lists every item of the chosen
                ' class types; otherwise a LIKE '%text%' filter matches the text anywhere in the
                ' name.
                If strValue = "" Then strAdd = " " Else strAdd = " AND il.lowername LIKE '%" & Replace(strValue, "'", "''") & "%'"
                strCmd = "SELECT il.lowername AS lstname FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx" & vbCrLf
                ' iItemType 1 selects class type 1, and any other value selects class types -1 and
                ' 0.
                strCmd = strCmd & "WHERE " & IIf(iItemType = 1, "ic.classtype=1", "ic.classtype IN (-1,0)") & strAdd
            Case Else
                'no action
        End Select

        If OpenReadOnlyRecord(con, rst, strCmd) Then
            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                Do Until rst.EOF
                    pList.Items.Add(Trim("" & rst.Fields("lstname").Value))    'lstname필드의 값을 리스트에 넣는다.
                    rst.MoveNext()
                Loop

                ' True is returned only when at least one row was added, and the first entry is
                ' preselected so Up and Down start from a known index.
                SetListData = True
                pList.SelectedIndex = 0
            End If
        End If

        rst.Close()
        Exit Function

SetListData_ERROR:
        SetListData = False
        Exit Function
    End Function
    Friend Function getTradeMaxOrder(ByRef con As ADODB.Connection) As Long
        Dim strCmd As String

        strCmd = "SELECT MAX(tradeorderidx) AS orderidx FROM tradeinfo"
        ' The largest tradeorderidx in tradeinfo, read through FindFieldValue.
        getTradeMaxOrder = FindFieldValue(con, strCmd, "orderidx")
    End Function
    Friend Function InvalidItemExists(ByRef con As ADODB.Connection, ByVal strItem As String) As Boolean
        Dim rst As ADODB.Recordset, strCmd As String

        rst = Nothing
        ' Matches the lower item name exactly in any class; returns True only when at least one
        ' row is found, and False when none is found or the query cannot be opened.
        strCmd = "SELECT * FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx WHERE il.lowername='" & Replace(strItem, "'", "''") & "'"
        If OpenReadOnlyRecord(con, rst, strCmd) = False Then Return False

        If rst.RecordCount = 0 Then
            rst.Close()
            rst = Nothing
            Return False
        End If

        rst.Close()
        rst = Nothing

        Return True
    End Function
    Friend Function InvalidItemNameCheck(ByRef con As ADODB.Connection, ByVal iType As Integer, ByVal strItem As String) As Boolean
        Dim rst As ADODB.Recordset, strCmd As String

        rst = Nothing
        strCmd = "SELECT * FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx WHERE ic.classtype="
        ' Choose is 1-based, so iType 0 and 2 query class type 1, and iType 1, 3, 4 and 5 query
        ' class type -1; class type 0 is never matched here.
        strCmd = strCmd & Choose(iType + 1, 1, -1, 1, -1, -1, -1).ToString
        strCmd = strCmd & " AND il.lowername='" & Replace(strItem, "'", "''") & "'"

        If OpenReadOnlyRecord(con, rst, strCmd) = False Then Return False

        If rst.RecordCount = 0 Then
            rst.Close()
            rst = Nothing
            Return False
        End If

        rst.Close()
        rst = Nothing

        Return True
    End Function
    Friend Function getItemName(ByRef con As ADODB.Connection, ByVal strLowerName As String, ByVal iTblType As Integer) As String
        Dim strSQL As String

        ' iTblType 1, 2 and 3 pick the class, upper or lower name of the item whose lower name
        ' matches; the field name passed to FindFieldValue is the same column without its table
        ' alias.
        strSQL = "SELECT " & Choose(iTblType, "ic.classname", "iu.uppername", "il.lowername") & " FROM (itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx) LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx WHERE il.lowername='" & Replace(strLowerName, "'", "''") & "'"

        getItemName = FindFieldValue(con, strSQL, Choose(iTblType, "classname", "uppername", "lowername"))
    End Function
    Friend Function getAccountBeforeMoney(ByRef con As ADODB.Connection, ByVal idx As Long, ByVal strDate As String) As Double
        '현재 선택된 날짜 이전에 계정의 입출금 잔고를 계산한다.
        If strDate = "" Then getAccountBeforeMoney = 0 : Exit Function

        Dim rst As ADODB.Recordset, strCmd As String, dblTotal As Double

        rst = Nothing : dblTotal = 0.0
        ' tradetype 0 adds tradetotalmoney, 2 adds tradelmoney, and 1, 3, 4 and 5 subtract
        ' tradetotalmoney; for example, a type 0 trade of 100000 and a type 1 trade of 30000 give
        ' 70000.
        strCmd = "SELECT accountidx, SUM(0+CHOOSE(tradetype+1,tradetotalmoney,-tradetotalmoney,tradelmoney,-tradetotalmoney,-tradetotalmoney,-tradetotalmoney)) AS total " & _
                 "FROM tradeinfo WHERE accountidx=" & idx.ToString & " AND tradedate<#" & strDate & "#" & vbCrLf
        strCmd = strCmd & "GROUP BY accountidx"

        If OpenReadOnlyRecord(con, rst, strCmd) = False Then Return 0.0

        ' Grouping by the one filtered account gives at most one row; no earlier trades means no
        ' row, and the balance stays 0.
        If rst.RecordCount > 0 Then
            rst.MoveFirst()
            dblTotal = rst.Fields("total").Value
        End If

        rst.Close()
        rst = Nothing

        getAccountBeforeMoney = dblTotal
    End Function
    Friend Function getFormType(ByVal iAccountPart As Integer, ByVal iAccountBizType As Integer) As mdTrade.INPUTFORMTYPE

        ' Account parts 3 and 4 both use the card form, part 10 is split by business type, and any
        ' other part uses the bank form.
        Select Case iAccountPart
            Case 3 '카드
                getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_CARD
            Case 4 '미확인
                getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_CARD
            Case 10 '사업
                ' Business types 2, 4 and 7 open the income form; 1, 3, 5, 6 and any unlisted
                ' value open the outcome form.
                Select Case iAccountBizType
                    Case 1 '매입
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                    Case 2 '매출
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_INCOME
                    Case 3 '세금계산서(매입)
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                    Case 4 '세금계산서(매출)
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_INCOME
                    Case 5 '신용카드매입)
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                    Case 6 '기타(매입)
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                    Case 7 '기타(매출)
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_INCOME
                    Case Else
                        getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BIZ_OUTCOME
                End Select
            Case Else
                getFormType = mdTrade.INPUTFORMTYPE.ENUM_INPUT_BANK
        End Select
    End Function
    Friend Function InvalidBatchEdit(ByRef gv As DevExpress.XtraGrid.Views.Grid.GridView) As Integer
        '일괄자료 수정에 적합한 데이터 선택 체계인지 확인한다.
        Dim iType As Integer

        ' Returns 0 after a message when nothing is selected or deposits and withdrawals are
        ' mixed; otherwise it returns the shared direction, 1 or -1.
        If gv.SelectedRowsCount <= 0 Then MsgBox("편집할 데이터를 선택하세요.", MsgBoxStyle.Information, "mirezo") : Return 0

        iType = 0
        iType = getSelectedRowItemType(gv)
        If iType = 0 Then
            MsgBox("선택된 데이터에 입금(수입)/출금(지출) 거래가 섞여 있습니다. 한가지의 거래를 선택하세요.", MsgBoxStyle.Information, "mirezo")
            Return 0
        End If

        Return iType
    End Function

    Private Function getSelectedRowItemType(ByRef gv As DevExpress.XtraGrid.Views.Grid.GridView) As Integer
        '선택된 라인이 입금 또는 출금 유형에 따라 입/출금 유형을 판단한다.
        Dim itmTypeBase As Integer, tmpRow As System.Data.DataRow, i As Integer

        itmTypeBase = 0
        Dim rowArray As Integer() = gv.GetSelectedRows()
        ' Reading element 0 needs at least one selected row, which InvalidBatchEdit checks before
        ' calling.
        tmpRow = gv.GetDataRow(rowArray(0))

        ' A row counts as 1 when the absolute tradelmoney is at least the absolute tradermoney,
        ' and as -1 otherwise; ties give 1, so l=50000 and r=0 gives 1, and l=0 and r=20000 gives
        ' -1.
        itmTypeBase = IIf(Math.Abs(tmpRow.Item("tradelmoney")) >= Math.Abs(tmpRow.Item("tradermoney")), 1, -1)

        ' With one selected row the loop does not run; the first row that differs from row 0 ends
        ' the check with 0.
        For i = 1 To rowArray.Length - 1
            tmpRow = gv.GetDataRow(rowArray(i))
            If itmTypeBase <> IIf(Math.Abs(tmpRow.Item("tradelmoney")) >= Math.Abs(tmpRow.Item("tradermoney")), 1, -1) Then Return 0
        Next

        Return itmTypeBase
    End Function
#End Region
End Module
