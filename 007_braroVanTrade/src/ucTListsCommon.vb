' Lists the trade rows of one account between two dates in a DevExpress grid, beside a nav bar of
' category groups built from itemupper and links built from itemlower. ShowData builds the nav bar
' on first use and starts a one-shot timer, whose tick loads the grid through DisplayData;
' DisplayData picks a query and column layout from ucAccountType and ucAccountPart. Add and edit
' go to the host through the two events. Delete, paste and category assignment write to the
' database through SQL or an ADODB recordset, then change the bound DataTable in place without
' reloading it. After add, edit, delete and paste, account types 1, 2 and 4 recompute the running
' balance column from an opening balance. m_IsFormLoad gates the resize and combo handlers so that
' they act only once a timed load has finished.
Imports System
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraNavBar.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports telvivo
Imports sylaVio

Public Class ucTListsCommon
    ''' <summary>
    ''' Raised with a fresh row from the bound table (tiidx set to an empty string) for add, and
    ''' with the grid's focused DataRow for a single edit. The row is passed ByRef, so a handler may
    ''' replace it.
    ''' </summary>
    Public Event ShowTListAddForm(ByVal AccountIDX As String, ByVal iAccountType As Integer, ByVal iAccountPart As Integer, ByRef dRow As DataRow)
    ''' <summary>
    ''' Raised only when several rows are selected and getTradeRowsType does not report a mix.
    ''' iItemUpperIDX carries that result (-1, 0 or 1). IsEdited starts False; if the handler sets
    ''' it True, the grid commits its current row.
    ''' </summary>
    Public Event ShowTListMultiEdit(ByVal AccountIDX As String, ByVal iAccountType As Integer, ByVal iAccountPart As Integer, ByVal iItemUpperIDX As Integer, ByRef dRows() As DataRow, ByRef IsEdited As Boolean)

    ''' <summary>
    ''' Dereferenced without a check for the connection, book id, image path and key counter, so it
    ''' must be set before ShowData is called.
    ''' </summary>
    Public Property ucMFile As cMBFile = Nothing
    ''' <summary>
    ''' tiidx of the row to focus after each load. When it is empty, the last row is focused and
    ''' scrolled into view.
    ''' </summary>
    Public Property ucFocusIDX As String = ""
    Public Property ucAccountIDX As String = ""
    ''' <summary>
    ''' Both dates are spliced between # delimiters in every load query. ucDate1 is also the date
    ''' passed to getAccountBeforeMoney for the opening balance.
    ''' </summary>
    Public Property ucDate1 As String = ""
    Public Property ucDate2 As String = ""

    ''' <summary>
    ''' 3 selects the card layout and 6 selects the layouts under ucAccountPart; any other value
    ''' gets the bank layout with a running balance. Only 1, 2 and 4 recompute that balance after
    ''' button actions.
    ''' </summary>
    Public Property ucAccountType As Integer = 2
    Public Property ucAccountPart As Integer = 1

    ''' <summary>
    ''' Captured by getSortInfo before the columns are rebuilt and reapplied by setSortInfo
    ''' afterwards; a single direction is stored for all saved columns.
    ''' </summary>
    Private m_SortColumns As String()
    Private m_SortOrder As DevExpress.Data.ColumnSortOrder
    ''' <summary>
    ''' Opening balance last fetched by ComputeReminMoney; the balance footer shows it when the grid
    ''' has no rows.
    ''' </summary>
    Private m_BeforeMoney As Double = 0.0#
    ''' <summary>
    ''' False until a timer tick completes. While it is False, the resize and combo handlers do
    ''' nothing and ShowData rebuilds the nav bar.
    ''' </summary>
    Private m_IsFormLoad As Boolean = False

    ''' <summary>
    ''' Hit information from the last mouse-down on the grid; MouseMove measures the drag distance
    ''' from its point.
    ''' </summary>
    Private m_HitInfo As GridHitInfo = Nothing
    ''' <summary>
    ''' DataRow references taken from the grid's table by Copy, not cloned values. They are cleared
    ''' by ShowData unless that call passes isDateChange True, so they survive a date change.
    ''' </summary>
    Private m_CopyRows() As DataRow

#Region " Public Functions "
    ''' <summary>
    ''' The True result only means the timer was started; the data itself loads on the next tick.
    ''' False comes only from a failed nav bar build, and in that case no load is scheduled.
    ''' </summary>
    Public Function ShowData(Optional ByVal isDateChange As Boolean = False) As Boolean
        If Not m_IsFormLoad Then
            If Not DisplayNavBar(ucMFile.MBookID) Then Return False
        End If

        If Not isDateChange Then
            m_CopyRows = Nothing
        End If

        FormInit()

        ' With both combos at -1, the tick's reset to index 0 is always a change. At index 0,
        ' getTradeDetailCondition adds no filter.
        cmbInOut.SelectedIndex = -1
        cmbItems.SelectedIndex = -1
        tmrStart.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Loads synchronously for the given account and dates without touching the nav bar, the timer
    ''' or m_IsFormLoad.
    ''' </summary>
    Public Function ShowData(ByVal iAccIDX As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        ucAccountIDX = iAccIDX
        ucDate1 = strDate1
        ucDate2 = strDate2

        ' After sorting is cleared, getSortInfo sees no sorted columns and falls back to tidate
        ' then tiorder ascending. Any sort the user chose is therefore dropped on this path.
        gvLists.ClearSorting()
        Return DisplayData(iAccIDX, ucMFile.MBookID, strDate1, strDate2)
    End Function

    ''' <summary>
    ''' Only the card layout and the type 6 layouts react here, using fixed width thresholds. For
    ''' example, a card grid 1200 px wide stretches its columns, while one 1000 px wide keeps fixed
    ''' widths and scrolls horizontally. The bank layout keeps the setting it was given when loaded.
    ''' </summary>
    Private Sub ucTListsCommon_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        If Not m_IsFormLoad Then Return

        Select Case ucAccountType
            Case 3 ' 카드
                If gcLists.Width > 1100 Then
                    gvLists.OptionsView.ColumnAutoWidth = True
                Else
                    gvLists.OptionsView.ColumnAutoWidth = False
                End If
            Case 6 ' 계산서
                Select Case ucAccountPart
                    Case 1, 2
                        If gcLists.Width > 1100 Then
                            gvLists.OptionsView.ColumnAutoWidth = True
                        Else
                            gvLists.OptionsView.ColumnAutoWidth = False
                        End If
                    Case Else
                        If gcLists.Width > 965 Then
                            gvLists.OptionsView.ColumnAutoWidth = True
                        Else
                            gvLists.OptionsView.ColumnAutoWidth = False
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Called by the host after it has stored a new row. dRow must come from NewRow on the bound
    ''' table and carry its tiidx, because the row is found again by that value to get its handle,
    ''' which is focused, selected and returned.
    ''' </summary>
    Public Function ucDataAdd(ByRef dRow As DataRow) As Integer
        Dim sTb As DataTable = gcLists.DataSource
        sTb.Rows.Add(dRow)
        gvLists.UpdateCurrentRow()
        gvLists.ClearSelection()

        ucDataAdd = FindRowNumberByView(gvLists, "tiidx", dRow("tiidx"))

        gvLists.FocusedRowHandle = ucDataAdd
        gvLists.SelectRow(gvLists.FocusedRowHandle)

        ' The added row now belongs to the table, and adding the same DataRow again would throw.
        ' The caller's reference is therefore swapped for a fresh, detached row with the same
        ' columns.
        dRow = sTb.NewRow
        Return ucDataAdd
    End Function

    ''' <summary>
    ''' A single edit hands the host the grid's own DataRow, so the changes are already in the
    ''' table. This only commits the view and returns the focused handle.
    ''' </summary>
    Public Function ucDataEdit(ByRef dRow As DataRow) As Integer
        gvLists.UpdateCurrentRow()
        ucDataEdit = gvLists.FocusedRowHandle
    End Function
#End Region

#Region " Button Add/Edit/Delete/Copy/Paste Click Functions "
    ''' <summary>
    ''' Deferred load, started by ShowData. m_IsFormLoad stays False through the combo resets below,
    ''' so the combo handler ignores them and only the DisplayData call here loads the grid. On the
    ''' first load the first category link, if the first category has one, is clicked before and
    ''' after the data loads.
    ''' </summary>
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False

        If Not m_IsFormLoad AndAlso nbItem.Groups(0).ItemLinks.Count > 0 Then
            nbItem.Groups(0).SelectedLinkIndex = 0
            nbItem.Groups(0).ItemLinks(0).PerformClick()
        End If
        ' On a later ShowData the flag is True at this point, which skipped both the nav bar
        ' rebuild and the first-link click above. It is forced back to False here for the
        ' remainder of the tick.
        m_IsFormLoad = False

        cmbInOut.SelectedIndex = 0
        cmbItems.SelectedIndex = 0
        DisplayData(ucAccountIDX, ucMFile.MBookID, ucDate1, ucDate2)

        ' Because the flag was forced False above, this branch runs on every tick, not only the
        ' first one, and re-clicks whatever link is currently selected.
        If Not m_IsFormLoad Then
            If nbItem.SelectedLink Is Nothing Then Exit Sub
            nbItem.SelectedLink.PerformClick()
        End If
        m_IsFormLoad = True
    End Sub

    ''' <summary>
    ''' The new row is created from the bound table so that it carries the grid's columns. The
    ''' balance is recomputed only after the event returns, that is, after the host has finished
    ''' with the row.
    ''' </summary>
    Private Sub btAdd_Click(sender As System.Object, e As System.EventArgs) Handles btAdd.Click
        Dim sTb As DataTable
        Dim dRow As DataRow

        sTb = gcLists.DataSource
        dRow = sTb.NewRow
        dRow("tiidx") = ""

        RaiseEvent ShowTListAddForm(ucAccountIDX, ucAccountType, ucAccountPart, dRow)

        Select Case ucAccountType
            Case 1, 2, 4
                ComputeReminMoney()
        End Select
    End Sub

    ''' <summary>
    ''' No selection does nothing, several selected rows go to the multi-edit path, and exactly one
    ''' selected row is edited through its focused DataRow.
    ''' </summary>
    Private Sub btEdit_Click(sender As System.Object, e As System.EventArgs) Handles btEdit.Click
        Dim iRows() As Integer = gvLists.GetSelectedRows
        Dim dRow As DataRow

        If iRows.Length = 0 Then Exit Sub
        If iRows.Length > 1 Then
            ShowDataMultiEdit(iRows)
        Else
            dRow = gvLists.GetFocusedDataRow

            RaiseEvent ShowTListAddForm(ucAccountIDX, ucAccountType, ucAccountPart, dRow)
        End If

        Select Case ucAccountType
            Case 1, 2, 4
                ComputeReminMoney()
        End Select
    End Sub

    ''' <summary>
    ''' Converts row handles to DataRows, then classifies them by their money columns. A mix of both
    ''' directions (type 2) shows a message instead of raising the event.
    ''' </summary>
    Private Sub ShowDataMultiEdit(ByVal iRows As Integer())
        Dim dRows() As DataRow
        Dim i As Integer
        Dim IsEdited As Boolean
        Dim iType As Integer

        ReDim dRows(iRows.Length - 1)
        For i = 0 To iRows.Length - 1
            dRows(i) = gvLists.GetDataRow(iRows(i))
        Next

        iType = getTradeRowsType(dRows)
        If iType = 2 Then
            MsgBox("선택된 데이터에 입금(수입)/출금(지출) 거래가 섞여 있습니다. 한가지의 거래를 선택하세요.", MsgBoxStyle.Information, "닥터북")
        Else
            IsEdited = False
            RaiseEvent ShowTListMultiEdit(ucAccountIDX, ucAccountType, ucAccountPart, iType, dRows, IsEdited)
            If IsEdited Then gvLists.UpdateCurrentRow()
        End If
    End Sub

    ''' <summary>
    ''' Classifies rows by the summed tilmoney and tirmoney, not row by row: -1 when only the
    ''' tirmoney total is nonzero, 1 when only the tilmoney total is, 2 when both are, and 0 when
    ''' neither is. For example, rows (100, 0) and (0, 50) give 2, while tilmoney values of 100 and
    ''' -100 sum to 0. Every row must hold numbers in both columns.
    ''' </summary>
    Private Function getTradeRowsType(ByRef dRows() As DataRow) As Integer
        Dim ldTotal As Double = 0.0#
        Dim rdTotal As Double = 0.0#
        Dim i As Integer

        For i = 0 To dRows.Length - 1
            ldTotal += dRows(i)("tilmoney")
            rdTotal += dRows(i)("tirmoney")
        Next

        Select Case ldTotal
            Case 0.0#
                If rdTotal <> 0.0# Then
                    getTradeRowsType = -1
                Else
                    getTradeRowsType = 0
                End If
            Case Else
                If rdTotal <> 0.0# Then
                    getTradeRowsType = 2
                Else
                    getTradeRowsType = 1
                End If
        End Select
    End Function

    ''' <summary>
    ''' Deletes every selected trade from tradeinfo in one statement, then removes the same rows
    ''' from the bound table. The old focus handle is kept and clamped: with focus on handle 9 of 10
    ''' rows and 3 rows deleted, 7 rows remain and focus moves to 6.
    ''' </summary>
    Private Sub btDel_Click(sender As System.Object, e As System.EventArgs) Handles btDel.Click
        Dim tradeidxs() As String
        Dim dRow As DataRow
        Dim sTb As DataTable
        Dim i As Integer
        Dim nCount As Integer
        Dim sSql As String = ""
        Dim sInSql As String
        Dim sMsg As String
        Dim focusedIDX As Integer

        focusedIDX = gvLists.FocusedRowHandle
        Dim iRows() As Integer = gvLists.GetSelectedRows
        If iRows.Count = 0 Then Exit Sub

        ReDim tradeidxs(iRows.Count - 1)
        For i = 0 To iRows.Count - 1
            tradeidxs(i) = CStr(gvLists.GetRowCellValue(iRows(i), "tiidx"))
        Next

        ' Only multi-row deletes ask for confirmation; a single row is deleted at once.
        If iRows.Count > 1 Then
            sMsg = "[" + iRows.Count.ToString + "]개의 거래를 삭제합니다." + vbNewLine
            sMsg = sMsg + "삭제할까요? [예]를 클릭하면 삭제합니다."
            If MsgBox(sMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "거래 삭제") = MsgBoxResult.No Then Exit Sub
        End If

        sInSql = ""
        For i = 0 To iRows.Count - 1
            ' Each id is quoted with its single quotes doubled, so ids A'1 and B build 'A''1','B',
            ' followed by a trailing comma.
            sInSql = sInSql + "'" + Replace(tradeidxs(i).ToString, "'", "''") + "',"
        Next
        If sInSql.Length < 1 Then Exit Sub
        ' Drops the trailing comma left by the loop.
        sInSql = sInSql.Substring(0, sInSql.Length - 1)
        If sInSql.Length < 2 Then Exit Sub

        sSql = "DELETE * FROM tradeinfo WHERE tiidx IN (" + sInSql + ")"
        ' The grid is touched only if the database delete succeeded.
        If Not ExecuteNonQuery(ucMFile.MBookCon, sSql, "거래 삭제") Then Exit Sub

        sTb = gcLists.DataSource
        ' Each row is looked up by handle just before its removal, from the last selected entry to
        ' the first. When the handles are in ascending order, removing the higher ones first
        ' leaves the lower handles on the same rows.
        For nCount = iRows.Count - 1 To 0 Step -1
            dRow = gvLists.GetDataRow(iRows(nCount))
            sTb.Rows.Remove(dRow)
        Next

        gvLists.UpdateCurrentRow()
        ' After deletion the old focused handle may point past the end, so it is clamped to the
        ' new last row.
        If focusedIDX > gvLists.RowCount - 1 Then focusedIDX = gvLists.RowCount - 1
        gvLists.ClearSelection()
        gvLists.FocusedRowHandle = focusedIDX
        gvLists.SelectRow(focusedIDX)

        Select Case ucAccountType
            Case 1, 2, 4
                ComputeReminMoney()
        End Select
    End Sub

#Region " Button Copy/Paste Click "
    ''' <summary>
    ''' Only captures references; nothing is written until Paste. Paste can then be repeated, since
    ''' m_CopyRows is not cleared there.
    ''' </summary>
    Private Sub btCopy_Click(sender As System.Object, e As System.EventArgs) Handles btCopy.Click
        m_CopyRows = Nothing

        m_CopyRows = getSelectDataRows(gvLists)
    End Sub

    ''' <summary>
    ''' Asks for confirmation with the number of held rows and saves them as new trades. The balance
    ''' is recomputed for types 1, 2 and 4 even when the save stopped early.
    ''' </summary>
    Private Sub btPast_Click(sender As System.Object, e As System.EventArgs) Handles btPaste.Click
        If m_CopyRows Is Nothing Then Return

        If MsgBox("[" & m_CopyRows.Length & "] 개의 거래를 붙여 넣을까요?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "닥터북") = MsgBoxResult.No Then Return

        SaveCopyData(m_CopyRows)
        Select Case ucAccountType
            Case 1, 2, 4
                ComputeReminMoney()
        End Select
    End Sub

    ''' <summary>
    ''' Inserts each held row into tradeinfo as a new trade through an editable recordset, then
    ''' appends a matching row to the bound table. On an exception the pending insert is cancelled,
    ''' the recordset closed and the message shown. Rows saved before the failing one stay in both
    ''' the database and the grid, and the method returns False before the key update and the
    ''' refocus.
    ''' </summary>
    Private Function SaveCopyData(ByRef dRows() As DataRow) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim orgRs As ADODB.Recordset = New ADODB.Recordset
        Dim dRow As DataRow
        Dim tIDXs() As String
        Dim sTb As DataTable

        If Not OpenTableRecord(ucMFile.MBookCon, orgRs, "tradeinfo", "tiidx") Then
            orgRs = Nothing
            Return False
        End If

        sTb = gcLists.DataSource
        ReDim tIDXs(dRows.Length - 1)
        For i = 0 To dRows.Length - 1
            Try
                ' The shared key counter advances before each insert and drives both the new tiidx
                ' and tiorder.
                ucMFile.UserKeyTrade += 1
                orgRs.AddNew()
                ' Builds the new key from the book id, an underscore and the counter padded to 15
                ' digits. For example, book id B1 with counter 42 gives B1_000000000000042.
                orgRs.Fields("tiidx").Value = ucMFile.MBookID + "_" + Strings.Right("000000000000000" + ucMFile.UserKeyTrade.ToString, 15)
                orgRs.Fields("aiidx").Value = dRows(i)("aiidx")
                orgRs.Fields("tiorder").Value = ucMFile.UserKeyTrade
                orgRs.Fields("tidate").Value = dRows(i)("tidate")
                orgRs.Fields("titime").Value = dRows(i)("titime")
                orgRs.Fields("tidayname").Value = dRows(i)("tidayname")
                orgRs.Fields("tistatus").Value = dRows(i)("tistatus")
                orgRs.Fields("ilidx").Value = dRows(i)("ilidx")
                orgRs.Fields("tilmoney").Value = dRows(i)("tilmoney")
                orgRs.Fields("tirmoney").Value = dRows(i)("tirmoney")
                orgRs.Fields("tiremark").Value = dRows(i)("tiremark")
                orgRs.Fields("ticardname").Value = dRows(i)("ticardname")
                orgRs.Fields("ticardnumber").Value = dRows(i)("ticardnumber")
                orgRs.Fields("tibiznumber").Value = dRows(i)("tibiznumber")
                orgRs.Fields("titaxtype").Value = dRows(i)("titaxtype")
                orgRs.Fields("tibiztype").Value = dRows(i)("tibiztype")
                orgRs.Fields("tibiztypename").Value = dRows(i)("tibiztypename")
                orgRs.Fields("titaxmoney").Value = dRows(i)("titaxmoney")
                orgRs.Fields("titotalmoney").Value = dRows(i)("titotalmoney")
                orgRs.Fields("tideduct").Value = dRows(i)("tideduct")
                orgRs.Fields("tidate1").Value = dRows(i)("tidate1")
                orgRs.Fields("timemo").Value = dRows(i)("timemo")
                orgRs.Fields("uid").Value = dRows(i)("uid")
                orgRs.Fields("titagvalue").Value = dRows(i)("titagvalue")
                orgRs.Fields("tiisaddfile").Value = dRows(i)("tiisaddfile")
                orgRs.Update()
            Catch ex As Exception
                orgRs.CancelUpdate()
                orgRs.Close()
                orgRs = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Information, "닥터북")
                Return False
            End Try

            dRow = sTb.NewRow
            ' Copies by column position, so the held rows must have the current table's column
            ' order. Afterwards tiidx and tiorder are overwritten with the newly stored values.
            For j = 0 To sTb.Columns.Count - 1
                dRow(j) = dRows(i)(j)
            Next
            dRow("tiidx") = orgRs.Fields("tiidx").Value
            tIDXs(i) = CStr(dRow("tiidx"))
            dRow("tiorder") = orgRs.Fields("tiorder").Value
            sTb.Rows.Add(dRow)
        Next

        orgRs.Close()
        orgRs = Nothing

        ucMFile.UpdateUserKeyData(80)
        gvLists.UpdateCurrentRow()

        Return setFocusMultiRows(tIDXs)
    End Function

    ''' <summary>
    ''' Selects each pasted row by scanning the grid from the bottom for its tiidx. Focus ends on
    ''' the last id found, and ids with no visible row are skipped. Always returns True.
    ''' </summary>
    Private Function setFocusMultiRows(ByRef idxs() As String) As Boolean
        gvLists.ClearSelection()

        For i As Integer = 0 To idxs.Length - 1
            For j As Integer = gvLists.RowCount - 1 To 0 Step -1
                If gvLists.GetRowCellValue(j, "tiidx") = idxs(i) Then
                    gvLists.SelectRow(j)
                    gvLists.FocusedRowHandle = j
                    Exit For
                End If
            Next
        Next

        Return True
    End Function
