''' <summary>
''' Lets the user pick one of eight account kinds with radio buttons in a modal step dialog. The
''' caller sets dlgAppImagePath, and optionally dlgAccountType, before showing the form. On load it
''' reads the icon and button images from that path, then checks the radio button matching
''' dlgAccountType. Next copies the checked button into dlgAccountType and dlgAccountTypeName and
''' sets dlgStep to 1. Cancel leaves dlgStep at -1. Each button swaps between its "_up" and "_dn"
''' images while pressed.
''' </summary>
Friend Class dlgStepAccount
    ''' <summary>
    ''' Starts at -1, so closing through the title bar reads the same as Cancel. Only Next sets it
    ''' to 1.
    ''' </summary>
    Private _dlgStep As Integer = -1
    Friend Property dlgStep() As Integer
        Get
            Return _dlgStep
        End Get
        Set(ByVal value As Integer)
            _dlgStep = value
        End Set
    End Property

    ''' <summary>
    ''' The default of 2 selects rdb2 on load when the caller sets no type.
    ''' </summary>
    Private _dlgAccountType As Integer = 2
    Friend Property dlgAccountType() As Integer
        Get
            Return _dlgAccountType
        End Get
        Set(ByVal value As Integer)
            _dlgAccountType = value
        End Set
    End Property

    Private _dlgAccountTypeName As String = ""
    Friend Property dlgAccountTypeName() As String
        Get
            Return _dlgAccountTypeName
        End Get
        Set(ByVal value As String)
            _dlgAccountTypeName = value
        End Set
    End Property

    Private _dlgAppPath As String = ""
    Friend Property dlgAppPath() As String
        Get
            Return _dlgAppPath
        End Get
        Set(ByVal value As String)
            _dlgAppPath = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because FormImage builds every icon and button image path
    ''' from it.
    ''' </summary>
    Private _dlgAppImagePath As String = ""
    Friend Property dlgAppImagePath() As String
        Get
            Return _dlgAppImagePath
        End Get
        Set(ByVal value As String)
            _dlgAppImagePath = value
        End Set
    End Property

    Private m_IsSelBiz As Boolean = False

#Region "폼관리"

    ''' <summary>
    ''' Images are loaded before the radio selection is shown.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FormImage()
        Call DisplayData()
    End Sub

    Private Sub btNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.Click
        Me.dlgStep = 1

        ' Rewrites both type and name from the radio buttons, even when the user changed nothing.
        Call GetFormData()

        ' A closed modal dialog is not disposed, so the caller can still read the chosen type and
        ' name afterwards.
        Me.Close()
    End Sub
    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.dlgStep = -1

        Me.Close()
    End Sub

#End Region

    Private Sub rgAccount_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs)

    End Sub
    Private Sub DisplayData()
        ' Any value outside 1 to 8, such as 0 or 9, falls back to rdb2, matching the field
        ' default.
        Select Case Me.dlgAccountType
            Case 1
                rdb1.Checked = True
            Case 2
                rdb2.Checked = True
            Case 3
                rdb3.Checked = True
            Case 4
                rdb4.Checked = True
            Case 5
                rdb5.Checked = True
            Case 6
                rdb6.Checked = True
            Case 7
                rdb7.Checked = True
            Case 8
                rdb8.Checked = True
            Case Else
                rdb2.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Buttons are tested in order 1 to 8 and the first checked one wins. With none checked the
    ''' result is type 1, unlike DisplayData, which falls back to 2.
    ''' </summary>
    Private Sub GetFormData()
        If rdb1.Checked Then
            Me.dlgAccountType = 1
            Me.dlgAccountTypeName = "현금"
        ElseIf rdb2.Checked Then
            Me.dlgAccountType = 2
            Me.dlgAccountTypeName = "은행"
        ElseIf rdb3.Checked Then
            Me.dlgAccountType = 3
            Me.dlgAccountTypeName = "신용카드"
        ElseIf rdb4.Checked Then
            Me.dlgAccountType = 4
            Me.dlgAccountTypeName = "증권"
        ElseIf rdb5.Checked Then
            Me.dlgAccountType = 5
            Me.dlgAccountTypeName = "보험"
        ElseIf rdb6.Checked Then
            Me.dlgAccountType = 6
            Me.dlgAccountTypeName = "기타기관"
        ElseIf rdb7.Checked Then
            Me.dlgAccountType = 7
            Me.dlgAccountTypeName = "자산장부"
        ElseIf rdb8.Checked Then
            Me.dlgAccountType = 8
            Me.dlgAccountTypeName = "부채장부"
        Else
            Me.dlgAccountType = 1
            Me.dlgAccountTypeName = "현금"
        End If
    End Sub

    Private Sub FormImage()
        '폼 이미지 
        Me.Icon = New Drawing.Icon(dlgAppImagePath & "/service.ico")

        Me.btPrev.Visible = False
        ' The hidden Prev button still gets an image, and it stays wired to the press handlers
        ' below.
        Me.btPrev.BackgroundImage = Drawing.Image.FromFile(Me.dlgAppImagePath & "/btn/" & btPrev.Tag & "_up.png")
        Me.btNext.BackgroundImage = Drawing.Image.FromFile(Me.dlgAppImagePath & "/btn/" & btNext.Tag & "_up.png")
        Me.btCancel.BackgroundImage = Drawing.Image.FromFile(Me.dlgAppImagePath & "/btn/" & btCancel.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown, btNext.MouseDown, btPrev.MouseDown
        ' Keeps the previous image so it can be disposed after the swap. That frees the resources
        ' Image.FromFile holds. The file name comes from the button's Tag: a Tag of X loads
        ' "/btn/X_dn.png". The sender is late-bound, so any control with BackgroundImage and Tag
        ' would work here.
        Dim oldImage As Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = Drawing.Image.FromFile(Me.dlgAppImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp, btNext.MouseUp, btPrev.MouseUp
        ' Restores the "_up" image on release and disposes the pressed one, the mirror of
        ' bt_MouseDown.
        Dim oldImage As Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = Drawing.Image.FromFile(Me.dlgAppImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Class
