''' <summary>
''' dlgFile must be set before the form loads, because Load reads the app path and image paths from
''' it. The buttons close the modal form, which is not disposed, so the caller can still read
''' dlgIsCancel and dlgIStep afterwards.
''' </summary>
Public Class dlgOwnerLists

    '부모에서 전달받는 항목
    Private _dlgFile As sylaVio.cMBFile
    Private _dlgOrganName As String = ""
    Private _dlgAppPath As String = ""
    Private _dlgIsAccountRegStep As Boolean = False
    ''' <summary>
    ''' Starts True, so closing through btClose or the window frame before Prev or Next is clicked
    ''' reports a cancel to the caller.
    ''' </summary>
    Private _dlgIsCancel As Boolean = True
    ''' <summary>
    ''' Result of the dialog for the caller: -1 after Prev, 1 after Next with an owner selected, 0
    ''' after Cancel or if the form closes before Prev or Next.
    ''' </summary>
    Private _dlgIStep As Integer = 0
    '-------------------------------------

    Public Property dlgFile() As sylaVio.cMBFile
        Get
            Return _dlgFile
        End Get
        Set(ByVal Value As sylaVio.cMBFile)
            _dlgFile = Value
        End Set
    End Property
    Public Property dlgOrganName() As String
        Get
            Return _dlgOrganName
        End Get
        Set(ByVal Value As String)
            _dlgOrganName = Value
        End Set
    End Property

    Public Property dlgAppPath() As String
        Get
            Return _dlgAppPath
        End Get
        Set(ByVal Value As String)
            _dlgAppPath = Value
        End Set
    End Property

    Public Property dlgIsAccountRegStep() As Boolean
        Get
            Return _dlgIsAccountRegStep
        End Get
        Set(ByVal Value As Boolean)
            _dlgIsAccountRegStep = Value
        End Set
    End Property

    Public Property dlgIsCancel() As Boolean
        Get
            Return _dlgIsCancel
        End Get
        Set(ByVal Value As Boolean)
            _dlgIsCancel = Value
        End Set
    End Property

    Public Property dlgIStep() As Integer
        Get
            Return _dlgIStep
        End Get
        Set(ByVal Value As Integer)
            _dlgIStep = Value
        End Set
    End Property

    ''' <summary>
    ''' Read straight from the user control, so it only reflects owners once the timer tick has
    ''' called ucLoadOwner.
    ''' </summary>
    Public ReadOnly Property dlgOwnerCount() As Integer
        Get
            Return UcOwnerLists.ucOwnerCount
        End Get
    End Property

    ''' <summary>
    ''' In the account registration step, pnAccReg is shown, btClose is hidden and the owner list is
    ''' put into select mode. Otherwise the dialog is only a viewer closed with btClose.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dlgAppPath = Me.dlgFile.MBookAppPath
        SetFormImage()

        pnAccReg.Visible = dlgIsAccountRegStep
        btClose.Visible = Not dlgIsAccountRegStep

        UcOwnerLists.ucIsSelectMode = dlgIsAccountRegStep

        ' Owner loading is deferred to the first timer tick, which runs on the UI thread after
        ' Load has returned.
        tmrStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Each control's Tag holds a file name stem. The title uses it as the whole name under
    ''' /title/, and each button loads "&lt;Tag&gt;_up.png" under /btn/, the same names that
    ''' bt_MouseDown and bt_MouseUp swap between.
    ''' </summary>
    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(Me.dlgFile.MBookImagePath & "/service.ico")

        pnTitle.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/title/" & pnTitle.Tag)

        btPrev.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & btPrev.Tag & "_up.png")
        btNext.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & btNext.Tag & "_up.png")
        btCancel.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & btCancel.Tag & "_up.png")
        btClose.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")

        btGuide.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & btGuide.Tag & "_up.png")
    End Sub

    ''' <summary>
    ''' Swaps in the "_dn.png" image while pressed. The previous image is disposed only after being
    ''' replaced, because Image.FromFile keeps its file open until disposal.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btPrev.MouseDown, btNext.MouseDown, btCancel.MouseDown, btClose.MouseDown, btGuide.MouseDown
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Restores the "_up.png" image on release and disposes the pressed one.
    ''' </summary>
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btPrev.MouseUp, btNext.MouseUp, btCancel.MouseUp, btClose.MouseUp, btGuide.MouseUp
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(Me.dlgFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub btGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuide.Click
        ' Opens Internet Explorer on the address held in lblTitle.Tag.
        System.Diagnostics.Process.Start("IExplore.exe", CStr(lblTitle.Tag))
    End Sub

#Region "form step"
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled first so the owner list is loaded once, not on every interval.
        tmrStart.Enabled = False
        ' The control needs the file object before ucLoadOwner runs.
        UcOwnerLists.ucMFile = dlgFile
        UcOwnerLists.ucLoadOwner()
    End Sub

    Private Sub btPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrev.Click
        dlgIsCancel = False
        dlgIStep = -1
        Me.Close()
    End Sub

    Private Sub btNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.Click
        dlgIsCancel = False

        ' An empty string from the control means no owner is selected. The form stays open and
        ' dlgIStep keeps its value.
        If UcOwnerLists.ucGetSelectOwner() = "" Then
            MsgBox("소유주가 선택되지 않았습니다. 소유주를 선택하세요.", MsgBoxStyle.Information, "소유주 선택")
            Return
        End If
        dlgIStep = 1
        Me.Close()
    End Sub
    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        dlgIsCancel = True
        dlgIStep = 0
        Me.Close()
    End Sub
    ''' <summary>
    ''' Leaves dlgIsCancel and dlgIStep as they were.
    ''' </summary>
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub
#End Region

End Class
