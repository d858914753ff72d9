' Stands in for DevExpress XtraEditors (editors, repository items, masks), built on System.Windows.Forms.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum
    Public Enum ImageLocation
        [Default]
        MiddleCenter
        MiddleLeft
        MiddleRight
        TopCenter
        BottomCenter
    End Enum
    Public Enum HighlightStyle
        [Default]
        Standard
        Skinned
    End Enum
    Friend Module Ap
        Sub Apply(c As Control, a As AppearanceObject)
            If a Is Nothing Then Return
            If Not a.BackColor.IsEmpty Then c.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then c.ForeColor = a.ForeColor
            If a.Font IsNot Nothing Then c.Font = a.Font
        End Sub
        Function ToStr(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return v.ToString()
        End Function
        Function Same(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            Return a.Equals(b) OrElse a.ToString() = b.ToString()
        End Function
    End Module
    Public Class LabelControl
        Inherits Label
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        ''' <summary>
        ''' AutoSizeMode only decides wrapping in OnPaint here, where Vertical lets the text wrap.
        ''' The label is never resized to fit its text, whereas DevExpress's LabelControl grows
        ''' horizontally or vertically under these modes. LineVisible likewise draws nothing in this
        ''' stub, while DevExpress draws a line beside the text.
        ''' </summary>
        Public Property AutoSizeMode As LabelAutoSizeMode
        Public Property AllowHtmlString As Boolean
        Public Property LineVisible As Boolean
        Public Shadows Property BorderStyle As BorderStyles
        Public Shadows Property ImageAlignToText As Integer
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim a = Appearance, r = ClientRectangle
            If Not a.BackColor.IsEmpty Then Using b As New SolidBrush(a.BackColor) : e.Graphics.FillRectangle(b, r) : End Using
            If Image IsNot Nothing Then e.Graphics.DrawImage(Image, 0, 0)
            Dim f As New StringFormat With {.LineAlignment = If(a.TextOptions.VAlignment = VertAlignment.Top, StringAlignment.Near, StringAlignment.Center)}
            f.Alignment = If(a.TextOptions.HAlignment = HorzAlignment.Far, StringAlignment.Far, If(a.TextOptions.HAlignment = HorzAlignment.Center, StringAlignment.Center, StringAlignment.Near))
            If a.TextOptions.WordWrap <> WordWrap.Wrap AndAlso AutoSizeMode <> LabelAutoSizeMode.Vertical Then f.FormatFlags = StringFormatFlags.NoWrap
            Dim t = Text
            ' HTML tags are stripped, not rendered. With AllowHtmlString on, DevExpress draws
            ' formatting tags such as bold or color as styles, while this stub paints only the
            ' plain text between them.
            If AllowHtmlString Then t = System.Text.RegularExpressions.Regex.Replace(t, "<[^>]*>", "")
            Using b As New SolidBrush(If(Enabled, If(a.ForeColor.IsEmpty, ForeColor, a.ForeColor), SystemColors.GrayText))
                e.Graphics.DrawString(t, If(a.Font, Font), b, Rectangle.FromLTRB(r.Left + Padding.Left, r.Top + Padding.Top, r.Right - Padding.Right, r.Bottom - Padding.Bottom), f)
            End Using
            If BorderStyle <> BorderStyles.NoBorder AndAlso BorderStyle <> BorderStyles.Default Then ControlPaint.DrawBorder(e.Graphics, r, Color.Gray, ButtonBorderStyle.Solid)
        End Sub
        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            If Appearance.BackColor.A < 255 Then MyBase.OnPaintBackground(e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class SimpleButton
        Inherits Button
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Property ButtonStyle As BorderStyles
        Public Property ImageLocation As ImageLocation
        ''' <summary>
        ''' AllowFocus is stored but never read, so this button still takes focus when clicked or
        ''' tabbed to. In DevExpress, False keeps the button from receiving focus.
        ''' </summary>
        Public Property AllowFocus As Boolean = True
        Protected Overrides Sub OnCreateControl()
            Ap.Apply(Me, Appearance) : MyBase.OnCreateControl()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Shadows Property BorderStyle As BorderStyles
        Public Property ContentImage As Image
        Protected Overrides Sub OnCreateControl()
            Ap.Apply(Me, Appearance) : MyBase.OnCreateControl()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ContentImage IsNot Nothing Then e.Graphics.DrawImage(ContentImage, 0, 0)
            If BorderStyle <> BorderStyles.NoBorder Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, If(Appearance.BorderColor.IsEmpty, Color.Gray, Appearance.BorderColor), ButtonBorderStyle.Solid)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class GroupControl
        Inherits PanelControl
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawString(Text, If(AppearanceCaption.Font, Font), Brushes.Black, 4, 2)
        End Sub
    End Class
    Public Class PopupContainerControl
        Inherits PanelControl
        Friend Owner As PopupBaseEdit
        Public ReadOnly Property OwnerEdit As PopupContainerEdit
            Get
                Return TryCast(Owner, PopupContainerEdit)
            End Get
        End Property
    End Class

    ' Text editor: a TextBox holding EditValue; buttons sit inside it at the right.
    Public Class TextEdit
        Inherits TextBox
        Implements ISupportInitialize
        Protected mProps As RepositoryItemTextEdit
        Protected mValue As Object
        Protected mLock As Boolean
        Private mLeaving As Boolean
        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Sub New()
            mProps = CreateProperties()
            mProps.OwnerEdit = Me
        End Sub
        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function
        Friend Sub UseProperties(ri As RepositoryItemTextEdit)
            mProps = ri
        End Sub
        Friend Sub InitValue(v As Object)
            mValue = v : mLock = True : Text = FormatValue(v) : mLock = False : IsModified = False
        End Sub
        Friend ReadOnly Property IsPopupOpenAny As Boolean
            Get
                Return TypeOf Me Is PopupBaseEdit AndAlso DirectCast(Me, PopupBaseEdit).IsPopupOpen
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return mProps
            End Get
        End Property
        Public Shadows Property BorderStyle As BorderStyles
        ''' <summary>
        ''' EnterMoveNextControl is stored but never read here, so Enter does not move focus.
        ''' DevExpress editors move to the next control in tab order when it is True.
        ''' </summary>
        Public Property EnterMoveNextControl As Boolean
        Public Property IsModified As Boolean
        Public Overridable Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(v As Object)
                SetValue(v, True)
            End Set
        End Property
        Protected Function SetValue(v As Object, updateText As Boolean) As Boolean
            If Same(v, mValue) AndAlso (Not updateText OrElse Text = FormatValue(v)) Then Return True
            Dim ce As New ChangingEventArgs(mValue, v)
            RaiseEvent EditValueChanging(Me, ce) : mProps.RaiseChanging(Me, ce)
            If ce.Cancel Then
                mLock = True : Text = FormatValue(mValue) : mLock = False
                Return False
            End If
            mValue = ce.NewValue
            If updateText Then mLock = True : Text = FormatValue(mValue) : mLock = False
            OnEditValueChanged()
            Return True
        End Function
        Protected Overridable Sub OnEditValueChanged()
            IsModified = True
            RaiseEvent EditValueChanged(Me, EventArgs.Empty) : mProps.RaiseChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overridable Function FormatValue(v As Object) As String
            Return mProps.FormatEditValue(v, Focused AndAlso Not mLeaving)
        End Function
        Protected Overridable Function ParseText(t As String) As Object
            Return mProps.ParseText(t)
        End Function
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not mLock Then SetValue(ParseText(Text), False)
        End Sub
        ' Setting Text sets EditValue, also when the text is already the same (no TextChanged then).
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                If Not mLock Then SetValue(ParseText(Text), False)
            End Set
        End Property
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) Then Return
            If mProps.TextEditStyle <> TextEditStyles.Standard Then e.Handled = True : Return
            ' A numeric mask only filters keystrokes in this stub: digits, minus, and a point
            ' unless the mask ends in 0 or is "d". DevExpress's mask engine also rejects input
            ' that breaks the mask pattern, and this stub does not enforce the other mask types at
            ' all.
            If mProps.Mask.MaskType = Mask.MaskType.Numeric AndAlso Not (Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "-"c OrElse (e.KeyChar = "."c AndAlso Not mProps.Mask.EditMask.ToLower().EndsWith("0") AndAlso mProps.Mask.EditMask.ToLower() <> "d")) Then e.Handled = True
        End Sub
        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            If mProps.Mask.MaskType = Mask.MaskType.Numeric Then mLock = True : Text = mProps.FormatEditValue(mValue, True) : mLock = False
        End Sub
        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            ' The editor's own display text; Focused is still True while Leave is raised.
            mLeaving = True : mLock = True : Text = FormatValue(mValue) : mLock = False : mLeaving = False
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ApplyProps()
        End Sub
        Friend Overridable Sub ApplyProps()
            Ap.Apply(Me, mProps.Appearance)
            MyBase.ReadOnly = mProps.ReadOnly OrElse mProps.TextEditStyle <> TextEditStyles.Standard
            If mProps.TextEditStyle <> TextEditStyles.Standard Then MyBase.BackColor = If(mProps.Appearance.BackColor.IsEmpty, SystemColors.Window, mProps.Appearance.BackColor)
            If mProps.MaxLength > 0 Then MaxLength = mProps.MaxLength
            If mProps.PasswordChar <> Nothing Then PasswordChar = mProps.PasswordChar
            If mProps.Appearance.TextOptions.HAlignment = HorzAlignment.Far Then TextAlign = HorizontalAlignment.Right
            If mProps.Appearance.TextOptions.HAlignment = HorzAlignment.Center Then TextAlign = HorizontalAlignment.Center
            Controls.Clear()
            For Each b In mProps.Buttons
                If Not b.Visible Then Continue For
                ' Buttons show only a caption or a fixed glyph character chosen by Kind.
                ' EditorButton's Image, ToolTip, Shortcut and Appearance are ignored here, unlike
                ' DevExpress, which draws the image, shows the tooltip and responds to the
                ' shortcut.
                Dim bt As New Button With {.Dock = If(b.IsLeft, DockStyle.Left, DockStyle.Right), .Width = If(b.Width > 0, b.Width, 17), .Text = If(b.Caption <> "", b.Caption, If(b.Kind = ButtonPredefines.Delete, "x", If(b.Kind = ButtonPredefines.Ellipsis, "…", "▼"))), .Enabled = b.Enabled, .Tag = b, .TabStop = False, .FlatStyle = FlatStyle.Flat, .Font = New Font(FontFamily.GenericSansSerif, 6), .Cursor = Cursors.Default}
                bt.FlatAppearance.BorderSize = 0
                AddHandler bt.Click, Sub(s, ev) PerformButtonClick(DirectCast(DirectCast(s, Control).Tag, EditorButton))
                Controls.Add(bt)
            Next
        End Sub
        Public Event ButtonClick As ButtonPressedEventHandler
        Friend Overridable Sub PerformButtonClick(b As EditorButton)
            Dim e As New ButtonPressedEventArgs(b)
            RaiseEvent ButtonClick(Me, e) : mProps.RaiseButtonClick(Me, e)
        End Sub
        Public Overridable Sub Reset()
            EditValue = Nothing
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class ButtonEdit
        Inherits TextEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit
        End Function
    End Class
    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Multiline = True : ScrollBars = ScrollBars.Vertical : AcceptsReturn = True
        End Sub
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit
        End Function
    End Class
    ' Drop-down editors show a popup control under the box.
    Public Class PopupBaseEdit
        Inherits ButtonEdit
        Protected mDrop As ToolStripDropDown
        Public Event QueryPopUp As CancelEventHandler
        Public Event Popup As EventHandler
        Public Event CloseUp As EventHandler
        Protected Overridable Function CreatePopupControl() As Control
            Return Nothing
        End Function
        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return mDrop IsNot Nothing AndAlso mDrop.Visible
            End Get
        End Property
        ' Mono's Close leaves a closed popup as the keyboard capture that takes the form's typing and later clicks;
        ' Escape (its Dismiss) releases it as soon as the popup is closed, however it closes.
        Private Class PopupWindow
            Inherits ToolStripDropDown
            Protected Overrides Sub OnClosed(e As ToolStripDropDownClosedEventArgs)
                MyBase.OnClosed(e)
                ProcessDialogKey(Keys.Escape)
            End Sub
        End Class
        Public Overridable Sub ShowPopup()
            Dim ce As New CancelEventArgs
            RaiseEvent QueryPopUp(Me, ce) : DirectCast(mProps, RepositoryItemPopupBase).RaiseQueryPopUp(Me, ce)
            If ce.Cancel Then Return
            Dim c = CreatePopupControl()
            If c Is Nothing Then Return
            FreePopup()
            ' The control sits in a panel of the popup's own, so that disposing the popup (at the next open or with the
            ' editor) takes the lists it made, while a designer's PopupContainerControl goes back to its form on closing.
            Dim home = If(TypeOf c Is PopupContainerControl, c.Parent, Nothing), p As New Panel With {.Size = c.Size}
            c.Location = Point.Empty : c.Visible = True : p.Controls.Add(c)
            mDrop = New PopupWindow With {.AutoSize = True, .Padding = Padding.Empty}
            Dim h As New ToolStripControlHost(p) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False, .Size = c.Size}
            mDrop.Items.Add(h)
            AddHandler mDrop.Closed, Sub(s, ev)
                                         If home IsNot Nothing Then c.Visible = False : c.Parent = home
                                         OnPopupClosed(c)
                                     End Sub
            RaiseEvent Popup(Me, EventArgs.Empty)
            mDrop.Show(Me, New Point(0, Height))
            c.Focus()
        End Sub
        Protected Overridable Sub OnPopupClosed(c As Control)
            RaiseEvent CloseUp(Me, EventArgs.Empty)
        End Sub
        Public Sub ClosePopup()
            If mDrop IsNot Nothing Then mDrop.Close()
        End Sub
        Private Sub FreePopup()
            If IsPopupOpen Then ClosePopup()
            If mDrop IsNot Nothing Then mDrop.Dispose() : mDrop = Nothing
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then FreePopup()
            MyBase.Dispose(disposing)
        End Sub
        Friend Overrides Sub PerformButtonClick(b As EditorButton)
            MyBase.PerformButtonClick(b)
            If b.Kind = ButtonPredefines.Combo OrElse b.Kind = ButtonPredefines.DropDown Then If IsPopupOpen Then ClosePopup() Else ShowPopup()
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then ShowPopup() : e.Handled = True
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If mProps.TextEditStyle <> TextEditStyles.Standard AndAlso Not mProps.ReadOnly Then ShowPopup()
        End Sub
        Protected Function MakeList(items As IEnumerable, sel As Integer, pick As Action(Of Integer)) As ListBox
            Dim lb As New ListBox With {.IntegralHeight = False, .BorderStyle = Windows.Forms.BorderStyle.FixedSingle, .Font = Font}
            For Each o In items : lb.Items.Add(o) : Next
            lb.Size = New Size(Math.Max(Width, 60), Math.Min(Math.Max(lb.Items.Count, 1), 12) * lb.ItemHeight + 4)
            If sel < lb.Items.Count Then lb.SelectedIndex = sel
            Dim done = Sub()
                           Dim i = lb.SelectedIndex
                           ClosePopup()
                           If i >= 0 Then pick(i)
                       End Sub
            AddHandler lb.MouseClick, Sub(s, ev) done()
            AddHandler lb.KeyDown, Sub(s, ev) If ev.KeyCode = Keys.Enter Then done()
            Return lb
        End Function
    End Class
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler
        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemComboBox
        End Function
        Public Property SelectedIndex As Integer
            Get
                Return Properties.Items.IndexOfValue(mValue)
            End Get
            Set(i As Integer)
                EditValue = If(i >= 0 AndAlso i < Properties.Items.Count, Properties.Items.ValueOf(i), Nothing)
            End Set
        End Property
        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i >= 0, Properties.Items(i), Nothing)
            End Get
            Set(o As Object)
                SelectedIndex = Properties.Items.IndexOf(o)
            End Set
        End Property
        Protected Overrides Function FormatValue(v As Object) As String
            Dim i = Properties.Items.IndexOfValue(v)
            If i >= 0 Then Return ToStr(Properties.Items(i))
            Return MyBase.FormatValue(v)
        End Function
        Protected Overrides Function ParseText(t As String) As Object
            For i = 0 To Properties.Items.Count - 1
                If ToStr(Properties.Items(i)) = t Then Return Properties.Items.ValueOf(i)
            Next
            Return t
        End Function
        Private mLastIdx As Integer = -1
        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            Dim i = SelectedIndex
            If i <> mLastIdx Then
                mLastIdx = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty) : Properties.RaiseSelectedIndexChanged(Me, EventArgs.Empty)
                RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
            End If
        End Sub
        Protected Overrides Function CreatePopupControl() As Control
            Return MakeList(Properties.Items, SelectedIndex, Sub(i) SelectedIndex = i)
        End Function
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If Not e.Alt AndAlso (e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up) AndAlso Properties.Items.Count > 0 AndAlso Not Properties.ReadOnly Then
                SelectedIndex = Math.Max(0, Math.Min(Properties.Items.Count - 1, SelectedIndex + If(e.KeyCode = Keys.Down, 1, -1))) : e.Handled = True : Return
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemImageComboBox
        End Function
    End Class
    Public Class DateEdit
        Inherits PopupBaseEdit
        Public Event DateTimeChanged As EventHandler
        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function
        Public Property DateTime As Date
            Get
                Return If(TypeOf mValue Is Date, CDate(mValue), Date.MinValue)
            End Get
            Set(v As Date)
                EditValue = v
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(v As Object)
                If TypeOf v Is String AndAlso IsDate(v) Then v = CDate(v)
                SetValue(v, True)
            End Set
        End Property
        Protected Overrides Function ParseText(t As String) As Object
            Dim d As Date
            If Date.TryParse(t, d) Then Return d
            If t.Length = 8 AndAlso IsNumeric(t) AndAlso Date.TryParse(t.Substring(0, 4) & "-" & t.Substring(4, 2) & "-" & t.Substring(6), d) Then Return d
            Return If(t = "", Nothing, mValue)
        End Function
        Protected Overrides Function FormatValue(v As Object) As String
            If TypeOf v Is Date Then
                ' With no display format and no mask, dates show as yyyy-MM-dd whatever the
                ' culture. DevExpress's DateEdit instead defaults to the current culture's short
                ' date pattern.
                Dim f = If(Properties.DisplayFormat.FormatString <> "", Properties.DisplayFormat.FormatString, If(Properties.Mask.EditMask <> "", Properties.Mask.EditMask, "yyyy-MM-dd"))
                Return CDate(v).ToString(f)
            End If
            Return ToStr(v)
        End Function
        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Function CreatePopupControl() As Control
            ' A font of the calendar's own: Mono's MonthCalendar draws no days in the form's Korean font.
            Dim mc As New MonthCalendar With {.MaxSelectionCount = 1, .Font = New Font(FontFamily.GenericSansSerif, 8)}
            If TypeOf mValue Is Date Then mc.SetDate(CDate(mValue))
            AddHandler mc.DateSelected, Sub(s, ev)
                                            ClosePopup()
                                            EditValue = ev.Start.Date
                                        End Sub
            Return mc
        End Function
    End Class
    Public Class LookUpEditBase
        Inherits PopupBaseEdit
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEditBase
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemLookUpEditBase
        End Function
        Public Property ItemIndex As Integer
            Get
                Return Properties.IndexOfValue(mValue)
            End Get
            Set(i As Integer)
                EditValue = Properties.GetDataSourceValue(Properties.ValueMember, i)
            End Set
        End Property
        Public Function GetSelectedDataRow() As Object
            Dim i = ItemIndex
            If i < 0 Then Return Nothing
            Return Properties.RowView(i)
        End Function
        Public Overridable Function GetColumnValue(f As String) As Object
            Return Properties.GetDataSourceValue(f, ItemIndex)
        End Function
        Protected Overrides Function FormatValue(v As Object) As String
            Dim i = Properties.IndexOfValue(v)
            If i >= 0 Then Return ToStr(Properties.GetDataSourceValue(Properties.DisplayMember, i))
            Return If(v Is Nothing OrElse IsDBNull(v), Properties.NullText, "")
        End Function
        Protected Overrides Function ParseText(t As String) As Object
            For i = 0 To Properties.RowCount - 1
                If ToStr(Properties.GetDataSourceValue(Properties.DisplayMember, i)) = t Then Return Properties.GetDataSourceValue(Properties.ValueMember, i)
            Next
            Return mValue
        End Function
        Friend Overrides Sub ApplyProps()
            MyBase.ApplyProps()
            mLock = True : Text = FormatValue(mValue) : mLock = False
        End Sub
        Protected Overrides Function CreatePopupControl() As Control
            Dim g As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .AutoGenerateColumns = False, .BackgroundColor = SystemColors.Window}
            Dim cols = Properties.PopupColumns()
            For Each c In cols
                g.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = c.Item1, .HeaderText = c.Item2, .Width = If(c.Item3 > 0, c.Item3, 80)})
            Next
            g.ColumnHeadersVisible = Properties.ShowHeaderCore
            g.BindingContext = New BindingContext : g.DataSource = Properties.DataSource
            g.Size = New Size(Math.Max(Width, If(Properties.PopupFormMinSize.Width > 0, Properties.PopupFormMinSize.Width, 0)), Math.Max(120, Properties.PopupFormMinSize.Height))
            AddHandler g.CellClick, Sub(s, ev)
                                        If ev.RowIndex < 0 Then Return
                                        Dim i = ev.RowIndex
                                        ClosePopup()
                                        ItemIndex = i
                                    End Sub
            Return g
        End Function
    End Class
    Public Class LookUpEdit
        Inherits LookUpEditBase
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemLookUpEdit
        End Function
    End Class
    Public Class GridLookUpEdit
        Inherits LookUpEditBase
        Public Shadows ReadOnly Property Properties As RepositoryItemGridLookUpEdit
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemGridLookUpEdit
        End Function
        Protected Overrides Sub OnEditValueChanged()
            Dim p = TryCast(mProps, RepositoryItemGridLookUpEdit) : If p IsNot Nothing AndAlso ItemIndex >= 0 AndAlso p.View.mDV IsNot Nothing Then p.View.FocusedRowHandle = p.View.GetRowHandle(ItemIndex)
            MyBase.OnEditValueChanged()
        End Sub
    End Class
    Public Class PopupContainerEdit
        Inherits PopupBaseEdit
        Public Event QueryResultValue As QueryResultValueEventHandler
        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return mProps
            End Get
        End Property
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemPopupContainerEdit
        End Function
        Protected Overrides Function CreatePopupControl() As Control
            Dim c = Properties.PopupControl
            If c IsNot Nothing Then c.Owner = Me : c.Visible = True
            Return c
        End Function
        Protected Overrides Sub OnPopupClosed(c As Control)
            Dim e As New QueryResultValueEventArgs With {.Value = mValue}
            RaiseEvent QueryResultValue(Me, e) : Properties.RaiseQueryResultValue(Me, e)
            EditValue = e.Value
            MyBase.OnPopupClosed(c)
        End Sub
    End Class
    Public Class CheckEdit
        Inherits CheckBox
        Implements ISupportInitialize
        Public ReadOnly Property Properties As New RepositoryItemCheckEdit
        Public Event EditValueChanged As EventHandler
        ''' <summary>
        ''' EditValueChanging is declared but never raised by CheckEdit, so a handler cannot cancel
        ''' a check change. In DevExpress, CheckEdit raises it before the state changes and honors
        ''' Cancel.
        ''' </summary>
        Public Event EditValueChanging As ChangingEventHandler
        Public Property EditValue As Object
            Get
                Return If(Checked, Properties.ValueChecked, Properties.ValueUnchecked)
            End Get
            Set(v As Object)
                Checked = Same(v, Properties.ValueChecked) OrElse (TypeOf v Is Boolean AndAlso CBool(v))
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, e) : Properties.RaiseChanged(Me, e) : Properties.RaiseCheckedChanged(Me, e)
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Properties.Caption IsNot Nothing Then Text = Properties.Caption
            Ap.Apply(Me, Properties.Appearance)
            AutoCheck = Not Properties.ReadOnly
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class RadioGroup
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Properties As New RepositoryItemRadioGroup
        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Event SelectedIndexChanged As EventHandler
        Private mIdx As Integer = -1, mBuilding As Boolean, mValue As Object
        Public Sub New()
            AddHandler Properties.Items.Changed, Sub() Build()
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
        Public Property SelectedIndex As Integer
            Get
                Return mIdx
            End Get
            Set(i As Integer)
                If i = mIdx OrElse i >= Properties.Items.Count Then Return
                Dim ce As New ChangingEventArgs(EditValue, If(i >= 0, Properties.Items(i).Value, Nothing))
                RaiseEvent EditValueChanging(Me, ce) : Properties.RaiseChanging(Me, ce)
                If ce.Cancel Then Build() : Return
                mIdx = i : mValue = Nothing : Build()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                RaiseEvent EditValueChanged(Me, EventArgs.Empty) : Properties.RaiseChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return If(mIdx >= 0 AndAlso mIdx < Properties.Items.Count, Properties.Items(mIdx).Value, mValue)
            End Get
            Set(v As Object)
                SelectedIndex = Properties.Items.GetItemIndexByValue(v) : mValue = v
            End Set
        End Property
        Private Sub Build()
            mBuilding = True
            SuspendLayout() : Controls.Clear()
            Dim n = Properties.Items.Count
            For i = 0 To n - 1
                Dim k = i
                Dim r As New RadioButton With {.Text = Properties.Items(i).Description, .Checked = (i = mIdx), .AutoSize = False, .Enabled = Properties.Items(i).Enabled AndAlso Not Properties.ReadOnly}
                If Properties.Columns = 1 OrElse Height > Width OrElse (Properties.Columns = 0 AndAlso n * 20 <= Height - 4) Then r.SetBounds(2, 2 + i * Math.Max(20, (Height - 4) \ Math.Max(n, 1)), Width - 4, 20) Else r.SetBounds(2 + i * ((Width - 4) \ n), (Height - 20) \ 2, (Width - 4) \ n, 20)
                Ap.Apply(r, Properties.Appearance)
                AddHandler r.CheckedChanged, Sub(s, e) If Not mBuilding AndAlso DirectCast(s, RadioButton).Checked Then SelectedIndex = k
                Controls.Add(r)
            Next
            ResumeLayout() : mBuilding = False
        End Sub
        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e) : Build()
        End Sub
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl() : Ap.Apply(Me, Properties.Appearance) : Build()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        Public Shadows Property BorderStyle As BorderStyles
        Public Property HighlightedItemStyle As HighlightStyle
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl() : Ap.Apply(Me, Appearance)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        Numeric
        DateTime
        DateTimeAdvancingCaret
        RegEx
        Regular
        Simple
        Custom
    End Enum
    ''' <summary>
    ''' Only MaskType and EditMask are read by the editors in this stub. The other properties are
    ''' stored but have no effect, whereas in DevExpress they control placeholder display, blank
    ''' handling, literal saving and beeping on invalid input.
    ''' </summary>
    Public Class MaskProperties
        Public Property MaskType As MaskType
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property IgnoreMaskBlank As Boolean = True
        Public Property SaveLiteral As Boolean = True
        Public Property ShowPlaceHolders As Boolean = True
        Public Property PlaceHolder As Char = "_"c
        Public Property BeepOnError As Boolean
    End Class
