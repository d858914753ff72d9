' Shared helpers for DevExpress grids whose rows live in DataTables filled from ADODB recordsets.
' GridDataBound, GridBoundParamProc and GridBoundParamQuery fill a caller's table. The lookup
' initializers bind such tables to RepositoryItemLookUpEdit items, with the first column hidden
' and display and value members named. Column helpers set caption, width, alignment, format and
' footer or group summaries. Selection and deletion helpers work on the first view of a
' GridControl and remove rows from its bound DataTable, and the custom-draw routines are meant to
' be called from the view's draw events.
Imports DevExpress.XtraGrid.Views.Grid
Imports ADODB
Imports MyTaxBookTelmevik
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Base

Module mdGrid

  ''' <summary>
  ''' Scans rows in table order and returns the key column of the first row whose key equals
  ''' strKeyValue; if nothing matches, including an empty table, the result is an empty string. The
  ''' comparison is late-bound, so the cell value is converted before it is compared with the
  ''' string.
  ''' </summary>
  Friend Function getGridLookUpValue(ByRef tbl As DataTable, ByVal strKeyName As String, ByVal strKeyValue As String) As String
    Dim pRow As DataRow
    For cols = 0 To tbl.Rows.Count - 1
      pRow = tbl.Rows(cols)
      If strKeyValue = pRow.Item(strKeyName) Then
        getGridLookUpValue = pRow.Item(strKeyName)
        Return getGridLookUpValue
      End If
    Next
    getGridLookUpValue = ""
  End Function

  '// 그룹 행 아래의 데이터 행을 모두 가져온다.
  Friend Function getChildRowHandles(ByRef pView As GridView, ByRef pRows As Dictionary(Of Integer, DataRow), ByVal iParent As Integer) As Boolean
    ' Walks a group row's children recursively and adds every data row under it, at any depth,
    ' keyed by row handle. Dictionary.Add throws on a handle already present, so pass a dictionary
    ' that doesn't yet hold these rows. Example: a group with two subgroups of three rows each
    ' yields six entries.
    Dim iChildCount As Integer
    Dim iChildHandle As Integer = 0

    iChildCount = pView.GetChildRowCount(iParent)
    For idx = 0 To iChildCount - 1
      iChildHandle = pView.GetChildRowHandle(iParent, idx)
      If pView.IsGroupRow(iChildHandle) Then
        Call getChildRowHandles(pView, pRows, iChildHandle)
      Else
        pRows.Add(iChildHandle, pView.GetDataRow(iChildHandle))
      End If
    Next
    Return True
  End Function

  '// 그룹 행의 깊이를 반환한다.
  Friend Function getTreeDeepth(ByRef pView As GridView, ByVal iParent As Integer) As Integer
    ' Only the first child is inspected: 0 for a data row, 1 for a group with data rows or no
    ' children, and 2 when the first child is a group, so a three-level grouping still reports 2.
    If pView.IsGroupRow(iParent) Then
      Dim iChildCount As Integer = pView.GetChildRowCount(iParent)
      If iChildCount > 0 Then
        If pView.IsGroupRow(pView.GetChildRowHandle(iParent, 0)) Then
          Return 2
        Else
          Return 1
        End If
      Else
        Return 1
      End If
    Else
      Return 0
    End If
  End Function

  '// 상위계정 grid control 을 초기화 한다.
  Friend Sub InitLookUpUpperItem(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit)
    Dim tbl As New DataTable("upper")
    Dim strSQL As String

    ' The old source and lookup columns are cleared first so PopulateColumns rebuilds the columns
    ' from the new table only.
    lue.DataSource = Nothing
    lue.Columns.Clear()
    ' The LEFT JOIN keeps classes that have no itemupper rows, and those come back with null
    ' upperorder and uppername.
    strSQL = "SELECT iu.upperorder,iu.uppername FROM itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx" & vbCrLf
    strSQL &= "ORDER BY iu.upperorder"

    Call GridDataBound(con, tbl, strSQL)
    lue.DataSource = tbl
    lue.PopulateColumns()
    ' Column 0 is upperorder, the key, which is hidden while uppername is shown.
    lue.Columns.Item(0).Visible = False
    lue.DisplayMember = "uppername"
    lue.ValueMember = "upperorder"
  End Sub
  Friend Sub InitLookUpClassItem(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit)
    Dim tbl As New DataTable("classitem")
    Dim strSQL As String

    ' classidx is the first selected column, so it is the one hidden below and used as the stored
    ' value.
    strSQL = "SELECT classidx,classname FROM itemclass ORDER BY classidx"

    Call GridDataBound(con, tbl, strSQL)
    lue.DataSource = tbl
    lue.PopulateColumns()
    lue.Columns.Item(0).Visible = False
    lue.DisplayMember = "classname"
    lue.ValueMember = "classidx"
  End Sub

  '// grid control data clear
  Friend Function GridControlClear(ByRef gc As GridControl) As Boolean
    ' Columns and group summaries are removed before unbinding, so the next DataSource assigned
    ' gets freshly generated columns and no stale group totals.
    Dim gv As GridView = TryCast(gc.Views(0), GridView)
    gv.Columns.Clear()
    gv.GroupSummary.Clear()
    gc.DataSource = Nothing
    Return True
  End Function

  Friend Function InitAccountDisplayKey(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit) As Boolean
    Dim rs As New Recordset
    Dim adap As New System.Data.OleDb.OleDbDataAdapter
    Dim tbl As New DataTable("disp")
    Dim lRet As Long = -1

    ' The ADO command "qr_accountdisplaygroup" must return at least two columns, because columns 0
    ' and 1 are captioned by position.
    If OpenCommandProc(con, rs, "qr_accountdisplaygroup") = True Then
      lRet = ADODB.Fill(tbl, rs)
      lue.DataSource = tbl
      lue.PopulateColumns()
      lue.Columns(0).Caption = "장부구분"
      lue.Columns(1).Caption = "명칭"
      lue.ValueMember = "dispkey"
      lue.DisplayMember = "typename"
      rs.Close()
    End If

    rs = Nothing
    adap = Nothing
    ' lRet keeps -1 unless the fill ran, so False means the command did not open and the lookup
    ' was left untouched.
    Return (lRet <> -1)

  End Function

  '//
  '// 그리드에서 선택된 행의 지정된 칼럼의 데이터를 모두 가져온다
  '// example:getSelectedRowsValues(gv,"drcridx")
  '//
  Friend Function getSelectedRowsValues(ByRef gv As GridView, ByVal strColumn As String) As String
    ' Builds a comma-separated list of one column across the selected rows in selection order,
    ' e.g. drcridx 5 and 9 give "5,9"; with nothing selected it returns "".
    Dim pRow As DataRow
    Dim intRows() As Integer
    Dim strValues As String = ""

    intRows = gv.GetSelectedRows
    For cols = 0 To intRows.Length - 1
      pRow = gv.GetDataRow(intRows(cols))
      strValues &= pRow.Item(strColumn) & ","
    Next
    ' Drops the trailing comma left by the loop.
    If strValues.Length > 0 Then strValues = strValues.Substring(0, Len(strValues) - 1)
    getSelectedRowsValues = strValues
  End Function

  '//
  '// 그리드컨트롤의 칼럼 디스플레이 속성 설정
  '//    - changeDate: 2006년09월19일
  '//
  Friend Function setColumnDisplay(ByRef col As GridColumn, _
                  ByVal strCaption As String, _
                  ByVal min As Integer, ByVal max As Integer, _
                  ByRef repItem As RepositoryItem, _
                   ByVal isFooter As Boolean, ByVal sumType As SummaryItemType, ByVal strExp As String, ByVal IsEdit As Boolean) As Boolean


    ' Width arguments follow one rule each: -1 hides the column, a positive value sets that limit,
    ' and 0 or other negatives leave it alone. With min=-1 and max=200, the column is hidden and
    ' its MaxWidth is still set to 200.
    col.Caption = strCaption
    Select Case min
      Case -1 : col.Visible = False
      Case Is > 0 : col.MinWidth = min
    End Select
    Select Case max
      Case -1 : col.Visible = False
      Case Is > 0 : col.MaxWidth = max
    End Select

    ' Editing is only ever switched on here; IsEdit=False leaves AllowEdit as it was.
    If IsEdit = True Then
      col.OptionsColumn.AllowEdit = True
    End If

    If repItem IsNot Nothing Then col.ColumnEdit = repItem
    ' The footer summary totals the column's own FieldName, with strExp used as its display
    ' format.
    If isFooter = True Then Call CreateSummaryItem(col, col.FieldName, sumType, strExp)
    Return True
  End Function



  '//
  '// 테이블에 칼럼하나 추가
  '//
  Friend Function AddHeaderColumn(ByRef pTable As DataTable, _
      ByVal strCaption As String, _
      ByVal strFieldName As String, _
      ByVal ViewIndex As Integer, ByVal tType As Type) As Boolean

    '--> add new column to table
    Dim mColumn As DataColumn = New DataColumn(strFieldName, tType)
    ' The caption rides on the DataColumn, and nulls are allowed so new rows may leave this cell
    ' empty. Adding a name already in the table throws.
    mColumn.Caption = strCaption
    mColumn.AllowDBNull = True
    pTable.Columns.Add(mColumn)

    Return True
  End Function

  '// 계정을 삭제한다.
  Friend Function DeleteGridData(ByRef con As Connection, _
      ByRef pCtl As GridControl, _
      ByVal strTableName As String, _
      ByVal strKeyField As String) As Boolean
    ' Deletes the selected rows from the database table by key and then from the bound DataTable.
    ' The in-memory removal happens only after ExecuteNonQuery succeeds, so the grid and the
    ' database stay in step.
    Dim intRows() As Integer
    Dim pRow As DataRow
    Dim strCaption As String = "계정"
    Dim strQuery As String = ""
    Dim strValue As String = ""
    Dim strSubMsg As String = ""
    Dim lKeyValue() As Long

    '//----------------------------------
    '// 현재 보고 있는 grid count 를 가져온다.
    '//
    Dim gv As GridView = TryCast(pCtl.Views(0), GridView)
    If gv.SelectedRowsCount = 0 Then
      MsgBox("삭제할 데이터를 마우스로 선택(클릭)하세요.", MsgBoxStyle.Information, "삭제")
      Return False
    End If

    '//------------------------------------------------------------------
    '// 하나이상이면 확인 메시지를 준다. 
    '//
    intRows = gv.GetSelectedRows
    ' Only a selection of two or more rows asks for confirmation; a single selected row is deleted
    ' without a prompt.
    If intRows.Count > 1 Then
      strSubMsg = "[" & intRows.Count & "] " & "개의 데이터를" _
                  & " 삭제할까요?. [예]를 클릭하면 삭제합니다."
      If MsgBox(strSubMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "데이터 삭제") _
             <> MsgBoxResult.Yes Then Return False


    End If

    '//------------------------------------------------------------------------
    '// 삭제할 데이터 값들을 배열에 담는다
    '//
    ReDim lKeyValue(intRows.Count - 1)
    For rows = 0 To intRows.Count - 1
      pRow = gv.GetDataRow(intRows(rows))
      ' Key values go into the SQL text as they are, e.g. keys 12 and 15 give "12,15" and the
      ' statement "DELETE * FROM t WHERE k IN (12,15)".
      strValue &= pRow.Item(strKeyField) & ","
    Next

    ' Even a one-character key leaves "7," of length 2, so the trailing comma is cut for any
    ' non-empty list.
    If strValue.Length > 1 Then
      strValue = strValue.Substring(0, strValue.Length - 1)
    End If

    strQuery = "DELETE * FROM " & strTableName _
            & " WHERE " & strKeyField & " IN (" & strValue & ")"

    '//
    '// 삭제 실행(sql direct execute)
    '//
    If ExecuteNonQuery(con, strQuery, strCaption & " 삭제") = False Then Return False

    '//------------------------------------------------------------------------------
    '// 그리드에서 삭제
    '//
    Dim tbl As DataTable = CType(pCtl.DataSource, DataTable)
    ' Removal runs from the last selected handle back to the first, so removing a row never shifts
    ' the handles of rows still waiting to be removed.
    For rows = intRows.Count - 1 To 0 Step -1
      pRow = gv.GetDataRow(intRows(rows))
      tbl.Rows.Remove(pRow)
    Next
    Return True
  End Function

  Friend Function DeleteGridViewData(ByRef pCtl As GridControl) As Boolean
    Dim intRows() As Integer
    Dim pRow As DataRow
    ' Removes the selected rows only from the bound DataTable, with no database call; with nothing
    ' selected nothing changes.
    Dim tbl As DataTable = CType(pCtl.DataSource, DataTable)
    Dim gv As GridView = TryCast(pCtl.Views(0), GridView)

    intRows = gv.GetSelectedRows

    For rows = intRows.Count - 1 To 0 Step -1
      pRow = gv.GetDataRow(intRows(rows))
      tbl.Rows.Remove(pRow)
    Next
    Return True
  End Function


  '//
  '// 칼럼의 값이 표현되는 객체의 스타일 속성을 지정한다
  '//
  Friend Function setColumnStyle(ByRef column As GridColumn, _
                  ByVal optionHAlign As HorzAlignment, _
                  ByVal formatType As FormatType, _
                  ByVal formatString As String, _
                  ByVal col As Color) As Boolean
    ' Black built by FromArgb(0,0,0) means "keep the current colour". Color equality also compares
    ' named state, so passing Color.Black is not equal and is applied.
    If col <> Color.FromArgb(0, 0, 0) Then
      column.AppearanceCell.ForeColor = col
      column.AppearanceCell.Options.UseForeColor = True
    End If

    ' An alignment of 0 (HorzAlignment.Default) leaves the cell alignment unchanged, while the
    ' display format is applied every time.
    If optionHAlign <> 0 Then
      column.AppearanceCell.TextOptions.HAlignment() = optionHAlign
      column.AppearanceCell.Options.UseTextOptions = True
    End If

    column.DisplayFormat.FormatType = formatType
    column.DisplayFormat.FormatString = formatString
    Return True
  End Function

  '//
  '// 칼럼의 값이 표현되는 객체의 스타일 속성을 지정한다.
  '// 숫자표시, 오른쪽 정렬, 천단위 표시
  '//
  Friend Sub ColumnStyleCurrency(ByRef pCol As GridColumn, ByVal col As Color)
    ' The "n0" format right-aligns numbers with group separators and no decimals, e.g. 1234567.8
    ' shows as 1,234,568 under a culture that uses commas.
    pCol.AppearanceCell.ForeColor = col
    pCol.AppearanceCell.TextOptions.HAlignment() = HorzAlignment.Far
    pCol.DisplayFormat.FormatType = FormatType.Numeric
    pCol.DisplayFormat.FormatString = "n0"

    pCol.AppearanceCell.Options.UseForeColor = True
    pCol.AppearanceCell.Options.UseTextOptions = True
  End Sub

  '//
  '// 칼럼의 값이 표현되는 객체의 스타일 속성을 지정한다.
  '// 기본적으로 문자열 표시
  '//
  Friend Sub ColumnStyleString(ByRef pCol As GridColumn, _
                  ByVal col As Color, _
                  Optional ByVal HAlign As HorzAlignment = HorzAlignment.Near)
    ' Alignment defaults to Near, and the Use flags make the column's own colour and alignment
    ' override the view's appearance.
    pCol.AppearanceCell.ForeColor = col
    pCol.AppearanceCell.TextOptions.HAlignment() = HAlign

    pCol.AppearanceCell.Options.UseForeColor = True
    pCol.AppearanceCell.Options.UseTextOptions = True
  End Sub

  '//
  '// 문자열 컬럼 설정
  '//
  Friend Function ColumnType_String(ByRef pCol As GridColumn, _
                  ByVal strCap As String, _
                  ByVal iDefSize As Integer, _
                  ByVal iMaxSize As Integer, _
                  ByVal hAlign As HorzAlignment, ByVal hHeaderAlign As HorzAlignment) As Boolean

    ' A size of 0 or less leaves Width or MaxWidth unchanged; header and cell alignment are set
    ' independently.
    pCol.Caption = strCap
    If iDefSize > 0 Then pCol.Width = iDefSize
    If iMaxSize > 0 Then pCol.MaxWidth = iMaxSize

    pCol.AppearanceHeader.Options.UseTextOptions = True REM Use text Alignment 
    pCol.AppearanceHeader.TextOptions.HAlignment = hHeaderAlign
    pCol.AppearanceCell.Options.UseTextOptions = True
    pCol.AppearanceCell.TextOptions.HAlignment = hAlign

    Return True
  End Function

  '// 
  '// 칼럼 크기 지정하여 폭 지정,화면출력 칼럼명 수정
  '// changedate: 2006년9월8일
  Friend Function ColumnSize(ByRef col As GridColumn, ByVal strColName As String, _
               ByVal min As Integer, ByVal max As Integer, ByVal IsEdit As Boolean) As Boolean
    ' An empty name keeps the caption, MinWidth is always assigned (even 0), and unlike
    ' setColumnDisplay, AllowEdit is set both on and off.
    If strColName <> "" Then col.Caption = strColName
    col.MinWidth = min
    If max > 0 Then col.MaxWidth = max
    col.OptionsColumn.AllowEdit = IsEdit
    Return True
  End Function

  '// 칼럼의 값이 표현되는 객체의 스타일 속성을 지정한다.
  '// 숫자표시, 오른쪽 정렬, 천단위 표시
  '//
  Public Sub ColumnStyleCurrency(ByRef pCol As GridColumn)
    ' This overload leaves ForeColor untouched but still turns UseForeColor on, so the cell uses
    ' whatever colour AppearanceCell already holds.
    pCol.AppearanceCell.TextOptions.HAlignment() = HorzAlignment.Far
    pCol.DisplayFormat.FormatType = FormatType.Numeric
    pCol.DisplayFormat.FormatString = "n0"
    pCol.AppearanceCell.Options.UseForeColor = True
    pCol.AppearanceCell.Options.UseTextOptions = True
  End Sub

  '// 그룹된 부분에 대한 합계행 출력.
  'print the summary footer 
  Friend Sub DrawFooterCellText(ByVal e As FooterCellCustomDrawEventArgs, ByVal view As GridView)
    ' Handles below -2000 get the grand-total caption "합 계". Other footers take the display text
    ' of the grouping column at that level, read from a data row of the group, plus " 계"; a group
    ' on a region column with value Seoul shows "Seoul 계".
    Dim aLevel As Integer
    Dim pCell As GridGroupFooterCellPainter
    Dim RowHandle As Integer

    aLevel = view.GetRowLevel(e.RowHandle)
    RowHandle = view.GetDataRowHandleByGroupRowHandle(e.RowHandle)
    If (e.RowHandle < -2000) Then
      e.Info.DisplayText = String.Format("합 계")
    Else
      e.Info.DisplayText = String.Format("{0} 계", view.GetRowCellDisplayText(RowHandle, view.GroupedColumns(aLevel)))
    End If

    ' The background is drawn before the painter draws the text, so the cell appearance's back
    ' colour fills the bounds.
    e.Appearance.DrawBackground(e.Cache, e.Info.Bounds)

    pCell = TryCast(e.Painter, GridGroupFooterCellPainter)
    e.Painter.DrawObject(e.Info)
  End Sub

  '//------------------------------------------------------------------------------
  '// grid에서 index 칼럼이 있을 때
  '// gv_bandfcm_MouseDown에서 호출됨
  '//
  Friend Function GetClickRowHandle(ByRef pView As GridView, ByVal e As System.EventArgs) As Long
    ' Returns the row handle under the mouse. A hit on a column outside any row, such as a header,
    ' gives -1. If e is not a DXMouseEventArgs, TryCast yields Nothing and the exception path
    ' returns -999.
    Dim hInfo As GridHitInfo

    Try
      Dim mVal As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
      hInfo = pView.CalcHitInfo(mVal.Location)
      If hInfo.Column IsNot Nothing And hInfo.InRow = False Then
        GetClickRowHandle = -1
        Exit Function
      End If
      GetClickRowHandle = hInfo.RowHandle
    Catch ex As Exception
      GoTo errorroutine
    End Try
    Exit Function

