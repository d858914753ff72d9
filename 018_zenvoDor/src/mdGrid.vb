' Provides DevExpress grid and lookup-editor helpers: column captions, widths and formats, summary
' and group-summary setup, custom footer text, and mouse hit-testing that turns click events into
' row handles or field names. GridDataBound loads query results into a DataTable through mdDB's
' OpenReadOnlyRecord. InitAccountPart relies on it to bind an account-type lookup, while
' InitUserLists binds an empty user table built with NewDataColumn. The FindRow* functions search
' a DataTable or a view linearly for a matching value.
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports ADODB

Module mdGrid
    ''' <summary>
    ''' An empty caption keeps the current caption, and widths apply only when positive, so passing
    ''' 0 leaves that limit unchanged. The function always returns True.
    ''' </summary>
    Friend Function ColumnSize(ByRef col As DevExpress.XtraGrid.Columns.GridColumn, _
                               ByVal strColName As String, _
                               ByVal min As Int32, _
                               ByVal max As Int32, _
                               ByVal IsEdit As Boolean) As Boolean

        If strColName <> "" Then col.Caption = strColName
        If min > 0 Then col.MinWidth = min
        If max > 0 Then col.MaxWidth = max
        col.OptionsColumn.AllowEdit = IsEdit
        Return True
    End Function

    ''' <summary>
    ''' Right-aligns cells and formats them as whole numbers with group separators, so 1234567.4
    ''' displays as 1,234,567.
    ''' </summary>
    Sub ColumnStyleCurrency(ByRef pCol As DevExpress.XtraGrid.Columns.GridColumn)
        pCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        pCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        pCol.DisplayFormat.FormatString = "n0"
        pCol.AppearanceCell.Options.UseForeColor = True
        pCol.AppearanceCell.Options.UseTextOptions = True
    End Sub

    ''' <summary>
    ''' Used from a footer custom-draw handler. It replaces the footer text, then paints the
    ''' background and draws the cell itself.
    ''' </summary>
    Friend Sub DrawFooterCellText(ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView)
        ' Get the current group level.  
        Dim level As Integer = view.GetRowLevel(e.RowHandle)
        ' Get an existing dataRowHandle within the end-user's current group.  
        Dim dataRowHandle As Integer = _
            view.GetDataRowHandleByGroupRowHandle(e.RowHandle)
        ' Set the cell's text depending on whether this is the Summary Footer or another Group Footer.  
        If e.RowHandle < -2000 Then
            ' Row handles below -2000 are treated as the grand-total footer and get the fixed
            ' total label.
            e.Info.DisplayText = String.Format("합 계" _
            )
        Else
            ' For a group footer, the text is the grouped column's display value taken from a data
            ' row inside that group, at the group's nesting level, followed by the total suffix. A
            ' group value of A gives "A 계".
            e.Info.DisplayText = _
                String.Format("{0} 계", _
                view.GetRowCellDisplayText(dataRowHandle, _
                view.GroupedColumns(level)))
        End If

        ' Draw the cell's background and borders.  
        e.Appearance.DrawBackground(e.Cache, _
                                    e.Info.Bounds)
        ' Draw the cell's text.  
        Dim footerPainter As DevExpress.XtraGrid.Drawing.GridGroupFooterCellPainter = _
                     TryCast(e.Painter, DevExpress.XtraGrid.Drawing.GridGroupFooterCellPainter)
        ' Drawing through the event's painter after the custom background keeps the default cell
        ' look with the replaced text.
        e.Painter.DrawObject(e.Info)
    End Sub

    ''' <summary>
    ''' Returns -1 when the click hit a column outside any row, such as a header. Otherwise it
    ''' returns the hit row handle. When e is not a DXMouseEventArgs, the Nothing result makes the
    ''' Location access throw, and -999 is returned.
    ''' </summary>
    Friend Function GetClickRowHandle(ByRef pView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal e As EventArgs) As Long
        Dim userInfo As DXMouseEventArgs
        Try
            userInfo = TryCast(e, DXMouseEventArgs)
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = _
            pView.CalcHitInfo(userInfo.Location)
            If Not hi.Column Is Nothing And hi.InRow = False Then Return -1
            Return hi.RowHandle
        Catch ex As Exception
        End Try
        Return -999
    End Function

    ''' <summary>
    ''' Returns an empty string when no column was hit or when hit-testing fails, for example
    ''' because e is not a mouse event.
    ''' </summary>
    Friend Function GetClickColumnFldName(ByRef pView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal e As EventArgs) As String
        Dim userinfo As DXMouseEventArgs
        Try
            userinfo = TryCast(e, DXMouseEventArgs)
            '클릭된 위치의 정보를 구한다.  
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = _
            pView.CalcHitInfo(userinfo.Location)

            If hi.Column Is Nothing Then Return ""
            Return hi.Column.FieldName
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the number of rows Fill reports. It returns 0 when the query cannot be opened, and
    ''' dTable is then left untouched.
    ''' </summary>
    Friend Function GridDataBound(ByRef con As ADODB.Connection, ByRef dTable As DataTable, ByVal strQuery As String) As Integer
        Dim oAdapt As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        Dim rec As ADODB.Recordset = New ADODB.Recordset
        Dim i As Integer = 0

        If OpenReadOnlyRecord(con, rec, strQuery) = True Then
            i = ADODB.Fill(dTable, rec)
            rec.Close()
        End If
        rec = Nothing
        GridDataBound = i
    End Function

    ''' <summary>
    ''' strType must be a full type name such as "System.Int32", because it is resolved with
    ''' Type.GetType.
    ''' </summary>
    Friend Function NewDataColumn(ByVal strFldName As String, ByVal strCaption As String, ByVal strType As String) As DataColumn
        Dim tCol As DataColumn
        tCol = New DataColumn(strFldName, System.Type.GetType(strType))
        tCol.Caption = strCaption
        NewDataColumn = tCol
    End Function

    ''' <summary>
    ''' Linear scan that returns the table index of the first row whose column equals seekIDX, or -1
    ''' when none does. The comparison is late-bound on the cell's Object value.
    ''' </summary>
    Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As Int64) As Integer
        Dim iOut As Integer = -1
        For i As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows.Item(i).Item(strColName) <> seekIDX Then Continue For
            iOut = i
            Exit For
        Next
        FindRowNumberByIDX = iOut
    End Function

    ''' <summary>
    ''' String overload with the same first-match and -1 rules.
    ''' </summary>
    Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As String) As Integer
        Dim iOut As Integer = -1
        For i As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows.Item(i).Item(strColName) <> seekIDX Then Continue For
            iOut = i
            Exit For
        Next
        FindRowNumberByIDX = iOut
    End Function

    ''' <summary>
    ''' Walks view rows 0 to RowCount-1, which are in the view's current sort and filter order. The
    ''' result is therefore a row handle in that order, not a DataTable index.
    ''' </summary>
    Friend Function FindRowNumberByView(ByRef pLists As DevExpress.XtraGrid.Views.Grid.GridView, ByVal strColname As String, ByVal seekValue As Object) As Integer
        Dim iOut As Integer = -1
        For i As Integer = 0 To pLists.RowCount - 1
            If pLists.GetRowCellValue(i, strColname) <> seekValue Then Continue For
            iOut = i
            Exit For
        Next
        FindRowNumberByView = iOut
    End Function

    ''' <summary>
    ''' Binds a three-column table that starts with no rows. The lookup hides the index column,
    ''' shows uiname and returns uiid as its value.
    ''' </summary>
    Friend Sub InitUserLists(ByRef lue As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        Dim tbl As DataTable
        Dim cols() As DataColumn

        tbl = New DataTable("userinfo")
        ' ReDim cols(2) gives three slots, indexes 0 to 2.
        ReDim cols(2)
        cols(0) = NewDataColumn("uiidx", "일련번호", "System.Int32") 'Col0
        cols(1) = NewDataColumn("uiid", "아이디", "System.String") 'Col1
        cols(2) = NewDataColumn("uiname", "이름", "System.String") 'Col2

        With tbl
            .BeginInit()
            .Columns.AddRange(cols)
            .EndInit()
        End With
        lue.DataSource = tbl
        lue.PopulateColumns()
        lue.Columns.Item(0).Visible = False
        lue.DisplayMember = "uiname"
        lue.ValueMember = "uiid"
    End Sub

    Friend Sub InitAccountPart(ByRef con As ADODB.Connection, ByRef lue As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit, ByVal iAccType As Integer)
        Dim tbl As DataTable
        Dim strQ As String

        tbl = New DataTable("accounttype")
        strQ = "SELECT * FROM accounttype WHERE attype=" & iAccType.ToString & " ORDER BY atidx"
        ' Leaves the lookup unbound only when no rows were loaded and the table also gained no
        ' columns. That happens when the query failed to open.
        If GridDataBound(con, tbl, strQ) = 0 AndAlso tbl.Columns.Count = 0 Then Exit Sub
        lue.DataSource = tbl
        lue.PopulateColumns()
        ' These column names must come back from the accounttype query, because Columns.Item
        ' throws for a missing name. Only atpartname stays visible, while atidx is the value
        ' returned.
        lue.Columns.Item("atidx").Visible = False
        lue.Columns.Item("attype").Visible = False
        lue.Columns.Item("attypename").Visible = False
        lue.Columns.Item("atpart").Visible = False
        lue.Columns.Item("atpartname").Visible = True
        lue.Columns.Item("atpartname").Caption = "장부구분"
        lue.ValueMember = "atidx"
        lue.DisplayMember = "atpartname"
    End Sub

    ''' <summary>
    ''' Sets the footer summary of a banded column. It has the same body as the plain GridColumn
    ''' overload below.
    ''' </summary>
    Friend Sub CreateSummaryItem(ByRef col As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn, _
                                    ByVal strFldName As String, _
                                    ByVal fldType As DevExpress.Data.SummaryItemType, _
                                    ByVal strFormat As String)
        col.SummaryItem.FieldName = strFldName
        col.SummaryItem.SummaryType = fldType
        col.SummaryItem.DisplayFormat = strFormat
    End Sub

    Friend Sub CreateSummaryItem(ByRef col As DevExpress.XtraGrid.Columns.GridColumn, _
                                    ByVal strFldName As String, _
                                    ByVal fldType As DevExpress.Data.SummaryItemType, _
                                    ByVal strFormat As String)
        col.SummaryItem.FieldName = strFldName
        col.SummaryItem.SummaryType = fldType
        col.SummaryItem.DisplayFormat = strFormat
    End Sub

    ''' <summary>
    ''' ShowInGroupColumnFooter ties the group summary to col, so it appears under that column in
    ''' each group footer rather than in the group row.
    ''' </summary>
    Friend Sub CreateGroupSummaryItem(ByRef pList As DevExpress.XtraGrid.Views.Grid.GridView, _
                        ByRef col As DevExpress.XtraGrid.Columns.GridColumn, _
                        ByVal strFldName As String, _
                        ByVal fldType As DevExpress.Data.SummaryItemType, _
                        ByVal strFormat As String)
        Dim groupsum As New DevExpress.XtraGrid.GridGroupSummaryItem
        groupsum.FieldName = strFldName
        groupsum.SummaryType = fldType
        groupsum.DisplayFormat = strFormat
        groupsum.ShowInGroupColumnFooter = col
        pList.GroupSummary.Add(groupsum)
    End Sub
End Module
