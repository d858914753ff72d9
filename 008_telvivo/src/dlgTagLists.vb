''' <summary>
''' Shows one book's tags from the tagmain table in a grid, and lets the user add, edit and delete
''' them. dlgMFile must be set before the form loads, because it supplies the connection, the book
''' id and the image folder. Add and edit open dlgTagInput modally. Its DataADD event then changes
''' the bound DataTable in place instead of reloading it. Delete runs SQL against the database and
''' then removes the same row locally. Rows flagged tmfixed are refused for both edit and delete.
''' </summary>
Public Class dlgTagLists
#Region " Definitions "
    '------------------------------------------------------------------------------------------
    Public Property dlgMFile As sylaVio.cMBFile
    ''' <summary>
    ''' Declared WithEvents so that DataADD reaches frmInput_DataADD; it is set only while
    ''' ShowInputForm has the input dialog open.
    ''' </summary>
    Private WithEvents frmInput As dlgTagInput
    '------------------------------------------------------------------------------------------
#End Region
#Region " Form Load "
    '------------------------------------------------------------------------------------------
    Private Sub dlgTagLists_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        '----------------------------------------------------------------------------------
        Call SetFormImage()
        ' Button images are loaded before the grid is filled, and both steps read from dlgMFile.
        Call DisplayData()
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
#End Region
#Region " Button Click Events : 추가 / 수정 / 삭제 / 닫기 "
    '------------------------------------------------------------------------------------------
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        '----------------------------------------------------------------------------------
        Call ShowInputForm("", "", "")
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEdit.Click
        '----------------------------------------------------------------------------------
        Dim ocRow As DataRow = Nothing
        '----------------------------------------------------------------------------------
        If IsFixedCheck(0, ocRow) = True Then Exit Sub
        ' IsFixedCheck returns True when no row is focused, so ocRow is never Nothing here; mode 0
        ' selects the edit wording, and the row's current values prefill the input dialog.
        Call ShowInputForm(ocRow.Item("tmidx"), ocRow.Item("tmname"), ocRow.Item("tmmemo"))
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub btDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDel.Click
        '----------------------------------------------------------------------------------
        Dim ocRow As DataRow = Nothing
        '----------------------------------------------------------------------------------
        If IsFixedCheck(-1, ocRow) = True Then Exit Sub
        ' Any mode other than 0 selects the delete wording in IsFixedCheck; -1 is used here.
        Dim sMsg As String = "[" & ocRow.Item("tmname") & "] 태그를 삭제할까요?"
        If MsgBox(sMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "태그 삭제") = MsgBoxResult.No Then Exit Sub

        ' Single quotes in the key are doubled so the value stays one SQL string literal.
        sMsg = "DELETE * FROM tagmain WHERE tmidx='" & Replace(CStr(ocRow.Item("tmidx")), "'", "''") & "'"
        Call mdDB.ExecuteNonQuery(dlgMFile.MBookCon, sMsg, "태그 삭제")

        ' The row is removed from the bound table rather than reloaded, so the grid stays in step
        ' without another query.
        Dim oDTable As DataTable = gcLists.DataSource
        Dim iFocus As Integer = gvLists.FocusedRowHandle
        oDTable.Rows.Remove(ocRow)
        gvLists.ClearSelection()
        ' Keeps focus near the deleted row: deleting handle 2 of 5 leaves focus on handle 2, the
        ' next row; deleting handle 4 of 5 leaves 4 rows, so it is clamped to 3; an emptied grid
        ' gives -1.
        If iFocus > gvLists.RowCount - 1 Then iFocus = gvLists.RowCount - 1
        gvLists.FocusedRowHandle = iFocus
        gvLists.SelectRow(iFocus)
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        '----------------------------------------------------------------------------------
        Close()
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Function IsFixedCheck(ByVal iMode As Integer, ByRef dRow As DataRow) As Boolean
        '----------------------------------------------------------------------------------
        dRow = gvLists.GetFocusedDataRow()
        ' An empty or unbound grid has no focused row, so callers stop without any message.
        If dRow Is Nothing Then Return (True)
        ' Only the message differs between modes; both paths block the fixed row.
        If dRow.Item("tmfixed") = True Then
            If iMode = 0 Then
                MsgBox("수정할 수 없는 고정 계정과목입니다.", MsgBoxStyle.Information, "계정과목")
                Return (True)
            Else
                MsgBox("삭제할 수 없는 고정 계정과목입니다.", MsgBoxStyle.Information, "계정과목")
                Return (True)
            End If
        End If
        '----------------------------------------------------------------------------------
        Return (False)
    End Function
    '------------------------------------------------------------------------------------------
#End Region
#Region " Show : 입력 폼 "
    '------------------------------------------------------------------------------------------
    Private Sub ShowInputForm(ByVal strTMIdx As String, ByVal strTmName As String, ByVal strMemo As String)
        '----------------------------------------------------------------------------------
        frmInput = New dlgTagInput
        ' Add passes three empty strings and edit passes the row's values; the input dialog
        ' receives the same book object so it can use the same connection.
        frmInput.dlgMFile = dlgMFile
        frmInput.dlgTMidx = strTMIdx
        frmInput.dlgTmName = strTmName
        frmInput.dlgTmMemo = strMemo
        ' ShowDialog blocks until the input dialog is dismissed, and DataADD is raised during that
        ' time, so frmInput is still set while the handler runs; afterwards the form is closed and
        ' the reference cleared.
        frmInput.ShowDialog(Me)
        frmInput.Close()
        frmInput = Nothing
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
#End Region
#Region " Add Data or Modify Data "
    '------------------------------------------------------------------------------------------
    Private Sub frmInput_DataADD(ByVal IsAdd As Boolean, ByVal tmIDX As String, ByVal tmName As String, ByVal tmMemo As String) Handles frmInput.DataADD
        '----------------------------------------------------------------------------------
        Dim ocRow As DataRow

        ' The grid is bound even when the last load found no rows.
        Dim oDTable As DataTable = gcLists.DataSource
        ' A new row takes its key from the event and tmfixed False, so it can later be edited or
        ' deleted; an edit writes to the focused row, which cannot change while the modal dialog
        ' is open.
        If IsAdd = True Then
            ocRow = oDTable.NewRow()
            ocRow.Item("tmidx") = tmIDX
            ocRow.Item("tmfixed") = False
            oDTable.Rows.Add(ocRow)
        Else
            ocRow = gvLists.GetFocusedDataRow()
        End If
        ' Both add and edit end up here, writing name and memo to the chosen row.
        ocRow.Item("tmname") = tmName
        ocRow.Item("tmmemo") = tmMemo
        ' Pushes the changed row values into the grid view.
        gvLists.UpdateCurrentRow()
        If IsAdd = True Then
            gvLists.ClearSelection()
            ' The grid may sort the new row away from the end, so it is looked up by its key and
            ' then focused and selected.
            gvLists.FocusedRowHandle = mdGrid.FindRowNumberByIDX(oDTable, "tmidx", tmIDX)
            gvLists.SelectRow(gvLists.FocusedRowHandle)
        End If
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
#End Region
#Region " Display Data "
    '------------------------------------------------------------------------------------------
    Private Sub DisplayData()
        '----------------------------------------------------------------------------------
        Dim ocDTable As New DataTable("tagmain")
        ' The table is named after the source table and gets its columns from the query result.
        Dim sSQL As String
        '----------------------------------------------------------------------------------
        gvLists.Columns.Clear()
        ' Clearing the old columns and data source first lets PopulateColumns build columns from
        ' the new table only.
        gcLists.DataSource = Nothing
        '----------------------------------------------------------------------------------
        sSQL = "SELECT tmidx,tmname,tmmemo,tmfixed "
        ' Rows are filtered by the book id with quotes doubled; appending "" turns a Nothing id
        ' into an empty string, and ORDER BY tmname sets the initial order.
        sSQL &= "FROM tagmain WHERE uid='" & Replace(dlgMFile.MBookID & "", "'", "''") & "' ORDER BY tmname" & vbCrLf
        ' Only a failed query, which leaves the table without columns, keeps the grid without a data
        ' source; a book with no tags is bound, so the first tag can be added.
        If mdGrid.GridDataBound(dlgMFile.MBookCon, ocDTable, sSQL) = 0 AndAlso ocDTable.Columns.Count = 0 Then Exit Sub
        gcLists.DataSource = ocDTable
        ' setColumnHeader looks columns up by the field names in the SELECT, so renaming a field
        ' there breaks those lookups.
        gvLists.PopulateColumns()
        Call setColumnHeader()
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Function setColumnHeader() As Boolean
        '---------------------------------------------------------------------
        gvLists.OptionsView.ColumnAutoWidth = True
        '---------------------------------------------------------------------
        gvLists.Columns.Item("tmidx").Visible = False
        gvLists.Columns.Item("tmfixed").Visible = False
        gvLists.Columns.Item("tmname").Caption = "태그"
        ' Setting min, max and width to 250 pins the tag column, while ColumnAutoWidth gives the
        ' remaining width to the memo column.
        gvLists.Columns.Item("tmname").MaxWidth = 250
        gvLists.Columns.Item("tmname").MinWidth = 250
        gvLists.Columns.Item("tmname").Width = 250
        gvLists.Columns.Item("tmmemo").Caption = "메모"
        '---------------------------------------------------------------------
        Return (True)
        '----------------------------------------------------------------------------------
    End Function
    '------------------------------------------------------------------------------------------
#End Region
#Region " Set Form Image "
    '------------------------------------------------------------------------------------------
    Private Sub SetFormImage()
        '----------------------------------------------------------------------------------
        Icon = New Icon(dlgMFile.MBookImagePath & "/service.ICO")
        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)
        btAdd.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btAdd.Tag & "_up.png")
        btEdit.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btEdit.Tag & "_up.png")
        btDel.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btDel.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
        btGuide.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btGuide.Tag & "_up.png")
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
#End Region
#Region " Common PictureBox Events "
    '------------------------------------------------------------------------------------------
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseDown, btClose.MouseDown, btDel.MouseDown, btEdit.MouseDown, btGuide.MouseDown
        '----------------------------------------------------------------------------------
        Dim oldImage As Image = sender.BackgroundImage
        ' sender is late bound, so any control listed in Handles works if it has BackgroundImage
        ' and Tag. The old image is disposed after the swap, since Image.FromFile keeps its file
        ' open until disposal.
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseUp, btClose.MouseUp, btDel.MouseUp, btEdit.MouseUp, btGuide.MouseUp
        '----------------------------------------------------------------------------------
        Dim oldImage As Image = sender.BackgroundImage
        ' Restores the _up image on release, disposing the _dn image the same way.
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub btGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuide.Click
        '----------------------------------------------------------------------------------
        Diagnostics.Process.Start("IExplore.exe", lblTitle.Tag)
        '----------------------------------------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
#End Region
End Class
