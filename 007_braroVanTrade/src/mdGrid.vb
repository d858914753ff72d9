' Shared helpers for DevExpress grids, lookup editors and navigation bars. Query results reach the
' screen through GridDataBound, which opens a read-only ADODB recordset and copies it into a
' DataTable. The lookup initializers then bind that table to a RepositoryItemLookUpEdit, call
' PopulateColumns, and only after that hide or caption columns by position. The delete helpers
' read selected row handles from the grid's first view and join the key values with commas. Where
' a database is involved, the rows leave the bound DataTable only after the DELETE succeeds. The
' remaining helpers set column formatting, summaries, footer text and mouse hit-testing.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.XtraGrid.Views.BandedGrid


Imports ADODB
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Module mdGrid
    ''' <summary>
    ''' lookupedit에서 컬럼 데이터를 출력
    ''' </summary>
    ''' <param name="tbl"></param>
    ''' <param name="strKeyName"></param>
    ''' <param name="strKeyValue"></param>
    ''' <param name="strReturnKeyName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function getGridLookUpValue(ByRef tbl As System.Data.DataTable, ByVal strKeyName As String, ByVal strKeyValue As String, ByVal strReturnKeyName As String) As String
        Dim i As Integer
        Dim row As DataRow

        For i = 0 To tbl.Rows.Count - 1
            row = tbl.Rows(i)
            ' The first row whose key column matches wins, and later duplicates are ignored. The
            ' comparison is late-bound between the cell value and the string.
            If strKeyValue = row(strKeyName) Then
                getGridLookUpValue = row(strReturnKeyName)
                Exit Function
            End If
        Next
        ' Returned for an empty table or when no row matches.
        getGridLookUpValue = ""
    End Function
    ''' <summary>
    ''' 선택된 행에서 특정 열의 값을 (,)로 구분해서 리턴
    ''' </summary>
    ''' <param name="gv"></param>
    ''' <param name="strColumn"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function getSelectedRowsValues(ByRef gv As GridView, ByVal strColumn As String) As String
        Dim row As DataRow
        Dim selRows As Integer()
        Dim i As Integer
        Dim Condition As String = ""

        selRows = gv.GetSelectedRows()

        For i = 0 To selRows.Length - 1
            row = gv.GetDataRow(selRows(i))
            ' Every value gets a trailing comma, so rows holding 3 and 7 give "3,7," at this
            ' point.
            Condition = Condition & row(strColumn) & ","
        Next
        ' Strips the last comma, so "3,7," becomes "3,7". With nothing selected, the empty string
        ' is returned unchanged.
        If Condition.Length > 0 Then Condition = Condition.Substring(0, Len(Condition) - 1)
        getSelectedRowsValues = Condition
    End Function
    ''' <summary>
    ''' 네비게이션바 그룹을 만든다
    ''' </summary>
    ''' <param name="control"></param>
    ''' <param name="strGName"></param>
    ''' <param name="strCaption"></param>
    ''' <param name="imgIdx"></param>
    ''' <param name="dragOption"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function CreateNavBarGroupItem(ByRef control As DevExpress.XtraNavBar.NavBarControl, _
                              ByVal strGName As String, _
                              ByVal strCaption As String, _
                              ByVal imgIdx As Integer, _
                              ByVal dragOption As DevExpress.XtraNavBar.NavBarDragDrop) As Boolean
        ' Any exception while building or adding the group makes the function return False instead
        ' of throwing.
        Try
            Dim font1 As New System.Drawing.Font("굴림", 9)
            Dim navGroup As New DevExpress.XtraNavBar.NavBarGroup
            With navGroup
                .Appearance.Font = font1
                .Appearance.ForeColor = Color.FromArgb(55, 55, 55)
                .Appearance.Options.UseFont = True
                .Appearance.Options.UseForeColor = True
                .SmallImageIndex = imgIdx
                .Name = strGName
                .Caption = strCaption
                .Expanded = True
                .DragDropFlags = dragOption
            End With
            control.Groups.Add(navGroup)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Friend Function DeleteGridData(ByRef con As ADODB.Connection, ByRef pCtl As GridControl, ByVal strTableName As String, ByVal strKeyField As String) As Boolean
        ' 메세지
        '   선택 : 하나도 선택되지 않았을 때
        ' 확인
        '   삭제할 것이냐?
        ' 쿼리문 수행

        Dim dRow As DataRow
        Dim RIDX As Long()
        Dim i As Integer
        Dim SEL As String
        Dim deleteKeys As String
        Dim pList As DevExpress.XtraGrid.Views.Grid.GridView
        Dim sels As Integer()
        Dim strMsg As String = ""

        ' Only the grid's first view is used for selection and row lookup.
        pList = TryCast(pCtl.Views(0), DevExpress.XtraGrid.Views.Grid.GridView)
        ' Stops before any database access when nothing is selected.
        If pList.SelectedRowsCount = 0 Then
            MsgBox("삭제할 데이터를 마우스로 선택(클릭)하세요.", MsgBoxStyle.Information, "삭제")
            Return False
        End If

        Dim out As Integer
        deleteKeys = ""
        strMsg = ""
        SEL = ""

        ' SELECT가 있나?
        sels = pList.GetSelectedRows()
        ' With more than one row selected, the confirmation shows the count. Otherwise a generic
        ' question is asked; either No cancels the delete.
        If sels.Count > 1 Then
            strMsg = "[" & sels.Count & "] 개의 데이터를 삭제할까요?. [예]를 클릭하면 삭제합니다."

            out = MsgBox(strMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "데이터 삭제")
            If out = MsgBoxResult.No Then
                Return False
            End If
        Else
            strMsg = "선택된 데이터를 삭제할까요?. [예]를 클릭하면 삭제합니다."

            out = MsgBox(strMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "데이터 삭제")
            If out = MsgBoxResult.No Then
                Return False
            End If
        End If

        ReDim RIDX(sels.Count - 1)
        For i = 0 To sels.Count - 1
            dRow = pList.GetDataRow(sels(i))
            ' Key values are joined raw into SQL text, so keys 12 and 15 yield "12,15" and appear
            ' unquoted in the IN list.
            SEL = SEL & dRow(strKeyField) & ","
        Next
        ' Drops the trailing comma, so "12,15," becomes "12,15".
        If SEL.Length > 1 Then SEL = SEL.Substring(0, SEL.Length - 1)
        ' The WHERE column has "tradeidx" replaced by "tdidx", while the values still come from
        ' the grid column strKeyField. For a key field "tradeidx", the values are read from
        ' tradeidx but matched against tdidx.
        strMsg = "DELETE * FROM " & strTableName & " WHERE " & Replace(strKeyField, "tradeidx", "tdidx") & " IN (" & SEL & ")"
        ' If the DELETE fails, the grid's DataTable is left untouched, so the screen still matches
        ' the database.
        If ExecuteNonQuery(con, strMsg, "계정 삭제") = False Then Return False

        Dim dTable As DataTable
        ' The grid's DataSource must be a DataTable for the rows to be removed below.
        dTable = pCtl.DataSource
        ' Rows are removed from the highest selected handle down. Removing a row then does not
        ' shift the handles of the selected rows still to be read.
        For i = sels.Count - 1 To 0 Step -1
            Dim row As DataRow
            row = pList.GetDataRow(sels(i))
            dTable.Rows.Remove(row)
        Next

        Return True
    End Function
    ''' <summary>
    ''' Removes the selected rows from the bound DataTable only, without touching any database. The
    ''' result is True on every path that completes.
    ''' </summary>
    Friend Function DeleteGridViewData(ByRef pCtl As GridControl) As Boolean
        Dim sels As Integer()
        Dim pList As DevExpress.XtraGrid.Views.Grid.GridView
        Dim i As Integer
        Dim dRow As DataRow

        Dim dtg As DataTable = pCtl.DataSource
        pList = TryCast(pCtl.Views(0), DevExpress.XtraGrid.Views.Grid.GridView)

        sels = pList.GetSelectedRows()
        ' Walks backward for the same reason as in DeleteGridData: removing later rows first keeps
        ' earlier handles valid.
        For i = sels.Count - 1 To 0 Step -1
            dRow = pList.GetDataRow(sels(i))
            dtg.Rows.Remove(dRow)
        Next

        Return True
    End Function
    Friend Sub ColumnStyleCurrency(ByRef pCol As GridColumn, ByVal col As Color)
        pCol.AppearanceCell.ForeColor = col
        ' Right-aligned numbers with the "n0" format show group separators and no decimals. For
        ' example, 1234567.8 displays as 1,234,568.
        pCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        pCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        pCol.DisplayFormat.FormatString = "n0"

        ' The Use* flags make the column's own colour and alignment override the view's
        ' appearance. Without them, the values set above are ignored.
        pCol.AppearanceCell.Options.UseForeColor = True
        pCol.AppearanceCell.Options.UseTextOptions = True

    End Sub
    Friend Sub ColumnStyleString(ByRef pCol As GridColumn, ByVal col As Color, Optional ByVal HAlign As HorzAlignment = HorzAlignment.Near)
        pCol.AppearanceCell.ForeColor = col
        pCol.AppearanceCell.TextOptions.HAlignment = HAlign
        pCol.AppearanceCell.Options.UseForeColor = True
        pCol.AppearanceCell.Options.UseTextOptions = True
    End Sub
    Friend Function SetGridColumn(ByRef col As GridColumn, _
                                         ByVal strColName As String, _
                                         ByVal min As Integer, _
                                         ByVal max As Integer, _
                                         ByVal IsEdit As Boolean, _
                                         ByVal iViewIndex As Integer) As Boolean
        ' An empty caption, widths of zero or less, or a negative index leave the existing column
        ' settings as they are.
        If strColName <> "" Then col.Caption = strColName
        If min > 0 Then col.MinWidth = min
        If max > 0 Then col.MaxWidth = max
        If iViewIndex >= 0 Then col.VisibleIndex = iViewIndex
        col.OptionsColumn.AllowEdit = IsEdit
        Return True
    End Function
    Friend Function ColumnSize(ByRef col As GridColumn, _
                                 ByVal strColName As String, _
                                 ByVal min As Integer, _
                                 ByVal max As Integer, _
                                 Optional ByVal IsEdit As Boolean = False) As Boolean
        ' Same rules as SetGridColumn, except the visible position is not changed. Editing
        ' defaults to off.
        If strColName <> "" Then col.Caption = strColName
        If min > 0 Then col.MinWidth = min
        If max > 0 Then col.MaxWidth = max
        col.OptionsColumn.AllowEdit = IsEdit

        Return True
    End Function

    ''' <summary>
    ''' The colourless overload still sets UseForeColor, so whatever ForeColor the column already
    ''' has takes effect.
    ''' </summary>
    Public Sub ColumnStyleCurrency(ByRef pCol As GridColumn)
        pCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        pCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        pCol.DisplayFormat.FormatString = "n0"

        pCol.AppearanceCell.Options.UseForeColor = True
        pCol.AppearanceCell.Options.UseTextOptions = True

    End Sub
    Friend Sub DrawFooterCellText(ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim level As Integer
        Dim rowHandle As Integer
        Dim painter As DevExpress.XtraGrid.Drawing.GridGroupFooterCellPainter

        ' The group row's level selects which grouped column labels this footer.
        level = view.GetRowLevel(e.RowHandle)
        ' A data row inside the group is used to read that group's display value.
        rowHandle = view.GetDataRowHandleByGroupRowHandle(e.RowHandle)
        ' Handles below -2000 get the grand-total label instead of a group label.
        If e.RowHandle < -2000 Then
            e.Info.DisplayText = String.Format("합 계")
        Else
            ' For a group whose grouped column displays "A", the footer reads "A 계".
            e.Info.DisplayText = String.Format("{0} 계", view.GetRowCellDisplayText(rowHandle, view.GroupedColumns(level)))
        End If


        ' 바탕색은 먼저 그린다.
        e.Appearance.DrawBackground(e.Cache, e.Info.Bounds)
        painter = TryCast(e.Painter, DevExpress.XtraGrid.Drawing.GridGroupFooterCellPainter)
        ' The painter draws the cell text over the background painted just before.
        e.Painter.DrawObject(e.Info)
    End Sub
    Friend Function GetClickRowHandle(ByRef pView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal e As EventArgs) As Long
        Dim HI As GridHitInfo
        Dim pt As DevExpress.Utils.DXMouseEventArgs
        Try
            ' 마우스 -> 셀 -> GRID 위치
            pt = TryCast(e, DevExpress.Utils.DXMouseEventArgs)

            ' 마우스 위치를 보낸다.
            HI = pView.CalcHitInfo(pt.Location)

            ' A hit on a column outside any row, such as a header, returns -1.
            If Not HI.Column Is Nothing And HI.InRow = False Then
                Return -1
            End If

            ' Any other hit returns the view's row handle, which can be negative for group rows.
            Return HI.RowHandle
        Catch ex As Exception
            ' 에러
        End Try
        ' Reached only after an exception.
        Return -999

    End Function
    Friend Function GetClickColumnFldName(ByRef pView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal e As EventArgs) As String
        Dim HI As GridHitInfo
        Dim pt As DevExpress.Utils.DXMouseEventArgs
        Try
            ' 마우스 -> 셀 -> GRID 위치
            pt = TryCast(e, DevExpress.Utils.DXMouseEventArgs)

            ' 마우스 위치를 보낸다.
            HI = pView.CalcHitInfo(pt.Location)

            ' Clicks outside any column, and failures in the catch below, both give an empty field
            ' name.
            If HI.Column Is Nothing Then
                Return ""
            End If

            Return HI.Column.FieldName
        Catch ex As Exception
            ' 에러
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' 그리드 데이터 바운드
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="dTable"></param>
    ''' <param name="strQuery"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GridDataBound(ByRef con As ADODB.Connection, ByRef dTable As DataTable, ByVal strQuery As String) As Integer
        Dim adp As New OleDbDataAdapter
        Dim rs As Recordset = New Recordset
        Dim i As Integer = 0
        ' If the recordset cannot be opened, 0 is returned and dTable is left unchanged.
        If OpenReadOnlyRecord(con, rs, strQuery) Then
            ' The returned count is whatever Fill reports for the rows copied from the recordset.
            i = ADODB.Fill(dTable, rs)
            rs.Close()
        End If
        rs = Nothing
        Return i
    End Function
    Friend Function NewDataColumn(ByVal strFldName As String, _
                                  ByVal strCaption As String, _
                                  ByVal strType As String) As DataColumn
        ' strType must be a full type name such as "System.Int32" so that Type.GetType can resolve
        ' it.
        NewDataColumn = New System.Data.DataColumn(strFldName, Type.GetType(strType))
        NewDataColumn.Caption = strCaption
    End Function

    Public Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As String) As Integer
        Dim i As Integer
        Dim row As Integer = -1
        For i = 0 To tbl.Rows.Count - 1
            ' The result is the index of the first matching row in the table's own order, not a
            ' grid row handle. If nothing matches, -1 is returned.
            If tbl.Rows(i)(strColName) <> seekIDX Then
                Continue For
            End If
            row = i
            Exit For
        Next
        Return row
    End Function
    Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As Long) As Integer
        Dim i As Integer
        Dim row As Integer = -1
        For i = 0 To tbl.Rows.Count - 1
            ' Same search with a numeric key. The cell value is compared with the Long through
            ' late binding.
            If tbl.Rows(i)(strColName) <> seekIDX Then
                Continue For
            End If
            row = i
            Exit For
        Next
        Return row
    End Function
    Friend Function FindRowNumberByView(ByRef pLists As GridView, ByVal strColname As String, ByVal seekValue As Object) As Integer
        Dim i As Integer
        Dim row As Integer = -1
        ' Iterates row handles in the view's current order, so the result reflects sorting and
        ' filtering, and -1 means no visible row matched.
        For i = 0 To pLists.RowCount - 1
            If pLists.GetRowCellValue(i, strColname) <> seekValue Then
                Continue For
            End If
            row = i
            Exit For
        Next
        Return row
    End Function
    Friend Function FindFocusedRowHandleValue(ByRef pLists As GridView, ByVal iFocusedRow As Integer, ByVal strFindColumnName As String) As Object
        Dim row As DataRow
        Dim seekValue As Object

        seekValue = Nothing
        row = pLists.GetDataRow(iFocusedRow)
        ' A handle without a data row, such as a group row, yields an empty string.
        If row Is Nothing Then Return ""
        ' Database nulls come back as DBNull, not Nothing, so they pass this check and are
        ' returned as is.
        If row(strFindColumnName) Is Nothing Then Return ""
        Return row(strFindColumnName)
    End Function
    Friend Sub InitUserLists(ByRef lue As RepositoryItemLookUpEdit)
        Dim tbl As New DataTable("userinfo")
        Dim userInfo(2) As DataColumn
        Dim i As Integer
        Dim row As DataRow

        ' Builds an empty three-column schema; no rows are added here.
        userInfo(0) = NewDataColumn("uiidx", "일련번호", "System.Int32")
        userInfo(1) = NewDataColumn("uiid", "아이디", "System.String")
        userInfo(2) = NewDataColumn("uiname", "이름", "System.String")

        With tbl
            .BeginInit()
            .Columns.AddRange(userInfo)
            .EndInit()
        End With

        lue.DataSource = tbl
        ' PopulateColumns creates the lookup columns from the table, so indexing Columns(0) is
        ' only valid after this call. Column 0 (uiidx) is hidden.
        lue.PopulateColumns()
        lue.Columns(0).Visible = False

        ' The editor shows the name but stores the id.
        lue.DisplayMember = userInfo(2).ColumnName
        lue.ValueMember = userInfo(1).ColumnName
    End Sub
    Friend Sub InitProfitItemLists(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit, ByVal uid As String, ByVal iAccountType As Integer)
        Dim tbl As New DataTable("upper")
        Dim strQuery As String
        Dim row As DataRow
        ' Doubling single quotes keeps the uid inside its SQL string literal.
        Dim safeUid As String = Replace(uid, "'", "''")

        ' Clears the previous source and columns so PopulateColumns on the new table does not keep
        ' columns from an earlier call.
        lue.DataSource = Nothing
        lue.Columns.Clear()

        ' For account types 3 and 6, the entry whose iuidx is the uid followed by "_1" is left
        ' out. A uid "u01" excludes "u01_1".
        strQuery = "SELECT iuidx,iuname FROM itemupper " & _
                   "WHERE uid='" & safeUid & "' " & IIf(iAccountType = 6, "AND iuidx<>'" & safeUid & "_1'", IIf(iAccountType = 3, "AND iuidx<>'" & safeUid & "_1'", "")) & _
                   " ORDER BY iuidx"
        GridDataBound(con, tbl, strQuery)

        ' An extra row with an empty key and the caption "없음" lets the user pick no upper item. It
        ' is added after the sorted rows, so it appears last.
        row = tbl.NewRow
        row("iuidx") = ""
        row("iuname") = "없음"
        tbl.Rows.Add(row)

        lue.DataSource = tbl
        lue.PopulateColumns()
        ' Hides iuidx; only iuname is shown in the dropdown.
        lue.Columns(0).Visible = False

        lue.DisplayMember = "iuname"
        lue.ValueMember = "iuidx"
    End Sub
    Friend Sub CreateSummaryItem(ByRef col As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn, _
                                 ByVal strFldName As String, _
                                 ByVal fldType As DevExpress.Data.SummaryItemType, _
                                 ByVal strFormat As String)

        ' Sets up the column's footer summary: which field it aggregates, how, and with what
        ' display format.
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
    Friend Sub CreateGroupSummaryItem(ByRef pList As DevExpress.XtraGrid.Views.Grid.GridView, _
                                 ByRef col As DevExpress.XtraGrid.Columns.GridColumn, _
                                 ByVal strFldName As String, _
                                 ByVal fldType As DevExpress.Data.SummaryItemType, _
                                 ByVal strFormat As String)

        Dim item As New DevExpress.XtraGrid.GridGroupSummaryItem

        item.FieldName = strFldName
        item.SummaryType = fldType
        item.DisplayFormat = strFormat
        ' Ties the group summary to the footer cell of the given column inside each group.
        item.ShowInGroupColumnFooter = col
        ' Each call adds a new item, so calling twice for the same column produces two summaries.
        pList.GroupSummary.Add(item)

    End Sub

    Friend Function InitAccountDisplayKey(ByRef con As ADODB.Connection, ByRef lue As RepositoryItemLookUpEdit) As Boolean
        Dim strQuery As String

        Dim tbl As New DataTable("disp")
        strQuery = "SELECT attype,attypename FROM accounttype ORDER By atidx ASC"

        ' A failed open leaves the new table without columns, so the column check decides success.
        If GridDataBound(con, tbl, strQuery) > -1 AndAlso tbl.Columns.Count > 0 Then
            lue.DataSource = tbl
            lue.PopulateColumns()
            ' Captions are set by position, relying on the SELECT returning attype before
            ' attypename.
            lue.Columns(0).Caption = "장부종류"
            lue.Columns(1).Caption = "명칭"

            lue.ValueMember = "attype"
            lue.DisplayMember = "attypename"
            Return True
        End If
        Return False

    End Function

    Private Function FieldValueRenewal(ByVal strID As String, _
                                       ByRef tbl As DataTable) As Boolean
        Dim i As Integer
        Dim row As DataRow

        For i = 0 To tbl.Rows.Count - 1
            row = tbl.Rows(i)
            ' Each ainumber is replaced in place with its decrypted form using strID. Prefixing ""
            ' turns a DBNull cell into an empty string before decrypting.
            row("ainumber") = getDecryptData(strID, "" & row("ainumber"))
        Next
        Return True
    End Function
End Module