End Namespace
Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum
    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        DropDown
        Delete
        OK
        Close
        Plus
        Minus
        Redo
        Undo
        Search
        Clear
    End Enum
    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum
    Public Enum CheckStyles
        [Default]
        Standard
        Radio
        UserDefined
        Style1
        Style14
    End Enum
    Public Enum ProgressViewStyle
        Solid
        Broken
    End Enum
    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property IsLeft As Boolean
        Public Property ImageLocation As ImageLocation
        Public Property Image As Image
        Public Property Shortcut As KeyShortcut
        Public Property Appearance As AppearanceObject = New AppearanceObject
        Public Property ToolTip As String = ""
        Public Property Tag As Object
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        ''' <summary>
        ''' superTip and enableImageTransparency are accepted and dropped here. DevExpress uses the
        ''' super tip as the button's hover tip.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean, loc As ImageLocation, image As Image, shortcut As KeyShortcut, appearance As AppearanceObject, toolTip As String, tag As Object, superTip As Object, enableImageTransparency As Boolean)
            Me.Kind = kind : Me.Caption = caption : Me.Width = width : Me.Enabled = enabled : Me.Visible = visible : Me.IsLeft = isLeft
            ImageLocation = loc : Me.Image = image : Me.Shortcut = shortcut : Me.Appearance = appearance : Me.ToolTip = toolTip : Me.Tag = tag
        End Sub
    End Class
    Public Class EditorButtonCollection
        Inherits ObjectModel.Collection(Of EditorButton)
        ''' <summary>
        ''' AddRange here clears the collection first, so it replaces the buttons rather than
        ''' appending to them as the DevExpress collection does.
        ''' </summary>
        Public Sub AddRange(a As EditorButton())
            Clear()
            For Each b In a : Add(b) : Next
        End Sub
    End Class
    Public Class ChangingEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object
        Public Sub New(o As Object, n As Object)
            OldValue = o : NewValue = n
        End Sub
    End Class
    Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)
    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(b As EditorButton)
            Button = b
        End Sub
    End Class
    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)
    Public Class QueryResultValueEventArgs
        Inherits EventArgs
        Public Property Value As Object
    End Class
    Public Delegate Sub QueryResultValueEventHandler(sender As Object, e As QueryResultValueEventArgs)
    Public Class ComboBoxItemCollection
        Inherits ObjectModel.Collection(Of Object)
        Public Event Changed As EventHandler
        Public Sub AddRange(a As Object())
            For Each o In a : Add(o) : Next
        End Sub
        ''' <summary>
        ''' BeginUpdate and EndUpdate do nothing here, so Changed fires once for each added, removed
        ''' or cleared item. In DevExpress they batch the changes into a single notification at
        ''' EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub
        Public Sub EndUpdate()
        End Sub
        Protected Overrides Sub InsertItem(i As Integer, o As Object)
            MyBase.InsertItem(i, o) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(i As Integer)
            MyBase.RemoveItem(i) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Friend Function ValueOf(i As Integer) As Object
            Dim o = Item(i)
            Return If(TypeOf o Is ImageComboBoxItem, DirectCast(o, ImageComboBoxItem).Value, o)
        End Function
        Friend Function IndexOfValue(v As Object) As Integer
            For i = 0 To Count - 1
                If XtraEditors.Same(ValueOf(i), v) Then Return i
            Next
            Return -1
        End Function
    End Class
    Public Class ImageComboBoxItem
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1
        Public Sub New()
        End Sub
        Public Sub New(description As String, value As Object, Optional imageIndex As Integer = -1)
            Me.Description = description : Me.Value = value : Me.ImageIndex = imageIndex
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class
    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String = ""
        Public Property Enabled As Boolean = True
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value : Me.Description = description
        End Sub
    End Class
    Public Class RadioGroupItemCollection
        Inherits ObjectModel.Collection(Of RadioGroupItem)
        Public Event Changed As EventHandler
        Public Sub AddRange(a As RadioGroupItem())
            For Each o In a : Items.Add(o) : Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        ''' <summary>
        ''' Only inserting and clearing raise Changed; removing or replacing an item does not. A
        ''' RadioGroup therefore keeps its old buttons until a resize or another change rebuilds
        ''' them, whereas DevExpress's RadioGroup refreshes on any change to its items.
        ''' </summary>
        Protected Overrides Sub InsertItem(i As Integer, o As RadioGroupItem)
            MyBase.InsertItem(i, o) : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Function GetItemIndexByValue(v As Object) As Integer
            For i = 0 To Count - 1
                If XtraEditors.Same(Item(i).Value, v) Then Return i
            Next
            Return -1
        End Function
    End Class
    Public Class LookUpColumnInfo
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 20
        Public Property Visible As Boolean = True
        Public Sub New()
        End Sub
        Public Sub New(fieldName As String, Optional caption As String = Nothing, Optional width As Integer = 20)
            Me.FieldName = fieldName : Me.Caption = If(caption, fieldName) : Me.Width = width
        End Sub
    End Class
    Public Class LookUpColumnInfoCollection
        Inherits ObjectModel.Collection(Of LookUpColumnInfo)
        Public Sub AddRange(a As LookUpColumnInfo())
            For Each o In a : Add(o) : Next
        End Sub
        Default Public Overloads ReadOnly Property Item(name As String) As LookUpColumnInfo
            Get
                Return Items.FirstOrDefault(Function(c) String.Equals(c.FieldName, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class
End Namespace
