' Helpers for DevExpress grids bound to DataTables that are filled from ADO recordsets over a
' shared Connection. They load query results into tables, find and focus rows by a key column, and
' delete the selected rows from both the database and the bound table. They also set up column
' formats, summaries, footer text and lookup editors. The lookup initializers load their data
' through GridDataBound, assign the table as the editor's DataSource and then call
' PopulateColumns, so the editor's column indexes exist only after that call. The row searches
' return -1 on a miss, which setFocusedRowByIDX turns into 0 for its callers.
Imports ADODB
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing
Imports System.Data
Imports DevExpress.XtraGrid.Views.BandedGrid

Module mdGrid

    ''' <summary>
    ''' Scans rows in table order and returns the first row whose strColName cell compares equal to
    ''' strKey under VB's late-bound comparison. It returns Nothing when the table is empty or no
    ''' row matches.
    ''' </summary>
    Friend Function getDataRowByKey(ByRef tbl As DataTable, ByVal strColName As String, ByVal strKey As String) As DataRow
        Dim row As DataRow = Nothing
        For i As Integer = 0 To tbl.Rows.Count - 1
            row = tbl.Rows(i)
            If row(strColName) <> strKey Then Continue For
            Return row
        Next
        Return Nothing
    End Function

    '-----------------------------------------------------------------------
    '그리드에 선택된 데이터를 삭제한다.
    '-----------------------------------------------------------------------
    Friend Function DeleteGridData(ByRef con As Connection, ByRef pCtl As GridControl, ByVal strTableName As String, ByVal strKeyField As String, ByVal strMsgT As String, Optional ByVal strMsgFld As String = "lowername") As Boolean

        ' Works on the control's first view and on its selection, not on the focused row.
        Dim pView As GridView = TryCast(pCtl.Views(0), GridView)

        ' With nothing selected the user gets a message and the database is not touched.
        If pView.SelectedRowsCount() = 0 Then
            MsgBox("삭제할 데이터를 마우스로 선택(클릭)하세요.", MsgBoxStyle.Information, "삭제")
            Return False
        End If
        Dim zRow As DataRow
        Dim strSQL As String = ""
        Dim WhereStr As String = ""
        Dim strMsg As String = ""
        Dim lKey() As Long
        Dim rowHandle() As Integer = pView.GetSelectedRows

        ' Several rows are confirmed by their count, for example "[3] 개의 데이터를 삭제할까요?". A single
        ' row is confirmed by its strMsgFld value (lowername by default), and strMsgT serves as
        ' both the verb and the dialog title.
        If rowHandle.Count > 1 Then
            strMsg = "[" & rowHandle.Count & "] 개의 데이터를 삭제할까요?. [예]를 클릭하면 삭제합니다."
            If MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "데이터 삭제") <> MsgBoxResult.Yes Then
                Return False
            End If
        Else
            strMsg = "[" & pView.GetDataRow(rowHandle(0)).Item(strMsgFld) & "] " & strMsgT & "할까요?"
            If MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, strMsgT) <> MsgBoxResult.Yes Then
                Return False
            End If
        End If

        'ilidx로 tradeinfo의 값을 변환시킨다.
        '-----------------------------------------------------------------------
        ReDim lKey(rowHandle.Count - 1)
        ' Builds a quoted, comma-separated key list and doubles embedded quotes. For example, keys
        ' A1 and O'K give 'A1','O''K',. The "" & prefix turns a null key into empty text.
        For i As Integer = 0 To rowHandle.Count - 1
            zRow = pView.GetDataRow(rowHandle(i))
            WhereStr = WhereStr & "'" & Replace("" & zRow.Item(strKeyField), "'", "''") & "',"
        Next
        ' Gives up without touching the database when no key text was built.
        If WhereStr.Length <= 1 Then Return False

        ' Drops the trailing comma so the list can go straight into IN (...).
        WhereStr = WhereStr.Substring(0, WhereStr.Length - 1)
        ' For ilidx or upperidx keys, tradeinfo is updated before the delete runs. Its Boolean
        ' result is not consulted, so the delete proceeds either way.
        Select Case strKeyField
            Case "ilidx", "upperidx"
                UpdateTradeLists(con, strKeyField, WhereStr)

        End Select

        ' The table and key field names are concatenated unquoted, so they must be plain column
        ' and table identifiers supplied by code. Only the key values are quoted.
        strSQL = "DELETE * FROM " & strTableName & " WHERE " & strKeyField & " IN (" & WhereStr & ")"

        ' On failure the bound table is left as it is, so the grid still shows what the database
        ' holds.
        If Not mdDB.ExecuteNonQuery(con, strSQL, strMsgT) Then Return False

        ' The control's DataSource is expected to be a DataTable. Rows are removed from it so the
        ' grid drops them without a reload.
        Dim dTable As DataTable = pCtl.DataSource
        ' Walks the handles from last to first. For handles in ascending order, removing a row
        ' then cannot shift the handles still to be visited.
        For p As Integer = rowHandle.Count - 1 To 0 Step -1
            zRow = pView.GetDataRow(rowHandle(p))
            dTable.Rows.Remove(zRow)
        Next

        Return True
    End Function

    ''' <summary>
    ''' Blanks ilidx on every tradeinfo row whose ilidx is in the prepared quoted list, and returns
    ''' ExecuteNonQuery's result.
    ''' </summary>
    Private Function UpdateTradeLists(ByRef con As Connection, ByVal strFldName As String, ByVal strKeys As String) As Boolean
        Dim strSQL As String = "UPDATE tradeinfo SET ilidx='' WHERE ilidx IN (" & strKeys & ")"
        UpdateTradeLists = mdDB.ExecuteNonQuery(con, strSQL, "거내내역 계정과목 수정")
    End Function

    '-----------------------------------------------------------------------
    '컬럼 사이즈를 한다.
    '-----------------------------------------------------------------------
    Friend Function ColumnSize(ByRef col As DevExpress.XtraGrid.Columns.GridColumn, ByVal strColName As String, ByVal min As Integer, ByVal max As Integer, ByVal IsEdit As Boolean) As Boolean
        ' An empty caption or a zero width leaves the existing value in place. For example,
        ' ColumnSize(col, "", 0, 120, False) only caps the width at 120 and makes the column
        ' read-only. The result is always True.
        If strColName <> "" Then col.Caption = strColName
        If min <> 0 Then col.MinWidth = min
        If max <> 0 Then col.MaxWidth = max
        col.OptionsColumn.AllowEdit = IsEdit
        Return True
    End Function

    '-----------------------------------------------------------------------
    '숫자 형식의 셀 스타일 정의
    '-----------------------------------------------------------------------
    Friend Sub ColumnStyleCurrency(ByRef pCol As GridColumn)
        ' Right-aligns the cells and formats them with "n0", so 1234567.8 shows as 1,234,568 with
        ' the culture's group separator. The Use* flags make the cell appearance's text options
        ' and fore color take effect.
        pCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        pCol.DisplayFormat.FormatType = FormatType.Numeric
        pCol.DisplayFormat.FormatString = "n0"
        pCol.AppearanceCell.Options.UseForeColor = True
        pCol.AppearanceCell.Options.UseTextOptions = True
    End Sub

    '-----------------------------------------------------------------------
    '그룹 View Footer Font 설정
    '-----------------------------------------------------------------------
    Friend Sub DrawFooterCellText(ByVal e As FooterCellCustomDrawEventArgs, ByVal view As GridView)
        ' The level selects which grouped column names this footer. A data row inside the group
        ' supplies that column's display text.
        Dim lvl As Integer = view.GetRowLevel(e.RowHandle)
        Dim group As Integer = view.GetDataRowHandleByGroupRowHandle(e.RowHandle)
        ' Footers with a handle below -2000 are captioned 합 계. The others get "<group value> 계",
        ' so a group whose value is Seoul reads "Seoul 계".
        If e.RowHandle < -2000 Then
            e.Info.DisplayText = String.Format("합 계")
        Else
            e.Info.DisplayText = String.Format("{0} 계", view.GetRowCellDisplayText(group, view.GroupedColumns(lvl)))
        End If
        ' Paints the background and sets the text color, then has the painter draw the cell with
        ' the replaced text.
        e.Appearance.DrawBackground(e.Cache, e.Info.Bounds)
        e.Appearance.ForeColor = System.Drawing.Color.FromArgb(55, 55, 55)
        Dim p As GridGroupFooterCellPainter = TryCast(e.Painter, GridGroupFooterCellPainter)
        e.Painter.DrawObject(e.Info)
    End Sub

    '-----------------------------------------------------------------------
    '마우스 이벤트에서 선택된 Column 의 rowhandle
    '-----------------------------------------------------------------------
    Friend Function GetClickRowHandle(ByRef pView As GridView, ByVal e As EventArgs) As Long
        ' Hit-tests the pointer location from the mouse arguments, and either branch returns the
        ' row handle under it. If anything throws, for example when e is not a DXMouseEventArgs,
        ' the result is -999.
        Try
            Dim mea As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim hi As GridHitInfo = pView.CalcHitInfo(mea.Location)
            If hi.Column IsNot Nothing And hi.InRow = False Then
                Return hi.RowHandle
            Else
                Return hi.RowHandle
            End If
        Catch ex As Exception
        End Try
        Return -999
    End Function
    '-----------------------------------------------------------------------
    '마우스 이벤트에서 선택된 Column 의 Fieldname
    '-----------------------------------------------------------------------
    Friend Function GetClickColumnFldName(ByRef pView As GridView, ByVal e As EventArgs) As String
        ' Returns the FieldName of the column under the pointer. It returns "" when the pointer is
        ' over no column or when the hit test throws.
        Try
            Dim mea As DevExpress.Utils.DXMouseEventArgs = TryCast(e, DevExpress.Utils.DXMouseEventArgs)
            Dim hi As GridHitInfo = pView.CalcHitInfo(mea.Location)
            If hi.Column Is Nothing Then
                Return ""
            Else
                Return hi.Column.FieldName
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function


    '-----------------------------------------------------------------------
    '그리드 컨트롤에 데이터 바인딩하기
    '-----------------------------------------------------------------------
    Friend Function GridDataBound(ByRef con As Connection, ByRef dTable As DataTable, ByVal strQuery As String) As Integer
        ' Opens strQuery read-only, appends its rows to the caller's table, closes the recordset
        ' and returns the filled count. It returns 0 when the query does not open.
        Dim adapter As New System.Data.OleDb.OleDbDataAdapter
        Dim rst As New Recordset
        Dim iCount As Integer = 0
        ' Fill reads the ADO Recordset. Rows are appended to dTable, and 0 is returned when the query does not open.
        If mdDB.OpenReadOnlyRecord(con, rst, strQuery) = True Then
            iCount = ADODB.Fill(dTable, rst)
            rst.Close()
        End If
        rst = Nothing
        Return iCount
    End Function

    ''' <summary>
    ''' Takes an already open recordset, fills dTable from it and closes it, so the caller must not
    ''' read rst afterwards.
    ''' </summary>
    Friend Function GridDataBound(ByRef rst As Recordset, ByRef dTable As DataTable) As Integer
        Dim adapter As New System.Data.OleDb.OleDbDataAdapter
        Dim iCount As Integer = 0
        iCount = ADODB.Fill(dTable, rst)
        rst.Close()
        Return iCount
    End Function

    ''' <summary>
    ''' strType must be a name that Type.GetType resolves, such as "System.String". The caption is
    ''' kept separate from the field name.
    ''' </summary>
    Friend Function NewDataColumn(ByVal strFldName As String, ByVal strCaption As String, ByVal strType As String) As DataColumn
        Dim col As New DataColumn(strFldName, System.Type.GetType(strType))
        col.Caption = strCaption
        NewDataColumn = col
    End Function

    '--------------------------------------------------------------------------------
    '선택된 행을 설정하고, 해당 행번호를 반환한다.
    '--------------------------------------------------------------------------------
    Friend Function setFocusedRowByIDX(ByRef gCtrl As GridControl, ByVal strColName As String, ByVal seekIDX As String) As Integer
        ' Finds the row's position in the bound DataTable and uses it as the view's row handle.
        ' That position matches the grid row only while the view shows rows in table order. A miss
        ' returns 0 and leaves the view unchanged.
        Dim rline As Integer = 0
        Dim tbl As DataTable = gCtrl.DataSource
        Dim pView As GridView = gCtrl.Views(0)

        rline = FindRowNumberByIDX(tbl, strColName, seekIDX)

        If rline < 0 Then
            Return 0
        Else
            ' Clears the previous selection so that only the found row ends up focused and
            ' selected.
            pView.ClearSelection()
            pView.FocusedRowHandle = rline
            pView.SelectRow(rline)
            Return rline
        End If
    End Function

    '-----------------------------------------------------------------------
    '그리드 뷰가 바인딩된 테이블에서 발견한 데이터 로우 번호를 반환함.
    '-----------------------------------------------------------------------
    Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As String) As Integer
        ' Returns the index of the first row, in table order, whose cell equals seekIDX as text,
        ' or -1 when none does.
        Dim rline As Integer = -1
        For i As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows(i).Item(strColName) <> seekIDX Then Continue For
            rline = i
            Exit For
        Next
        Return rline
    End Function

    ''' <summary>
    ''' Performs the same search as the String overload, with seekIDX compared as a number.
    ''' </summary>
    Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As Long) As Integer
        Dim rline As Integer = -1
        For i As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows(i).Item(strColName) <> seekIDX Then Continue For
            rline = i
            Exit For
        Next
        Return rline
    End Function

    ''' <summary>
    ''' Searches in view order, treating 0 to RowCount-1 as row handles, so the result reflects the
    ''' view's current sorting and filtering rather than the table's order.
    ''' </summary>
    Friend Function FindRowNumberByView(ByRef pLists As GridView, ByVal strColname As String, ByVal seekValue As Object) As Integer
        Dim rline As Integer = -1
        For i As Integer = 0 To pLists.RowCount - 1
            If pLists.GetRowCellValue(i, strColname) <> seekValue Then Continue For
            rline = i
            Exit For
        Next
        Return rline
    End Function
    ''' <summary>
    ''' Reads the column's value from the DataRow behind the given handle. A handle with no DataRow,
    ''' such as a group row, yields "".
    ''' </summary>
    Friend Function FindFocusedRowHandleValue(ByRef pLists As GridView, ByVal iFocusedRow As Integer, ByVal strFindColumnName As String) As Object

        Dim strValue As Object = Nothing
        Dim dRow As DataRow = pLists.GetDataRow(iFocusedRow)

        If dRow Is Nothing Then
            FindFocusedRowHandleValue = ""
        Else
            If dRow.Item(strFindColumnName) Is Nothing Then
                FindFocusedRowHandleValue = ""
            Else
                FindFocusedRowHandleValue = dRow.Item(strFindColumnName)
            End If
        End If

    End Function

    '---------------------------------------------------------------------------
    '분석계정의 dispkey 그리드 설정
    '---------------------------------------------------------------------------
    Friend Function InitAccountDisplayKey(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit) As Boolean
        ' Runs the stored command qr_accountdisplaygroup and binds its rows to the lookup. The
        ' first two columns are captioned, and the result must contain dispkey and typename for
        ' the value and display members.
        Dim rst As Recordset = New Recordset
        Dim dA As New OleDb.OleDbDataAdapter
        Dim dT As New DataTable("disp")
        Dim fillCount As Long = -1

        If mdDB.OpenCommandRecord(con, rst, "qr_accountdisplaygroup") Then
            fillCount = ADODB.Fill(dT, rst)
            lue.DataSource = dT
            lue.PopulateColumns()
            lue.Columns(0).Caption = "계정구분"
            lue.Columns(1).Caption = "명칭"
            lue.ValueMember = "dispkey"
            lue.DisplayMember = "typename"

        End If
        ' Tests the State bit mask so the recordset is closed only when it is open, which also
        ' covers the path where the command did not open.
        If (rst.State And ObjectStateEnum.adStateOpen) <> 0 Then rst.Close()
        rst = Nothing
        dA = Nothing
        ' True only when the fill ran, because fillCount stays at -1 otherwise.
        Return Not (fillCount = -1)
    End Function



    '-----------------------------------------------------------------------
    '대계정 LookUpEditGrid에 바인딩
    '-----------------------------------------------------------------------
    Friend Sub InitProfitItemLists(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit, ByVal uid As String)
        Dim row As DataRow
        Dim dTable As New DataTable("upper")
        Dim strSQL As String

        ' Detaches the old source and columns so that PopulateColumns rebuilds them from the new
        ' table.
        lue.DataSource = Nothing
        lue.Columns.Clear()

        ' Loads the itemupper rows for one uid, with quotes in uid doubled.
        strSQL = "SELECT iuidx,iuname FROM itemupper WHERE uid='" & Replace(uid, "'", "''") & "' ORDER BY iuidx"
        GridDataBound(con, dTable, strSQL)
        ' Appends an extra 없음 row with an empty key after the fill, so it appears last and lets
        ' the user choose no upper item.
        row = dTable.NewRow
        row.Item("iuidx") = ""
        row.Item("iuname") = "없음"
        dTable.Rows.Add(row)

        lue.DataSource = dTable
        lue.PopulateColumns()
        ' Hides the key column so that only the names show in the dropdown.
        lue.Columns(0).Visible = False
        lue.DisplayMember = "iuname"
        lue.ValueMember = "iuidx"
    End Sub

    '-----------------------------------------------------------------------
    '품목 분류 룩업이디트 초기화
    '-----------------------------------------------------------------------
    Friend Sub InitLookUpClassItem(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit)
        Dim dTable As New DataTable("classitem")
        Dim strSQL As String

        ' Binds every itemclass row without a blank entry, hiding the classidx column.
        strSQL = "SELECT classidx,classname FROM itemclass ORDER BY classidx"
        GridDataBound(con, dTable, strSQL)

        lue.DataSource = dTable
        lue.PopulateColumns()
        lue.Columns(0).Visible = False
        lue.DisplayMember = "classname"
        lue.ValueMember = "classidx"
    End Sub

    '-----------------------------------------------------------------------
    '대계정 LookUpEdit 설정
    '-----------------------------------------------------------------------
    Friend Sub InitCDItemLists(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit)
        Dim dTable As New DataTable("upper")
        Dim strSQL As String

        lue.DataSource = Nothing
        lue.Columns.Clear()

        ' Because of the LEFT JOIN, a class with no itemcdupper rows still contributes a row with
        ' null upperorder and uppername. Only classes whose classtype is not 0 are included.
        strSQL = "SELECT iu.upperorder,iu.uppername FROM itemcdclass AS ic LEFT JOIN itemcdupper AS iu ON ic.classidx=iu.classidx" & vbCrLf
        strSQL = strSQL & "WHERE ic.classtype<>0 ORDER BY iu.upperorder"
        GridDataBound(con, dTable, strSQL)

        lue.DataSource = dTable
        lue.PopulateColumns()
        lue.Columns(0).Visible = False
        lue.DisplayMember = "uppername"
        lue.ValueMember = "upperorder"
    End Sub

    '-----------------------------------------------------------------------
    'SummaryItem을  생성한다.
    '-----------------------------------------------------------------------
    Friend Sub CreateSummaryItem(ByRef col As BandedGridColumn, ByVal strFldName As String, ByVal fldType As DevExpress.Data.SummaryItemType, ByVal strFormat As String)
        ' Sets the column's footer summary. For example, a Sum with "{0:n0}" shows the column
        ' total. The GridColumn overload does the same for plain grids.
        col.SummaryItem.FieldName = strFldName
        col.SummaryItem.SummaryType = fldType
        col.SummaryItem.DisplayFormat = strFormat
    End Sub
    Friend Sub CreateSummaryItem(ByRef col As GridColumn, ByVal strFldName As String, ByVal fldType As DevExpress.Data.SummaryItemType, ByVal strFormat As String)
        col.SummaryItem.FieldName = strFldName
        col.SummaryItem.SummaryType = fldType
        col.SummaryItem.DisplayFormat = strFormat
    End Sub
    '-----------------------------------------------------------------------
    'GroupSummaryItem을  생성한다.
    '-----------------------------------------------------------------------
    Friend Sub CreateGroupSummaryItem(ByRef pList As GridView, ByRef col As GridColumn, ByVal strFldName As String, ByVal fldType As DevExpress.Data.SummaryItemType, ByVal strFormat As String)
        ' Each call adds a new group summary item, shown in the group footer under col, so
        ' repeated calls stack duplicates.
        Dim gitem As GridGroupSummaryItem
        gitem = New GridGroupSummaryItem
        gitem.FieldName = strFldName
        gitem.SummaryType = fldType
        gitem.DisplayFormat = strFormat
        gitem.ShowInGroupColumnFooter = col
        pList.GroupSummary.Add(gitem)
    End Sub

End Module
