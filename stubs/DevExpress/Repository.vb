' Stands in for DevExpress XtraEditors.Repository (editor settings shared by editors and grid columns).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public Property Name As String = ""
        Public Property NullText As String = ""
        Public Property [ReadOnly] As Boolean
        Public Property Enabled As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property ExportMode As Integer
        Public Property OwnerEdit As Control
        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Friend Sub RaiseChanged(s As Object, e As EventArgs)
            RaiseEvent EditValueChanged(s, e)
        End Sub
        Friend Sub RaiseChanging(s As Object, e As ChangingEventArgs)
            RaiseEvent EditValueChanging(s, e)
        End Sub
        Public Overridable Function GetDisplayText(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return NullText
            Return DisplayFormat.GetDisplayText(v)
        End Function
        ''' <summary>
        ''' BeginInit does nothing in this stub, so property changes made between BeginInit and
        ''' EndInit take effect at once; in DevExpress the item holds back change updates until
        ''' EndInit. Here EndInit only pushes settings into an owner TextEdit whose handle already
        ''' exists, and other owners are not told anything.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim t = TryCast(OwnerEdit, TextEdit)
            If t IsNot Nothing AndAlso t.IsHandleCreated Then t.ApplyProps()
        End Sub
    End Class
    Public Class RepositoryItemCollection
        Inherits ObjectModel.Collection(Of RepositoryItem)
        Public Sub AddRange(a As RepositoryItem())
            For Each o In a : Add(o) : Next
        End Sub
    End Class
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property MaxLength As Integer
        Public Property PasswordChar As Char
        Public Property CharacterCasing As CharacterCasing
        Public Property TextEditStyle As TextEditStyles
        Public Property ValidateOnEnterKey As Boolean
        Public Property ButtonsStyle As BorderStyles
        Public Event ButtonClick As ButtonPressedEventHandler
        Friend Sub RaiseButtonClick(s As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(s, e)
        End Sub
        Friend Overridable Function FormatEditValue(v As Object, editing As Boolean) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If Mask.MaskType = XtraEditors.Mask.MaskType.Numeric AndAlso IsNumeric(v) Then
                If editing Then Return CDec(v).ToString(If(Mask.EditMask.ToLower().StartsWith("n") OrElse Mask.EditMask.ToLower().StartsWith("f"), "0." & New String("#"c, 8), "0"))
                Return CDec(v).ToString(If(Mask.EditMask = "", "n0", Mask.EditMask))
            End If
            If Not editing AndAlso DisplayFormat.FormatString <> "" Then Return DisplayFormat.GetDisplayText(v)
            Return v.ToString()
        End Function
        Friend Overridable Function ParseText(t As String) As Object
            If Mask.MaskType = XtraEditors.Mask.MaskType.Numeric Then
                Dim d As Decimal
                If Decimal.TryParse(t.Replace(",", "").Replace("%", ""), d) Then Return d
                Return 0D
            End If
            Return t
        End Function
        Public Overrides Function GetDisplayText(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return NullText
            If Mask.UseMaskAsDisplayFormat Then Return FormatEditValue(v, False)
            Return MyBase.GetDisplayText(v)
        End Function
    End Class
    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Property ScrollBars As ScrollBars
        Public Property WordWrap As Boolean = True
    End Class
    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
    End Class
    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property PopupFormMinSize As Size
        Public Property PopupFormSize As Size
        Public Property ShowPopupCloseButton As Boolean = True
        Public Property CloseUpKey As KeyShortcut
        Public Property ShowDropDown As Integer
        Public Property PopupSizeable As Boolean = True
        Public Event QueryPopUp As CancelEventHandler
        Friend Sub RaiseQueryPopUp(s As Object, e As CancelEventArgs)
            RaiseEvent QueryPopUp(s, e)
        End Sub
        Public Sub New()
            Buttons.Add(New EditorButton(ButtonPredefines.Combo))
        End Sub
    End Class
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property DropDownRows As Integer = 7
        Public Property Sorted As Boolean
        Public Event SelectedIndexChanged As EventHandler
        Friend Sub RaiseSelectedIndexChanged(s As Object, e As EventArgs)
            RaiseEvent SelectedIndexChanged(s, e)
        End Sub
        Public Overrides Function GetDisplayText(v As Object) As String
            Dim i = Items.IndexOfValue(v)
            If i >= 0 Then Return Items(i).ToString()
            Return MyBase.GetDisplayText(v)
        End Function
    End Class
    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
        Public Property SmallImages As Object
        Public Property LargeImages As Object
        Public Property GlyphAlignment As HorzAlignment
        Public Property HighlightedItemStyle As XtraEditors.HighlightStyle
    End Class
    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class
    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
        Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default
        Public Property VistaEditTime As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowToday As Boolean = True
        Public Property NullDate As Object
        Public Property ShowClear As Boolean = True
        Public Property MinValue As Date
        Public Property MaxValue As Date
        ''' <summary>
        ''' When neither a display format string nor an edit mask is set, dates show as yyyy-MM-dd
        ''' here, whereas DevExpress uses the current culture's short date pattern by default.
        ''' </summary>
        Public Overrides Function GetDisplayText(v As Object) As String
            If TypeOf v Is Date Then Return CDate(v).ToString(If(DisplayFormat.FormatString <> "", DisplayFormat.FormatString, If(Mask.EditMask <> "", Mask.EditMask, "yyyy-MM-dd")))
            Return MyBase.GetDisplayText(v)
        End Function
    End Class
    ' Lookup editors: DataSource rows, ValueMember kept as EditValue, DisplayMember shown. Setting the source it already holds keeps rows and focus.
    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase
        Private mDS As Object
        Public Property DataSource As Object
            Get
                Return mDS
            End Get
            Set(v As Object)
                If v IsNot mDS Then mDS = v : OnDataSourceSet()
            End Set
        End Property
        Friend Overridable Sub OnDataSourceSet()
        End Sub
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public Property ShowFooter As Boolean = True
        Public Property ShowHeader As Boolean = True
        Public Property BestFitMode As Integer
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public Property ImmediatePopup As Boolean
        Friend Function List() As IList
            Dim ds = DataSource
            If TypeOf ds Is DataTable Then Return DirectCast(ds, DataTable).DefaultView
            If TypeOf ds Is DataSet AndAlso DirectCast(ds, DataSet).Tables.Count > 0 Then Return DirectCast(ds, DataSet).Tables(0).DefaultView
            Return TryCast(ds, IList)
        End Function
        Public ReadOnly Property RowCount As Integer
            Get
                Dim l = List()
                Return If(l Is Nothing, 0, l.Count)
            End Get
        End Property
        Friend Function RowView(i As Integer) As Object
            Dim l = List()
            If l Is Nothing OrElse i < 0 OrElse i >= l.Count Then Return Nothing
            Return l(i)
        End Function
        Public Function GetDataSourceValue(field As String, rowIndex As Integer) As Object
            Dim r = RowView(rowIndex)
            If r Is Nothing Then Return Nothing
            If field = "" Then Return r
            If TypeOf r Is DataRowView Then
                Dim rv = DirectCast(r, DataRowView)
                Return If(rv.Row.Table.Columns.Contains(field), rv(field), Nothing)
            End If
            Dim p = TypeDescriptor.GetProperties(r).Find(field, True)
            Return If(p Is Nothing, Nothing, p.GetValue(r))
        End Function
        Public Function GetDataSourceRowByKeyValue(v As Object) As Object
            Return RowView(IndexOfValue(v))
        End Function
        Friend Function IndexOfValue(v As Object) As Integer
            If v Is Nothing OrElse IsDBNull(v) Then Return -1
            For i = 0 To RowCount - 1
                If XtraEditors.Same(GetDataSourceValue(ValueMember, i), v) Then Return i
            Next
            Return -1
        End Function
        Public Function GetDisplayValueByKeyValue(v As Object) As Object
            Dim i = IndexOfValue(v)
            Return If(i < 0, Nothing, GetDataSourceValue(DisplayMember, i))
        End Function
        Public Overrides Function GetDisplayText(v As Object) As String
            Dim i = IndexOfValue(v)
            If i >= 0 Then Return XtraEditors.ToStr(GetDataSourceValue(DisplayMember, i))
            Return If(v Is Nothing OrElse IsDBNull(v), NullText, "")
        End Function
        Friend Overridable ReadOnly Property ShowHeaderCore As Boolean
            Get
                Return ShowHeader
            End Get
        End Property
        Friend Overridable Function PopupColumns() As List(Of Tuple(Of String, String, Integer))
            Dim r As New List(Of Tuple(Of String, String, Integer))
            Dim l = List()
            If TypeOf l Is DataView Then
                For Each c As DataColumn In DirectCast(l, DataView).Table.Columns : r.Add(Tuple.Create(c.ColumnName, c.Caption, 80)) : Next
            End If
            Return r
        End Function
    End Class
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase
        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property DropDownRows As Integer = 7
        Public Property ShowLines As Boolean = True
        Public Property AutoSearchColumnIndex As Integer
        Public Property SearchMode As Integer
        Public Sub PopulateColumns()
            Columns.Clear()
            Dim l = List()
            If TypeOf l Is DataView Then
                For Each c As DataColumn In DirectCast(l, DataView).Table.Columns : Columns.Add(New LookUpColumnInfo(c.ColumnName, c.Caption)) : Next
            End If
        End Sub
        Friend Overrides Function PopupColumns() As List(Of Tuple(Of String, String, Integer))
            If Columns.Count = 0 Then Return MyBase.PopupColumns()
            Return Columns.Where(Function(c) c.Visible).Select(Function(c) Tuple.Create(c.FieldName, c.Caption, c.Width * 4)).ToList()
        End Function
    End Class
    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemLookUpEditBase
        Private mView As XtraGrid.Views.Grid.GridView
        Public Property View As XtraGrid.Views.Grid.GridView
            Get
                If mView Is Nothing Then View = New XtraGrid.Views.Grid.GridView
                Return mView
            End Get
            Set(v As XtraGrid.Views.Grid.GridView)
                mView = v : v.mLookup = Me
            End Set
        End Property
        Friend Overrides Sub OnDataSourceSet()
            View.OnDataSourceChanged()
        End Sub
        Friend Overrides ReadOnly Property ShowHeaderCore As Boolean
            Get
                Return True
            End Get
        End Property
        Friend Overrides Function PopupColumns() As List(Of Tuple(Of String, String, Integer))
            Dim cs = View.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            If cs.Count = 0 Then Return MyBase.PopupColumns()
            Return cs.Select(Function(c) Tuple.Create(c.FieldName, c.GetCaption(), c.Width)).ToList()
        End Function
    End Class
    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase
        Private mPopup As PopupContainerControl
        Public Property PopupControl As PopupContainerControl
            Get
                Return mPopup
            End Get
            Set(v As PopupContainerControl)
                mPopup = v : If v IsNot Nothing Then v.Visible = False
            End Set
        End Property
        Public Event QueryResultValue As QueryResultValueEventHandler
        Friend Sub RaiseQueryResultValue(s As Object, e As QueryResultValueEventArgs)
            RaiseEvent QueryResultValue(s, e)
        End Sub
    End Class
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property Caption As String
        Public Property CheckStyle As CheckStyles
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property ValueGrayed As Object
        Public Property NullStyle As Integer
        Public Property GlyphAlignment As HorzAlignment
        Public Property AutoWidth As Boolean
        Public Property ImageIndexChecked As Integer = -1
        Public Property ImageIndexUnchecked As Integer = -1
        Public Property Images As Object
        Public Property AllowGrayed As Boolean
        Public Property PictureGrayed As Image
        Public Property PictureChecked As Image
        Public Property PictureUnchecked As Image
        Public Event CheckedChanged As EventHandler
        Friend Sub RaiseCheckedChanged(s As Object, e As EventArgs)
            RaiseEvent CheckedChanged(s, e)
        End Sub
    End Class
    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New RadioGroupItemCollection
        Public Property Columns As Integer
    End Class
    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public Property ProgressViewStyle As ProgressViewStyle
        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100
        Public Property ShowTitle As Boolean
        Public Property PercentView As Boolean = True
        Public Property [Step] As Integer = 10
        Public Property StartColor As Color
        Public Property EndColor As Color
    End Class
End Namespace
