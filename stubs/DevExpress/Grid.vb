' Stands in for DevExpress XtraGrid (GridControl, its views, columns and summaries), built on a virtual-mode DataGridView.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Namespace DevExpress.XtraGrid
    Public Enum FormatConditionEnum
        None
        Equal
        NotEqual
        Between
        NotBetween
        Less
        Greater
        GreaterOrEqual
        LessOrEqual
        Expression
    End Enum
    Public Enum ColumnSortMode
        [Default]
        Value
        DisplayText
        Custom
    End Enum
    Public Class GridControl
        Inherits Panel
        Implements ISupportInitialize
        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
        Public Const AutoFilterRowHandle As Integer = Integer.MinValue + 2
        Private mDS As Object, mView As BaseView
        Public ReadOnly Property ViewCollection As New ViewCollection(Me)
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Property DataMember As String = ""
        Public Property UseEmbeddedNavigator As Boolean
        Public Property ShowOnlyPredefinedDetails As Boolean
        Public Property EmbeddedNavigator As Object
        Public Property DataSource As Object
            Get
                Return mDS
            End Get
            Set(v As Object)
                mDS = v
                If mView IsNot Nothing Then mView.OnDataSourceChanged()
            End Set
        End Property
        Public Property MainView As BaseView
            Get
                Return mView
            End Get
            Set(v As BaseView)
                If mView IsNot Nothing Then mView.Detach()
                mView = v
                If v IsNot Nothing Then
                    If Not ViewCollection.Contains(v) Then ViewCollection.Add(v)
                    v.Attach(Me)
                End If
            End Set
        End Property
        Public ReadOnly Property DefaultView As BaseView
            Get
                Return mView
            End Get
        End Property
        ''' <summary>
        ''' FocusedView always returns the main view in this stub, unlike DevExpress, where it can
        ''' return a detail view that holds focus.
        ''' </summary>
        Public ReadOnly Property FocusedView As BaseView
            Get
                Return mView
            End Get
        End Property
        Public ReadOnly Property Views As ViewCollection
            Get
                Return ViewCollection
            End Get
        End Property
        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub
        Friend Sub FwdMouse(kind As Integer, e As MouseEventArgs)
            Select Case kind
                Case 0 : OnMouseDown(e)
                Case 1 : OnMouseUp(e)
                Case 2 : OnMouseMove(e)
                Case 3 : OnClick(e) : OnMouseClick(e)
                Case 4 : OnDoubleClick(e) : OnMouseDoubleClick(e)
            End Select
        End Sub
        Public Sub RefreshDataSource()
            If mView IsNot Nothing Then mView.OnDataSourceChanged()
        End Sub
        ''' <summary>
        ''' ForceInitialize has an empty body in this stub, so nothing is initialized early, unlike
        ''' DevExpress, where it makes the grid finish its pending initialization at once.
        ''' </summary>
        Public Sub ForceInitialize()
        End Sub
        Public Sub BeginUpdate()
            If mView IsNot Nothing Then mView.BeginUpdate()
        End Sub
        Public Sub EndUpdate()
            If mView IsNot Nothing Then mView.EndUpdate()
        End Sub
        Public Sub ExportToXls(f As String)
            mView.ExportToXls(f)
        End Sub
        Public Sub ExportToXlsx(f As String)
            mView.ExportToXlsx(f)
        End Sub
        Public Sub ExportToText(f As String, Optional o As XtraPrinting.TextExportOptions = Nothing)
            mView.ExportToText(f, o)
        End Sub
        ''' <summary>
        ''' ShowPrintPreview and Print do nothing in this stub, whereas DevExpress opens a print
        ''' preview or prints the grid through its printing library.
        ''' </summary>
        Public Sub ShowPrintPreview()
        End Sub
        Public Sub Print()
        End Sub
        ''' <summary>
        ''' IsPrintingAvailable is fixed at False here, while in DevExpress it reports True when the
        ''' printing library is available.
        ''' </summary>
        Public ReadOnly Property IsPrintingAvailable As Boolean
            Get
                Return False
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mView IsNot Nothing Then mView.LayoutChanged()
        End Sub
    End Class
    Public Class ViewCollection
        Inherits ObjectModel.Collection(Of BaseView)
        Private mGrid As GridControl
        Friend Sub New(g As GridControl)
            mGrid = g
        End Sub
        Public Sub AddRange(a As BaseView())
            For Each v In a
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class
    Public Class GridSummaryItem
        Public Property FieldName As String = ""
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property DisplayFormat As String = ""
        Public Property Tag As Object
        Public Sub New()
        End Sub
        Public Sub New(t As SummaryItemType, field As String, fmt As String)
            SummaryType = t : FieldName = field : DisplayFormat = fmt
        End Sub
        Public Function GetDisplayText(v As Object, Optional forceFormat As Boolean = False) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If DisplayFormat = "" Then Return If(TypeOf v Is Decimal OrElse TypeOf v Is Double, CDec(v).ToString("0.##"), v.ToString())
            If DisplayFormat.Contains("{") Then Return String.Format(DisplayFormat, v)
            If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(DisplayFormat, Nothing)
            Return v.ToString()
        End Function
    End Class
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Public Property ShowInGroupColumnFooter As GridColumn
    End Class
    Public Class GridGroupSummaryItemCollection
        Inherits ObjectModel.Collection(Of GridGroupSummaryItem)
        Public Overloads Function Add(t As SummaryItemType, field As String, col As GridColumn, Optional fmt As String = "") As GridGroupSummaryItem
            Dim i As New GridGroupSummaryItem With {.SummaryType = t, .FieldName = field, .ShowInGroupColumnFooter = col, .DisplayFormat = fmt}
            Add(i) : Return i
        End Function
        Public Sub AddRange(a As GridGroupSummaryItem())
            For Each i In a : Add(i) : Next
        End Sub
    End Class
    Public Class StyleFormatCondition
        Public Property Condition As FormatConditionEnum
        Public Property Column As GridColumn
        Public Property Tag As Object
        Public Property Value1 As Object
        Public Property Value2 As Object
        Public Property ApplyToRow As Boolean
        Public Property Enabled As Boolean = True
        Public Property Expression As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
        End Sub
        Public Sub New(c As FormatConditionEnum, col As GridColumn, tag As Object, v1 As Object, Optional v2 As Object = Nothing, Optional applyToRow As Boolean = False)
            Condition = c : Column = col : Me.Tag = tag : Value1 = v1 : Value2 = v2 : Me.ApplyToRow = applyToRow
        End Sub
        Friend Function Matches(v As Object) As Boolean
            If Not Enabled Then Return False
            Dim c As Integer
            Try
                If IsNumeric(v) AndAlso IsNumeric(Value1) Then c = CDec(v).CompareTo(CDec(Value1)) Else c = String.Compare(XtraEditors.ToStr(v), XtraEditors.ToStr(Value1), StringComparison.Ordinal)
            Catch
                Return False
            End Try
            Select Case Condition
                Case FormatConditionEnum.Equal : Return c = 0
                Case FormatConditionEnum.NotEqual : Return c <> 0
                Case FormatConditionEnum.Less : Return c < 0
                Case FormatConditionEnum.Greater : Return c > 0
                Case FormatConditionEnum.LessOrEqual : Return c <= 0
                Case FormatConditionEnum.GreaterOrEqual : Return c >= 0
                Case FormatConditionEnum.Between, FormatConditionEnum.NotBetween
                    Dim inside = c >= 0 AndAlso XtraEditors.ToStr(v) <> "" AndAlso Not New StyleFormatCondition(FormatConditionEnum.Greater, Nothing, Nothing, Value2).Matches(v)
                    Return inside = (Condition = FormatConditionEnum.Between)
            End Select
            ' A condition of FormatConditionEnum.Expression falls through to here and never
            ' matches in this stub, unlike DevExpress, which evaluates the Expression string
            ' against the row.
            Return False
        End Function
    End Class
    Public Class StyleFormatConditionCollection
        Inherits ObjectModel.Collection(Of StyleFormatCondition)
        Public Sub AddRange(a As StyleFormatCondition())
            For Each i In a : Add(i) : Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Enum FixedStyle
        None
        Left
        Right
    End Enum
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowMerge As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowSize As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property FixedWidth As Boolean
        Public Property ShowCaption As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
    End Class
    Public Class GridColumn
        Inherits Component
        Private mVis As Boolean, mVI As Integer = -1, mW As Integer = 75, mCap As String = "", mField As String = ""
        Private mSort As ColumnSortOrder, mGroup As Integer = -1
        Friend View As ColumnView
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumn
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property SummaryItem As New GridSummaryItem
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property MinWidth As Integer = 20
        Public Property MaxWidth As Integer
        Public Property SortMode As ColumnSortMode
        Public Property SortIndex As Integer = -1
        Public Property ToolTip As String = ""
        Public Property UnboundType As Integer
        Public Property ImageIndex As Integer = -1
        Public Property ImageAlignment As StringAlignment
        Private mEdit As RepositoryItem, mFixed As FixedStyle
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)
        Private Sub Changed()
            If View IsNot Nothing Then View.LayoutChanged()
        End Sub
        Public Property ColumnEdit As RepositoryItem
            Get
                Return mEdit
            End Get
            Set(v As RepositoryItem)
                mEdit = v : Changed()
            End Set
        End Property
        Public Property Fixed As FixedStyle
            Get
                Return mFixed
            End Get
            Set(v As FixedStyle)
                mFixed = v : Changed()
            End Set
        End Property
        Public Property Caption As String
            Get
                Return mCap
            End Get
            Set(v As String)
                mCap = If(v, "") : Changed()
            End Set
        End Property
        Public Property FieldName As String
            Get
                Return mField
            End Get
            Set(v As String)
                mField = If(v, "") : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVis
            End Get
            Set(v As Boolean)
                If v = mVis Then Return
                mVis = v
                If v AndAlso mVI < 0 Then mVI = If(View Is Nothing, 0, View.Columns.Where(Function(c) c.mVis AndAlso c IsNot Me).Select(Function(c) c.mVI + 1).DefaultIfEmpty(0).Max())
                If Not v Then mVI = -1
                Changed()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return mVI
            End Get
            Set(v As Integer)
                mVI = v : mVis = v >= 0
                If v >= 0 AndAlso View IsNot Nothing Then
                    For Each c In View.Columns
                        If c IsNot Me AndAlso c.mVis AndAlso c.mVI >= v Then c.mVI += 1
                    Next
                End If
                Changed()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return mW
            End Get
            Set(v As Integer)
                mW = v : Changed()
            End Set
        End Property
        Public Property SortOrder As ColumnSortOrder
            Get
                Return mSort
            End Get
            Set(v As ColumnSortOrder)
                mSort = v
                If v <> ColumnSortOrder.None AndAlso SortIndex < 0 AndAlso View IsNot Nothing Then SortIndex = View.SortedColumns.Count
                If v = ColumnSortOrder.None Then SortIndex = -1
                If View IsNot Nothing Then View.DataChanged()
            End Set
        End Property
        Public Property GroupIndex As Integer
            Get
                Return mGroup
            End Get
            Set(v As Integer)
                mGroup = v
                If v >= 0 AndAlso mSort = ColumnSortOrder.None Then mSort = ColumnSortOrder.Ascending
                If View IsNot Nothing Then View.DataChanged() : View.LayoutChanged()
            End Set
        End Property
        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                Return If(View Is Nothing, -1, View.Columns.IndexOf(Me))
            End Get
        End Property
        Public ReadOnly Property ColumnHandle As Integer
            Get
                Return AbsoluteIndex
            End Get
        End Property
        Public Function GetCaption() As String
            Return If(mCap <> "", mCap, mField)
        End Function
        Public Function GetTextCaption() As String
            Return GetCaption()
        End Function
        ''' <summary>
        ''' BestFit has an empty body in this stub, so Width stays as it was, unlike DevExpress,
        ''' which resizes the column to fit its content.
        ''' </summary>
        Public Sub BestFit()
        End Sub
        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class
    Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)
        Private mView As ColumnView
        Friend Sub New(v As ColumnView)
            mView = v
        End Sub
        Default Public Overloads ReadOnly Property Item(field As String) As GridColumn
            Get
                Return ColumnByFieldName(field)
            End Get
        End Property
        Public Function ColumnByFieldName(f As String) As GridColumn
            Return Items.FirstOrDefault(Function(c) String.Equals(c.FieldName, f, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function ColumnByName(n As String) As GridColumn
            Return Items.FirstOrDefault(Function(c) c.Name = n)
        End Function
        Public Sub AddRange(a As GridColumn())
            For Each c In a : Add(c) : Next
        End Sub
        Public Function AddField(f As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = f, .Name = "col" & f}
            Add(c) : Return c
        End Function
        Public Function AddVisible(f As String, Optional caption As String = Nothing) As GridColumn
            Dim c = AddField(f)
            c.Caption = If(caption, f) : c.Visible = True
            Return c
        End Function
        Protected Overrides Sub InsertItem(i As Integer, c As GridColumn)
            MyBase.InsertItem(i, c) : c.View = mView : mView.LayoutChanged()
        End Sub
        Protected Overrides Sub RemoveItem(i As Integer)
            Item(i).View = Nothing : MyBase.RemoveItem(i) : mView.LayoutChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each c In Items : c.View = Nothing : Next
            MyBase.ClearItems() : mView.LayoutChanged() : mView.DataChanged()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedCell
        ShowForFocusedRow
        ShowOnlyInEditor
    End Enum
    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum
    Public Class ViewOptions
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowGroupedColumns As Boolean
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowHorzLines As Boolean = True
        Public Property ShowVertLines As Boolean = True
        Public Property ShowBands As Boolean = True
        Public Property ShowPreview As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property AllowCellMerge As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AutoExpandAllGroups As Boolean
        Public Property CopyToClipboardWithColumnHeaders As Boolean = True
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
        Public Property AllowExpandEmptyDetails As Boolean
        Public Property AllowFilterEditor As Boolean = True
        Public Property StoreVisualOptions As Boolean = True
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
        Public Property AutoMoveRowFocus As Boolean = True
        Public Property UseOfficePageNavigation As Boolean = True
        Public Property EnterMoveNextColumn As Boolean
        Public Property AutoWidth As Boolean = True
        Public Property ExpandAllDetails As Boolean
        Public Property PrintDetails As Boolean
        Public Property PrintFilterInfo As Boolean
        Public Property PrintPreview As Boolean
        Public Property PrintHeader As Boolean = True
        Public Property PrintFooter As Boolean = True
        Public Property UsePrintStyles As Boolean
        Public Property ImageFormat As XtraCharts.Printing.PrintImageFormat
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property EnableAppearanceHideSelection As Boolean = True
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
    End Class
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Protected mGrid As GridControl
        Public ReadOnly Property Appearance As New AppearanceSet
        Public ReadOnly Property AppearancePrint As New AppearanceSet
        Public Property Name As String = ""
        Public Property ViewCaption As String = ""
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Property PaintStyleName As String = ""
        Public Property Tag As Object
        Public Property GridControl As GridControl
            Get
                Return mGrid
            End Get
            Set(v As GridControl)
                mGrid = v
            End Set
        End Property
        Friend MustOverride Sub Attach(g As GridControl)
        Friend MustOverride Sub Detach()
        Friend MustOverride Sub OnDataSourceChanged()
        Friend MustOverride Sub LayoutChanged()
        Public MustOverride Sub BeginUpdate()
        Public MustOverride Sub EndUpdate()
        Public MustOverride Sub ExportToText(f As String, o As XtraPrinting.TextExportOptions)
        Public MustOverride Sub ExportToXls(f As String)
        Public MustOverride Sub ExportToXlsx(f As String)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class
    Public Class CustomDrawEventArgs
        Inherits EventArgs
        Public Property Handled As Boolean
        Public Property Graphics As Graphics
        Public Property Bounds As Rectangle
        Public Property Appearance As AppearanceObject
        Public Property Cache As Utils.Drawing.GraphicsCache
    End Class
    Public Class RowObjectCustomDrawEventArgs
        Inherits CustomDrawEventArgs
        Public Property RowHandle As Integer
    End Class
    Public Class RowCellCustomDrawEventArgs
        Inherits RowObjectCustomDrawEventArgs
        Public Property Column As GridColumn
        Public Property CellValue As Object
        Public Property DisplayText As String
    End Class
    Public Delegate Sub RowCellCustomDrawEventHandler(sender As Object, e As RowCellCustomDrawEventArgs)
    Public Delegate Sub RowObjectCustomDrawEventHandler(sender As Object, e As RowObjectCustomDrawEventArgs)
    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public Property Column As GridColumn
        Public Property Value As Object
        Public Property DisplayText As String
        Public Property ListSourceRowIndex As Integer
    End Class
    Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)
    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(p As Integer, f As Integer)
            PrevFocusedRowHandle = p : FocusedRowHandle = f
        End Sub
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)
    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(h As Integer, c As GridColumn, v As Object)
            RowHandle = h : Column = c : Value = v
        End Sub
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)
End Namespace
