' A double-buffered control that draws a horizontal strip of image tabs and tracks hover and
' selection. Tabs live in a dictionary keyed by name. Add and Remove update a running width, then
' call MakeUp, which lays out the rectangles left to right. The mouse handlers store the pointer
' position and repaint. Paint draws each tab's hover or up image, then the selected tab's down
' image on top. A click picks the tab under the pointer and raises SelectItem through SetItem.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Public Class ucMBookTabs
    Public Structure faTab
        Dim name As String
        Dim imageUp As Image
        Dim imageIn As Image
        Dim imageDn As Image
        Dim rect As Rectangle
    End Structure
    Public Event SelectItem(ByVal key As String)
    Public Delegate Sub SelectItemDelegate(ByVal key As String)

    ''' <summary>
    ''' The key equals faTab.name, so adding a name twice makes Dictionary.Add throw
    ''' ArgumentException.
    ''' </summary>
    Private faTabList As New Dictionary(Of String, faTab)
    Property SelectedTabName As String = ""
    Property ImageInterval As Integer = 0
    Private mouseOn As Boolean = False
    Private mouseOnX As Integer = 0
    Private mouseOnY As Integer = 0
    Private tabsWidth As Integer = 0

    Sub New()
        MyBase.New()

        InitializeComponent()
        DoubleBuffered = True
    End Sub
    ''' <summary>
    ''' Uses one image for the up, hover and down states.
    ''' </summary>
    Function Add(ByVal strName As String, ByVal image As Image) As Boolean
        Add = Add(strName, image, image, image)
    End Function
    Function Add(ByVal strName As String, ByVal imgUp As Image, ByVal imgIn As Image, ByVal imgDn As Image) As Boolean
        Dim i As faTab

        i.name = strName
        i.imageDn = imgDn
        i.imageIn = imgIn
        i.imageUp = imgUp
        faTabList.Add(strName, i)
        ' tabsWidth adds up only the up-image widths; ImageInterval is not counted.
        tabsWidth += imgUp.Width
        Return MakeUp()
    End Function
    Sub Remove(ByVal strName As String)
        Dim item As faTab

        item = faTabList.Item(strName)
        If Not item.name.Length > 0 Then
            Exit Sub
        End If
        tabsWidth -= item.imageUp.Width
        faTabList.Remove(strName)
        MakeUp()
    End Sub
    Sub Clear(ByVal strKey As String)
        tabsWidth = 0
        faTabList.Clear()
    End Sub

    ''' <summary>
    ''' Example: widths 40 and 50 with ImageInterval 5 give rectangles starting at x=0 and x=45.
    ''' </summary>
    Private Function MakeUp() As Boolean
        Dim x As Integer = 0
        ' Looping over a snapshot of the keys lets the loop replace entries without enumerating
        ' the live key collection.
        For Each k As String In faTabList.Keys.ToList()
            Dim t As faTab = faTabList(k)
            t.rect = New Rectangle(x, 0, t.imageUp.Width, t.imageUp.Height)
            ' faTab is a structure, so the changed copy must be written back, or the stored rect
            ' would stay unchanged.
            faTabList(k) = t
            x += t.rect.Width + ImageInterval
        Next
        Me.Invalidate()
        Return True
    End Function

    Sub SetItem(ByVal strKey As String)

        SelectedTabName = strKey
        RaiseEvent SelectItem(strKey)
        ' Refresh repaints at once, so the down image appears as soon as the event handlers
        ' return.
        Me.Refresh()
    End Sub

    Private Sub ucFabTabs_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Dim item As faTab
        Dim retTabName As String
        Dim ex As Exception

        retTabName = ""
        ' Walking in reverse means the last match found is the earliest-added tab, so where
        ' rectangles overlap (negative ImageInterval) that tab wins.
        For Each item In faTabList.Values.Reverse()
            If item.rect.Contains(e.X, e.Y) Then
                Try
                    If item.name = SelectedTabName Then
                        retTabName = item.name
                        Continue For
                    End If
                    retTabName = item.name
                Catch ex
                End Try
            End If
        Next
        ' A click on empty space leaves the selection as it is; clicking the selected tab raises
        ' SelectItem again.
        If retTabName <> "" Then
            SetItem(retTabName)
        End If
    End Sub
    Private Sub ucFabTabs_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        mouseOn = True
    End Sub

    Private Sub ucFabTabs_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' Coordinates at Integer.MinValue lie inside no tab, so no hover image shows after the
        ' pointer leaves.
        mouseOnX = Integer.MinValue
        mouseOnY = Integer.MinValue
        Me.Refresh()
        mouseOn = False
    End Sub

    Private Sub ucFabTabs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If mouseOn Then
            mouseOnX = e.X
            mouseOnY = e.Y
            Me.Refresh()
        End If
    End Sub
    Private Sub ucFabTabs_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim i As faTab

        e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        If Not BackgroundImage Is Nothing Then
            e.Graphics.DrawImageUnscaled(BackgroundImage, 0, 0)
        End If

        ' Reverse order paints earlier-added tabs over later ones, which matches the click
        ' priority.
        For Each i In faTabList.Values.Reverse()
            If mouseOn And i.rect.Contains(mouseOnX, mouseOnY) Then
                e.Graphics.DrawImage(i.imageIn, i.rect)
            Else
                e.Graphics.DrawImage(i.imageUp, i.rect)
            End If
        Next
        ' The selected tab is drawn last, so its down image covers whatever up or hover image was
        ' just drawn there.
        If SelectedTabName <> "" AndAlso faTabList.ContainsKey(SelectedTabName) Then
            e.Graphics.DrawImage(faTabList.Item(SelectedTabName).imageDn, faTabList.Item(SelectedTabName).rect)
        End If
    End Sub
End Class