errorroutine:
    GetClickRowHandle = -999
    Exit Function
  End Function

  ''' <summary>
  ''' Returns the field name of the column under the mouse, or "" when no column is hit or the hit
  ''' test throws.
  ''' </summary>
  Friend Function GetClickColumnFldName(ByRef pView As GridView, ByVal e As System.EventArgs) As String
    Dim hInfo As GridHitInfo
    Try
      Dim mVal As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
      hInfo = pView.CalcHitInfo(mVal.Location)
      If hInfo.Column Is Nothing Then
        Return ""
      End If
      GetClickColumnFldName = hInfo.Column.FieldName
    Catch ex As Exception
      GetClickColumnFldName = ""
    End Try
  End Function

  ''' <summary>
  ''' Appends the query's rows to the caller's table and returns the fill result, or -1 when the
  ''' read-only recordset does not open.
  ''' </summary>
  Friend Function GridDataBound(ByRef con As Connection, _
                  ByRef dTable As DataTable, _
                  ByVal strQuery As String) As Integer

    Dim adapt As New System.Data.OleDb.OleDbDataAdapter
    Dim rs As New Recordset
    Dim rtn As Integer = -1

    If OpenReadOnlyRecord(con, rs, strQuery) = True Then
      rtn = ADODB.Fill(dTable, rs)
      rs.Close()
    End If
    rs = Nothing
    Return rtn
  End Function

  ''' <summary>
  ''' Returns False only when an exception is thrown. If OpenParamProc returns False without
  ''' throwing, the result is True with the table unchanged.
  ''' </summary>
  Friend Function GridBoundParamProc(ByRef con As Connection, _
                ByRef tbl As DataTable, _
                ByRef prms As Dictionary(Of Integer, ADOPARAM), _
                ByVal procName As String) As Boolean

    Dim adapt As New System.Data.OleDb.OleDbDataAdapter
    Dim rs As New Recordset
    Dim rtn As Integer = 0

    Try
      If OpenParamProc(con, rs, procName, prms) Then
        rtn = ADODB.Fill(tbl, rs)
        rs.Close()
      End If
    Catch ex As Exception
      adapt.Dispose()
      rs = Nothing
      Return False
    End Try

    rs = Nothing
    adapt.Dispose()
    Return True

  End Function

  ''' <summary>
  ''' Same contract as GridBoundParamProc, but strQ is parameterized SQL text rather than a
  ''' procedure name.
  ''' </summary>
  Friend Function GridBoundParamQuery(ByRef con As Connection, _
                 ByRef tbl As DataTable, _
                 ByRef prms As Dictionary(Of Integer, ADOPARAM), _
                 ByVal strQ As String) As Boolean
    Dim adapt As New System.Data.OleDb.OleDbDataAdapter
    Dim rs As New Recordset
    Dim rtn As Integer = 0

    Try
      If OpenParamQuery(con, rs, strQ, prms) Then
        rtn = ADODB.Fill(tbl, rs)
        rs.Close()
      End If
    Catch ex As Exception
      adapt.Dispose()
      rs = Nothing
      Return False
    End Try

    rs = Nothing
    adapt.Dispose()
    Return True
  End Function
  '//
  '// 새로운 컬럼 생성
  '//
  Friend Function NewDataColumn(ByVal strFldName As String, ByVal strCaption As String, ByVal strType As String) As DataColumn
    ' strType is resolved with Type.GetType, so a core name such as "System.Int32" works. An
    ' unresolvable name yields Nothing, which the DataColumn constructor rejects.
    Dim clm As New DataColumn(strFldName, System.Type.GetType(strType))
    clm.Caption = strCaption
    NewDataColumn = clm
  End Function

  '//
  '// 데이터 테이블에서 index 로 row number를 반환한다.
  '//
  Friend Function FindRowNumberByIDX(ByVal tbl As DataTable, ByVal strColName As String, ByVal seekIDX As Long) As Integer
    ' Returns the index in tbl.Rows, not a grid row handle, of the first row whose column equals
    ' seekIDX, or -1 when none does.
    Dim i As Integer
    Dim rowNum As Integer = -1
    For i = 0 To tbl.Rows.Count - 1
      If tbl.Rows(i).Item(strColName) <> seekIDX Then Continue For
      rowNum = i
      Exit For
    Next
    Return rowNum
  End Function

  '//
  '// 데이터 뷰에서 특정값을 찾아 row handle 을 반환한다.
  '//
  Friend Function FindRowNumberByView(ByRef pLists As GridView, ByVal strColname As String, ByVal seekValue As Object) As Integer
    ' Scans handles 0 to RowCount-1 and returns the first whose cell equals seekValue, or -1. The
    ' result follows the view's current sort and filter, unlike FindRowNumberByIDX.
    Dim i As Integer
    Dim rowNum As Integer = -1
    For i = 0 To pLists.RowCount - 1
      If pLists.GetRowCellValue(i, strColname) <> seekValue Then Continue For
      rowNum = i
      Exit For
    Next
    Return rowNum
  End Function

  '//
  '// FocusRowHandle 로 dataRow 를 찾아 strFindColumnName 에 해당하는 값을 찾는다.
  '//
  Friend Function FindFocusedRowHandleValue(ByRef pLists As GridView, ByVal iFocusedRow As Integer, ByVal strFindColumnName As String) As Object
    ' A group row or invalid handle has no DataRow and returns "". A DBNull cell is returned as
    ' DBNull.Value, not as "".
    Dim pRow As DataRow
    Dim LineIdx As Object = Nothing

    pRow = pLists.GetDataRow(iFocusedRow)
    If pRow Is Nothing Then
      FindFocusedRowHandleValue = ""
    Else
      If pRow.Item(strFindColumnName) Is Nothing Then
        FindFocusedRowHandleValue = ""
      Else
        FindFocusedRowHandleValue = pRow.Item(strFindColumnName)
      End If
    End If

  End Function

  '//
  '// grid 조회를 위한 데이터 테이블을 생성한다.
  '// RepositoryItemLookUpEdit DataSource 에 사용된다.
  '//
  Friend Sub InitUserLists(ByRef lue As RepositoryItemLookUpEdit)
    ' Builds an empty table with only the schema, so the lookup has columns before any user rows
    ' are added. The numeric uiidx is hidden and the string uiid is the stored value.
    Dim tbl As New DataTable("userinfo")
    Dim pColumn(2) As DataColumn

    pColumn(0) = NewDataColumn("uiidx", "일련번호", "System.Int32")
    pColumn(1) = NewDataColumn("uiid", "아이디", "System.String")
    pColumn(2) = NewDataColumn("uiname", "이름", "System.String")

    tbl.BeginInit()
    tbl.Columns.AddRange(pColumn)
    tbl.EndInit()

    lue.DataSource = tbl
    lue.PopulateColumns()
    lue.Columns(0).Visible = False
    lue.DisplayMember = "uiname"
    lue.ValueMember = "uiid"
  End Sub

  '//
  '// 수지결산용 적요 조회
  '//
  Friend Sub InitProfitItemLists(ByRef con As Connection, ByRef lue As RepositoryItemLookUpEdit)
    ' Same binding as InitLookUpUpperItem, restricted to classes whose classtype is not 0.
    Dim tbl As New DataTable("upper")
    Dim strSQL As String

    lue.DataSource = Nothing
    lue.Columns.Clear()
    strSQL = "SELECT iu.upperorder,iu.uppername FROM itemclass AS ic LEFT JOIN itemupper AS iu ON ic.classidx=iu.classidx" & vbCrLf
    strSQL &= "WHERE ic.classtype<>0 ORDER BY iu.upperorder"

    Call GridDataBound(con, tbl, strSQL)
    lue.DataSource = tbl
    lue.PopulateColumns()
    lue.Columns.Item(0).Visible = False
    lue.DisplayMember = "uppername"
    lue.ValueMember = "upperorder"
  End Sub

  '//
  '// 그리드 합계를 설정한다.
  '//
  Friend Sub CreateSummaryItem(ByRef col As BandedGridColumn, ByVal strFldName As String, ByVal fldType As DevExpress.Data.SummaryItemType, ByVal strFormat As String)
    ' Sets the column's footer summary; a format such as "{0:n0}" renders a total of 1234 as
    ' 1,234. This overload is picked for banded columns.
    col.SummaryItem.FieldName = strFldName
    col.SummaryItem.SummaryType = fldType
    col.SummaryItem.DisplayFormat = strFormat
  End Sub

  Friend Sub CreateSummaryItem(ByRef col As GridColumn, ByVal strFldName As String, ByVal fldType As DevExpress.Data.SummaryItemType, ByVal strFormat As String)
    col.SummaryItem.FieldName = strFldName
    col.SummaryItem.SummaryType = fldType
    col.SummaryItem.DisplayFormat = strFormat
  End Sub

  Friend Sub CreateGroupSummaryItem(ByRef pList As GridView, _
            ByRef col As GridColumn, _
            ByVal strFldName As String, ByVal fldType As DevExpress.Data.SummaryItemType, ByVal strFormat As String)
    ' Each call adds a new group summary, so repeated calls stack duplicates until
    ' GridControlClear empties GroupSummary. Tag repeats the field name so draw handlers can tell
    ' items apart, and ShowInGroupColumnFooter places the value under col.
    Dim gs As New GridGroupSummaryItem


    gs.FieldName = strFldName
    gs.Tag = strFldName
    gs.SummaryType = fldType
    gs.DisplayFormat = strFormat
    gs.ShowInGroupColumnFooter = col
    pList.GroupSummary.Add(gs)
  End Sub


  ' The preview part of a row takes the back colour of the row style whose value it holds.
  Friend Sub DrawRowPreviewBack(ByVal gv As GridView, ByVal e As RowObjectCustomDrawEventArgs)
    ' Values are compared as strings, so DBNull and Nothing both match an empty Value1 and 5
    ' matches "5". The loop never stops early, so the last matching condition sets the colour.
    For Each fc As StyleFormatCondition In gv.FormatConditions
      If "" & gv.GetRowCellValue(e.RowHandle, fc.Column) = "" & fc.Value1 Then e.Appearance.BackColor = fc.Appearance.BackColor
    Next
  End Sub
End Module