#End Region

#End Region

#Region " Grid Event Handlers "
    ''' <summary>
    ''' Draws the holiday cell in blue when its value is the Saturday mark "토". Other holiday names
    ''' keep the red style set on that column.
    ''' </summary>
    Private Sub gvLists_CustomDrawCell(sender As Object, e As RowCellCustomDrawEventArgs) Handles gvLists.CustomDrawCell
        Dim str As String
        Dim obj As Object

        str = e.Column.FieldName
        Select Case str
            Case "dayname"
                obj = gvLists.GetRowCellValue(e.RowHandle, "dayname")
                If obj = "토" Then
                    e.Appearance.ForeColor = Drawing.Color.Blue
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The attachment column's footer is drawn by DrawFooterCellText, and setting Handled
    ''' suppresses the default footer drawing.
    ''' </summary>
    Private Sub gvLists_CustomDrawFooterCell(sender As Object, e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles gvLists.CustomDrawFooterCell
        Dim str As String

        str = e.Column.FieldName
        Select Case str
            Case "tiaddfile"
                DrawFooterCellText(e, TryCast(sender, GridView))
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Acts only in the Finalize pass of Custom summaries. The attachment column shows the label "합
    ''' 계". Every other Custom summary, which in the layouts above is the bank balance, shows the
    ''' tibmoney of the last visible row. For example, an opening balance of 1,000 followed by rows
    ''' +500 and -200 shows 1,300; with no rows, the opening balance itself is shown.
    ''' </summary>
    Private Sub grdView_CustomSummaryCalculate(sender As Object, e As DevExpress.Data.CustomSummaryEventArgs) Handles gvLists.CustomSummaryCalculate
        If e.SummaryProcess = DevExpress.Data.CustomSummaryProcess.Finalize Then
            Dim item As GridSummaryItem = CType(e.Item, GridSummaryItem)
            Select Case item.FieldName
                Case "tiaddfile"
                    e.TotalValue = "합 계"
                Case Else
                    Dim collCount As Integer = gvLists.RowCount
                    If collCount = 0 Then
                        e.TotalValue = m_BeforeMoney
                    Else
                        e.TotalValue = gvLists.GetRowCellValue(gvLists.RowCount - 1, "tibmoney")
                    End If
            End Select
        End If
    End Sub

#Region " Drop Down & Drop Items according to Item "
    Private Sub gcLists_MouseDown(sender As Object, e As MouseEventArgs) Handles gcLists.MouseDown
        m_HitInfo = gvLists.CalcHitInfo(New Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' A drag starts only with the left button held, after the pointer leaves the system drag
    ''' rectangle centred on the mouse-down point, and only when that mouse-down hit a row cell.
    ''' </summary>
    Private Sub gcLists_MouseMove(sender As Object, e As MouseEventArgs) Handles gcLists.MouseMove
        If m_HitInfo Is Nothing Then Exit Sub
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        Dim dragRect As Rectangle
        dragRect = New Rectangle( _
            New Point( _
                m_HitInfo.HitPoint.X - SystemInformation.DragSize.Width / 2, _
                m_HitInfo.HitPoint.Y - SystemInformation.DragSize.Height / 2), _
            SystemInformation.DragSize)

        If (Not dragRect.Contains(New Point(e.X, e.Y))) AndAlso m_HitInfo.InRowCell Then
            gcLists.DoDragDrop(MakeDragData(m_HitInfo.RowHandle), DragDropEffects.Copy)
        End If
    End Sub

    ''' <summary>
    ''' Packs the row's ilidx, ilname and tiremark, joined by "@!@", which ShowAutoInput splits
    ''' apart again. A negative handle yields an empty string, and the drop handlers ignore empty
    ''' data.
    ''' </summary>
    Private Function MakeDragData(ByVal iRow As Integer) As String
        Dim dRow As DataRow
        Dim sValues As String = ""

        If iRow < 0 Then
            Return ""
        End If

        dRow = gvLists.GetDataRow(iRow)
        sValues = dRow("ilidx").ToString + "@!@"
        sValues = sValues + dRow("ilname").ToString + "@!@"
        sValues = sValues & dRow("tiremark")

        MakeDragData = sValues
    End Function

    ''' <summary>
    ''' Any link not in the Normal state is drawn bold, and its caption rectangle is widened by 20
    ''' px to leave room for the wider bold text.
    ''' </summary>
    Private Sub nbItem_CustomDrawLink(sender As Object, e As CustomDrawNavBarElementEventArgs) Handles nbItem.CustomDrawLink
        If e.ObjectInfo.State <> ObjectState.Normal Then
            e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            Dim rect As Rectangle = CType(e.ObjectInfo, NavLinkInfoArgs).CaptionRectangle
            rect.Width += 20
            CType(e.ObjectInfo, NavLinkInfoArgs).CaptionRectangle = rect
        End If
    End Sub

#Region " Navigation Bar Drag Drop control "
    ''' <summary>
    ''' Dropping onto a nav bar link assigns that link's category to all selected grid rows. It
    ''' first checks that the service has not expired, that the drop position lands on an existing
    ''' link, that a row is focused, and that the trade direction suits the target group.
    ''' </summary>
    Private Sub nbItem_NavDragDrop(sender As Object, e As NavBarDragDropEventArgs) Handles nbItem.NavDragDrop
        If ucMFile.IsServiceExpired(Me) Then Return

        If Not IsDropArea(e.Group, e.InsertPosition) Then Return
        If gvLists.FocusedRowHandle < 0 Then Return

        Dim dRows() As DataRow = getSelectDataRows(gvLists)
        Dim itm As NavBarItemLink = e.Group.ItemLinks(e.InsertPosition)
        If Not InvalidDragLists(dRows, itm) Then Return
        DragDownDataSave_ItemLists(dRows, itm)
    End Sub

    ''' <summary>
    ''' The link's Name is "lower_" plus the ilidx, so removing the prefix recovers the ilidx (a
    ''' link named lower_12 gives 12), and its Caption supplies ilname. The database is updated
    ''' first; the in-memory rows change only if that succeeds.
    ''' </summary>
    Private Function DragDownDataSave_ItemLists(ByRef dRows() As DataRow, ByRef itm As NavBarItemLink) As Boolean
        Dim i As Integer
        Dim sItemIDX As String
        Dim sItemName As String

        sItemIDX = Replace(itm.ItemName, "lower_", "")
        sItemName = itm.Caption
        Dim upTo As String = getUpdateINString(dRows)

        Dim sSql As String = "UPDATE tradeinfo SET ilidx='" + Replace(sItemIDX, "'", "''") + "' WHERE tiidx IN (" + upTo + ")"
        If Not mdDB.ExecuteNonQuery(ucMFile.MBookCon, sSql, "닥터북") Then Return False
        For i = 0 To dRows.Length - 1
            dRows(i)("ilidx") = sItemIDX
            dRows(i)("ilname") = sItemName
        Next

        gvLists.UpdateCurrentRow()
        Return True
    End Function

    ''' <summary>
    ''' Builds a quoted, comma-separated list of the rows' tiidx values for an IN clause. For
    ''' example, ids a and b first give ,'a','b' and then 'a','b' once the leading comma is cut. An
    ''' empty array returns an empty string.
    ''' </summary>
    Private Function getUpdateINString(ByRef dRows() As DataRow) As String
        Dim i As Integer
        Dim upTo As String = ""

        For i = 0 To dRows.Length - 1
            upTo = upTo & ",'" & Replace(dRows(i)("tiidx").ToString, "'", "''") & "'"
        Next
        If upTo.Length > 1 Then upTo = upTo.Substring(1, upTo.Length - 1)

        Return upTo
    End Function

    ''' <summary>
    ''' Returns True when the drop may go ahead, despite its name. The target group's Name is
    ''' "upper_" plus its iuidx, so its last "_" part is that iuidx. Rows with only tirmoney (-1)
    ''' may not go to group 1, rows with only tilmoney (1) may go only to group 1, mixed rows (2)
    ''' are always refused, and rows with both totals zero (0) may go anywhere.
    ''' </summary>
    Private Function InvalidDragLists(ByRef dRows() As DataRow, ByRef itm As NavBarItemLink) As Boolean
        Dim it As Integer
        Dim Values() As String

        it = getTradeRowsType(dRows)
        Values = Split(itm.Group.Name, "_")

        Select Case it
            Case -1
                If Values(Values.Length - 1) = "1" Then
                    MsgBox("매입/지출/출금 거래를 매출 계정과목으로 지정할 수 없습니다.", MsgBoxStyle.Information, "닥터북")
                    Return False
                End If
            Case 1
                If Values(Values.Length - 1) <> "1" Then
                    MsgBox("매출/수입/입금 거래를 매입 계정과목으로 지정할 수 없습니다.", MsgBoxStyle.Information, "닥터북")
                    Return False
                End If
            Case 2
                MsgBox("선택된 데이터에 입금(수입)/출금(지출) 거래가 섞여 있습니다. 한가지의 거래를 선택하세요.", MsgBoxStyle.Information, "닥터북")
                Return False
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Maps the currently selected handles of gvLists to their DataRows, in the order
    ''' GetSelectedRows returns them.
    ''' </summary>
    Private Function getSelectDataRows(ByRef gLists As GridView) As DataRow()
        Dim dRow() As DataRow
        Dim iRows() As Integer
        Dim i As Integer

        iRows = gvLists.GetSelectedRows
        ReDim dRow(iRows.Length - 1)
        For i = 0 To dRow.Length - 1
            dRow(i) = gvLists.GetDataRow(iRows(i))
        Next

        Return dRow
    End Function

    ''' <summary>
    ''' An insert position at or past the link count means the drop fell below the last link, so it
    ''' is refused with a message.
    ''' </summary>
    Private Function IsDropArea(pGroup As NavBarGroup, iPosition As Integer) As Boolean
        If iPosition >= pGroup.ItemLinks.Count Then
            MsgBox("드래그 & 드랍 위치를 다시 지정해 주세요.", MsgBoxStyle.Information, "위치지정")
            Return False
        End If

        Return True
    End Function
#End Region

#End Region

#End Region

    ''' <summary>
    ''' Both labels accept only string data, which is what a grid row drag carries.
    ''' </summary>
    Private Sub lblItemName_DragEnter(sender As Object, e As DragEventArgs) Handles lblRemoveItemLink.DragEnter, lblItemName.DragEnter
        If e.Data.GetDataPresent(DataFormats.StringFormat) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Dropping a dragged grid row here opens the auto-input dialog, pre-filled from that row.
    ''' </summary>
    Private Sub lblItemName_DragDrop(sender As Object, e As DragEventArgs) Handles lblItemName.DragDrop
        If e.Data.GetData(DataFormats.StringFormat) Is Nothing Then Return
        If e.Data.GetData(DataFormats.StringFormat) = "" Then Exit Sub

        ShowAutoInput(e.Data.GetData(DataFormats.StringFormat))
    End Sub

    ''' <summary>
    ''' Clears the category of every selected row, not only the dragged one; the dropped text is
    ''' checked only for being non-empty. The grid rows change only after the database update
    ''' succeeds.
    ''' </summary>
    Private Sub lblItemRelease_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lblRemoveItemLink.DragDrop
        If e.Data.GetData(DataFormats.StringFormat) Is Nothing Then Return
        If e.Data.GetData(DataFormats.StringFormat) = "" Then Exit Sub

        Dim dRows() As DataRow = getSelectDataRows(gvLists)
        Dim upTo As String = getUpdateINString(dRows)
        Dim sSql As String = "UPDATE tradeinfo SET ilidx='' WHERE tiidx IN (" + upTo + ")"
        If Not mdDB.ExecuteNonQuery(ucMFile.MBookCon, sSql, "닥터북") Then Exit Sub

        Dim i As Integer
        For i = 0 To dRows.Length - 1
            dRows(i)("ilidx") = ""
            dRows(i)("ilname") = ""
        Next
        gvLists.UpdateCurrentRow()
    End Sub

    ''' <summary>
    ''' Expects the three-part text built by MakeDragData. ilidx and ilname fill the category
    ''' fields, and the remark becomes akName. The dialog is shown modally and then closed and
    ''' disposed.
    ''' </summary>
    Private Sub ShowAutoInput(ByVal strValues As String)
        Dim d As dlgAutoInput
        Dim ainData As dlgAutoInput.AUTOINPUTDATA

        ainData = New dlgAutoInput.AUTOINPUTDATA
        d = New dlgAutoInput
        Dim sValues() As String = Split(strValues, "@!@")

        ainData.InputType = 1
        If (sValues Is Nothing) Then
            ainData.akIDX = ""
            ainData.akName = ""
            ainData.ilIDX = ""
            ainData.ilName = ""
            ainData.akCondition = "포함할 때"
            ainData.oppIDX = ""
            ainData.oppName = "지정안함"
            ainData.AccountCount = "모두"
        Else
            ainData.akIDX = ""
            ainData.akName = sValues(2)
            ainData.ilIDX = sValues(0)
            ainData.ilName = sValues(1)
            ainData.akCondition = "포함할 때"
            ainData.oppIDX = ""
            ainData.oppName = "지정안함"
            ainData.AccountCount = "모두"
        End If
        d.dlgInputData = ainData
        d.dlgMFile = ucMFile

        d.ShowDialog(Me)
        d.Close()
        d.Dispose()
    End Sub

    ''' <summary>
    ''' Sets panel visibility before calling any loader, because getTradeDetailCondition reads
    ''' pnInOut.Visible and pnItem.Visible while building the query. The card and type 6 layouts
    ''' therefore ignore the in/out combo.
    ''' </summary>
    Private Function DisplayData(ByVal iAccountIDX As String, ByVal strUID As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        Select Case ucAccountType
            Case 3 ' 카드
                pnInOut.Visible = False
                pnItem.Visible = True
                Return DisplayData_Card(iAccountIDX, strUID, strDate1, strDate2)
            Case 6 ' 계산서
                pnInOut.Visible = False
                pnItem.Visible = True
                Select Case ucAccountPart
                    Case 1, 2
                        Return DisplayData_CashOut(iAccountIDX, strUID, strDate1, strDate2)
                    Case Else
                        Return DisplayData_BillOut(iAccountIDX, strUID, strDate1, strDate2)
                End Select
            Case Else
                pnInOut.Visible = True
                pnItem.Visible = True
                Return DisplayData_Bank(iAccountIDX, strUID, strDate1, strDate2)
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch. It saves the sort, unbinds the grid and clears the columns,
    ''' then loads the account's trades in the date range with the current filters. Each trade is
    ''' joined to the user's itemlower row for ilname and to holidayinfo for the holiday name, with
    ''' the attachment flag turned into text. This layout keeps the ORDER BY sequence, since its
    ''' header setup does not reapply the saved sort.
    ''' </summary>
    Private Function DisplayData_BillOut(ByVal iAccountIdX As String, ByVal strUID As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        Dim strSql As String
        Dim sTb As DataTable

        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()

        sTb = New DataTable("tradelists")
        ' ilname is forced to an empty string when the joined ilidx is empty, and a trade date
        ' missing from holidayinfo gives an empty dayname.
        strSql = "SELECT ti.*,IIF(il.ilidx='','',il.ilname) AS [ilname],IIF(ISNULL(hld.holname),'',hld.holname) AS dayname,"
        strSql = strSql + "IIF(ti.tiisaddfile,'첨부','') AS [tiaddfile]" + vbNewLine
        strSql = strSql + "FROM ((SELECT * FROM tradeinfo WHERE aiidx='" + Replace(iAccountIdX, "'", "''") + "'" + getTradeDetailCondition()
        strSql = strSql + " AND (tidate BETWEEN #" + strDate1 + "# AND #" + strDate2 + "#)) AS ti LEFT JOIN (SELECT * FROM itemlower WHERE uid='" + Replace(strUID, "'", "''") + "') AS il ON ti.ilidx=il.ilidx)"
        strSql = strSql + " LEFT JOIN holidayinfo AS hld ON (ti.tidate=hld.holdate)" + vbNewLine
        strSql = strSql + "ORDER BY ti.tidate,ti.titime,ti.tiorder"
        GridDataBound(ucMFile.MBookCon, sTb, strSql)

        gcLists.DataSource = sTb
        gvLists.PopulateColumns()
        setColumnHeader_BillOut(gvLists)

        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    ''' <summary>
    ''' Hides the key and status columns, then captions, sizes and orders the rest. ticardnumber and
    ''' ticardname are reused here under other captions. The money columns get Sum footers, and the
    ''' attachment column gets the Custom footer label.
    ''' </summary>
    Private Function setColumnHeader_BillOut(ByRef gv As GridView) As Boolean
        Dim Column As GridColumn
        Dim i As Integer

        gv.OptionsView.ColumnAutoWidth = False
        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False
            .Columns("titagvalue").Visible = False
            .Columns("tistatus").Visible = False

            SetGridColumn(.Columns("tidate"), "거래일자", 70, 80, False, 0)
            .Columns("tidate").ColumnEdit = RIDateEdit

            SetGridColumn(.Columns("dayname"), "휴일", 35, 35, False, 1)
            ColumnStyleString(.Columns("dayname"), System.Drawing.Color.Red, HorzAlignment.Center)
            .Columns("ilidx").Visible = False
            SetGridColumn(.Columns("ilname"), "계정과목", 130, 130, False, 2)

            SetGridColumn(.Columns("ticardnumber"), "품목", 100, 100, False, 3)
            SetGridColumn(.Columns("tiremark"), "상호", 100, 0, False, 4)

            SetGridColumn(.Columns("tibiznumber"), "사업자번호", 80, 80, False, 5)
            SetGridColumn(.Columns("ticardname"), "대표자명", 80, 80, False, 6)

            SetGridColumn(.Columns("timemo"), "메모", 50, 0, False, 7)
            Column = .Columns("tiaddfile")
            SetGridColumn(Column, "첨부", 40, 40, False, 8)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            Column = .Columns("tirmoney")
            Column.VisibleIndex = 9
            ColumnSize(Column, "공급가액", 70, 80)
            Column.ColumnEdit = RItxtRMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("titaxmoney")
            Column.VisibleIndex = 10
            ColumnSize(Column, "세액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("titotalmoney")
            Column.VisibleIndex = 11
            ColumnSize(Column, "합계금액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Red)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            ' Any column not given a caption above stays hidden, so only the configured columns
            ' appear.
            For i = 0 To .Columns.Count - 1
                .Columns(i).Visible = Not (.Columns(i).Caption = "")
            Next
        End With

        ' Runs after BestFitColumns so that the summed widths reflect the fitted sizes.
        SheetResize()
        Return True
    End Function

    ''' <summary>
    ''' Uses the same query as the BillOut loader; only the column layout differs, and this one
    ''' reapplies the saved sort.
    ''' </summary>
    Private Function DisplayData_CashOut(ByVal iAccountIdX As String, ByVal strUID As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        Dim strSql As String
        Dim sTb As DataTable

        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()

        sTb = New DataTable("tradelists")
        strSql = "SELECT ti.*,IIF(il.ilidx='','',il.ilname) AS [ilname],IIF(ISNULL(hld.holname),'',hld.holname) AS dayname,"
        strSql = strSql + "IIF(ti.tiisaddfile,'첨부','') AS [tiaddfile]" + vbNewLine
        strSql = strSql + "FROM ((SELECT * FROM tradeinfo WHERE aiidx='" + Replace(iAccountIdX, "'", "''") + "'" + getTradeDetailCondition()
        strSql = strSql + " AND (tidate BETWEEN #" + strDate1 + "# AND #" + strDate2 + "#)) AS ti LEFT JOIN (SELECT * FROM itemlower WHERE uid='" + Replace(strUID, "'", "''") + "') AS il ON ti.ilidx=il.ilidx)"
        strSql = strSql + " LEFT JOIN holidayinfo AS hld ON (ti.tidate=hld.holdate)" + vbNewLine
        strSql = strSql + "ORDER BY ti.tidate,ti.titime,ti.tiorder"
        GridDataBound(ucMFile.MBookCon, sTb, strSql)

        gcLists.DataSource = sTb
        gvLists.PopulateColumns()
        setColumnHeader_CashOut(gvLists)

        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    ''' <summary>
    ''' Like the BillOut layout, but shows the business type, type name, tax type and deduction
    ''' columns. It ends by restoring the saved sort.
    ''' </summary>
    Private Function setColumnHeader_CashOut(ByRef gv As GridView) As Boolean
        Dim Column As GridColumn
        Dim i As Integer

        gv.OptionsView.ColumnAutoWidth = False
        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False
            .Columns("titagvalue").Visible = False
            .Columns("tistatus").Visible = False

            SetGridColumn(.Columns("tidate"), "거래일자", 70, 80, False, 0)
            .Columns("tidate").ColumnEdit = RIDateEdit

            SetGridColumn(.Columns("dayname"), "휴일", 35, 35, False, 1)
            ColumnStyleString(.Columns("dayname"), System.Drawing.Color.Red, HorzAlignment.Center)
            .Columns("ilidx").Visible = False
            SetGridColumn(.Columns("ilname"), "계정과목", 130, 130, False, 2)

            SetGridColumn(.Columns("tiremark"), "가맹점", 120, 0, False, 3)
            SetGridColumn(.Columns("tibiznumber"), "사업자번호", 100, 0, False, 4)

            SetGridColumn(.Columns("tibiztype"), "업종코드", 80, 80, False, 5)
            SetGridColumn(.Columns("tibiztypename"), "업종명", 80, 80, False, 6)

            SetGridColumn(.Columns("titaxtype"), "과세유형", 80, 80, False, 7)
            SetGridColumn(.Columns("tideduct"), "공제여부", 80, 80, False, 8)

            SetGridColumn(.Columns("timemo"), "메모", 50, 0, False, 9)
            Column = .Columns("tiaddfile")
            Column.VisibleIndex = 10
            ColumnSize(Column, "첨부", 40, 40)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            Column = .Columns("tirmoney")
            Column.VisibleIndex = 11
            ColumnSize(Column, "공급가액", 70, 80)
            Column.ColumnEdit = RItxtRMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("titaxmoney")
            Column.VisibleIndex = 12
            ColumnSize(Column, "세액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("titotalmoney")
            Column.VisibleIndex = 13
            ColumnSize(Column, "합계금액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Red)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            For i = 0 To .Columns.Count - 1
                .Columns(i).Visible = Not (.Columns(i).Caption = "")
            Next
        End With

        SheetResize()
        Return setSortInfo()
    End Function

    ''' <summary>
    ''' The same query without ORDER BY, so the row order comes entirely from setSortInfo, which
    ''' falls back to tidate then tiorder.
    ''' </summary>
    Private Function DisplayData_Card(ByVal iAccountIdX As String, ByVal strUID As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        Dim strSql As String
        Dim sTb As DataTable

        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()

        sTb = New DataTable("tradelists")
        strSql = "SELECT ti.*,IIF(il.ilidx='','',il.ilname) AS [ilname],IIF(ISNULL(hld.holname),'',hld.holname) AS dayname,"
        strSql = strSql + "IIF(ti.tiisaddfile,'첨부','') AS [tiaddfile]" + vbNewLine
        strSql = strSql + "FROM ((SELECT * FROM tradeinfo WHERE aiidx='" + Replace(iAccountIdX, "'", "''") + "'" + getTradeDetailCondition()
        strSql = strSql + " AND (tidate BETWEEN #" + strDate1 + "# AND #" + strDate2 + "#)) AS ti LEFT JOIN (SELECT * FROM itemlower WHERE uid='" + Replace(strUID, "'", "''") + "') AS il ON ti.ilidx=il.ilidx)"
        strSql = strSql + " LEFT JOIN holidayinfo AS hld ON (ti.tidate=hld.holdate)" + vbNewLine
        GridDataBound(ucMFile.MBookCon, sTb, strSql)

        gcLists.DataSource = sTb
        gvLists.PopulateColumns()
        setColumnHeader_Card(gvLists)

        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    ''' <summary>
    ''' Card layout. tidate1 is shown under the approval-number caption, and tibiztype is hidden.
    ''' Positions are set directly through VisibleIndex.
    ''' </summary>
    Private Function setColumnHeader_Card(ByRef gv As GridView) As Boolean
        Dim Column As GridColumn
        Dim i As Integer

        gv.OptionsView.ColumnAutoWidth = False
        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tiorder").Visible = False
            .Columns("titagvalue").Visible = False
            .Columns("tistatus").Visible = False
            .Columns("tibiztype").Visible = False
            ColumnSize(.Columns("tidate"), "거래일자", 70, 80)
            .Columns("tidate").ColumnEdit = RIDateEdit
            .Columns("tidate").VisibleIndex = 0
            ColumnSize(.Columns("dayname"), "휴일", 35, 35)
            ColumnStyleString(.Columns("dayname"), System.Drawing.Color.Red, HorzAlignment.Center)
            .Columns("dayname").VisibleIndex = 1
            .Columns("ilidx").Visible = False
            ColumnSize(.Columns("ilname"), "계정과목", 130, 130)
            .Columns("ilname").VisibleIndex = 2

            ColumnSize(.Columns("tiremark"), "가맹점", 120, 0)
            .Columns("tiremark").VisibleIndex = 3
            ColumnSize(.Columns("tibiznumber"), "사업자번호", 100, 0)
            .Columns("tibiznumber").VisibleIndex = 4
            ColumnSize(.Columns("titaxtype"), "과세유형", 80, 80)
            .Columns("titaxtype").VisibleIndex = 5
            ColumnSize(.Columns("tibiztypename"), "업종", 50, 50)
            .Columns("tibiztypename").VisibleIndex = 6
            ColumnSize(.Columns("tidate1"), "승인번호", 80, 130)
            .Columns("tidate1").VisibleIndex = 7

            ColumnSize(.Columns("ticardnumber"), "카드번호", 70, 80)
            .Columns("ticardnumber").VisibleIndex = 8
            ColumnSize(.Columns("timemo"), "메모", 50, 0)
            .Columns("timemo").VisibleIndex = 9

            Column = .Columns("tiaddfile")
            Column.VisibleIndex = 10
            ColumnSize(Column, "첨부", 40, 40)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            Column = .Columns("tirmoney")
            Column.VisibleIndex = 11
            ColumnSize(Column, "공급가액", 70, 80)
            Column.ColumnEdit = RItxtRMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("titaxmoney")
            Column.VisibleIndex = 12
            ColumnSize(Column, "세액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("titotalmoney")
            Column.VisibleIndex = 13
            ColumnSize(Column, "합계금액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Red)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            For i = 0 To .Columns.Count - 1
                .Columns(i).Visible = Not (.Columns(i).Caption = "")
            Next
        End With

        SheetResize()
        Return setSortInfo()
    End Function

    ''' <summary>
    ''' Sums the widths of the visible columns and stretches them only when they fit. For example,
    ''' 1200 px of columns in a 1000 px grid turn ColumnAutoWidth off, which allows horizontal
    ''' scrolling. The Resize handler later applies its own thresholds to the card and type 6
    ''' layouts.
    ''' </summary>
    Private Function SheetResize() As Boolean
        Dim i As Integer
        Dim iW As Integer

        For i = 0 To gvLists.Columns.Count - 1
            iW += IIf(gvLists.Columns(i).Visible = True, gvLists.Columns(i).Width, 0)
        Next

        If iW > gcLists.Width Then
            gvLists.OptionsView.ColumnAutoWidth = False
        Else
            gvLists.OptionsView.ColumnAutoWidth = True
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns extra AND clauses for the inner tradeinfo WHERE. In/out index 1 keeps rows with
    ''' nonzero tilmoney and 2 keeps rows with nonzero tirmoney; items index 1 keeps rows with a
    ''' category and 2 keeps rows without one; other indexes add nothing. For example, 2 and 2 give
    ''' " AND tirmoney&lt;&gt;0 AND ilidx=''". A panel's combo counts only while Visible reads True,
    ''' which is also false while the control itself is hidden.
    ''' </summary>
    Private Function getTradeDetailCondition() As String
        Dim tApart As String = ""
        Dim iApart As String = ""

        If pnInOut.Visible Then
            Select Case cmbInOut.SelectedIndex
                Case 1
                    tApart = " AND tilmoney<>0"
                Case 2
                    tApart = " AND tirmoney<>0"
                Case Else
                    tApart = ""
            End Select
        End If

        If pnItem.Visible Then
            Select Case cmbItems.SelectedIndex
                Case 1
                    iApart = " AND ilidx<>''"
                Case 2
                    iApart = " AND ilidx=''"
                Case Else
                    iApart = ""
            End Select
        End If

        Return tApart + iApart
    End Function

    ''' <summary>
    ''' Bank layout. It needs a non-empty account and start date, otherwise it returns False without
    ''' touching the grid. The balance is filled in before the focus row is chosen.
    ''' </summary>
    Private Function DisplayData_Bank(ByVal iAccountIDX As String, ByVal strUID As String, ByVal strDate1 As String, ByVal strDate2 As String) As Boolean
        Dim strSql As String
        Dim sTb As DataTable

        If iAccountIDX = "" Then Return False
        If strDate1 = "" Then Return False

        getSortInfo()

        gcLists.DataSource = Nothing
        gvLists.Columns.Clear()

        sTb = New DataTable("tradelists")
        strSql = "SELECT ti.*,IIF(il.ilidx='','',il.ilname) AS [ilname],IIF(ISNULL(hld.holname),'',hld.holname) AS dayname,"
        ' tibmoney starts as 0 in every row and exists only in this query; ComputeReminMoney
        ' writes the running balance into it.
        strSql = strSql + "IIF(ti.tiisaddfile,'첨부','') AS [tiaddfile],VAL(0) AS tibmoney" + vbNewLine
        strSql = strSql + "FROM ((SELECT * FROM tradeinfo WHERE aiidx='" + Replace(iAccountIDX, "'", "''") + "'" + getTradeDetailCondition()
        strSql = strSql + " AND (tidate BETWEEN #" + strDate1 + "# AND #" + strDate2 + "#)) AS ti LEFT JOIN (SELECT * FROM itemlower WHERE uid='" + Replace(strUID, "'", "''") + "') AS il ON ti.ilidx=il.ilidx)"
        strSql = strSql + " LEFT JOIN holidayinfo AS hld ON (ti.tidate=hld.holdate)" + vbNewLine
        GridDataBound(ucMFile.MBookCon, sTb, strSql)

        gcLists.DataSource = sTb
        gvLists.PopulateColumns()
        setColumnHeader_Bank(gvLists, True)

        ComputeReminMoney()
        setFocusedIDXRow(ucFocusIDX)
        Return True
    End Function

    ''' <summary>
    ''' Stretches columns with auto width and no SheetResize check. The two text columns get zero
    ''' sizes. tibmoney gets a Custom footer, so CustomSummaryCalculate shows the last balance
    ''' rather than a sum.
    ''' </summary>
    Private Function setColumnHeader_Bank(ByRef gv As GridView, ByVal isFooter As Boolean) As Boolean
        Dim Column As GridColumn
        Dim i As Integer

        gv.OptionsView.ColumnAutoWidth = True

        With gv
            .BestFitColumns()
            .Columns("tiidx").Visible = False
            .Columns("tistatus").Visible = False
            .Columns("tiorder").Visible = False
            .Columns("titagvalue").Visible = False

            ColumnSize(.Columns("tidate"), "거래일자", 70, 80)
            .Columns("tidate").ColumnEdit = RIDateEdit
            .Columns("tidate").VisibleIndex = 0
            ColumnSize(.Columns("dayname"), "휴일", 35, 35)
            ColumnStyleString(.Columns("dayname"), System.Drawing.Color.Red, HorzAlignment.Center)
            .Columns("dayname").VisibleIndex = 1
            .Columns("ilidx").Visible = False
            ColumnSize(.Columns("ilname"), "계정과목", 130, 130)
            .Columns("ilname").VisibleIndex = 2

            ColumnSize(.Columns("tiremark"), "거래처", 0, 0)
            .Columns("tiremark").VisibleIndex = 3
            ColumnSize(.Columns("timemo"), "메모", 0, 0)
            .Columns("timemo").VisibleIndex = 4

            Column = .Columns("tiaddfile")
            Column.VisibleIndex = 5
            ColumnSize(Column, "첨부", 40, 40)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")

            Column = .Columns("tilmoney")
            Column.VisibleIndex = 6
            ColumnSize(Column, "입금", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Blue)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("tirmoney")
            Column.VisibleIndex = 7
            ColumnSize(Column, "출금", 70, 80)
            Column.ColumnEdit = RItxtRMoney
            ColumnStyleCurrency(Column, Color.Red)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")

            Column = .Columns("tibmoney")
            Column.VisibleIndex = 8
            ColumnSize(Column, "잔액", 70, 80)
            Column.ColumnEdit = RItxtLMoney
            ColumnStyleCurrency(Column, Color.Black)
            CreateSummaryItem(Column, Column.FieldName, DevExpress.Data.SummaryItemType.Custom, "{0:n0}")


            For i = 0 To .Columns.Count - 1
                If .Columns(i).Caption = "" Then
                    .Columns(i).Visible = False
                Else
                    .Columns(i).Visible = True
                End If
            Next
        End With

        Return setSortInfo()
    End Function

    ''' <summary>
    ''' Builds the groups first and then their links. If the user has no itemupper rows it returns
    ''' False, which makes ShowData fail.
    ''' </summary>
    Private Function DisplayNavBar(ByVal strUID As String) As Boolean
        If Not InitNaviGroup(strUID) Then
            Return False
        End If

        Dim tbl As DataTable = New DataTable("profititem")
        InitNaviData(tbl, strUID)
        Return InitNaviItem(tbl)
    End Function

    ''' <summary>
    ''' Discards all existing groups and links, then adds one expanded group per itemupper row of
    ''' the user, named "upper_" plus the trimmed iuidx. A group that fails to be created is
    ''' skipped.
    ''' </summary>
    Private Function InitNaviGroup(ByVal strUID As String) As Boolean
        Dim strSql As String
        Dim rs As ADODB.Recordset = Nothing

        nbItem.Groups.Clear()

        strSql = "SELECT iuidx,iuname FROM itemupper WHERE uid='" + Replace(strUID, "'", "''") + "' ORDER BY iuidx"
        If Not OpenReadOnlyRecord(ucMFile.MBookCon, rs, strSql) Then Return False
        If rs.RecordCount <= 0 Then
            rs.Close()
            rs = Nothing
            Return False
        End If

        rs.MoveFirst()
        While Not rs.EOF
            ' The recordset is advanced before Continue, so a failed group does not stall the
            ' loop.
            If Not CreateNavBarGroupItem(nbItem, "upper_" + Trim("" & rs.Fields("iuidx").Value), Trim("" & rs.Fields("iuname").Value), -1, NavBarDragDrop.AllowOuterDrop) Then rs.MoveNext() : Continue While
            nbItem.Groups(nbItem.Groups.Count - 1).Expanded = True
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing

        Return True
    End Function

    ''' <summary>
    ''' The LEFT JOIN also returns a group with no categories, as a single row with a null ilname.
    ''' Ordering by iuidx and ilorder fixes the order of the links within each group.
    ''' </summary>
    Private Function InitNaviData(ByRef tbl As DataTable, ByVal strUID As String) As Boolean
        Dim strSql As String

        strSql = "SELECT iu.iuidx,il.ilidx,il.ilname FROM (SELECT * FROM itemupper WHERE uid='" + Replace(strUID, "'", "''") + "') AS iu LEFT JOIN " + _
                " (SELECT * FROM itemlower WHERE uid='" + Replace(strUID, "'", "''") + "') AS il ON iu.iuidx=il.iuidx ORDER BY iu.iuidx,il.ilorder"
        GridDataBound(ucMFile.MBookCon, tbl, strSql)

        Return True
    End Function

    ''' <summary>
    ''' Adds one link per category to the group named "upper_" plus its iuidx, skipping null-name
    ''' rows. Each link is named "lower_" plus its ilidx, which the drop handler relies on, and
    ''' carries the iuidx in Tag. All links share one font. Any exception shows a message and
    ''' returns False, and links added before it stay in place.
    ''' </summary>
    Private Function InitNaviItem(ByRef tbl As DataTable) As Boolean
        Dim nLink As NavBarItem
        Dim nGroup As NavBarGroup
        Dim dRow As DataRow
        Dim i As Integer
        Dim id As Font

        If tbl.Rows.Count = 0 Then
            Return True
        End If

        id = New Font("굴림", 9)
        Try
            For i = 0 To tbl.Rows.Count - 1
                dRow = tbl.Rows(i)
                If DBNull.Value.Equals(dRow("ilname")) Then
                    Continue For
                End If
                nGroup = nbItem.Groups("upper_" & dRow("iuidx"))

                nLink = New NavBarItem
                nLink.Appearance.Font = id
                nLink.AppearanceHotTracked.Font = id
                nLink.AppearanceHotTracked.ForeColor = System.Drawing.Color.FromArgb(55, 55, 55)
                nLink.AppearanceHotTracked.Options.UseFont = True
                nLink.AppearanceHotTracked.Options.UseForeColor = True
                nLink.Appearance.ForeColor = System.Drawing.Color.FromArgb(55, 55, 55)
                nLink.Appearance.Options.UseFont = True
                nLink.Appearance.Options.UseForeColor = True
                nLink.Caption = dRow("ilname")
                nLink.Tag = dRow("iuidx")
                nLink.Name = "lower_" & dRow("ilidx")
                nLink.SmallImageIndex = -1
                nGroup.ItemLinks.Add(nLink)
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "닥터북-계정과목 표시")
            Return False
        End Try
    End Function

#Region " Trade Sorting "
    ''' <summary>
    ''' With no grid sort it saves tidate then tiorder ascending. Otherwise it saves every sorted
    ''' field name in order, but only the first column's direction, which setSortInfo then applies
    ''' to all of them.
    ''' </summary>
    Private Function getSortInfo() As Boolean
        If gvLists.SortedColumns.Count = 0 Then
            ReDim m_SortColumns(1)
            m_SortColumns(0) = "tidate"
            m_SortColumns(1) = "tiorder"
            m_SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        Else
            Dim i As Integer
            ReDim m_SortColumns(gvLists.SortedColumns.Count - 1)
            For i = 0 To gvLists.SortedColumns.Count - 1
                m_SortColumns(i) = gvLists.SortedColumns(i).FieldName
            Next
            m_SortOrder = gvLists.SortedColumns(0).SortOrder
        End If

        Return True
    End Function

    ''' <summary>
    ''' Every saved field name must exist in the rebuilt columns. BeginSort and EndSort apply the
    ''' whole sort as one change.
    ''' </summary>
    Private Function setSortInfo() As Boolean
        Dim i As Integer

        With gvLists
            .BeginSort()
            .ClearSorting()
            For i = 0 To m_SortColumns.Length - 1
                .Columns(m_SortColumns(i)).SortIndex = i
                .Columns(m_SortColumns(i)).SortOrder = m_SortOrder
                .Columns(m_SortColumns(i)).SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            Next
            .EndSort()
        End With

        Return True
    End Function
#End Region

#Region " Compute Remain Money "
    ''' <summary>
    ''' Starts from the account's balance before ucDate1 and walks the rows in the grid's current
    ''' order, adding tilmoney and subtracting tirmoney. For example, 1,000 followed by rows (500,
    ''' 0) and (0, 200) writes 1,500 and 1,300. The rows must have a tibmoney column, which only the
    ''' bank query provides. An empty account changes nothing.
    ''' </summary>
    Private Function ComputeReminMoney() As Boolean
        Dim dTmp As Double
        Dim dRow As DataRow
        Dim i As Integer

        If ucAccountIDX = "" Then Return True

        m_BeforeMoney = getAccountBeforeMoney(ucMFile.MBookCon, ucAccountIDX, ucDate1)
        dTmp = m_BeforeMoney
        For i = 0 To gvLists.RowCount - 1
            dRow = gvLists.GetDataRow(i)
            dTmp += dRow("tilmoney") - dRow("tirmoney")
            dRow("tibmoney") = dTmp
        Next

        Return True
    End Function
#End Region

    ''' <summary>
    ''' With no id, the last row is focused and the view is scrolled to the bottom. For example, 100
    ''' rows in a grid 400 px high with 20 px rows set the top row to 100 - 20 - 1 = 79. Otherwise
    ''' the row is found by its tiidx.
    ''' </summary>
    Private Function setFocusedIDXRow(ByVal idx As String) As Boolean
        gvLists.FocusedRowHandle = -1
        gvLists.ClearSelection()

        If idx = "" Then
            gvLists.TopRowIndex = gvLists.RowCount - gcLists.Height \ gvLists.RowHeight - 1
            gvLists.FocusedRowHandle = gvLists.RowCount - 1
        Else
            gvLists.FocusedRowHandle = FindRowNumberByView(gvLists, "tiidx", idx)
        End If
        gvLists.SelectRow(gvLists.FocusedRowHandle)
        gvLists.Focus()

        Return True
    End Function

    ''' <summary>
    ''' Each button's Tag names its image, loaded from the btn folder under MBookImagePath as Tag
    ''' plus "_up.png".
    ''' </summary>
    Private Sub FormInit()
        btAdd.Visible = True
        btDel.Visible = btAdd.Visible
        btEdit.Visible = btAdd.Visible

        btAdd.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btAdd.Tag & "_up.png")
        btEdit.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btEdit.Tag & "_up.png")
        btDel.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btDel.Tag & "_up.png")
        btCopy.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btCopy.Tag & "_up.png")
        btPaste.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btPaste.Tag & "_up.png")
    End Sub

    ''' <summary>
    ''' Swaps in the pressed image, Tag plus "_dn.png", and disposes of the one it replaces.
    ''' Image.FromFile keeps its file open until the image is disposed.
    ''' </summary>
    Private Sub bt_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseDown, btEdit.MouseDown, btDel.MouseDown, btCopy.MouseDown, btPaste.MouseDown
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Restores the "_up.png" image and disposes of the pressed one.
    ''' </summary>
    Private Sub bt_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseUp, btEdit.MouseUp, btDel.MouseUp, btCopy.MouseUp, btPaste.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(ucMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Function SetGridRowStyle() As Boolean
        Dim rowElement As StyleFormatCondition

        Try
            rowElement = New StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, gvLists.Columns("dayname"), Nothing, "토", Nothing, True)
            rowElement.Appearance.BackColor = Drawing.Color.Blue
            gvLists.FormatConditions.Add(rowElement)
            AddHandler gvLists.CustomDrawRowPreview, AddressOf gvLists_CustomDrawRowPreview
        Catch ex As Exception

        End Try
        Return True
    End Function
    ' The preview part of a row takes the back colour of the row style whose value it holds.
    Private Sub gvLists_CustomDrawRowPreview(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs)
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = sender
        For Each fc As DevExpress.XtraGrid.StyleFormatCondition In gv.FormatConditions
            If "" & gv.GetRowCellValue(e.RowHandle, fc.Column) = "" & fc.Value1 Then e.Appearance.BackColor = fc.Appearance.BackColor
        Next
    End Sub

    ''' <summary>
    ''' Serves both filter combos. After a completed load, any change reloads the grid with the new
    ''' filter, and an index of -1 is ignored.
    ''' </summary>
    Private Sub cmbInOut_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbInOut.SelectedValueChanged, cmbItems.SelectedIndexChanged
        If Not m_IsFormLoad Then Return

        Dim cmb As ComboBoxEdit
        cmb = TryCast(sender, ComboBoxEdit)
        If cmb.SelectedIndex = -1 Then Exit Sub

        DisplayData(ucAccountIDX, ucMFile.MBookID, ucDate1, ucDate2)
    End Sub
End Class
