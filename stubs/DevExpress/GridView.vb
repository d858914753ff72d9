' Stands in for DevExpress XtraGrid views (ColumnView, GridView, BandedGridView): row handles over a sorted, grouped DataView.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Namespace DevExpress.XtraGrid.Views.Base
    Public MustInherit Class ColumnView
        Inherits BaseView
        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property FormatConditions As New StyleFormatConditionCollection
        Public ReadOnly Property OptionsView As New ViewOptions
        Public ReadOnly Property OptionsBehavior As ViewOptions
        Public ReadOnly Property OptionsCustomization As ViewOptions
        Public ReadOnly Property OptionsSelection As ViewOptions
        Public ReadOnly Property OptionsPrint As ViewOptions
        Public ReadOnly Property OptionsMenu As ViewOptions
        Public ReadOnly Property OptionsFilter As ViewOptions
        Public ReadOnly Property OptionsLayout As ViewOptions
        Public ReadOnly Property OptionsNavigation As ViewOptions
        Public ReadOnly Property OptionsDetail As ViewOptions
        Public Property ActiveFilterString As String = ""
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event ShowingEditor As CancelEventHandler
        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event SelectionChanged As EventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event GotFocus As EventHandler
        Public Event CustomSummaryCalculate As CustomSummaryEventHandler
        Friend mDV As DataView
        Friend mLookup As XtraEditors.Repository.RepositoryItemLookUpEditBase
        Friend mFocused As Integer = GridControl.InvalidRowHandle
        Friend mSel As New List(Of Integer)
        Friend mUpd As Integer
        Public Sub New()
            Columns = New GridColumnCollection(Me)
            ' Every Options property shares the one object created for OptionsView, so a setting
            ' made through any of them shows in all the others; in DevExpress each is a separate
            ' options object with its own settings.
            OptionsBehavior = OptionsView : OptionsCustomization = OptionsView : OptionsSelection = OptionsView : OptionsPrint = OptionsView
            OptionsMenu = OptionsView : OptionsFilter = OptionsView : OptionsLayout = OptionsView : OptionsNavigation = OptionsView : OptionsDetail = OptionsView
        End Sub
        ' ---- data ----
        Friend Function SourceView() As DataView
            Dim ds = If(mGrid Is Nothing, If(mLookup Is Nothing, Nothing, mLookup.DataSource), mGrid.DataSource)
            If TypeOf ds Is BindingSource Then ds = DirectCast(ds, BindingSource).List
            If TypeOf ds Is DataSet Then
                Dim s = DirectCast(ds, DataSet)
                ds = If(mGrid.DataMember <> "" AndAlso s.Tables.Contains(mGrid.DataMember), s.Tables(mGrid.DataMember), If(s.Tables.Count > 0, s.Tables(0), Nothing))
            End If
            If TypeOf ds Is DataTable Then Return New DataView(DirectCast(ds, DataTable))
            Return TryCast(ds, DataView)
        End Function
        Public ReadOnly Property DataSource As Object
            Get
                Return If(mGrid Is Nothing, Nothing, mGrid.DataSource)
            End Get
        End Property
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return If(mDV Is Nothing, 0, mDV.Count)
            End Get
        End Property
        Public Overridable ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount
            End Get
        End Property
        Friend Overridable Sub DataChanged()
        End Sub
        Public Overridable Function IsDataRow(h As Integer) As Boolean
            Return mDV IsNot Nothing AndAlso h >= 0 AndAlso h < mDV.Count
        End Function
        Friend Overridable Function DataHandle(h As Integer) As Integer
            Return h
        End Function
        Public Function GetRow(h As Integer) As Object
            h = DataHandle(h)
            Return If(IsDataRow(h), mDV(h), Nothing)
        End Function
        Public Function GetDataRow(h As Integer) As DataRow
            h = DataHandle(h)
            Return If(IsDataRow(h), mDV(h).Row, Nothing)
        End Function
        Public Function GetDataSourceRowIndex(h As Integer) As Integer
            Dim r = GetDataRow(h)
            Return If(r Is Nothing, -1, r.Table.Rows.IndexOf(r))
        End Function
        Public Function GetRowHandle(listIndex As Integer) As Integer
            If mDV Is Nothing OrElse listIndex < 0 OrElse listIndex >= mDV.Table.Rows.Count Then Return GridControl.InvalidRowHandle
            Dim r = mDV.Table.Rows(listIndex)
            For i = 0 To mDV.Count - 1
                If mDV(i).Row Is r Then Return i
            Next
            Return GridControl.InvalidRowHandle
        End Function
        Friend Function FieldOf(col As Object) As String
            If TypeOf col Is GridColumn Then Return DirectCast(col, GridColumn).FieldName
            Return XtraEditors.ToStr(col)
        End Function
        Public Function GetRowCellValue(h As Integer, col As Object) As Object
            Dim r = GetDataRow(h), f = FieldOf(col)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(f) OrElse r.RowState = DataRowState.Deleted OrElse r.RowState = DataRowState.Detached Then Return Nothing
            Return r(f)
        End Function
        Public Sub SetRowCellValue(h As Integer, col As Object, v As Object)
            Dim r = GetDataRow(h), f = FieldOf(col)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(f) Then Return
            Dim c = If(TypeOf col Is GridColumn, DirectCast(col, GridColumn), Columns(f))
            Dim dc = r.Table.Columns(f)
            If v Is Nothing OrElse (TypeOf v Is String AndAlso v = "" AndAlso dc.DataType IsNot GetType(String)) Then v = DBNull.Value
            If Not IsDBNull(v) AndAlso dc.DataType IsNot v.GetType() Then
                Try
                    v = Convert.ChangeType(If(TypeOf v Is String, v.ToString().Replace(",", ""), v), dc.DataType)
                Catch
                    Return
                End Try
            End If
            Dim keep = r
            r(f) = v
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(FindHandle(keep, h), c, v))
        End Sub
        Friend Function FindHandle(r As DataRow, hint As Integer) As Integer
            If IsDataRow(hint) AndAlso mDV(hint).Row Is r Then Return hint
            For i = 0 To DataRowCount - 1
                If mDV(i).Row Is r Then Return i
            Next
            Return GridControl.InvalidRowHandle
        End Function
        Public Function GetRowCellDisplayText(h As Integer, col As Object) As String
            Dim c = If(TypeOf col Is GridColumn, DirectCast(col, GridColumn), Columns(FieldOf(col)))
            Dim v = GetRowCellValue(h, col)
            If c Is Nothing Then Return XtraEditors.ToStr(v)
            Return DisplayText(c, v, h)
        End Function
        Friend Function DisplayText(c As GridColumn, v As Object, h As Integer) As String
            Dim t As String
            If c.ColumnEdit IsNot Nothing AndAlso Not TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then
                t = If(c.DisplayFormat.FormatString <> "" AndAlso TypeOf c.ColumnEdit Is RepositoryItemTextEdit AndAlso Not TypeOf c.ColumnEdit Is RepositoryItemLookUpEditBase AndAlso Not DirectCast(c.ColumnEdit, RepositoryItemTextEdit).Mask.UseMaskAsDisplayFormat, c.DisplayFormat.GetDisplayText(v), c.ColumnEdit.GetDisplayText(v))
            ElseIf TypeOf v Is Date AndAlso c.DisplayFormat.FormatString = "" Then
                t = CDate(v).ToShortDateString()
            Else
                t = c.DisplayFormat.GetDisplayText(v)
            End If
            Dim e As New CustomColumnDisplayTextEventArgs With {.Column = c, .Value = v, .DisplayText = t, .ListSourceRowIndex = GetDataSourceRowIndex(h)}
            RaiseEvent CustomColumnDisplayText(Me, e)
            Return e.DisplayText
        End Function
        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(mFocused)
        End Function
        Public Function GetFocusedRow() As Object
            Return GetRow(mFocused)
        End Function
        Public Function GetFocusedRowCellValue(col As Object) As Object
            Return GetRowCellValue(mFocused, col)
        End Function
        Public Function GetFocusedRowCellDisplayText(col As Object) As String
            Return GetRowCellDisplayText(mFocused, col)
        End Function
        Public Sub SetFocusedRowCellValue(col As Object, v As Object)
            SetRowCellValue(mFocused, col, v)
        End Sub
        Public Property FocusedValue As Object
        Public Property FocusedColumn As GridColumn
        Public Property FocusedRowHandle As Integer
            Get
                Return mFocused
            End Get
            Set(h As Integer)
                SetFocused(h, True)
            End Set
        End Property
        Friend Overridable Sub SetFocused(h As Integer, sync As Boolean)
            If h <> GridControl.InvalidRowHandle AndAlso Not IsValidHandle(h) Then h = If(RowCount = 0, GridControl.InvalidRowHandle, If(h < 0, h, RowCount - 1))
            If Not IsValidHandle(h) Then h = If(DataRowCount > 0, 0, GridControl.InvalidRowHandle)
            If h = mFocused Then Return
            Dim p = mFocused
            mFocused = h
            If Not OptionsSelection.MultiSelect Then mSel.Clear() : If h <> GridControl.InvalidRowHandle Then mSel.Add(h)
            If sync Then SyncFocus()
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(p, h))
        End Sub
        Friend Overridable Function IsValidHandle(h As Integer) As Boolean
            Return IsDataRow(h)
        End Function
        Friend Overridable Sub SyncFocus()
        End Sub
        Friend Overridable Sub SyncSelection()
        End Sub
        ' ---- selection ----
        Public Function GetSelectedRows() As Integer()
            If mSel.Count = 0 AndAlso Not OptionsSelection.MultiSelect AndAlso IsValidHandle(mFocused) Then Return {mFocused}
            Return mSel.ToArray()
        End Function
        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property
        Public Function IsRowSelected(h As Integer) As Boolean
            Return GetSelectedRows().Contains(h)
        End Function
        Public Sub SelectRow(h As Integer)
            If Not IsValidHandle(h) OrElse mSel.Contains(h) Then Return
            If Not OptionsSelection.MultiSelect Then mSel.Clear()
            mSel.Add(h) : SyncSelection() : RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
        Public Sub UnselectRow(h As Integer)
            If mSel.Remove(h) Then SyncSelection() : RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
        Public Sub SelectRows(a As Integer, b As Integer)
            For h = Math.Min(a, b) To Math.Max(a, b) : SelectRow(h) : Next
        End Sub
        Public Sub ClearSelection()
            mSel.Clear() : SyncSelection() : RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
        Public Sub SelectAll()
            mSel.Clear()
            ' Fills the selection with every data row even when OptionsSelection.MultiSelect is
            ' off; DevExpress does nothing here unless multiple selection is enabled.
            For h = 0 To DataRowCount - 1 : mSel.Add(h) : Next
            SyncSelection() : RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseSelectionChanged()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
        ' ---- editing rows ----
        Public Sub DeleteRow(h As Integer)
            Dim r = GetRow(h)
            If r IsNot Nothing Then DirectCast(r, DataRowView).Delete()
        End Sub
        Public Sub DeleteSelectedRows()
            Dim rs = GetSelectedRows().Select(Function(h) GetDataRow(h)).Where(Function(r) r IsNot Nothing).ToList()
            For Each r In rs
                If r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached Then r.Delete()
            Next
        End Sub
        ''' <summary>
        ''' Always returns True, even when there is no focused row; DevExpress returns False when
        ''' the row fails validation.
        ''' </summary>
        Public Function UpdateCurrentRow() As Boolean
            Dim r = GetDataRow(mFocused)
            If r IsNot Nothing Then r.EndEdit()
            Return True
        End Function
        ''' <summary>
        ''' Does nothing in this class, whereas the DevExpress method saves the active in-place
        ''' editor's value and closes it.
        ''' </summary>
        Public Overridable Sub CloseEditor()
        End Sub
        ''' <summary>
        ''' Always returns True without checking any editor value; DevExpress returns False when the
        ''' value fails validation.
        ''' </summary>
        Public Overridable Function PostEditor() As Boolean
            CloseEditor() : Return True
        End Function
        ''' <summary>
        ''' Does nothing in this class, whereas DevExpress opens the in-place editor for the focused
        ''' cell.
        ''' </summary>
        Public Overridable Sub ShowEditor()
        End Sub
        Public Sub HideEditor()
            CloseEditor()
        End Sub
        Public Sub AddNewRow()
            If mDV Is Nothing Then Return
            Dim r = mDV.Table.NewRow()
            mDV.Table.Rows.Add(r)
            FocusedRowHandle = FindHandle(r, -1)
        End Sub
        Public Sub MoveNext()
            FocusedRowHandle = Math.Min(mFocused + 1, RowCount - 1)
        End Sub
        Public Sub MovePrev()
            FocusedRowHandle = Math.Max(mFocused - 1, 0)
        End Sub
        Public Sub MoveFirst()
            FocusedRowHandle = 0
        End Sub
        Public Sub MoveLast()
            FocusedRowHandle = DataRowCount - 1
        End Sub
        Protected Function RaiseShowingEditor() As Boolean
            Dim e As New CancelEventArgs
            RaiseEvent ShowingEditor(Me, e)
            Return Not e.Cancel
        End Function
        Protected Friend Sub RaiseCellChanging(h As Integer, c As GridColumn, v As Object)
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(h, c, v))
        End Sub
        Protected Sub RaiseMouse(kind As Integer, e As MouseEventArgs, offset As Point)
            Dim d As New DXMouseEventArgs(e.Button, e.Clicks, e.X + offset.X, e.Y + offset.Y, e.Delta)
            If mGrid IsNot Nothing Then mGrid.FwdMouse(kind, d)
            Select Case kind
                Case 0 : RaiseEvent MouseDown(Me, d)
                Case 1 : RaiseEvent MouseUp(Me, d)
                Case 2 : RaiseEvent MouseMove(Me, d)
                Case 3 : RaiseEvent Click(Me, d)
                Case 4 : RaiseEvent DoubleClick(Me, d)
            End Select
        End Sub
        Protected Sub RaiseKey(kind As Integer, e As EventArgs)
            Select Case kind
                Case 0 : RaiseEvent KeyDown(Me, DirectCast(e, KeyEventArgs))
                Case 1 : RaiseEvent KeyUp(Me, DirectCast(e, KeyEventArgs))
                Case 2 : RaiseEvent KeyPress(Me, DirectCast(e, KeyPressEventArgs))
                Case 3 : RaiseEvent GotFocus(Me, e)
            End Select
        End Sub
        ' ---- columns, sort ----
        Public Overridable ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.Visible AndAlso (OptionsView.ShowGroupedColumns OrElse c.GroupIndex < 0)).OrderBy(Function(c) c.Fixed = FixedStyle.Left).Reverse().OrderBy(Function(c) If(c.Fixed = FixedStyle.Left, 0, If(c.Fixed = FixedStyle.Right, 2, 1))).ThenBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property
        Public ReadOnly Property SortedColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.SortOrder <> ColumnSortOrder.None).OrderBy(Function(c) If(c.GroupIndex >= 0, c.GroupIndex - 1000, c.SortIndex)).ToList()
            End Get
        End Property
        Public ReadOnly Property GroupedColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).ToList()
            End Get
        End Property
        Public ReadOnly Property GroupCount As Integer
            Get
                Return GroupedColumns.Count
            End Get
        End Property
        Public Sub ClearSorting()
            For Each c In Columns
                If c.GroupIndex < 0 Then c.SortIndex = -1 : c.SortOrder = ColumnSortOrder.None
            Next
            DataChanged()
        End Sub
        Public Sub ClearGrouping()
            ' Only resets GroupIndex and does not call DataChanged, so the rows stay grouped until
            ' a later EndUpdate or ClearSorting; DevExpress regroups the view at once.
            For Each c In Columns : c.GroupIndex = -1 : Next
        End Sub
        Public Sub BeginSort()
            BeginUpdate()
        End Sub
        Public Sub EndSort()
            EndUpdate()
        End Sub
        Public Sub BeginDataUpdate()
            BeginUpdate()
        End Sub
        Public Sub EndDataUpdate()
            EndUpdate()
        End Sub
        Public Overrides Sub BeginUpdate()
            mUpd += 1
        End Sub
        Public Overrides Sub EndUpdate()
            mUpd = Math.Max(0, mUpd - 1)
            If mUpd = 0 Then DataChanged() : LayoutChanged()
        End Sub
        Public Sub PopulateColumns()
            Columns.Clear()
            Dim dv = If(mDV, SourceView())
            If dv Is Nothing Then Return
            BeginUpdate()
            For Each dc As DataColumn In dv.Table.Columns
                Dim c = NewColumn()
                c.FieldName = dc.ColumnName : c.Caption = If(dc.Caption = dc.ColumnName, "", dc.Caption) : c.Name = "col" & dc.ColumnName
                Columns.Add(c) : c.Visible = True
            Next
            EndUpdate()
        End Sub
        Friend Overridable Function NewColumn() As GridColumn
            Return New GridColumn
        End Function
        Public Sub PopulateColumns(ds As Object)
            ' The argument is ignored and columns come from the view's own data or its grid's
            ' source; DevExpress builds the columns from the data source that is passed in.
            PopulateColumns()
        End Sub
        ' ---- summaries ----
        Friend Function CalcSummary(item As GridSummaryItem, f As Integer, l As Integer, groupHandle As Integer) As Object
            Dim field = item.FieldName
            If item.SummaryType = SummaryItemType.None Then Return Nothing
            If item.SummaryType = SummaryItemType.Custom Then
                Dim e As New CustomSummaryEventArgs With {.Item = item, .GroupRowHandle = groupHandle, .SummaryProcess = CustomSummaryProcess.Start}
                RaiseEvent CustomSummaryCalculate(Me, e)
                e.SummaryProcess = CustomSummaryProcess.Calculate
                For h = f To l
                    e.RowHandle = h : e.FieldValue = GetRowCellValue(h, field)
                    RaiseEvent CustomSummaryCalculate(Me, e)
                Next
                e.SummaryProcess = CustomSummaryProcess.Finalize : e.RowHandle = GridControl.InvalidRowHandle
                RaiseEvent CustomSummaryCalculate(Me, e)
                Return e.TotalValue
            End If
            If item.SummaryType = SummaryItemType.Count Then Return l - f + 1
            Dim s As Decimal, n As Integer, mn As Object = Nothing, mx As Object = Nothing
            For h = f To l
                Dim v = GetRowCellValue(h, field)
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                If IsNumeric(v) Then s += CDec(v) : n += 1
                If mn Is Nothing OrElse Comparer.Default.Compare(v, mn) < 0 Then mn = v
                If mx Is Nothing OrElse Comparer.Default.Compare(v, mx) > 0 Then mx = v
            Next
            Select Case item.SummaryType
                Case SummaryItemType.Sum : Return s
                Case SummaryItemType.Average : Return If(n = 0, CObj(0D), s / n)
                Case SummaryItemType.Min : Return mn
                Case SummaryItemType.Max : Return mx
            End Select
            Return Nothing
        End Function
        ' ---- export ----
        Friend Function ExportRows() As List(Of String())
            Dim cols = VisibleColumns, res As New List(Of String())
            res.Add(cols.Select(Function(c) c.GetCaption()).ToArray())
            For h = 0 To DataRowCount - 1
                Dim hh = h
                res.Add(cols.Select(Function(c) DisplayText(c, GetRowCellValue(hh, c), hh)).ToArray())
            Next
            Return res
        End Function
        Public Overrides Sub ExportToText(f As String, o As XtraPrinting.TextExportOptions)
            Dim sep = If(o Is Nothing, vbTab, o.Separator)
            Dim q = Function(s As String) If(s.Contains(sep) OrElse s.Contains("""") OrElse s.Contains(vbLf), """" & s.Replace("""", """""") & """", s)
            IO.File.WriteAllLines(f, ExportRows().Select(Function(r) String.Join(sep, r.Select(q))), Text.Encoding.UTF8)
        End Sub
        Public Sub ExportToCsv(f As String)
            ExportToText(f, New XtraPrinting.TextExportOptions(","))
        End Sub
        Public Overrides Sub ExportToXls(f As String)
            ' Writes tab-separated UTF-8 text under the given file name, whereas DevExpress writes
            ' a binary Excel workbook.
            ExportToText(f, New XtraPrinting.TextExportOptions(vbTab))
        End Sub
        Public Overrides Sub ExportToXlsx(f As String)
            XtraPrinting.XlsxWriter.Write(f, ExportRows())
        End Sub
    End Class
End Namespace
