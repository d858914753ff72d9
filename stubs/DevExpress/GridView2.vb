' Stands in for DevExpress XtraGrid GridView/BandedGridView: shows group, data and group-footer rows in a DataGridView.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Namespace DevExpress.XtraGrid.Views.Grid
    ''' <summary>
    ''' Shows a DataView as a grouped, sorted grid on top of a virtual-mode DataGridView. BuildRows
    ''' turns the view into a flat list of display rows: group headers with negative handles, data
    ''' rows keyed by their view index, and optional group-footer rows. The grid reads cell values
    ''' and paints each cell from that list through CellValueNeeded and CellPainting. DataChanged
    ''' writes the sorted columns into DataView.Sort, rebuilds the rows, then finds the previously
    ''' focused and selected DataRows again so that focus survives a re-sort. SyncAll copies the row
    ''' count, row heights and columns to the grid and then reapplies focus and selection, while the
    ''' mSyncing flag stops the grid's own CurrentCellChanged and SelectionChanged handlers from
    ''' echoing those changes back.
    ''' </summary>
    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
    End Enum
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum
    Public Class FooterCellInfoArgs
        Public Property DisplayText As String = ""
        Public Property Value As Object
        Public Property Bounds As Rectangle
        Public Property Graphics As Graphics
        Public Property Appearance As AppearanceObject
    End Class
    Public Class FooterCellCustomDrawEventArgs
        Inherits RowObjectCustomDrawEventArgs
        Public Property Column As GridColumn
        Public Property Info As FooterCellInfoArgs
        Public Property Painter As Drawing.GridFooterCellPainter
    End Class
    Public Delegate Sub FooterCellCustomDrawEventHandler(sender As Object, e As FooterCellCustomDrawEventArgs)
    Public Class RowClickEventArgs
        Inherits DXMouseEventArgs
        Public ReadOnly Property RowHandle As Integer
        Public Sub New(e As MouseEventArgs, h As Integer)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            RowHandle = h
        End Sub
    End Class
    Public Delegate Sub RowClickEventHandler(sender As Object, e As RowClickEventArgs)
    Public Class RowCellClickEventArgs
        Inherits RowClickEventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Sub New(e As MouseEventArgs, h As Integer, c As GridColumn, v As Object)
            MyBase.New(e, h)
            Column = c : CellValue = v
        End Sub
    End Class
    Public Delegate Sub RowCellClickEventHandler(sender As Object, e As RowCellClickEventArgs)
    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public Property RowHandle As Integer
        Public Property Appearance As AppearanceObject
    End Class
    Public Class RowCellStyleEventArgs
        Inherits RowStyleEventArgs
        Public Property Column As GridColumn
        Public Property CellValue As Object
    End Class
    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)
    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    ' Display rows: Kind 0 = data, 1 = group, 2 = group footer.
    Friend Class DRow
        Public Kind As Integer, Handle As Integer, Level As Integer, First As Integer, Last As Integer, Row As DataRow
    End Class

    Public Class GridView
        Inherits ColumnView
        Friend mDisp As New List(Of DRow)
        Friend mGroups As New List(Of DRow)
        Friend mDataDisp As New List(Of Integer)
        Friend WithEvents Dgv As GridHost
        Friend WithEvents Footer As Panel
        Friend WithEvents BandPanel As Panel
        Private mLayoutDirty As Boolean, mPosted As Boolean, mSyncing As Boolean
        Private mEditor As Control, mEditHandle As Integer, mEditCol As GridColumn
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection
        Public Property RowHeight As Integer = -1
        Public Property GroupRowHeight As Integer = -1
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property FooterPanelHeight As Integer = -1
        Public Property LevelIndent As Integer = -1
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property PreviewFieldName As String = ""
        ''' <summary>
        ''' GroupFormat is stored but never read. Dgv_RowPostPaint builds group row text as the
        ''' caption, a colon, the display text and the summaries. In DevExpress this pattern formats
        ''' group rows, but changing it has no effect in this stub.
        ''' </summary>
        Public Property GroupFormat As String = "{0}: [#image]{1} {2}"
        Public Property HorzScrollVisibility As Integer
        Public Property VertScrollVisibility As Integer
        Public Event CustomDrawCell As RowCellCustomDrawEventHandler
        Public Event CustomDrawFooterCell As FooterCellCustomDrawEventHandler
        Public Event CustomDrawRowFooterCell As FooterCellCustomDrawEventHandler
        Public Event CustomDrawRowPreview As RowObjectCustomDrawEventHandler
        ''' <summary>
        ''' This stub never raises CustomDrawGroupRow, so handlers attached to it never run.
        ''' DevExpress raises it when it paints a group row.
        ''' </summary>
        Public Event CustomDrawGroupRow As RowObjectCustomDrawEventHandler
        Public Event RowClick As RowClickEventHandler
        Public Event RowCellClick As RowCellClickEventHandler
        Public Event RowCellStyle As RowCellStyleEventHandler
        ''' <summary>
        ''' This stub never raises RowStyle; only RowCellStyle is raised, from CellAppearance.
        ''' DevExpress raises RowStyle so handlers can style whole rows.
        ''' </summary>
        Public Event RowStyle As RowStyleEventHandler
        Public Event ShownEditor As EventHandler
        Public Event HiddenEditor As EventHandler

        Public Overrides ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount + mGroups.Count
            End Get
        End Property
        Friend Overrides Function IsValidHandle(h As Integer) As Boolean
            Return IsDataRow(h) OrElse IsGroupRow(h)
        End Function
        Public Function IsGroupRow(h As Integer) As Boolean
            Return h < 0 AndAlso h >= -mGroups.Count
        End Function
        Public Function GetRowLevel(h As Integer) As Integer
            If IsGroupRow(h) Then Return mGroups(-h - 1).Level
            Return GroupCount
        End Function
        Public Function GetDataRowHandleByGroupRowHandle(h As Integer) As Integer
            If IsGroupRow(h) Then Return mGroups(-h - 1).First
            Return h
        End Function
        Friend Overrides Function DataHandle(h As Integer) As Integer
            Return GetDataRowHandleByGroupRowHandle(h)
        End Function
        Public Function GetGroupRowValue(h As Integer, Optional col As GridColumn = Nothing) As Object
            If Not IsGroupRow(h) Then Return Nothing
            Return GetRowCellValue(mGroups(-h - 1).First, If(col, GroupedColumns(mGroups(-h - 1).Level)))
        End Function
        Public Function GetGroupSummaryValue(h As Integer, item As GridGroupSummaryItem) As Object
            If Not IsGroupRow(h) Then Return Nothing
            Dim g = mGroups(-h - 1)
            Return CalcSummary(item, g.First, g.Last, h)
        End Function
        Public Function GetChildRowCount(h As Integer) As Integer
            Return Children(h).Count
        End Function
        Public Function GetChildRowHandle(h As Integer, i As Integer) As Integer
            Dim c = Children(h)
            Return If(i >= 0 AndAlso i < c.Count, c(i), GridControl.InvalidRowHandle)
        End Function
        Private Function Children(h As Integer) As List(Of Integer)
            Dim r As New List(Of Integer)
            If Not IsGroupRow(h) Then Return r
            Dim g = mGroups(-h - 1)
            If g.Level >= GroupCount - 1 Then Return Enumerable.Range(g.First, g.Last - g.First + 1).ToList()
            Return mGroups.Where(Function(x) x.Level = g.Level + 1 AndAlso x.First >= g.First AndAlso x.Last <= g.Last).Select(Function(x) x.Handle).ToList()
        End Function
        ''' <summary>
        ''' The body is empty, as is CollapseAllGroups, because groups are always shown expanded
        ''' here. In DevExpress these calls change the expanded state of each group row.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub
        Public Sub CollapseAllGroups()
        End Sub
        Public Function GetVisibleIndex(h As Integer) As Integer
            Return DispIndex(h)
        End Function
        Public Function GetVisibleRowHandle(i As Integer) As Integer
            If i < 0 OrElse i >= mDisp.Count Then Return GridControl.InvalidRowHandle
            Return mDisp(i).Handle
        End Function
        Public Property TopRowIndex As Integer
            Get
                Return If(Dgv Is Nothing OrElse mDisp.Count = 0, 0, Math.Max(0, Dgv.FirstDisplayedScrollingRowIndex))
            End Get
            Set(v As Integer)
                If Dgv IsNot Nothing AndAlso v >= 0 AndAlso v < Dgv.RowCount Then
                    Try : Dgv.FirstDisplayedScrollingRowIndex = v : Catch : End Try
                End If
            End Set
        End Property
        Public Sub BestFitColumns()
            If Dgv IsNot Nothing Then Dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        End Sub
        Public Sub RefreshData()
            DataChanged()
        End Sub
        ''' <summary>
        ''' The handle is ignored and the whole grid is repainted. DevExpress refreshes only the
        ''' given row.
        ''' </summary>
        Public Sub RefreshRow(h As Integer)
            If Dgv IsNot Nothing Then Dgv.Invalidate()
        End Sub
        Public Sub InvalidateRows()
            If Dgv IsNot Nothing Then Dgv.Invalidate()
        End Sub
        Public Sub Invalidate()
            InvalidateRows() : If Footer IsNot Nothing Then Footer.Invalidate()
        End Sub
        Public Sub InvalidateFooter()
            If Footer IsNot Nothing Then Footer.Invalidate()
        End Sub
        Public Sub Focus()
            If TypeOf mEditor Is PopupBaseEdit Then DirectCast(mEditor, PopupBaseEdit).ClosePopup()
            If Dgv IsNot Nothing Then Dgv.Focus()
        End Sub
        Public ReadOnly Property IsFocusedView As Boolean
            Get
                Return Dgv IsNot Nothing AndAlso Dgv.Focused
            End Get
        End Property
        Public ReadOnly Property IsEditing As Boolean
            Get
                Return mEditor IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property ActiveEditor As Control
            Get
                Return mEditor
            End Get
        End Property
        Public Property EditingValue As Object
            Get
                Return If(mEditor Is Nothing, Nothing, CallByName(mEditor, "EditValue", CallType.Get))
            End Get
            Set(v As Object)
                If mEditor IsNot Nothing Then CallByName(mEditor, "EditValue", CallType.Let, v)
            End Set
        End Property

        ' ---- attach to the control ----
        Friend Overrides Sub Attach(g As GridControl)
            mGrid = g
            If Dgv Is Nothing Then
                Dgv = New GridHost With {.Dock = DockStyle.Fill, .View = Me}
                Footer = New DoubleBufferedPanel With {.Dock = DockStyle.Bottom, .Height = 22, .Visible = False}
                BandPanel = New DoubleBufferedPanel With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
            End If
            g.Controls.Add(Dgv) : g.Controls.Add(BandPanel) : g.Controls.Add(Footer)
            Dgv.BringToFront()
            OnDataSourceChanged()
        End Sub
        Friend Overrides Sub Detach()
            If mGrid IsNot Nothing AndAlso Dgv IsNot Nothing Then mGrid.Controls.Remove(Dgv) : mGrid.Controls.Remove(Footer) : mGrid.Controls.Remove(BandPanel)
        End Sub
        Friend Overrides Sub OnDataSourceChanged()
            If mDV IsNot Nothing Then RemoveHandler mDV.ListChanged, AddressOf OnListChanged
            mDV = SourceView()
            If mDV IsNot Nothing Then AddHandler mDV.ListChanged, AddressOf OnListChanged
            If mDV IsNot Nothing AndAlso Columns.Count = 0 Then PopulateColumns()
            mFocused = GridControl.InvalidRowHandle : mSel.Clear()
            mLayoutDirty = True
            DataChanged()
            If mUpd = 0 Then SetFocused(If(RowCount > 0, GetVisibleRowHandle(0), GridControl.InvalidRowHandle), True)
        End Sub
        Private Sub OnListChanged(s As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso Not SortedColumns.Any(Function(c) e.PropertyDescriptor IsNot Nothing AndAlso String.Equals(c.FieldName, e.PropertyDescriptor.Name, StringComparison.OrdinalIgnoreCase)) Then
                If Dgv IsNot Nothing Then Dgv.Invalidate()
                If Footer IsNot Nothing Then Footer.Invalidate()
                Return
            End If
            DataChanged()
        End Sub
        Private mInData As Boolean
        Friend Overrides Sub DataChanged()
            If mDV Is Nothing Then
                mDisp.Clear() : mGroups.Clear() : mDataDisp.Clear()
                SyncAll() : Return
            End If
            If mUpd > 0 OrElse mInData Then Return
            mInData = True
            Try
                ' The view may have re-sorted already: take the rows that the handles stood for when the rows were built.
                Dim built = Function(h As Integer) If(DataHandle(h) >= 0 AndAlso DataHandle(h) < mDataDisp.Count, mDisp(mDataDisp(DataHandle(h))).Row, Nothing)
                Dim focusRow = built(mFocused), selRows = mSel.Select(Function(h) built(h)).Where(Function(r) r IsNot Nothing).ToList()
                Dim srt = String.Join(",", SortedColumns.Where(Function(c) mDV.Table.Columns.Contains(c.FieldName)).Select(Function(c) "[" & c.FieldName & "]" & If(c.SortOrder = ColumnSortOrder.Descending, " DESC", "")))
                RemoveHandler mDV.ListChanged, AddressOf OnListChanged
                If mDV.Sort <> srt Then mDV.Sort = srt
                AddHandler mDV.ListChanged, AddressOf OnListChanged
                BuildRows()
                Dim oldF = mFocused
                mSel = selRows.Select(Function(r) FindHandle(r, -1)).Where(Function(h) h >= 0).OrderBy(Function(h) DispIndex(h)).ToList()
                Dim nf = If(focusRow Is Nothing, GridControl.InvalidRowHandle, FindHandle(focusRow, oldF))
                If nf = GridControl.InvalidRowHandle AndAlso mDisp.Count > 0 Then nf = If(oldF >= 0 AndAlso oldF < DataRowCount, oldF, If(DataRowCount > 0, Math.Max(0, Math.Min(oldF, DataRowCount - 1)), mDisp(0).Handle))
                If mDisp.Count = 0 Then nf = GridControl.InvalidRowHandle
                SyncAll()
                If nf <> mFocused Then SetFocused(nf, True)
            Finally
                mInData = False
            End Try
        End Sub
        Private Sub BuildRows()
            mDisp.Clear() : mGroups.Clear() : mDataDisp.Clear()
            Dim gcs = GroupedColumns.Where(Function(c) mDV.Table.Columns.Contains(c.FieldName)).ToList()
            Dim showGF = GroupSummary.Any(Function(i) i.ShowInGroupColumnFooter IsNot Nothing)
            Dim open As New List(Of DRow), prev As Object() = Nothing
            For h = 0 To mDV.Count - 1
                Dim keys = gcs.Select(Function(c) mDV(h)(c.FieldName)).ToArray()
                Dim lvl = 0
                If prev IsNot Nothing Then
                    While lvl < keys.Length AndAlso Object.Equals(keys(lvl), prev(lvl)) : lvl += 1 : End While
                End If
                For l = open.Count - 1 To lvl Step -1
                    If showGF Then mDisp.Add(New DRow With {.Kind = 2, .Handle = open(l).Handle, .Level = l})
                    open.RemoveAt(l)
                Next
                For l = lvl To keys.Length - 1
                    Dim g As New DRow With {.Kind = 1, .Handle = -(mGroups.Count + 1), .Level = l, .First = h, .Last = h}
                    mGroups.Add(g) : open.Add(g) : mDisp.Add(g)
                Next
                For Each g In open : g.Last = h : Next
                mDataDisp.Add(mDisp.Count)
                mDisp.Add(New DRow With {.Kind = 0, .Handle = h, .Level = keys.Length, .Row = mDV(h).Row})
                prev = keys
            Next
            For l = open.Count - 1 To 0 Step -1
                If showGF Then mDisp.Add(New DRow With {.Kind = 2, .Handle = open(l).Handle, .Level = l})
            Next
        End Sub
        Friend Function DispIndex(h As Integer) As Integer
            If IsDataRow(h) AndAlso h < mDataDisp.Count Then Return mDataDisp(h)
            If IsGroupRow(h) Then Return mDisp.IndexOf(mGroups(-h - 1))
            Return -1
        End Function
        Friend Overrides Sub LayoutChanged()
            mLayoutDirty = True
            If Dgv Is Nothing OrElse mUpd > 0 Then Return
            If Dgv.IsHandleCreated Then
                If Not mPosted Then mPosted = True : Dgv.BeginInvoke(New MethodInvoker(Sub()
                                                                                         mPosted = False
                                                                                         SyncAll()
                                                                                     End Sub))
            End If
        End Sub
        Friend Sub SyncAll()
            If Dgv Is Nothing OrElse mUpd > 0 Then Return
            mSyncing = True
            Try
                CloseEditor()
                If mLayoutDirty Then BuildColumns()
                Dim n = If(Dgv.ColumnCount = 0, 0, mDisp.Count)
                If Dgv.RowCount <> n Then Dgv.RowCount = 0 : Dgv.RowCount = n
                For Each dr As DataGridViewRow In Dgv.Rows
                    Dim k = mDisp(dr.Index).Kind
                    If k = 0 AndAlso RowHeight > 0 Then dr.Height = RowHeight
                    If k <> 0 Then dr.ReadOnly = True : dr.Height = If(k = 1 AndAlso GroupRowHeight > 0, GroupRowHeight, Math.Max(20, If(RowHeight > 0, RowHeight, 22)))
                Next
                Footer.Visible = OptionsView.ShowFooter
                Dgv.Invalidate() : Footer.Invalidate() : BandPanel.Invalidate()
            Finally
                mSyncing = False
            End Try
            SyncFocus() : SyncSelection()
        End Sub
        Friend Overridable Sub BuildColumns()
            mLayoutDirty = False
            Dim a = Appearance
            Dgv.SuspendLayout()
            Dgv.Columns.Clear()
            Dgv.RowHeadersVisible = OptionsView.ShowIndicator : Dgv.RowHeadersWidth = 22
            Dgv.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
            If ColumnPanelRowHeight > 0 Then Dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing : Dgv.ColumnHeadersHeight = ColumnPanelRowHeight
            If RowHeight > 0 Then Dgv.RowTemplate.Height = RowHeight
            Dgv.MultiSelect = OptionsSelection.MultiSelect
            Dgv.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
            Dgv.AllowUserToOrderColumns = False
            Dgv.EnableHeadersVisualStyles = False
            ApplyStyle(Dgv.DefaultCellStyle, a.Row)
            If Not a.FocusedRow.BackColor.IsEmpty Then Dgv.DefaultCellStyle.SelectionBackColor = a.FocusedRow.BackColor Else Dgv.DefaultCellStyle.SelectionBackColor = Color.FromArgb(49, 106, 197)
            If Not a.FocusedRow.ForeColor.IsEmpty Then Dgv.DefaultCellStyle.SelectionForeColor = a.FocusedRow.ForeColor Else Dgv.DefaultCellStyle.SelectionForeColor = Color.White
            ApplyStyle(Dgv.ColumnHeadersDefaultCellStyle, a.HeaderPanel)
            If OptionsView.EnableAppearanceEvenRow Then ApplyStyle(Dgv.AlternatingRowsDefaultCellStyle, a.OddRow)
            Dgv.BackgroundColor = If(a.Empty.BackColor.IsEmpty, SystemColors.Window, a.Empty.BackColor)
            If Not a.HorzLine.BackColor.IsEmpty Then Dgv.GridColor = a.HorzLine.BackColor
            Dgv.CellBorderStyle = If(OptionsView.ShowVertLines, If(OptionsView.ShowHorzLines, DataGridViewCellBorderStyle.Single, DataGridViewCellBorderStyle.SingleVertical), If(OptionsView.ShowHorzLines, DataGridViewCellBorderStyle.SingleHorizontal, DataGridViewCellBorderStyle.None))
            Dim cols = VisibleColumns
            Dgv.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            For Each c In cols
                Dim dc As DataGridViewColumn = If(TypeOf c.ColumnEdit Is RepositoryItemCheckEdit, New DataGridViewCheckBoxColumn(), New DataGridViewTextBoxColumn())
                dc.HeaderText = c.GetCaption() : dc.Tag = c : dc.SortMode = DataGridViewColumnSortMode.Programmatic
                dc.MinimumWidth = Math.Max(2, c.MinWidth)
                dc.Width = Math.Max(dc.MinimumWidth, c.Width)
                If OptionsView.ColumnAutoWidth Then dc.FillWeight = Math.Max(1, c.Width)
                If c.OptionsColumn.FixedWidth AndAlso OptionsView.ColumnAutoWidth Then dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                dc.Frozen = c.Fixed = FixedStyle.Left
                dc.ReadOnly = Not (OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly)
                ApplyStyle(dc.DefaultCellStyle, c.AppearanceCell)
                ApplyStyle(dc.HeaderCell.Style, c.AppearanceHeader)
                If c.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Default AndAlso a.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Default Then dc.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If c.SortOrder <> ColumnSortOrder.None AndAlso c.GroupIndex < 0 Then dc.HeaderCell.SortGlyphDirection = If(c.SortOrder = ColumnSortOrder.Ascending, SortOrder.Ascending, SortOrder.Descending)
                Dgv.Columns.Add(dc)
            Next
            Dgv.ResumeLayout()
            If TypeOf Me Is BandedGrid.BandedGridView Then BandPanel.Visible = OptionsView.ShowBands
        End Sub
        Friend Shared Sub ApplyStyle(s As DataGridViewCellStyle, a As AppearanceObject)
            If Not a.BackColor.IsEmpty Then s.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then s.ForeColor = a.ForeColor
            If a.Font IsNot Nothing Then s.Font = a.Font
            Select Case a.TextOptions.HAlignment
                Case HorzAlignment.Far : s.Alignment = DataGridViewContentAlignment.MiddleRight
                Case HorzAlignment.Center : s.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Near : s.Alignment = DataGridViewContentAlignment.MiddleLeft
            End Select
            If a.TextOptions.WordWrap = WordWrap.Wrap Then s.WrapMode = DataGridViewTriState.True
        End Sub
        Friend Function ColAt(i As Integer) As GridColumn
            If Dgv Is Nothing OrElse i < 0 OrElse i >= Dgv.ColumnCount Then Return Nothing
            Return DirectCast(Dgv.Columns(i).Tag, GridColumn)
        End Function
        Friend Overrides Sub SyncFocus()
            If Dgv Is Nothing OrElse mSyncing OrElse Dgv.ColumnCount = 0 Then Return
            Dim i = DispIndex(mFocused)
            mSyncing = True
            Try
                If i >= 0 AndAlso i < Dgv.RowCount Then
                    Dim ci = If(Dgv.CurrentCell IsNot Nothing, Dgv.CurrentCell.ColumnIndex, Dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
                    If Dgv.CurrentCell Is Nothing OrElse Dgv.CurrentCell.RowIndex <> i Then Dgv.CurrentCell = Dgv.Rows(i).Cells(ci)
                ElseIf Dgv.CurrentCell IsNot Nothing Then
                    Dgv.CurrentCell = Nothing
                End If
            Catch
            Finally
                mSyncing = False
            End Try
            SyncSelection()
        End Sub
        Friend Overrides Sub SyncSelection()
            If Dgv Is Nothing OrElse mSyncing Then Return
            mSyncing = True
            Try
                Dim want As New HashSet(Of Integer)(GetSelectedRows().Select(Function(h) DispIndex(h)).Where(Function(i) i >= 0 AndAlso i < Dgv.RowCount))
                For Each r As DataGridViewRow In Dgv.Rows
                    Dim w = want.Contains(r.Index)
                    If r.Selected <> w Then r.Selected = w
                Next
            Catch
            Finally
                mSyncing = False
            End Try
        End Sub
        Private Sub Dgv_CurrentCellChanged(s As Object, e As EventArgs) Handles Dgv.CurrentCellChanged
            If mSyncing OrElse Dgv.CurrentCell Is Nothing Then Return
            FocusedColumn = ColAt(Dgv.CurrentCell.ColumnIndex)
            Dim h = mDisp(Dgv.CurrentCell.RowIndex).Handle
            If mDisp(Dgv.CurrentCell.RowIndex).Kind = 2 Then Return
            mSyncing = True
            Try
                SetFocused(h, False)
            Finally
                mSyncing = False
            End Try
        End Sub
        Private Sub Dgv_SelectionChanged(s As Object, e As EventArgs) Handles Dgv.SelectionChanged
            If mSyncing Then Return
            mSel = Dgv.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).Where(Function(i) i < mDisp.Count AndAlso mDisp(i).Kind <> 2).Select(Function(i) mDisp(i).Handle).OrderBy(Function(h) DispIndex(h)).ToList()
            If Dgv.SelectionMode <> DataGridViewSelectionMode.FullRowSelect Then mSel = Dgv.SelectedCells.Cast(Of DataGridViewCell).Select(Function(c) c.RowIndex).Distinct().Where(Function(i) i < mDisp.Count AndAlso mDisp(i).Kind <> 2).Select(Function(i) mDisp(i).Handle).ToList()
            RaiseSelectionChanged()
        End Sub
        ' ---- cell values and painting ----
        Private Sub Dgv_CellValueNeeded(s As Object, e As DataGridViewCellValueEventArgs) Handles Dgv.CellValueNeeded
            If e.RowIndex >= mDisp.Count Then Return
            Dim d = mDisp(e.RowIndex), c = ColAt(e.ColumnIndex)
            If d.Kind <> 0 OrElse c Is Nothing Then e.Value = Nothing : Return
            Dim v = GetRowCellValue(d.Handle, c)
            If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then
                e.Value = Same(v, DirectCast(c.ColumnEdit, RepositoryItemCheckEdit).ValueChecked) OrElse (TypeOf v Is Boolean AndAlso CBool(v))
            Else
                e.Value = DisplayText(c, v, d.Handle)
            End If
        End Sub
        Private Sub Dgv_CellValuePushed(s As Object, e As DataGridViewCellValueEventArgs) Handles Dgv.CellValuePushed
            Dim d = mDisp(e.RowIndex), c = ColAt(e.ColumnIndex)
            If d.Kind <> 0 OrElse c Is Nothing Then Return
            Dim ce = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
            If ce IsNot Nothing Then
                Dim v = If(CBool(e.Value), ce.ValueChecked, ce.ValueUnchecked)
                Dim dv = GetDataRow(d.Handle)
                If dv IsNot Nothing AndAlso dv.Table.Columns.Contains(c.FieldName) AndAlso dv.Table.Columns(c.FieldName).DataType IsNot GetType(Boolean) AndAlso TypeOf v Is Boolean Then v = If(CBool(v), 1, 0)
                RaiseCellChanging(d.Handle, c, v)
                SetRowCellValue(d.Handle, c, v)
                ce.RaiseCheckedChanged(Dgv, EventArgs.Empty)
            End If
        End Sub
        Private Sub Dgv_CurrentCellDirtyStateChanged(s As Object, e As EventArgs) Handles Dgv.CurrentCellDirtyStateChanged
            If Dgv.IsCurrentCellDirty AndAlso TypeOf Dgv.CurrentCell Is DataGridViewCheckBoxCell Then Dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub
        Friend Function CellAppearance(h As Integer, c As GridColumn, sel As Boolean) As AppearanceObject
            Dim a As New AppearanceObject
            a.Assign(Appearance.Row) : a.TextOptions.HAlignment = c.AppearanceCell.TextOptions.HAlignment
            If OptionsView.EnableAppearanceEvenRow AndAlso DispIndex(h) Mod 2 = 1 Then a.BackColor = If(Appearance.OddRow.BackColor.IsEmpty, a.BackColor, Appearance.OddRow.BackColor)
            If Not c.AppearanceCell.BackColor.IsEmpty Then a.BackColor = c.AppearanceCell.BackColor
            If Not c.AppearanceCell.ForeColor.IsEmpty Then a.ForeColor = c.AppearanceCell.ForeColor
            If c.AppearanceCell.Font IsNot Nothing Then a.Font = c.AppearanceCell.Font
            For Each fc In FormatConditions
                If fc.Column Is Nothing OrElse Not (fc.ApplyToRow OrElse fc.Column Is c) Then Continue For
                If fc.Matches(GetRowCellValue(h, fc.Column)) Then
                    If Not fc.Appearance.BackColor.IsEmpty Then a.BackColor = fc.Appearance.BackColor
                    If Not fc.Appearance.ForeColor.IsEmpty Then a.ForeColor = fc.Appearance.ForeColor
                    If fc.Appearance.Font IsNot Nothing Then a.Font = fc.Appearance.Font
                End If
            Next
            If sel Then
                Dim sa = If(IsFocusedView OrElse Not OptionsSelection.EnableAppearanceHideSelection, Appearance.FocusedRow, Appearance.HideSelectionRow)
                a.BackColor = If(sa.BackColor.IsEmpty, Color.FromArgb(49, 106, 197), sa.BackColor)
                a.ForeColor = If(sa.ForeColor.IsEmpty, Color.White, sa.ForeColor)
            End If
            If a.BackColor.IsEmpty Then a.BackColor = SystemColors.Window
            If a.ForeColor.IsEmpty Then a.ForeColor = SystemColors.WindowText
            If a.Font Is Nothing Then a.Font = Dgv.Font
            Dim rs As New RowCellStyleEventArgs With {.RowHandle = h, .Column = c, .Appearance = a, .CellValue = GetRowCellValue(h, c)}
            RaiseEvent RowCellStyle(Me, rs)
            Return a
        End Function
        Private Sub Dgv_CellPainting(s As Object, e As DataGridViewCellPaintingEventArgs) Handles Dgv.CellPainting
            If e.RowIndex < 0 OrElse e.RowIndex >= mDisp.Count OrElse e.ColumnIndex < 0 Then Return
            Dim d = mDisp(e.RowIndex), c = ColAt(e.ColumnIndex), g = e.Graphics, r = e.CellBounds
            Dim cache As New Utils.Drawing.GraphicsCache(g)
            If d.Kind = 1 Then e.Handled = True : Return
            If d.Kind = 2 Then
                Using b As New SolidBrush(If(Appearance.GroupFooter.BackColor.IsEmpty, Color.FromArgb(240, 240, 240), Appearance.GroupFooter.BackColor)) : g.FillRectangle(b, r) : End Using
                Dim gr = mGroups(-d.Handle - 1)
                Dim items = GroupSummary.Where(Function(x) x.ShowInGroupColumnFooter Is c).ToList()
                If items.Count > 0 OrElse c IsNot Nothing Then
                    Dim v = If(items.Count > 0, CalcSummary(items(0), gr.First, gr.Last, d.Handle), Nothing)
                    Dim info As New FooterCellInfoArgs With {.Value = v, .DisplayText = If(items.Count > 0, items(0).GetDisplayText(v), ""), .Bounds = r, .Graphics = g, .Appearance = Appearance.GroupFooter}
                    info.Appearance.TextOptions.HAlignment = c.AppearanceCell.TextOptions.HAlignment
                    Dim fe As New FooterCellCustomDrawEventArgs With {.Column = c, .Info = info, .Graphics = g, .Bounds = r, .Appearance = info.Appearance, .Cache = cache, .RowHandle = d.Handle, .Painter = New Drawing.GridGroupFooterCellPainter}
                    RaiseEvent CustomDrawRowFooterCell(Me, fe)
                    If Not fe.Handled Then fe.Painter.DrawObject(info)
                End If
                e.Handled = True : Return
            End If
            If c Is Nothing Then Return
            Dim sel = (e.State And DataGridViewElementStates.Selected) <> 0
            Dim a = CellAppearance(d.Handle, c, sel)
            Dim ce As New RowCellCustomDrawEventArgs With {.RowHandle = d.Handle, .Column = c, .CellValue = GetRowCellValue(d.Handle, c), .DisplayText = DisplayText(c, GetRowCellValue(d.Handle, c), d.Handle), .Graphics = g, .Bounds = r, .Appearance = a, .Cache = cache}
            RaiseEvent CustomDrawCell(Me, ce)
            If ce.Handled Then e.Handled = True : Return
            If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then
                e.CellStyle.BackColor = a.BackColor : e.CellStyle.SelectionBackColor = a.BackColor : Return
            End If
            Using b As New SolidBrush(a.BackColor) : g.FillRectangle(b, r) : End Using
            e.Paint(r, DataGridViewPaintParts.Border)
            Dim fl = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            Dim ha = a.TextOptions.HAlignment
            If ha = HorzAlignment.Default Then ha = If(e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight, HorzAlignment.Far, If(e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter, HorzAlignment.Center, HorzAlignment.Near))
            fl = fl Or If(ha = HorzAlignment.Far, TextFormatFlags.Right, If(ha = HorzAlignment.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
            Dim tr = New Rectangle(r.X + 2, r.Y, r.Width - 5, r.Height - 1)
            TextRenderer.DrawText(g, ce.DisplayText, a.Font, tr, a.ForeColor, fl)
            ' Only CellFocus draws a focus rectangle. In DevExpress, RowFocus outlines the focused
            ' row, but here it draws nothing beyond the normal selection colours.
            If FocusRectStyle = DrawFocusRectStyle.CellFocus AndAlso Dgv.CurrentCell IsNot Nothing AndAlso Dgv.CurrentCell.RowIndex = e.RowIndex AndAlso Dgv.CurrentCell.ColumnIndex = e.ColumnIndex Then ControlPaint.DrawFocusRectangle(g, New Rectangle(r.X, r.Y, r.Width - 1, r.Height - 1))
            e.Handled = True
        End Sub
        Private Sub Dgv_RowPostPaint(s As Object, e As DataGridViewRowPostPaintEventArgs) Handles Dgv.RowPostPaint
            If e.RowIndex >= mDisp.Count Then Return
            Dim d = mDisp(e.RowIndex)
            If d.Kind = 1 Then
                Dim g = e.Graphics, x0 = If(Dgv.RowHeadersVisible, Dgv.RowHeadersWidth, 0)
                Dim full As New Rectangle(x0, e.RowBounds.Y, e.RowBounds.Width - x0, e.RowBounds.Height - 1)
                Using b As New SolidBrush(If(Appearance.GroupRow.BackColor.IsEmpty, Color.FromArgb(230, 230, 230), Appearance.GroupRow.BackColor)) : g.FillRectangle(b, full) : End Using
                g.DrawLine(Pens.Silver, full.Left, full.Bottom, full.Right, full.Bottom)
                Dim gc = GroupedColumns(d.Level), t = gc.GetCaption() & ": " & GetRowCellDisplayText(d.First, gc)
                For Each si In GroupSummary.Where(Function(x) x.ShowInGroupColumnFooter Is Nothing)
                    t &= " " & si.GetDisplayText(CalcSummary(si, d.First, d.Last, d.Handle))
                Next
                full.X += 4 + d.Level * 12
                TextRenderer.DrawText(g, t, If(Appearance.GroupRow.Font, Dgv.Font), full, If(Appearance.GroupRow.ForeColor.IsEmpty, Color.Black, Appearance.GroupRow.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                Return
            End If
            If d.Kind <> 0 Then Return
            ' This event is raised for every painted data row, whatever PreviewFieldName holds,
            ' and it carries a fresh empty appearance. DevExpress raises it only for preview
            ' sections that are actually shown.
            Dim ev As New RowObjectCustomDrawEventArgs With {.RowHandle = mDisp(e.RowIndex).Handle, .Graphics = e.Graphics, .Bounds = e.RowBounds, .Appearance = New AppearanceObject, .Cache = New Utils.Drawing.GraphicsCache(e.Graphics)}
            RaiseEvent CustomDrawRowPreview(Me, ev)
        End Sub
        ' ---- footer ----
        Private Sub Footer_Paint(s As Object, e As PaintEventArgs) Handles Footer.Paint
            Dim g = e.Graphics, a = Appearance.FooterPanel
            g.Clear(If(a.BackColor.IsEmpty, SystemColors.Control, a.BackColor))
            If Dgv.ColumnCount = 0 OrElse mDV Is Nothing Then Return
            For i = 0 To Dgv.ColumnCount - 1
                Dim c = ColAt(i), cr = Dgv.GetColumnDisplayRectangle(i, False)
                If cr.Width = 0 Then Continue For
                Dim r As New Rectangle(cr.X, 2, cr.Width, Footer.Height - 4)
                Dim it = c.SummaryItem
                If it.FieldName = "" Then it.FieldName = c.FieldName
                Dim v = If(it.SummaryType = SummaryItemType.None, Nothing, CalcSummary(it, 0, DataRowCount - 1, 0))
                Dim ap As New AppearanceObject
                ap.Assign(a) : ap.TextOptions.HAlignment = If(c.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Default, HorzAlignment.Far, c.AppearanceCell.TextOptions.HAlignment)
                Dim info As New FooterCellInfoArgs With {.Value = v, .DisplayText = If(it.SummaryType = SummaryItemType.None, "", it.GetDisplayText(v)), .Bounds = r, .Graphics = g, .Appearance = ap}
                Dim fe As New FooterCellCustomDrawEventArgs With {.Column = c, .Info = info, .Graphics = g, .Bounds = r, .Appearance = ap, .Cache = New Utils.Drawing.GraphicsCache(g), .RowHandle = GridControl.InvalidRowHandle, .Painter = New Drawing.GridFooterCellPainter}
                RaiseEvent CustomDrawFooterCell(Me, fe)
                If Not fe.Handled Then fe.Painter.DrawObject(info)
            Next
        End Sub
        Private Sub Dgv_Scroll(s As Object, e As ScrollEventArgs) Handles Dgv.Scroll
            Footer.Invalidate() : BandPanel.Invalidate()
        End Sub
        Private Sub Dgv_ColumnWidthChanged(s As Object, e As DataGridViewColumnEventArgs) Handles Dgv.ColumnWidthChanged
            Footer.Invalidate() : BandPanel.Invalidate()
        End Sub
        Private Sub BandPanel_Paint(s As Object, e As PaintEventArgs) Handles BandPanel.Paint
            PaintBands(e.Graphics)
        End Sub
        Friend Overridable Sub PaintBands(g As Graphics)
        End Sub
        ' ---- mouse, keys, sorting ----
        Private Sub Dgv_ColumnHeaderMouseClick(s As Object, e As DataGridViewCellMouseEventArgs) Handles Dgv.ColumnHeaderMouseClick
            Dim c = ColAt(e.ColumnIndex)
            If c Is Nothing OrElse e.Button <> MouseButtons.Left OrElse Not OptionsCustomization.AllowSort OrElse c.OptionsColumn.AllowSort = DefaultBoolean.False Then Return
            Dim nw = If(c.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending)
            BeginUpdate()
            If (Control.ModifierKeys And Keys.Shift) = 0 Then
                For Each x In Columns
                    If x IsNot c AndAlso x.GroupIndex < 0 Then x.SortOrder = ColumnSortOrder.None
                Next
            End If
            c.SortOrder = nw
            EndUpdate()
        End Sub
        Private Sub Dgv_CellMouseClick(s As Object, e As DataGridViewCellMouseEventArgs) Handles Dgv.CellMouseClick
            If e.RowIndex < 0 OrElse e.RowIndex >= mDisp.Count OrElse mDisp(e.RowIndex).Kind = 2 Then Return
            Dim p = mGrid.PointToClient(Control.MousePosition)
            Dim m As New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, 0)
            Dim h = mDisp(e.RowIndex).Handle
            RaiseEvent RowClick(Me, New RowClickEventArgs(m, h))
            Dim c = ColAt(e.ColumnIndex)
            If c IsNot Nothing Then RaiseEvent RowCellClick(Me, New RowCellClickEventArgs(m, h, c, GetRowCellValue(h, c)))
        End Sub
        Private Sub Dgv_MouseDown(s As Object, e As MouseEventArgs) Handles Dgv.MouseDown
            RaiseMouse(0, e, Dgv.Location)
        End Sub
        Private Sub Dgv_MouseUp(s As Object, e As MouseEventArgs) Handles Dgv.MouseUp
            RaiseMouse(1, e, Dgv.Location)
        End Sub
        Private Sub Dgv_MouseMove(s As Object, e As MouseEventArgs) Handles Dgv.MouseMove
            RaiseMouse(2, e, Dgv.Location)
        End Sub
        Private Sub Dgv_MouseClick(s As Object, e As MouseEventArgs) Handles Dgv.MouseClick
            RaiseMouse(3, e, Dgv.Location)
        End Sub
        Private Sub Dgv_MouseDoubleClick(s As Object, e As MouseEventArgs) Handles Dgv.MouseDoubleClick
            RaiseMouse(4, e, Dgv.Location)
        End Sub
        Private Sub Dgv_KeyDown(s As Object, e As KeyEventArgs) Handles Dgv.KeyDown
            RaiseKey(0, e)
            If Not e.Handled AndAlso e.KeyCode = Keys.C AndAlso e.Control Then CopyToClipboard() : e.Handled = True
        End Sub
        Private Sub Dgv_KeyUp(s As Object, e As KeyEventArgs) Handles Dgv.KeyUp
            RaiseKey(1, e)
        End Sub
        Private Sub Dgv_KeyPress(s As Object, e As KeyPressEventArgs) Handles Dgv.KeyPress
            RaiseKey(2, e)
        End Sub
        Private Sub Dgv_GotFocus(s As Object, e As EventArgs) Handles Dgv.GotFocus
            RaiseKey(3, e)
        End Sub
        Public Sub CopyToClipboard()
            Dim cols = VisibleColumns
            Dim lines = GetSelectedRows().Where(Function(h) h >= 0).Select(Function(h) String.Join(vbTab, cols.Select(Function(c) GetRowCellDisplayText(h, c))))
            If OptionsBehavior.CopyToClipboardWithColumnHeaders Then lines = {String.Join(vbTab, cols.Select(Function(c) c.GetCaption()))}.Concat(lines)
            Try : Clipboard.SetText(String.Join(vbCrLf, lines)) : Catch : End Try
        End Sub
        Public Function CalcHitInfo(p As Point) As GridHitInfo
            Dim hi As New GridHitInfo With {.HitPoint = p, .View = Me}
            If Dgv Is Nothing Then Return hi
            Dim t = Dgv.HitTest(p.X - Dgv.Left, p.Y - Dgv.Top)
            If t.ColumnIndex >= 0 Then hi.Column = ColAt(t.ColumnIndex)
            If t.RowIndex >= 0 AndAlso t.RowIndex < mDisp.Count Then
                Dim d = mDisp(t.RowIndex)
                If d.Kind = 2 Then
                    hi.RowHandle = d.Handle : hi.HitTest = GridHitTest.RowFooter
                Else
                    hi.RowHandle = d.Handle : hi.HitTest = If(d.Kind = 1, GridHitTest.RowGroupButton, If(t.Type = DataGridViewHitTestType.RowHeader, GridHitTest.RowIndicator, GridHitTest.RowCell))
                    If d.Kind = 1 Then hi.HitTest = GridHitTest.Row
                End If
            ElseIf t.Type = DataGridViewHitTestType.ColumnHeader Then
                hi.HitTest = GridHitTest.Column
            ElseIf t.Type = DataGridViewHitTestType.None Then
                hi.HitTest = GridHitTest.EmptyRow
            End If
            Return hi
        End Function
        Public Function CalcHitInfo(x As Integer, y As Integer) As GridHitInfo
            Return CalcHitInfo(New Point(x, y))
        End Function
        ' ---- in-place editors: the column's repository item edits the cell ----
        Private Sub Dgv_CellBeginEdit(s As Object, e As DataGridViewCellCancelEventArgs) Handles Dgv.CellBeginEdit
            Dim d = mDisp(e.RowIndex), c = ColAt(e.ColumnIndex)
            If d.Kind <> 0 OrElse c Is Nothing OrElse Not RaiseShowingEditor() Then e.Cancel = True : Return
            If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then Return
            e.Cancel = True
            ShowEditorAt(d.Handle, c, e.RowIndex, e.ColumnIndex)
        End Sub
        Public Overrides Sub ShowEditor()
            If Dgv Is Nothing OrElse Dgv.CurrentCell Is Nothing Then Return
            Dgv.BeginEdit(True)
        End Sub
        Private Sub ShowEditorAt(h As Integer, c As GridColumn, ri As Integer, ci As Integer)
            CloseEditor()
            Dim ri2 = c.ColumnEdit
            Dim ed As TextEdit
            If TypeOf ri2 Is RepositoryItemGridLookUpEdit Then
                ed = New GridLookUpEdit
            ElseIf TypeOf ri2 Is RepositoryItemLookUpEditBase Then
                ed = New LookUpEdit
            ElseIf TypeOf ri2 Is RepositoryItemImageComboBox Then
                ed = New ImageComboBoxEdit
            ElseIf TypeOf ri2 Is RepositoryItemComboBox Then
                ed = New ComboBoxEdit
            ElseIf TypeOf ri2 Is RepositoryItemDateEdit Then
                ed = New DateEdit
            ElseIf TypeOf ri2 Is RepositoryItemPopupContainerEdit Then
                ed = New PopupContainerEdit
            ElseIf TypeOf ri2 Is RepositoryItemMemoEdit Then
                ed = New MemoEdit
            Else
                ed = New TextEdit
            End If
            If TypeOf ri2 Is RepositoryItemTextEdit Then ed.UseProperties(DirectCast(ri2, RepositoryItemTextEdit))
            ed.Bounds = Dgv.GetCellDisplayRectangle(ci, ri, False)
            ed.BorderStyle = XtraEditors.Controls.BorderStyles.NoBorder
            Dim v = GetRowCellValue(h, c)
            ed.InitValue(v)
            mEditor = ed : mEditHandle = h : mEditCol = c
            Dgv.Controls.Add(ed)
            AddHandler ed.KeyDown, Sub(s2, k)
                                       If k.KeyCode = Keys.Enter Then CloseEditor() : k.Handled = True
                                       If k.KeyCode = Keys.Escape Then mEditor = Nothing : Dgv.Controls.Remove(ed) : ed.Dispose() : Dgv.Focus()
                                   End Sub
            AddHandler ed.Leave, Sub() If mEditor Is ed AndAlso Not ed.IsPopupOpenAny Then CloseEditor()
            AddHandler ed.EditValueChanged, Sub() If TypeOf ed Is PopupBaseEdit AndAlso Not TypeOf ed Is PopupContainerEdit AndAlso mEditor Is ed AndAlso ed.Focused = False Then CloseEditor()
            ed.Focus() : ed.SelectAll()
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
            If TypeOf ed Is PopupBaseEdit AndAlso ri2 IsNot Nothing AndAlso DirectCast(ri2, RepositoryItemTextEdit).TextEditStyle <> XtraEditors.Controls.TextEditStyles.Standard Then DirectCast(ed, PopupBaseEdit).ShowPopup()
        End Sub
        Public Overrides Sub CloseEditor()
            Dim ed = TryCast(mEditor, TextEdit)
            If ed Is Nothing Then Return
            mEditor = Nothing
            Dim v = ed.EditValue
            If Not Same(v, GetRowCellValue(mEditHandle, mEditCol)) Then
                RaiseCellChanging(mEditHandle, mEditCol, v)
                SetRowCellValue(mEditHandle, mEditCol, v)
            End If
            Dgv.Controls.Remove(ed) : ed.Dispose()
            RaiseEvent HiddenEditor(Me, EventArgs.Empty)
            If Dgv.ContainsFocus = False AndAlso Dgv.Visible Then Dgv.Focus()
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso mDV IsNot Nothing Then RemoveHandler mDV.ListChanged, AddressOf OnListChanged
            MyBase.Dispose(disposing)
        End Sub
    End Class
    Friend Class DoubleBufferedPanel
        Inherits Panel
        Public Sub New()
            DoubleBuffered = True : ResizeRedraw = True
        End Sub
    End Class
    Friend Class GridHost
        Inherits DataGridView
        Public View As GridView
        Public Sub New()
            VirtualMode = True : AllowUserToAddRows = False : AllowUserToDeleteRows = False : AutoGenerateColumns = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect : BorderStyle = Windows.Forms.BorderStyle.None
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2 : DoubleBuffered = True
            AllowUserToResizeRows = False : RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            StandardTab = True
        End Sub
        Protected Overrides Sub OnCellClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Not Columns(e.ColumnIndex).ReadOnly AndAlso Not Rows(e.RowIndex).ReadOnly AndAlso View.ShowButtonMode = ShowButtonModeEnum.ShowAlways Then BeginEdit(True)
        End Sub
        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Not Columns(e.ColumnIndex).ReadOnly AndAlso Not Rows(e.RowIndex).ReadOnly Then BeginEdit(True)
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            View.SyncAll()
        End Sub
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Enum GridHitTest
        None
        Row
        RowCell
        RowIndicator
        RowGroupButton
        RowFooter
        Column
        ColumnButton
        Footer
        EmptyRow
    End Enum
    Public Class GridHitInfo
        Public Property HitPoint As Point
        Public Property HitTest As GridHitTest
        Public Property RowHandle As Integer = GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public Property View As GridView
        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.Row OrElse HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator OrElse HitTest = GridHitTest.RowGroupButton
            End Get
        End Property
        Public ReadOnly Property InRowCell As Boolean
            Get
                Return HitTest = GridHitTest.RowCell
            End Get
        End Property
        Public ReadOnly Property InColumn As Boolean
            Get
                Return HitTest = GridHitTest.Column
            End Get
        End Property
        Public ReadOnly Property InColumnPanel As Boolean
            Get
                Return HitTest = GridHitTest.Column
            End Get
        End Property
        Public ReadOnly Property InGroupRow As Boolean
            Get
                Return View IsNot Nothing AndAlso View.IsGroupRow(RowHandle) AndAlso InRow
            End Get
        End Property
        Public ReadOnly Property InFooter As Boolean
            Get
                Return HitTest = GridHitTest.Footer OrElse HitTest = GridHitTest.RowFooter
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return HitTest <> GridHitTest.None
            End Get
        End Property
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Drawing
    Public Class GridFooterCellPainter
        Public Overridable Sub DrawObject(info As Views.Grid.FooterCellInfoArgs)
            Dim r = info.Bounds, a = info.Appearance
            ControlPaint.DrawBorder(info.Graphics, r, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            Dim ha = If(a Is Nothing, HorzAlignment.Far, a.TextOptions.HAlignment)
            Dim fl = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or If(ha = HorzAlignment.Near, TextFormatFlags.Left, If(ha = HorzAlignment.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Right))
            TextRenderer.DrawText(info.Graphics, info.DisplayText, If(a?.Font, Control.DefaultFont), New Rectangle(r.X + 2, r.Y, r.Width - 4, r.Height), If(a Is Nothing OrElse a.ForeColor.IsEmpty, Color.Black, a.ForeColor), fl)
        End Sub
    End Class
    Public Class GridGroupFooterCellPainter
        Inherits GridFooterCellPainter
    End Class
End Namespace
