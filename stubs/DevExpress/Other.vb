' Stands in for DevExpress XtraTab, XtraNavBar, XtraLayout, XtraPrinting and XtraPrintingLinks, built on System.Windows.Forms.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Namespace DevExpress.XtraTab
    Public Enum TabHeaderLocation
        Top
        Bottom
        Left
        Right
    End Enum
    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Page As XtraTabPage
        Public ReadOnly Property PrevPage As XtraTabPage
        Public Sub New(prev As XtraTabPage, page As XtraTabPage)
            PrevPage = prev : Me.Page = page
        End Sub
    End Class
    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Private mPrev As XtraTabPage, mShow As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property AppearancePage As New AppearanceSet
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Property BorderStylePage As XtraEditors.Controls.BorderStyles
        Public Property PaintStyleName As String = ""
        Public Property HeaderLocation As TabHeaderLocation
        Public Property HeaderAutoFill As DefaultBoolean
        Public Property TabPageWidth As Integer
        Public Shadows Property Padding As Padding
        Public Event SelectedPageChanged As TabPageChangedEventHandler
        ''' <summary>
        ''' This event is never raised in this stub. DevExpress raises it before the selected page
        ''' changes and lets handlers cancel the change.
        ''' </summary>
        Public Event SelectedPageChanging As EventHandler
        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return mShow
            End Get
            Set(v As DefaultBoolean)
                mShow = v
                ' Only False does anything here, and it collapses the header strip. Setting True
                ' or Default afterwards leaves the headers collapsed in this stub, whereas
                ' DevExpress shows them again.
                If v = DefaultBoolean.False Then
                    MyBase.Appearance = TabAppearance.FlatButtons : ItemSize = New Size(0, 1) : SizeMode = TabSizeMode.Fixed
                End If
            End Set
        End Property
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(v As XtraTabPage)
                SelectedTab = v
            End Set
        End Property
        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(v As Integer)
                SelectedIndex = v
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim p = SelectedTabPage
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(mPrev, p))
            mPrev = p
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mPrev = SelectedTabPage
        End Sub
    End Class
    Public Class XtraTabPage
        Inherits TabPage
        Private mVis As Boolean = True, mOwner As TabControl, mIdx As Integer
        Public Shadows ReadOnly Property Appearance As New AppearanceSet
        Public Property TabPageWidth As Integer
        Public Property Image As Image
        Public Property Tooltip As String = ""
        Public Sub New()
            UseVisualStyleBackColor = False
        End Sub
        Public Property PageVisible As Boolean
            Get
                Return mVis
            End Get
            Set(v As Boolean)
                If v = mVis Then Return
                mVis = v
                ' Hiding a page removes it from TabPages in this stub, and showing it again
                ' reinserts it at its old index, clamped to the current count. In DevExpress a
                ' hidden page stays in TabPages, so IndexOf and Count differ here while any page
                ' is hidden.
                If Not v AndAlso TypeOf Parent Is TabControl Then
                    mOwner = DirectCast(Parent, TabControl) : mIdx = mOwner.TabPages.IndexOf(Me) : mOwner.TabPages.Remove(Me)
                ElseIf v AndAlso mOwner IsNot Nothing Then
                    mOwner.TabPages.Insert(Math.Min(mIdx, mOwner.TabPages.Count), Me)
                End If
            End Set
        End Property
        Public Property PageEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(v As Boolean)
                Enabled = v
            End Set
        End Property
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Not Appearance.PageClient.BackColor.IsEmpty Then BackColor = Appearance.PageClient.BackColor
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraNavBar
    <Flags> Public Enum NavBarDragDrop
        [Default] = 0
        None = 1
        AllowDrag = 2
        AllowDrop = 4
        AllowOuterDrop = 8
    End Enum
    Public Enum SkinExplorerBarViewScrollStyle
        [Default]
        Buttons
        ScrollBar
    End Enum
    Public Class NavBarItem
        Inherits Component
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceHotTracked As New AppearanceObject
        Public ReadOnly Property AppearancePressed As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property SmallImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property SmallImage As Image
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Hint As String = ""
        Public Event LinkClicked As NavBarLinkEventHandler
        Friend Sub RaiseClicked(l As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(l))
        End Sub
    End Class
    Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem
        Public Property Group As NavBarGroup
        Public Sub New(i As NavBarItem)
            Item = i
        End Sub
        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
        Public ReadOnly Property ItemName As String
            Get
                Return Item.Name
            End Get
        End Property
        Public ReadOnly Property Visible As Boolean
            Get
                Return Item.Visible
            End Get
        End Property
        Public ReadOnly Property NavBar As NavBarControl
            Get
                Return If(Group Is Nothing, Nothing, Group.NavBar)
            End Get
        End Property
        Public Sub PerformClick()
            If NavBar IsNot Nothing Then NavBar.ClickLink(Me) Else Item.RaiseClicked(Me)
        End Sub
    End Class
    Public Class NavBarItemLinkCollection
        Inherits ObjectModel.Collection(Of NavBarItemLink)
        Private mGroup As NavBarGroup
        Friend Sub New(g As NavBarGroup)
            mGroup = g
        End Sub
        Public Overloads Function Add(i As NavBarItem) As NavBarItemLink
            Dim l As New NavBarItemLink(i)
            Add(l) : Return l
        End Function
        Public Sub AddRange(a As NavBarItemLink())
            For Each l In a : Add(l) : Next
        End Sub
        Protected Overrides Sub InsertItem(i As Integer, l As NavBarItemLink)
            MyBase.InsertItem(i, l) : l.Group = mGroup : mGroup.Changed()
        End Sub
        Protected Overrides Sub RemoveItem(i As Integer)
            MyBase.RemoveItem(i) : mGroup.Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : mGroup.Changed()
        End Sub
    End Class
    Public Class NavBarGroup
        Inherits Component
        Private mExp As Boolean
        Public ReadOnly Property ItemLinks As NavBarItemLinkCollection
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceBackground As New AppearanceObject
        Public ReadOnly Property AppearanceHotTracked As New AppearanceObject
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property SmallImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property DragDropFlags As NavBarDragDrop
        Public Property Visible As Boolean = True
        Public Property SelectedLinkIndex As Integer = -1
        Public Property GroupStyle As Integer
        Public Property NavBar As NavBarControl
        Public Sub New()
            ItemLinks = New NavBarItemLinkCollection(Me)
        End Sub
        Public Property Expanded As Boolean
            Get
                Return mExp
            End Get
            Set(v As Boolean)
                mExp = v : Changed()
            End Set
        End Property
        Public ReadOnly Property SelectedLink As NavBarItemLink
            Get
                Return If(SelectedLinkIndex >= 0 AndAlso SelectedLinkIndex < ItemLinks.Count, ItemLinks(SelectedLinkIndex), Nothing)
            End Get
        End Property
        Friend Sub Changed()
            If NavBar IsNot Nothing Then NavBar.Relayout()
        End Sub
    End Class
    Public Class NavBarGroupCollection
        Inherits ObjectModel.Collection(Of NavBarGroup)
        Private mBar As NavBarControl
        Friend Sub New(b As NavBarControl)
            mBar = b
        End Sub
        Default Public Overloads ReadOnly Property Item(name As String) As NavBarGroup
            Get
                Return Items.FirstOrDefault(Function(g) g.Name = name)
            End Get
        End Property
        Public Sub AddRange(a As NavBarGroup())
            For Each g In a : Add(g) : Next
        End Sub
        Protected Overrides Sub InsertItem(i As Integer, g As NavBarGroup)
            MyBase.InsertItem(i, g) : g.NavBar = mBar : mBar.Relayout()
        End Sub
        Protected Overrides Sub RemoveItem(i As Integer)
            MyBase.RemoveItem(i) : mBar.Relayout()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : mBar.Relayout()
        End Sub
    End Class
    Public Class NavBarItemCollection
        Inherits ObjectModel.Collection(Of NavBarItem)
        Public Sub AddRange(a As NavBarItem())
            For Each i In a : Add(i) : Next
        End Sub
    End Class
    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(l As NavBarItemLink)
            Link = l
        End Sub
    End Class
    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)
    Public Class NavBarDragDropEventArgs
        Inherits DragEventArgs
        Public ReadOnly Property Group As NavBarGroup
        Public ReadOnly Property InsertPosition As Integer
        Public Sub New(e As DragEventArgs, g As NavBarGroup, pos As Integer)
            MyBase.New(e.Data, e.KeyState, e.X, e.Y, e.AllowedEffect, e.Effect)
            Group = g : InsertPosition = pos
        End Sub
    End Class
    Public Delegate Sub NavBarDragDropEventHandler(sender As Object, e As NavBarDragDropEventArgs)
    Public Class NavBarViewInfoRegistrator
        Public ReadOnly Property ViewName As String
        Public Sub New(Optional name As String = "")
            ViewName = name
        End Sub
    End Class
    Public Class NavBarOptionsNavPane
        Public Property ExpandedWidth As Integer
        Public Property ShowExpandButton As Boolean = True
    End Class
    ' Groups as header bars, their links listed under them; drops on a link raise NavDragDrop.
    Public Class NavBarControl
        Inherits ScrollableControl
        Implements ISupportInitialize
        Private mSel As NavBarItemLink, mHot As Object
        Private ReadOnly mRects As New List(Of Tuple(Of Rectangle, Object))
        Public ReadOnly Property Groups As NavBarGroupCollection
        Public ReadOnly Property Items As New NavBarItemCollection
        Public ReadOnly Property Appearance As New AppearanceSet
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public ReadOnly Property OptionsNavPane As New NavBarOptionsNavPane
        Public Property ActiveGroup As NavBarGroup
        Public Property AllowSelectedLink As Boolean
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public Property DragDropFlags As NavBarDragDrop
        Public Property SkinExplorerBarViewScrollStyle As SkinExplorerBarViewScrollStyle
        ''' <summary>
        ''' The stored view is never read in this stub, and painting always uses the simple
        ''' header-and-list drawing in OnPaint. In DevExpress the view chooses how the navigation
        ''' bar is painted.
        ''' </summary>
        Public Property View As NavBarViewInfoRegistrator
        ''' <summary>
        ''' Images are never drawn in this stub, so SmallImages and the image indexes on groups and
        ''' items have no visible effect. DevExpress draws them next to captions.
        ''' </summary>
        Public Property SmallImages As Object
        Public Property LinkInterval As Integer = 2
        Public Event LinkClicked As NavBarLinkEventHandler
        Public Event SelectedLinkChanged As EventHandler
        Public Event NavDragDrop As NavBarDragDropEventHandler
        Public Event NavDragOver As NavBarDragDropEventHandler
        Public Event CustomDrawLink As ViewInfo.CustomDrawNavBarElementEventHandler
        Public Event CustomDrawGroupCaption As ViewInfo.CustomDrawNavBarElementEventHandler
        Public Sub New()
            Groups = New NavBarGroupCollection(Me)
            DoubleBuffered = True : ResizeRedraw = True : AutoScroll = True : BackColor = Color.White
        End Sub
        Public Property SelectedLink As NavBarItemLink
            Get
                Return mSel
            End Get
            Set(v As NavBarItemLink)
                If v Is mSel Then Return
                mSel = v
                If v IsNot Nothing AndAlso v.Group IsNot Nothing Then v.Group.SelectedLinkIndex = v.Group.ItemLinks.IndexOf(v)
                Invalidate() : RaiseEvent SelectedLinkChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Friend Sub ClickLink(l As NavBarItemLink)
            If AllowSelectedLink Then SelectedLink = l
            l.Item.RaiseClicked(l)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(l))
        End Sub
        Friend Sub Relayout()
            AllowDrop = (DragDropFlags And (NavBarDragDrop.AllowDrop Or NavBarDragDrop.AllowOuterDrop)) <> 0 OrElse Groups.Any(Function(g) (g.DragDropFlags And (NavBarDragDrop.AllowDrop Or NavBarDragDrop.AllowOuterDrop)) <> 0)
            mRects.Clear()
            Dim y = 2, w = ClientSize.Width - 4
            For Each g In Groups.Where(Function(x) x.Visible)
                mRects.Add(Tuple.Create(New Rectangle(2, y, w, 24), CObj(g))) : y += 26
                If g.Expanded Then
                    For Each l In g.ItemLinks.Where(Function(x) x.Visible)
                        mRects.Add(Tuple.Create(New Rectangle(2, y, w, 20), CObj(l))) : y += 20 + LinkInterval
                    Next
                    y += 4
                End If
            Next
            AutoScrollMinSize = New Size(0, y)
            Invalidate()
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : Relayout()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            For Each t In mRects
                Dim r = t.Item1
                If TypeOf t.Item2 Is NavBarGroup Then
                    Dim gr = DirectCast(t.Item2, NavBarGroup)
                    Dim a = If(gr.Appearance.Font IsNot Nothing OrElse Not gr.Appearance.ForeColor.IsEmpty, gr.Appearance, Appearance.GroupHeader)
                    Using b As New Drawing2D.LinearGradientBrush(r, Color.FromArgb(235, 240, 250), Color.FromArgb(205, 215, 235), 90.0F) : g.FillRectangle(b, r) : End Using
                    TextRenderer.DrawText(g, If(gr.Expanded, "▾ ", "▸ ") & gr.Caption, New Font(If(a.Font, Font), FontStyle.Bold), r, If(a.ForeColor.IsEmpty, Color.Black, a.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                Else
                    Dim l = DirectCast(t.Item2, NavBarItemLink)
                    Dim st = If(l Is mSel, ObjectState.Selected, If(l Is mHot, ObjectState.Hot, ObjectState.Normal))
                    Dim ap As New AppearanceObject
                    ap.Assign(If(st = ObjectState.Hot AndAlso l.Item.AppearanceHotTracked.Font IsNot Nothing, l.Item.AppearanceHotTracked, l.Item.Appearance))
                    If ap.Font Is Nothing Then ap.Font = Font
                    Dim info As New ViewInfo.NavLinkInfoArgs With {.Link = l, .State = st, .Bounds = r, .CaptionRectangle = New Rectangle(r.X + 16, r.Y, r.Width - 16, r.Height)}
                    Dim ce As New ViewInfo.CustomDrawNavBarElementEventArgs With {.ObjectInfo = info, .Appearance = ap, .Graphics = g, .RealBounds = r}
                    RaiseEvent CustomDrawLink(Me, ce)
                    If ce.Handled Then Continue For
                    If st = ObjectState.Selected Then Using b As New SolidBrush(Color.FromArgb(255, 231, 162)) : g.FillRectangle(b, r) : End Using
                    If st = ObjectState.Hot Then g.DrawRectangle(Pens.SteelBlue, r.X, r.Y, r.Width - 1, r.Height - 1)
                    TextRenderer.DrawText(g, l.Caption, ce.Appearance.Font, info.CaptionRectangle, If(ce.Appearance.ForeColor.IsEmpty, Color.Black, ce.Appearance.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                End If
            Next
        End Sub
        Friend Function HitAt(p As Point) As Object
            p.Offset(-AutoScrollPosition.X, -AutoScrollPosition.Y)
            For Each t In mRects
                If t.Item1.Contains(p) Then Return t.Item2
            Next
            Return Nothing
        End Function
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim h = HitAt(e.Location)
            If h IsNot mHot Then mHot = h : Invalidate()
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e) : mHot = Nothing : Invalidate()
        End Sub
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim h = HitAt(e.Location)
            If TypeOf h Is NavBarGroup Then
                DirectCast(h, NavBarGroup).Expanded = Not DirectCast(h, NavBarGroup).Expanded
            ElseIf TypeOf h Is NavBarItemLink Then
                ClickLink(DirectCast(h, NavBarItemLink))
            End If
        End Sub
        ' Target of a drop: the group under the point and the index of the link there (Count below the last link).
        Public Function CalcDropTarget(clientPoint As Point) As Tuple(Of NavBarGroup, Integer)
            Dim h = HitAt(clientPoint)
            If TypeOf h Is NavBarItemLink Then
                Dim l = DirectCast(h, NavBarItemLink)
                Return Tuple.Create(l.Group, l.Group.ItemLinks.IndexOf(l))
            End If
            If TypeOf h Is NavBarGroup Then Return Tuple.Create(DirectCast(h, NavBarGroup), 0)
            Dim p = clientPoint : p.Offset(-AutoScrollPosition.X, -AutoScrollPosition.Y)
            Dim last = mRects.Where(Function(t) t.Item1.Top <= p.Y).LastOrDefault()
            If last Is Nothing Then Return Nothing
            Dim g = If(TypeOf last.Item2 Is NavBarGroup, DirectCast(last.Item2, NavBarGroup), DirectCast(last.Item2, NavBarItemLink).Group)
            Return Tuple.Create(g, g.ItemLinks.Count)
        End Function
        Private Function Accepts(g As NavBarGroup) As Boolean
            Dim f = If(g IsNot Nothing AndAlso g.DragDropFlags <> NavBarDragDrop.Default, g.DragDropFlags, DragDropFlags)
            Return (f And (NavBarDragDrop.AllowDrop Or NavBarDragDrop.AllowOuterDrop)) <> 0
        End Function
        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            MyBase.OnDragOver(e)
            Dim t = CalcDropTarget(PointToClient(New Point(e.X, e.Y)))
            e.Effect = If(t IsNot Nothing AndAlso Accepts(t.Item1), DragDropEffects.Copy And e.AllowedEffect, DragDropEffects.None)
            If t IsNot Nothing AndAlso t.Item2 < t.Item1.ItemLinks.Count Then
                Dim l = t.Item1.ItemLinks(t.Item2)
                If l IsNot mHot Then mHot = l : Invalidate()
            End If
            If t IsNot Nothing Then RaiseEvent NavDragOver(Me, New NavBarDragDropEventArgs(e, t.Item1, t.Item2))
        End Sub
        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            MyBase.OnDragEnter(e) : OnDragOver(e)
        End Sub
        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            MyBase.OnDragDrop(e)
            Dim t = CalcDropTarget(PointToClient(New Point(e.X, e.Y)))
            mHot = Nothing : Invalidate()
            If t Is Nothing OrElse Not Accepts(t.Item1) Then Return
            RaiseEvent NavDragDrop(Me, New NavBarDragDropEventArgs(e, t.Item1, t.Item2))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Relayout()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraNavBar.ViewInfo
    Public Class StandardSkinExplorerBarViewInfoRegistrator
        Inherits NavBarViewInfoRegistrator
        Public Sub New(skin As String)
            MyBase.New(skin)
        End Sub
    End Class
    Public Class NavLinkInfoArgs
        Public Property Link As NavBarItemLink
        Public Property State As Utils.Drawing.ObjectState
        Public Property Bounds As Rectangle
        Public Property CaptionRectangle As Rectangle
    End Class
    Public Class CustomDrawNavBarElementEventArgs
        Inherits EventArgs
        Public Property ObjectInfo As NavLinkInfoArgs
        Public Property Appearance As AppearanceObject
        Public Property Graphics As Graphics
        Public Property RealBounds As Rectangle
        Public Property Handled As Boolean
    End Class
    Public Delegate Sub CustomDrawNavBarElementEventHandler(sender As Object, e As CustomDrawNavBarElementEventArgs)
End Namespace
Namespace DevExpress.XtraLayout.Utils
    Public Structure Padding
        Public Left As Integer, Right As Integer, Top As Integer, Bottom As Integer
        Public Sub New(l As Integer, r As Integer, t As Integer, b As Integer)
            Left = l : Right = r : Top = t : Bottom = b
        End Sub
    End Structure
End Namespace
Namespace DevExpress.XtraLayout
    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property CustomizationFormText As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property TextVisible As Boolean = True
        Public Property TextToControlDistance As Integer = 5
        Public Property Padding As Utils.Padding
        Public Property Spacing As Utils.Padding
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property Visible As Boolean = True
        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
        Friend Overridable Sub Place(off As Point)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Public Property Control As Control
        Friend Overrides Sub Place(off As Point)
            If Control Is Nothing OrElse Size.IsEmpty Then Return
            Dim tw = If(TextVisible, TextSize.Width + TextToControlDistance, 0)
            Control.SetBounds(off.X + Location.X + Padding.Left + tw, off.Y + Location.Y + Padding.Top, Size.Width - Padding.Left - Padding.Right - tw, Size.Height - Padding.Top - Padding.Bottom)
        End Sub
    End Class
    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Public ReadOnly Property Items As New LayoutItemCollection
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
        Public Property GroupBordersVisible As Boolean = True
        Public Sub New()
            TextVisible = False
        End Sub
        Friend Overrides Sub Place(off As Point)
            Dim o As New Point(off.X + Location.X + Padding.Left, off.Y + Location.Y + Padding.Top)
            For Each i In Items : i.Place(o) : Next
        End Sub
    End Class
    Public Class LayoutItemCollection
        Inherits ObjectModel.Collection(Of BaseLayoutItem)
        Public Sub AddRange(a As BaseLayoutItem())
            For Each i In a : Add(i) : Next
        End Sub
    End Class
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize
        Public Property Root As LayoutControlGroup
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Property AllowCustomizationMenu As Boolean = True
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Root IsNot Nothing Then Root.Place(Point.Empty)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PerformLayout()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraPrinting
    Public Class TextExportOptions
        Public Property Separator As String = vbTab
        Public Property Encoding As Text.Encoding = Text.Encoding.UTF8
        Public Sub New(Optional separator As String = vbTab)
            Me.Separator = separator
        End Sub
    End Class
    ' A minimal real .xlsx (zip of SpreadsheetML parts), strings inline.
    Friend Module XlsxWriter
        Sub Write(f As String, rows As List(Of String()))
            If IO.File.Exists(f) Then IO.File.Delete(f)
            Using z = IO.Compression.ZipFile.Open(f, IO.Compression.ZipArchiveMode.Create)
                Dim put = Sub(n As String, s As String)
                              Using w As New IO.StreamWriter(z.CreateEntry(n).Open(), New Text.UTF8Encoding(False)) : w.Write(s) : End Using
                          End Sub
                Const NS = "http://schemas.openxmlformats.org/"
                put("[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8""?><Types xmlns=""" & NS & "package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>")
                put("_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""" & NS & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & NS & "officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
                put("xl/workbook.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><workbook xmlns=""" & NS & "spreadsheetml/2006/main"" xmlns:r=""" & NS & "officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>")
                put("xl/_rels/workbook.xml.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""" & NS & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & NS & "officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>")
                Dim sb As New Text.StringBuilder("<?xml version=""1.0"" encoding=""UTF-8""?><worksheet xmlns=""" & NS & "spreadsheetml/2006/main""><sheetData>")
                For Each r In rows
                    sb.Append("<row>")
                    For Each c In r
                        Dim d As Decimal
                        If c <> "" AndAlso Decimal.TryParse(c.Replace(",", ""), d) AndAlso Not c.StartsWith("0") Then
                            sb.Append("<c><v>" & d.ToString(Globalization.CultureInfo.InvariantCulture) & "</v></c>")
                        Else
                            sb.Append("<c t=""inlineStr""><is><t>" & Security.SecurityElement.Escape(c) & "</t></is></c>")
                        End If
                    Next
                    sb.Append("</row>")
                Next
                put("xl/worksheets/sheet1.xml", sb.Append("</sheetData></worksheet>").ToString())
            End Using
        End Sub
    End Module
End Namespace
Namespace DevExpress.XtraPrinting
    Public Class XtraPageSettings
        Public Property Landscape As Boolean
        Public Property LeftMargin As Integer
        Public Property TopMargin As Integer
        Public Property RightMargin As Integer
        Public Property BottomMargin As Integer
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.A4
    End Class
    Public Class PrintingDocument
        Public Property ScaleFactor As Single = 1
        Public Property AutoFitToPagesWidth As Integer
        Public Property Name As String = ""
    End Class
    Public Class PrintingSystem
        Inherits Component
        Public ReadOnly Property PageSettings As New XtraPageSettings
        Public ReadOnly Property Document As New PrintingDocument
        Friend ReadOnly Links As New List(Of PrintableComponentLink)
        ''' <summary>
        ''' Only links whose component is a grid with a column view contribute rows, and each grid's
        ''' rows are followed by one empty row. DevExpress exports the document built from the
        ''' links, which can come from any printable component.
        ''' </summary>
        Private Function Rows() As List(Of String())
            Dim r As New List(Of String())
            For Each l In Links
                Dim g = TryCast(l.Component, XtraGrid.GridControl)
                If g IsNot Nothing AndAlso TypeOf g.MainView Is XtraGrid.Views.Base.ColumnView Then r.AddRange(DirectCast(g.MainView, XtraGrid.Views.Base.ColumnView).ExportRows()) : r.Add({})
            Next
            Return r
        End Function
        Public Sub ExportToCsv(f As String)
            IO.File.WriteAllLines(f, Rows().Select(Function(r) String.Join(",", r)), Text.Encoding.UTF8)
        End Sub
        Public Sub ExportToXls(f As String)
            ' This writes tab-separated UTF-8 text under the given file name rather than a binary
            ' Excel workbook. DevExpress writes a real XLS file.
            IO.File.WriteAllLines(f, Rows().Select(Function(r) String.Join(vbTab, r)), Text.Encoding.UTF8)
        End Sub
        Public Sub ExportToXlsx(f As String)
            XlsxWriter.Write(f, Rows())
        End Sub
    End Class
    Public Class PrintableComponentLink
        Inherits Component
        Public Property Component As Object
        Public Property PrintingSystem As PrintingSystem
        Public Property Landscape As Boolean
        ''' <summary>
        ''' This does nothing in this stub. DevExpress builds the printable document from Component
        ''' here.
        ''' </summary>
        Public Sub CreateDocument()
        End Sub
        ''' <summary>
        ''' No window opens in this stub. DevExpress shows a print preview of the created document.
        ''' </summary>
        Public Sub ShowPreview()
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraPrintingLinks
    Public Class CompositeLink
        Inherits XtraPrinting.PrintableComponentLink
        Public ReadOnly Property Links As New LinkCollection(Me)
        Public Property BreakSpace As Integer
        ''' <summary>
        ''' This only copies the child links into the list that the PrintingSystem export methods
        ''' read, and no pages are laid out. DevExpress composes the child documents into one
        ''' printable document here.
        ''' </summary>
        Public Overloads Sub CreateDocument()
            If PrintingSystem Is Nothing Then Return
            PrintingSystem.Links.Clear() : PrintingSystem.Links.AddRange(Links)
        End Sub
        Public Class LinkCollection
            Inherits ObjectModel.Collection(Of XtraPrinting.PrintableComponentLink)
            Private mOwner As CompositeLink
            Friend Sub New(o As CompositeLink)
                mOwner = o
            End Sub
            Protected Overrides Sub InsertItem(i As Integer, l As XtraPrinting.PrintableComponentLink)
                MyBase.InsertItem(i, l)
                If mOwner.PrintingSystem IsNot Nothing Then mOwner.CreateDocument()
            End Sub
        End Class
    End Class
End Namespace
