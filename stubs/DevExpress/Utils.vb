' Stands in for DevExpress (Utils, Data, LookAndFeel namespaces), built on System.Windows.Forms.
Imports System.ComponentModel
Namespace DevExpress.Utils
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum
    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum
    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum
    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
    End Class
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean
    End Class
    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Image As Image
        Public Property GradientMode As Drawing2D.LinearGradientMode
        Public Property ImageAlign As ContentAlignment
        ''' <summary>
        ''' Fills with BackColor only and draws nothing when BackColor is empty. BackColor2 and
        ''' GradientMode are ignored here, whereas DevExpress paints a gradient from BackColor to
        ''' BackColor2 when the second color is set.
        ''' </summary>
        Public Sub DrawBackground(cache As Drawing.GraphicsCache, r As Rectangle)
            If Not BackColor.IsEmpty Then FillRectangle(cache, r)
        End Sub
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        ''' <summary>
        ''' Copies only BackColor, ForeColor, Font and BorderColor. DevExpress's Assign also copies
        ''' BackColor2, the gradient mode, the image, Options and TextOptions.
        ''' </summary>
        Public Sub Assign(a As AppearanceObject)
            BackColor = a.BackColor : ForeColor = a.ForeColor : Font = a.Font : BorderColor = a.BorderColor
        End Sub
        ''' <summary>
        ''' Line alignment is always centred and WordWrap is not applied, unlike DevExpress, which
        ''' also builds the format from VAlignment and WordWrap.
        ''' </summary>
        Public Function GetStringFormat() As StringFormat
            Dim f As New StringFormat
            f.Alignment = If(TextOptions.HAlignment = HorzAlignment.Far, StringAlignment.Far, If(TextOptions.HAlignment = HorzAlignment.Center, StringAlignment.Center, StringAlignment.Near))
            f.LineAlignment = StringAlignment.Center
            Return f
        End Function
        Public Sub DrawString(cache As Drawing.GraphicsCache, text As String, r As Rectangle)
            Using b As New SolidBrush(If(ForeColor.IsEmpty, Color.Black, ForeColor))
                cache.Graphics.DrawString(text, If(Font, Control.DefaultFont), b, r, GetStringFormat())
            End Using
        End Sub
        Public Sub FillRectangle(cache As Drawing.GraphicsCache, r As Rectangle)
            Using b As New SolidBrush(If(BackColor.IsEmpty, Color.White, BackColor))
                cache.Graphics.FillRectangle(b, r)
            End Using
        End Sub
    End Class
    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class
    Public Class AppearanceDefault
        Inherits AppearanceObject
    End Class
    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(k As Keys)
            Key = k
        End Sub
    End Class
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Function GetDisplayText(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If FormatString <> "" AndAlso TypeOf v Is IFormattable Then
                Dim f = FormatString
                If f.Contains("{") Then Return String.Format(f, v)
                Return DirectCast(v, IFormattable).ToString(f, Nothing)
            End If
            Return v.ToString()
        End Function
    End Class
    Public Class DXMouseEventArgs
        Inherits MouseEventArgs
        Public Property Handled As Boolean
        Public Sub New(b As MouseButtons, clicks As Integer, x As Integer, y As Integer, delta As Integer)
            MyBase.New(b, clicks, x, y, delta)
        End Sub
        Public Shared Function GetMouseArgs(e As EventArgs) As DXMouseEventArgs
            Dim m = TryCast(e, MouseEventArgs)
            If m Is Nothing Then Return New DXMouseEventArgs(MouseButtons.None, 0, 0, 0, 0)
            Return New DXMouseEventArgs(m.Button, m.Clicks, m.X, m.Y, m.Delta)
        End Function
    End Class
End Namespace
Namespace DevExpress.Utils.Drawing
    Public Class GraphicsCache
        Public ReadOnly Property Graphics As Graphics
        Public Sub New(g As Graphics)
            Graphics = g
        End Sub
        ''' <summary>
        ''' Creates a new brush on every call and keeps no reference to it, whereas the DevExpress
        ''' cache reuses brushes per color and disposes of them itself.
        ''' </summary>
        Public Function GetSolidBrush(c As Color) As Brush
            Return New SolidBrush(c)
        End Function
        Public Sub FillRectangle(b As Brush, r As Rectangle)
            Graphics.FillRectangle(b, r)
        End Sub
    End Class
    Public Enum ObjectState
        Normal
        Hot
        Pressed
        Disabled
        Selected
    End Enum
End Namespace
Namespace DevExpress.Utils.Menu
    Public Class DXMenuItem
        Public Property Caption As String
        Public Event Click As EventHandler
        Public Sub New(Optional caption As String = "", Optional click As EventHandler = Nothing)
            Me.Caption = caption
            If click IsNot Nothing Then AddHandler Me.Click, click
        End Sub
        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum
    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean
        Public Property SkinName As String = ""
        ''' <summary>
        ''' Only records the name. DevExpress's SetSkinStyle also sets Style to Skin and
        ''' UseDefaultLookAndFeel to False, so those two properties keep their old values here.
        ''' </summary>
        Public Sub SetSkinStyle(name As String)
            SkinName = name
        End Sub
    End Class
End Namespace
Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum
    Public Enum SummaryItemType
        Sum
        Min
        Max
        Count
        Average
        Custom
        None
    End Enum
    Public Enum CustomSummaryProcess
        Start
        Calculate
        Finalize
    End Enum
    Public Class CustomSummaryEventArgs
        Inherits EventArgs
        Public Property SummaryProcess As CustomSummaryProcess
        Public Property TotalValue As Object
        Public Property FieldValue As Object
        Public Property RowHandle As Integer
        Public Property Item As Object
        Public Property GroupRowHandle As Integer
        Public Property TotalValueReady As Boolean
        Public ReadOnly Property IsTotalSummary As Boolean
            Get
                Return GroupRowHandle = 0
            End Get
        End Property
        Public ReadOnly Property IsGroupSummary As Boolean
            Get
                Return Not IsTotalSummary
            End Get
        End Property
    End Class
    Public Delegate Sub CustomSummaryEventHandler(sender As Object, e As CustomSummaryEventArgs)
End Namespace
Namespace DevExpress.Utils
    Public Class AppearanceSet
        Public ReadOnly Property Background As New AppearanceObject
        Public ReadOnly Property BandPanel As New AppearanceObject
        Public ReadOnly Property Button As New AppearanceObject
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property CustomizationFormHint As New AppearanceObject
        Public ReadOnly Property DetailTip As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupHeader As New AppearanceObject
        Public ReadOnly Property GroupHeaderActive As New AppearanceObject
        Public ReadOnly Property GroupHeaderHotTracked As New AppearanceObject
        Public ReadOnly Property GroupHeaderPressed As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property HeaderDisabled As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property Hint As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property Item As New AppearanceObject
        Public ReadOnly Property ItemActive As New AppearanceObject
        Public ReadOnly Property ItemHotTracked As New AppearanceObject
        Public ReadOnly Property ItemPressed As New AppearanceObject
        Public ReadOnly Property LinkDropTarget As New AppearanceObject
        Public ReadOnly Property NavigationPaneHeader As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class
End Namespace
