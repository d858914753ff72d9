' Shared helpers for DevExpress grids and DataTables: hit-testing a mouse event for the clicked
' row handle or column field name, filling a DataTable from a read-only ADODB query, building
' typed columns, finding a row by key, and preparing a user lookup editor. InitUserLists must run
' on an editor before setUserLists, since setUserLists takes the editor's DataSource as a
' DataTable and fills the uiidx, uiid and uiname columns InitUserLists created.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Module mdGrid
    ''' <summary>
    ''' Returns the row handle under the pointer, -1 when a column was hit outside any row such as a
    ''' header, and -999 when the hit test throws, as when e is not a DXMouseEventArgs and ev is
    ''' Nothing.
    ''' </summary>
    Friend Function GetClickRowHandle(ByRef pView As DevExpress.XtraGrid.Views.Grid.GridView, e As System.EventArgs) As Long
        Try
            Dim ev As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            hi = pView.CalcHitInfo(ev.Location)

            ' A hit with no column and outside a row falls through and returns hi.RowHandle
            ' unchanged.
            If (hi.Column Is Nothing = False) And (hi.InRow = False) Then
                Return -1
            End If

            Return hi.RowHandle
        Catch errN As System.Exception
            Return -999
        End Try
    End Function

    ''' <summary>
    ''' Returns an empty string both when no column is under the pointer and when the hit test
    ''' fails.
    ''' </summary>
    Friend Function GetClickColumnFldName(ByRef pView As DevExpress.XtraGrid.Views.Grid.GridView, e As System.EventArgs) As String
        Try
            Dim ev As DXMouseEventArgs = TryCast(e, DXMouseEventArgs)
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            hi = pView.CalcHitInfo(ev.Location)

            If hi.Column Is Nothing Then
                Return ""
            End If

            Return hi.Column.FieldName
        Catch errN As System.Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the count that Fill reports after copying the query's rows into dTable, or 0 when
    ''' OpenReadOnlyRecord reports failure.
    ''' </summary>
    Friend Function GridDataBound(ByRef con As ADODB.Connection, ByRef dTable As DataTable, strQuery As String) As Integer
        Dim adpBook As OleDb.OleDbDataAdapter
        Dim rsBook As ADODB.Recordset
        Dim nRet As Integer

        adpBook = New OleDb.OleDbDataAdapter
        rsBook = New ADODB.Recordset
        nRet = 0

        If (OpenReadOnlyRecord(con, rsBook, strQuery)) = True Then
            nRet = ADODB.Fill(dTable, rsBook)
            rsBook.Close()
        End If

        rsBook = Nothing
        GridDataBound = nRet
    End Function

    '새로운 컬럼 설정
    Friend Function NewDataColumn(strFldName As String, strCaption As String, strType As String) As DataColumn
        ' Type.GetType needs a full type name such as "System.Int32".
        Dim Col As New DataColumn(strFldName, Type.GetType(strType))
        Col.Caption = strCaption
        NewDataColumn = Col
    End Function

    ''' <summary>
    ''' Linear scan returning the index of the first row whose strColName value equals seekIDX, or
    ''' -1 when none matches or the table is empty.
    ''' </summary>
    Friend Function FindRowNumberByIDX(tbl As DataTable, strColName As String, seekIDX As String) As Integer
        Dim nRtn As Integer = -1
        Dim i As Integer

        For i = 0 To tbl.Rows.Count - 1
            If tbl.Rows(i).Item(strColName) = seekIDX Then
                nRtn = i
                Exit For
            End If
        Next

        FindRowNumberByIDX = nRtn
    End Function

    '사용자 리스트 초기화
    Friend Sub InitUserLists(ByRef lue As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        Dim dTable = New DataTable("userinfo")
        ' Declares three elements, indices 0 to 2.
        Dim colSet(2) As DataColumn

        colSet(0) = NewDataColumn("uiidx", "일련번호", "System.Int32")
        colSet(1) = NewDataColumn("uiid", "아이디", "System.String")
        colSet(2) = NewDataColumn("uiname", "이름", "System.String")

        dTable.BeginInit()
        dTable.Columns.AddRange(colSet)
        dTable.EndInit()

        lue.DataSource = dTable

        lue.PopulateColumns()
        ' Hides uiidx in the dropdown; the editor shows uiname and stores uiid as its value.
        lue.Columns(0).Visible = False
        lue.DisplayMember = "uiname"
        lue.ValueMember = "uiid"
    End Sub

    '사용자 리스트 조회 및 설정
    Friend Sub setUserLists(ByRef con As ADODB.Connection, ByRef lue As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        Dim rsTemp As ADODB.Recordset = New ADODB.Recordset
        Dim strQuery = "SELECT * FROM userinfo WHERE uilevel=1"
        Dim dRow As DataRow
        Dim dTable As DataTable

        If mdDB.OpenReadOnlyRecord(con, rsTemp, strQuery) = True Then
            If rsTemp.RecordCount > 0 Then
                dTable = lue.DataSource
                rsTemp.MoveFirst()

                '담당자 없음
                dRow = dTable.NewRow
                ' Placeholder for choosing no assignee, added before the loop so it heads the
                ' list, with an empty uiid as its value.
                dRow("uiidx") = 0
                dRow("uiid") = ""
                dRow("uiname") = "담당자없음"

                dTable.Rows.Add(dRow)

                While rsTemp.EOF = False
                    dRow = dTable.NewRow
                    dRow("uiidx") = rsTemp.Fields("uiidx").Value
                    ' Concatenating with an empty string turns a Null field into text before Trim.
                    dRow("uiid") = Trim("" & rsTemp.Fields("uiid").Value)
                    dRow("uiname") = Trim("" & rsTemp.Fields("uiname").Value)
                    dTable.Rows.Add(dRow)
                    rsTemp.MoveNext()
                End While
            End If

            ' Closed only inside this branch, where the open succeeded.
            rsTemp.Close()
        End If

        rsTemp = Nothing
    End Sub
End Module
