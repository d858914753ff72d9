' Stands in for DevExpress XtraGrid BandedGridView: bands are captions over groups of columns.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Namespace DevExpress.XtraGrid.Views.BandedGrid
    Public Class BandedGridColumn
        Inherits GridColumn
        Public Property OwnerBand As GridBand
        Public Property RowIndex As Integer
        Public Property ColVIndex As Integer
        Public Property AutoFillDown As Boolean
    End Class
    Public Class GridBand
        Inherits ComponentModel.Component
        Friend View As BandedGridView
        Public ReadOnly Property Columns As New GridBandColumnCollection(Me)
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        ''' <summary>
        ''' Child bands get a collection with no view, so they are never drawn, and VisibleColumns
        ''' drops any column owned by a child band; in DevExpress, nested bands are laid out under
        ''' their parent and their columns show.
        ''' </summary>
        Public ReadOnly Property Children As New GridBandCollection(Nothing)
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Width As Integer = 75
        Public Property MinWidth As Integer
        Public Property Fixed As FixedStyle
        Public Property Visible As Boolean = True
        Public Property VisibleIndex As Integer
        Public Property Tag As Object
        Public Property OptionsBand As Object
    End Class
    Public Class GridBandColumnCollection
        Inherits ObjectModel.Collection(Of BandedGridColumn)
        Private mBand As GridBand
        Friend Sub New(b As GridBand)
            mBand = b
        End Sub
        Protected Overrides Sub InsertItem(i As Integer, c As BandedGridColumn)
            If c.OwnerBand IsNot Nothing AndAlso c.OwnerBand IsNot mBand Then c.OwnerBand.Columns.Remove(c)
            MyBase.InsertItem(i, c) : c.OwnerBand = mBand
            If mBand.View IsNot Nothing Then mBand.View.LayoutChanged()
        End Sub
        Public Sub AddRange(a As BandedGridColumn())
            For Each c In a : Add(c) : Next
        End Sub
    End Class
    Public Class GridBandCollection
        Inherits ObjectModel.Collection(Of GridBand)
        Private mView As BandedGridView
        Friend Sub New(v As BandedGridView)
            mView = v
        End Sub
        Public Function AddBand(caption As String) As GridBand
            Dim b As New GridBand With {.Caption = caption}
            Add(b) : Return b
        End Function
        Public Sub AddRange(a As GridBand())
            For Each b In a : Add(b) : Next
        End Sub
        Protected Overrides Sub InsertItem(i As Integer, b As GridBand)
            MyBase.InsertItem(i, b) : b.View = mView
            If mView IsNot Nothing Then mView.LayoutChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each b In Items
                For Each c In b.Columns : c.OwnerBand = Nothing : Next
            Next
            MyBase.ClearItems()
            If mView IsNot Nothing Then mView.LayoutChanged()
        End Sub
    End Class
    Public Class BandedGridView
        Inherits Grid.GridView
        Public ReadOnly Property Bands As GridBandCollection
        Public Property BandPanelRowHeight As Integer = -1
        Public Sub New()
            Bands = New GridBandCollection(Me)
        End Sub
        Friend Overrides Function NewColumn() As GridColumn
            Return New BandedGridColumn
        End Function
        Public Overrides ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Dim bs = Bands.Where(Function(b) b.Visible).ToList()
                Dim all = MyBase.VisibleColumns
                If bs.Count = 0 Then Return all
                ' Band order here is only the band's place in Bands, with left-fixed bands first
                ' and right-fixed bands last. The band's VisibleIndex, Width and MinWidth, and the
                ' column's RowIndex, ColVIndex and AutoFillDown, are ignored, unlike DevExpress,
                ' where they order bands and lay columns out in rows.
                Return all.Where(Function(c) TypeOf c Is BandedGridColumn AndAlso DirectCast(c, BandedGridColumn).OwnerBand IsNot Nothing AndAlso bs.Contains(DirectCast(c, BandedGridColumn).OwnerBand)).OrderBy(Function(c) If(DirectCast(c, BandedGridColumn).OwnerBand.Fixed = FixedStyle.Left, -1, If(DirectCast(c, BandedGridColumn).OwnerBand.Fixed = FixedStyle.Right, 1000, bs.IndexOf(DirectCast(c, BandedGridColumn).OwnerBand)))).ThenBy(Function(c) DirectCast(c, BandedGridColumn).OwnerBand.Columns.IndexOf(c)).ToList()
            End Get
        End Property
        Friend Overrides Sub BuildColumns()
            MyBase.BuildColumns()
            If BandPanelRowHeight > 0 Then BandPanel.Height = BandPanelRowHeight
            BandPanel.Visible = OptionsView.ShowBands AndAlso Bands.Count > 0
        End Sub
        Friend Overrides Sub PaintBands(g As Graphics)
            Dim a = Appearance.BandPanel
            g.Clear(If(a.BackColor.IsEmpty, SystemColors.Control, a.BackColor))
            For Each b In Bands
                Dim xs = Dgv.Columns.Cast(Of DataGridViewColumn).Where(Function(dc) b.Columns.Contains(TryCast(dc.Tag, BandedGridColumn))).Select(Function(dc) Dgv.GetColumnDisplayRectangle(dc.Index, False)).Where(Function(x) x.Width > 0).ToList()
                If xs.Count = 0 Then Continue For
                Dim r As New Rectangle(xs.Min(Function(x) x.Left), 0, xs.Max(Function(x) x.Right) - xs.Min(Function(x) x.Left) - 1, BandPanel.Height - 1)
                g.DrawRectangle(If(a.BorderColor.IsEmpty, Pens.Gray, New Pen(a.BorderColor)), r)
                TextRenderer.DrawText(g, b.Caption, If(a.Font, Control.DefaultFont), r, If(a.ForeColor.IsEmpty, Color.Black, a.ForeColor), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub
    End Class
End Namespace
