' Helpers for DevExpress grids and lookup editors. They turn a mouse event into a row handle or
' field name, load query results into DataTables through mdDB's read-only recordset opener, and
' look up rows by index value. Two of them fill lookup repository items: one binds a new owner
' table, and the other appends user rows to a DataTable that must already be bound to the editor.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Module mdGrid

    Friend Function GetClickRowHandle(ByRef pView As GridView, ByVal e As EventArgs) As Long
        Try
            ' Any EventArgs that is not a DXMouseEventArgs gives Nothing here. The Location access
            ' then throws, and the function falls through to -999.
            Dim pt As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim hInfo As GridHitInfo = pView.CalcHitInfo(pt.Location)
            ' A hit on a column outside any row, such as a header, gives -1. Every other hit
            ' returns the grid's own row handle.
            If (Not (hInfo.Column Is Nothing)) And Not hInfo.InRow Then
                Return -1
            Else
                Return hInfo.RowHandle
            End If
        Catch ex As Exception
        End Try
        Return -999
    End Function

    Friend Function GetClickColumnFldName(ByRef pView As GridView, ByVal e As EventArgs) As String
        Try
            Dim pt As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim hInfo As GridHitInfo = pView.CalcHitInfo(pt.Location)
            If hInfo.Column Is Nothing Then
                Return ""
            Else
                Return hInfo.Column.FieldName
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Friend Function GridDataBound(ByRef con As ADODB.Connection, ByRef dTable As DataTable, ByVal strQuery As String) As Integer
        Dim rsPers As New ADODB.Recordset
        Dim adapter As New OleDb.OleDbDataAdapter
        Dim iRet As Integer = 0

        ' OpenReadOnlyRecord replaces the new recordset with the query's result. The function
        ' returns whatever Fill returns, or 0 when the query could not be opened.
        If OpenReadOnlyRecord(con, rsPers, strQuery) Then
            iRet = ADODB.Fill(dTable, rsPers)
            rsPers.Close()
        End If
        rsPers = Nothing
        GridDataBound = iRet

    End Function

    Friend Function NewDataColumn(ByVal strFldName As String, ByVal strCaption As String, ByVal strType As String) As DataColumn
        ' The column type is resolved from its full name, so strType must be a loadable name such
        ' as "System.Int32".
        Dim newCol As New DataColumn(strFldName, System.Type.GetType(strType))
        newCol.Caption = strCaption
        NewDataColumn = newCol
    End Function


    Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As Long) As Integer
        Dim i As Integer
        Dim iRet As Integer = -1

        For i = 0 To tbl.Rows.Count - 1
            ' The scan is linear and keeps the first match, so values 5, 7, 7 searched for 7 give
            ' 1. When nothing matches, -1 is returned.
            If tbl.Rows(i).Item(strColName) <> seekIDX Then Continue For
            iRet = i
            Exit For
        Next
        FindRowNumberByIDX = iRet

    End Function

    Friend Function InitOwnerLists(ByRef con As ADODB.Connection, ByRef lue As RepositoryItemLookUpEdit) As Boolean
        Dim rsPers As New ADODB.Recordset
        Dim adapter As New OleDb.OleDbDataAdapter
        Dim tblOwner As New DataTable("owner")
        Dim iRet As Integer = -1
        Dim strQ As String

        ' Ownertype 1 maps to one label and every other value maps to the second label.
        strQ = "SELECT owneridx,ownername,ownersid,IIF(ownertype=1,'개인','사업자') AS [ownertype] FROM ownerinfo ORDER BY ownertype,ownername "
        If OpenReadOnlyRecord(con, rsPers, strQ) Then
            iRet = ADODB.Fill(tblOwner, rsPers)

            lue.DataSource = tblOwner
            lue.PopulateColumns()
            ' Indexes 0 to 3 follow the SELECT column order, so reordering the query means
            ' changing these captions.
            lue.Columns(0).Visible = False
            lue.Columns(1).Caption = "소유자 명"
            lue.Columns(2).Caption = "주민/사업자 번호"
            lue.Columns(3).Caption = "유형"
            lue.DisplayMember = "ownername"
            lue.ValueMember = "owneridx"
            rsPers.Close()
        End If

        rsPers = Nothing
        adapter = Nothing
        ' iRet starts at -1, so the result is False when the query cannot be opened.
        InitOwnerLists = (iRet >= 0)

    End Function

    Friend Sub setUserLists(ByRef con As ADODB.Connection, ByRef lue As RepositoryItemLookUpEdit)
        Dim rSet As New ADODB.Recordset
        Dim strQ As String
        Dim newRow As DataRow

        strQ = "SELECT * FROM userinfo WHERE uilevel=1"
        If OpenReadOnlyRecord(con, rSet, strQ) Then
            If rSet.RecordCount > 0 Then
                ' The editor must already hold a DataTable with uiidx, uiid and uiname columns.
                ' Rows are appended rather than replaced, so each call adds another set.
                Dim tbl As DataTable = lue.DataSource
                rSet.MoveFirst()
                newRow = tbl.NewRow
                ' A placeholder row with index 0 comes first, and it is added only when at least
                ' one matching user exists.
                newRow("uiidx") = 0
                newRow("uiid") = ""
                newRow("uiname") = "담당자없음"
                tbl.Rows.Add(newRow)
                Do Until rSet.EOF
                    newRow = tbl.NewRow
                    newRow("uiidx") = rSet.Fields("uiidx").Value
                    ' Concatenating with "" turns a Null field into an empty string before
                    ' trimming.
                    newRow("uiid") = Trim("" & rSet.Fields("uiid").Value)
                    newRow("uiname") = Trim("" & rSet.Fields("uiname").Value)
                    tbl.Rows.Add(newRow)
                    rSet.MoveNext()
                Loop
            End If
            rSet.Close()
        End If
        rSet = Nothing
    End Sub

End Module
