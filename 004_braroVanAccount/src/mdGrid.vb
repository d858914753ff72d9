' Helpers that configure DevExpress grid columns, lookup editors and footer labels, and that move
' data between an ADODB connection and System.Data tables bound to those controls. Query results
' pass through GridDataBound into a DataTable, which the Init routines attach to a
' RepositoryItemLookUpEdit before calling PopulateColumns and choosing the value and display
' members. InitUserLists must run before setUserLists, because the latter appends rows to the
' table the former set as the lookup's data source. DeleteGridData links the database and the
' grid: it deletes the selected rows by key in the database table, then removes the same rows from
' the bound DataTable.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports ADODB

Module mdGrid
    '-------------------------------------------------------------------------------
    ' Grid Column의 속성 지정
    Friend Function ColumnSize(ByRef col As GridColumn, _
                               ByVal strColName As String, _
                               ByVal min As Integer, _
                               ByVal max As Integer, _
                               ByVal IsEdit As Boolean) As Boolean
        ' An empty caption or a width of zero or less leaves that setting as it is, so callers
        ' pass "" or 0 to skip it; the edit flag is always overwritten, and the function always
        ' returns True.
        If strColName <> "" Then col.Caption = strColName
        If min > 0 Then col.MinWidth = min
        If max > 0 Then col.MaxWidth = max
        col.OptionsColumn.AllowEdit = IsEdit
        ColumnSize = True
    End Function

    '-------------------------------------------------------------------------------
    ' 지정된 테이블에서 데이터 삭제(선택된 Grid의 Columns 값으로 구분키를 찾아 삭제)
    '   변수설명
    '       pCtl    : Grid Control
    '       strTableName
    '               : 데이터 삭제를 수행할 테이블명
    '       strKeyField
    '               : 데이터 삭제시 테이블에서 구분키가 되는 Field명
    Friend Function DeleteGridData(ByRef con As Connection, _
                                   ByRef pCtl As GridControl, _
                                   ByVal strTableName As String, _
                                   ByVal strKeyField As String) As Boolean
        Dim dRow As DataRow

        Dim pView As DevExpress.XtraGrid.Views.Grid.GridView
        Dim ss As System.Data.DataTable
        Dim tIDX() As Long
        Dim lSel() As Integer

        ' Only the control's first view is used, and it must be a GridView, because the next line
        ' reads pView without checking for Nothing.
        pView = TryCast(pCtl.Views(0), DevExpress.XtraGrid.Views.Grid.GridView)

        If pView.SelectedRowsCount = 0 Then
            MsgBox("삭제할 데이터를 마우스로 선택(클릭)하세요.", MsgBoxStyle.Information, "삭제")
            DeleteGridData = False
            Exit Function
        Else
            Dim strQuery As String = ""
            Dim strIDXKey As String = ""
            Dim strMsg As String = ""

            strIDXKey = ""
            strMsg = ""
            lSel = pView.GetSelectedRows()

            ' 선택된 데이터가 여러개면 삭제 확인
            If lSel.Count > 1 Then
                strMsg = "[" & lSel.Count & "] 개의 데이터를 삭제할까요?. " & _
                         "[예]를 클릭하면 삭제합니다."
                If MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "데이터 삭제") <> MsgBoxResult.Yes Then
                    DeleteGridData = True
                    Exit Function
                End If
            End If

            ReDim tIDX(lSel.Count - 1)
            ' The DataRow objects are captured before anything is deleted, because removing rows
            ' from the view shifts row handles and the handles in lSel would no longer point at
            ' the same rows.
            Dim delRows(lSel.Count - 1) As DataRow

            For ii As Integer = 0 To lSel.Count - 1
                dRow = pView.GetDataRow(lSel(ii))
                delRows(ii) = dRow
                ' Each key is appended with a leading comma; keys 5, 8 and 12 build ",5,8,12",
                ' which the next step trims to "5,8,12" for the IN list. Key values are inserted
                ' exactly as they print.
                strIDXKey = strIDXKey & ("," & dRow(strKeyField))
            Next

            If strIDXKey.Length > 1 Then strIDXKey = strIDXKey.Substring(1)

            strQuery = "DELETE * FROM " & strTableName & " WHERE " & strKeyField & " IN (" & strIDXKey & ")"

            ' If the database delete fails, the function returns False before the grid or its
            ' table is touched, so both still show the rows.
            If ExecuteNonQuery(con, strQuery, "장부 삭제") = False Then
                DeleteGridData = False
                Exit Function
            End If

            ' Grid 전체 재Display

            ss = pCtl.DataSource
            ' Rows are removed through the view first; the loop below removes only those still
            ' attached to the DataTable, so rows the view already detached are skipped.
            pView.DeleteSelectedRows()

            For mm As Integer = 0 To lSel.Count - 1
                dRow = delRows(mm)
                If dRow.RowState <> System.Data.DataRowState.Detached Then ss.Rows.Remove(dRow)
            Next

            DeleteGridData = True
        End If
    End Function

    '-------------------------------------------------------------------------------
    ' 숫자 Column에 1,000단위의 형식 지정
    Friend Sub ColumnStyleCurrency(ByRef pCol As GridColumn)
        ' Right-aligns the cell and shows the number with group separators and no decimals; with
        ' the "n0" format, 1234567.8 displays as "1,234,568" in a culture that groups with commas.
        pCol.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        pCol.DisplayFormat.FormatType = FormatType.Numeric
        pCol.DisplayFormat.FormatString = "n0"

        ' UseTextOptions must be on for the right alignment set above to take effect.
        pCol.AppearanceCell.Options.UseForeColor = True
        pCol.AppearanceCell.Options.UseTextOptions = True
    End Sub
    '-------------------------------------------------------------------------------

    Friend Sub DrawFooterCellText(ByVal e As FooterCellCustomDrawEventArgs, ByVal view As GridView)
        ' rowLevel picks the grouped column whose value labels this footer, and dataRowHandle is a
        ' data row inside the group, used to read that value.
        Dim rowLevel As Integer = view.GetRowLevel(e.RowHandle)
        Dim painter As DevExpress.XtraGrid.Drawing.GridGroupFooterCellPainter
        Dim dataRowHandle As Integer = view.GetDataRowHandleByGroupRowHandle(e.RowHandle)

        ' Row handles below -2000 get the fixed grand-total label; any other footer gets its group
        ' value followed by " 계", so a group whose value displays as "A" is labelled "A 계".
        If e.RowHandle < -2000 Then
            e.Info.DisplayText = String.Format("합 계")
        Else
            e.Info.DisplayText = String.Format("{0} 계", view.GetRowCellDisplayText( _
                dataRowHandle, view.GroupedColumns(rowLevel)))
        End If

        painter = TryCast(e.Painter, DevExpress.XtraGrid.Drawing.GridGroupFooterCellPainter)
        ' The cell is drawn at once with the changed display text.
        e.Painter.DrawObject(e.Info)
    End Sub

    ''' <summary>
    ''' Both branches return the row handle from the hit test, so any click position yields
    ''' hi.RowHandle; -999 is returned only when an exception is caught.
    ''' </summary>
    Friend Function GetClickRowHandle(ByRef pView As GridView, ByVal e As System.EventArgs) As Long
        Dim ee As DXMouseEventArgs
        Dim hi As Views.Grid.ViewInfo.GridHitInfo

        Try
            ' TryCast gives Nothing when e is not mouse event data; reading its Location then
            ' throws and is caught below, giving -999.
            ee = TryCast(e, DXMouseEventArgs)

            hi = pView.CalcHitInfo(ee.Location)

            If hi.Column IsNot Nothing And Not hi.InRow Then
                GetClickRowHandle = hi.RowHandle
                Exit Function
            Else
                GetClickRowHandle = hi.RowHandle
                Exit Function
            End If
        Catch ex As Exception
        End Try

        GetClickRowHandle = -999
    End Function

    ''' <summary>
    ''' Returns the FieldName of the column under the mouse, or "" when the point is not over a
    ''' column or when e is not mouse event data.
    ''' </summary>
    Friend Function GetClickColumnFldName(ByRef pView As GridView, ByVal e As System.EventArgs) As String
        Dim ee As DXMouseEventArgs
        Dim hi As Views.Grid.ViewInfo.GridHitInfo

        Try
            ee = TryCast(e, DXMouseEventArgs)

            hi = pView.CalcHitInfo(ee.Location)

            If hi.Column Is Nothing Then
                GetClickColumnFldName = ""
                Exit Function
            End If

            GetClickColumnFldName = hi.Column.FieldName
        Catch ex As Exception
            GetClickColumnFldName = ""
        End Try
    End Function

    '---------------------------------------------------------------
    ' 파라메터로 주어진 Sql문에 의해 지정된 Table에서 Terget Table로 데이터 bind
    ' return value : fill된 행의 수
    '---------------------------------------------------------------
    Friend Function GridDataBound(ByRef con As ADODB.Connection, _
                                  ByRef dTable As System.Data.DataTable, _
                                  ByVal strQuery As String) As Integer
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim rs As New Recordset
        ' -1 marks a recordset that could not be opened, which callers tell apart from a query
        ' that returned zero rows.
        Dim iCnt As Integer = -1

        If OpenReadOnlyRecord(con, rs, strQuery) Then
            ' The count returned by Fill becomes the result; the recordset is closed only when it
            ' was opened.
            iCnt = ADODB.Fill(dTable, rs)
            rs.Close()
        End If

        rs = Nothing
        Return iCnt

    End Function

    Friend Function NewDataColumn(ByVal strFldName As String, _
                                  ByVal strCaption As String, _
                                  ByVal strType As String) As System.Data.DataColumn
        ' strType is resolved by Type.GetType, so it must be a full type name such as
        ' "System.Int32" or "System.String".
        Dim cc As New System.Data.DataColumn(strFldName, System.Type.GetType(strType))
        cc.Caption = strCaption

        NewDataColumn = cc

    End Function

    '-------------------------------------------------------------------------------

    Friend Function FindRowNumberByIDX(ByVal tbl As System.Data.DataTable, _
                                       ByVal strColName As String, _
                                       ByVal seekIDX As Long) As Integer
        ' A linear scan that returns the index of the first row whose column equals seekIDX, or -1
        ' when no row matches or the table is empty.
        Dim iRow As Integer = -1
        Dim ii As Integer

        For ii = 0 To tbl.Rows.Count - 1
            If tbl.Rows(ii)(strColName) <> seekIDX Then Continue For
            iRow = ii
            Exit For
        Next

        FindRowNumberByIDX = iRow
    End Function

    ''' <summary>
    ''' Same scan for text keys, comparing the column value with seekIDX as a string.
    ''' </summary>
    Friend Function FindRowNumberByIDX(ByVal tbl As System.Data.DataTable, _
                                       ByVal strColName As String, _
                                       ByVal seekIDX As String) As Integer
        Dim iRow As Integer = -1
        Dim ii As Integer

        For ii = 0 To tbl.Rows.Count - 1
            If tbl.Rows(ii)(strColName) <> seekIDX Then Continue For
            iRow = ii
            Exit For
        Next

        FindRowNumberByIDX = iRow
    End Function
    ''' <summary>
    ''' The result counts rows in the view's current order, so after sorting or filtering it can
    ''' differ from the row's position in the DataTable.
    ''' </summary>
    Friend Function FindRowNumberByView(ByRef pLists As GridView, _
                                        ByVal strColname As String, _
                                        ByVal seekValue As Object) As Integer
        Dim iRow As Integer = -1
        Dim ii As Integer

        For ii = 0 To pLists.RowCount - 1
            If pLists.GetRowCellValue(ii, strColname) <> seekValue Then Continue For
            iRow = ii
            Exit For
        Next

        FindRowNumberByView = iRow
    End Function

    '-------------------------------------------------------------------------------
    Friend Function InitAccountDisplayKey(ByRef con As ADODB.Connection, _
                                          ByRef lue As RepositoryItemLookUpEdit) As Boolean
        Dim strQuery As String
        Dim tAccType As New System.Data.DataTable("disp")

        strQuery = "SELECT attype,attypename FROM accounttype ORDER By atidx ASC"

        ' Any non-negative count, including zero rows, counts as success and binds the lookup.
        If GridDataBound(con, tAccType, strQuery) > -1 Then
            lue.DataSource = tAccType

            lue.PopulateColumns()
            ' Captions are set by position, so they rely on the SELECT listing attype first and
            ' attypename second.
            lue.Columns(0).Caption = "장부종류"
            lue.Columns(1).Caption = "명칭"

            lue.ValueMember = "attype"
            lue.DisplayMember = "attypename"

            InitAccountDisplayKey = True
        Else
            InitAccountDisplayKey = False
        End If
    End Function

    Friend Sub InitCDItemLists(ByRef con As ADODB.Connection, _
                               ByVal hlIDX As Long, _
                               ByRef lue As RepositoryItemLookUpEdit)
        Dim strQuery As String
        Dim tHLClass As New System.Data.DataTable("upper")

        ' Clearing the source and columns first makes PopulateColumns rebuild from the new table
        ' instead of keeping columns left from an earlier hlIDX.
        lue.DataSource = Nothing
        lue.Columns.Clear()

        ' The LEFT JOIN keeps classes that have no itemcdupper rows, which then give null
        ' upperorder and uppername; only classes with classtype other than 0 are read.
        strQuery = "SELECT iu.upperorder,iu.uppername FROM itemcdclass AS ic LEFT JOIN itemcdupper AS iu ON ic.classidx=iu.classidx" & vbCrLf
        strQuery = strQuery & "WHERE ic.hlidx=" & hlIDX.ToString & " AND ic.classtype<>0 ORDER BY iu.upperorder"

        ' The row count is not checked; the new table is bound whatever the query returns.
        GridDataBound(con, tHLClass, strQuery)

        lue.DataSource = tHLClass

        lue.PopulateColumns()
        lue.Columns(0).Visible = False
        lue.DisplayMember = "uppername"
        lue.ValueMember = "upperorder"
    End Sub

    Friend Sub InitUserLists(ByRef lue As RepositoryItemLookUpEdit)
        Dim tTable As New System.Data.DataTable("userinfo")
        Dim col(2) As System.Data.DataColumn

        ' Builds an empty three-column table with no rows; setUserLists fills it later from the
        ' database.
        col(0) = NewDataColumn("uiidx", "일련번호", "System.Int32")
        col(1) = NewDataColumn("uiid", "아이디", "System.String")
        col(2) = NewDataColumn("uiname", "이름", "System.String")

        tTable.BeginInit()
        tTable.Columns.AddRange(col)
        tTable.EndInit()

        lue.DataSource = tTable

        lue.PopulateColumns()
        ' uiidx is hidden, the value stored in the edited cell is uiid and the text shown is
        ' uiname.
        lue.Columns(0).Visible = False
        lue.DisplayMember = "uiname"
        lue.ValueMember = "uiid"
    End Sub

    Friend Sub setUserLists(ByRef con As ADODB.Connection, _
                            ByRef lue As RepositoryItemLookUpEdit)
        Dim rs As New ADODB.Recordset
        Dim strQuery As String
        Dim tTable As System.Data.DataTable

        ' Only users with uilevel 1 are listed.
        strQuery = "SELECT * FROM userinfo WHERE uilevel=1"

        If OpenReadOnlyRecord(con, rs, strQuery) Then
            ' When no users match, nothing is added, not even the placeholder row.
            If rs.RecordCount > 0 Then
                ' The lookup's data source must already be the table built by InitUserLists, since
                ' rows are written to its uiidx, uiid and uiname columns.
                tTable = lue.DataSource

                rs.MoveFirst()
                ' A placeholder row comes first, with uiidx 0 and an empty uiid, so choosing it
                ' stores "" as the value; each call appends rows, so a second call adds the list
                ' again.
                Dim dRow As System.Data.DataRow = tTable.NewRow

                dRow("uiidx") = 0
                dRow("uiid") = ""
                dRow("uiname") = "담당자없음"
                tTable.Rows.Add(dRow)

                Do While Not rs.EOF
                    dRow = tTable.NewRow
                    dRow("uiidx") = rs.Fields("uiidx").Value
                    ' Concatenating with "" turns a database null into an empty string before
                    ' Trim.
                    dRow("uiid") = Trim("" & rs.Fields("uiid").Value)
                    dRow("uiname") = Trim("" & rs.Fields("uiname").Value)
                    tTable.Rows.Add(dRow)

                    rs.MoveNext()
                Loop
            End If

            rs.Close()
        End If

        rs = Nothing

    End Sub

    ''' <summary>
    ''' The banded and plain overloads apply the same three settings; strFormat is a .NET format
    ''' string such as "{0:n0}".
    ''' </summary>
    Friend Sub CreateSummaryItem(ByRef col As Views.BandedGrid.BandedGridColumn, _
                                 ByVal strFldName As String, _
                                 ByVal fldType As DevExpress.Data.SummaryItemType, _
                                 ByVal strFormat As String)
        col.SummaryItem.FieldName = strFldName
        col.SummaryItem.SummaryType = fldType
        col.SummaryItem.DisplayFormat = strFormat
    End Sub
    Friend Sub CreateSummaryItem(ByRef col As GridColumn, _
                                 ByVal strFldName As String, _
                                 ByVal fldType As DevExpress.Data.SummaryItemType, _
                                 ByVal strFormat As String)
        col.SummaryItem.FieldName = strFldName
        col.SummaryItem.SummaryType = fldType
        col.SummaryItem.DisplayFormat = strFormat
    End Sub
    Friend Sub CreateGroupSummaryItem(ByRef pList As GridView, _
                                      ByRef col As GridColumn, _
                                      ByVal strFldName As String, _
                                      ByVal fldType As DevExpress.Data.SummaryItemType, _
                                      ByVal strFormat As String)
        ' The group summary is shown under col in each group footer, while FieldName chooses the
        ' data that is summed or counted, which may belong to a different column.
        Dim g1Summary As New GridGroupSummaryItem
        g1Summary.FieldName = strFldName
        g1Summary.SummaryType = fldType
        g1Summary.DisplayFormat = strFormat
        g1Summary.ShowInGroupColumnFooter = col
        pList.GroupSummary.Add(g1Summary)
    End Sub

    ''' <summary>
    ''' Loads the parts of one account type; every column but atpartname is hidden, and the value
    ''' stored is atidx.
    ''' </summary>
    Friend Sub InitAccountPart(ByRef con As ADODB.Connection, _
                               ByRef lue As RepositoryItemLookUpEdit, _
                               ByVal iAccType As Integer)
        Dim strQuery As String
        Dim tAccType As New System.Data.DataTable("accounttype")

        strQuery = "SELECT * FROM accounttype WHERE attype=" & iAccType.ToString & " ORDER BY atidx"

        ' If the query cannot be opened, the lookup keeps its previous data source and columns.
        If GridDataBound(con, tAccType, strQuery) = -1 Then
            Exit Sub
        End If

        lue.DataSource = tAccType

        lue.PopulateColumns()
        lue.Columns("atidx").Visible = False
        lue.Columns("attype").Visible = False
        lue.Columns("attypename").Visible = False
        lue.Columns("atpart").Visible = False
        lue.Columns("atpartname").Visible = True
        lue.Columns("atpartname").Caption = "장부구분"

        lue.ValueMember = "atidx"
        lue.DisplayMember = "atpartname"
    End Sub
    Friend Sub InitAccountPart(ByRef con As ADODB.Connection, _
                               ByRef lue As RepositoryItemLookUpEdit, _
                               ByVal iAccType As Integer, _
                               ByVal strAccParts As String)
        ' Unlike the other overload, the lookup is cleared first, so it stays empty if the query
        ' fails; strAccParts is a comma list such as "1,3" placed in the IN clause.
        lue.Columns.Clear()
        lue.DataSource = Nothing

        Dim strQuery As String
        Dim tAccType As New System.Data.DataTable("accounttype")

        strQuery = "SELECT * FROM accounttype WHERE attype=" & iAccType.ToString & " AND atpart IN (" & strAccParts & ") ORDER BY atidx"

        If GridDataBound(con, tAccType, strQuery) = -1 Then
            Exit Sub
        End If

        lue.DataSource = tAccType

        lue.PopulateColumns()
        lue.Columns("atidx").Visible = False
        lue.Columns("attype").Visible = False
        lue.Columns("attypename").Visible = False
        lue.Columns("atpart").Visible = False
        lue.Columns("atpartname").Visible = True
        lue.Columns("atpartname").Caption = "장부구분"

        lue.ValueMember = "atidx"
        lue.DisplayMember = "atpartname"
    End Sub
End Module
