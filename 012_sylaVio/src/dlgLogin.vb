' Login dialog that the caller fills through the dlg properties before showing it and reads back
' after it closes. Form_Load resolves a skin folder from dlgServiceName and loads every image from
' under dlgAppPath. It then copies the saved ID, password and checkbox states into the controls
' and starts a timer that sets focus once. Logging in validates both fields and writes the results
' back before closing. Member join closes with its own flag, and any other close leaves
' dlgIsCanceled at True.
Option Explicit On
Friend Class dlgLogin

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only the login and member-join paths set this to False, so closing through picPower reports
    ''' a cancel.
    ''' </summary>
    Friend Property dlgIsCanceled As Boolean = True
    Friend Property dlgServiceName As String = ""
    Friend Property dlgInputID As String = ""
    Friend Property dlgInputPWD As String = ""
    Friend Property dlgDataPath As String = ""
    Friend Property dlgAppPath As String = ""
    Friend Property dlgIsSaveID As Boolean = True
    Friend Property dlgIsSavePWD As Boolean = True
    Friend Property dlgIsMeberJoin As Boolean = False

    ''' <summary>
    ''' Cursor position inside pnBG at the moment of a left press, used as the fixed grab offset
    ''' while dragging.
    ''' </summary>
    Private mouseX As Integer
    Private mouseY As Integer
    Private isMouseDown As Boolean = False
    Dim m_ImagePath As String
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_ImagePath = getServiceImagePath(dlgServiceName)
        SetFormImage()

        chkIDSave.Checked = dlgIsSaveID
        chkPWDSave.Checked = dlgIsSavePWD
        txtID.Text = dlgInputID
        txtPWD.Text = dlgInputPWD

        ' Focus set during Load does not take effect before the form is shown, so a timer applies
        ' it after the form appears.
        tmrStart.Enabled = True
    End Sub

    Private Sub picPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPower.Click
        Me.Close()
    End Sub
    Private Sub dlgLogin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnBG.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = True

            mouseX = e.X
            mouseY = e.Y
        End If
    End Sub

    Private Sub dlgLogin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnBG.MouseMove
        If isMouseDown Then
            Dim p As New System.Drawing.Point
            ' The panel moves with the form, so the grab offset stays constant: pressed at (10,5)
            ' and now at (14,8), the form shifts by (4,3).
            p.X = Me.Location.X + (e.X - mouseX)
            p.Y = Me.Location.Y + (e.Y - mouseY)
            Me.Location = p
        End If
    End Sub

    Private Sub dlgLogin_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnBG.MouseUp
        isMouseDown = False
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled first so the focus logic runs only once.
        tmrStart.Enabled = False

        If Trim(txtID.Text) = "" Then
            txtID.Focus()
        Else
            txtPWD.Focus()
        End If
    End Sub

    Private Sub SetFormImage()
        ' Each button image name is built from its control's Tag, so a Tag of "x" loads
        ' "pop/x_up.png".
        Me.Icon = New System.Drawing.Icon(dlgAppPath & "\" & m_ImagePath & "\service.ico")

        'Bg
        pnBG.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & Me.Tag & ".png")
        'Login Button
        picPower.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & picPower.Tag & "_up.png")
        picLogin.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & picLogin.Tag & "_up.png")
        btGoHome.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & btGoHome.Tag & "_up.png")
        'Regist Button
        btMemberJoin.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & btMemberJoin.Tag & "_up.png")

    End Sub
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPower.MouseDown, picLogin.MouseDown, btGoHome.MouseDown, btMemberJoin.MouseDown
        ' Shared by four controls through late-bound sender access. The old image is disposed only
        ' after its replacement is assigned, so the control never points at a disposed image and
        ' file-backed images are released.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPower.MouseUp, picLogin.MouseUp, btGoHome.MouseUp, btMemberJoin.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppPath & "/" & m_ImagePath & "/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub btLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogin.Click
        ' A False result from either check returns before any property changes, so dlgIsCanceled
        ' stays True.
        If InvalidText(txtID, "로그인 아이디", "로그인 아이디를 입력하세요.") = False Then Exit Sub

        If InvalidText(txtPWD, "접속 비밀번호", "접속 비밀번호를 입력하세요.") = False Then Exit Sub

        dlgIsCanceled = False
        ' The ID is trimmed and lowercased, while the password is only trimmed and keeps its case.
        dlgInputID = LCase(txtID.Text.Trim)
        dlgInputPWD = txtPWD.Text.Trim
        dlgIsSavePWD = chkPWDSave.Checked
        dlgIsSaveID = chkIDSave.Checked
        dlgIsMeberJoin = False
        Me.Close()
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' Enter in the ID box moves to an empty password box; otherwise it submits the login as if
        ' picLogin were clicked.
        If e.KeyChar = Chr(13) Then
            If Trim(txtPWD.Text) = "" Then
                txtPWD.Focus()
            Else
                btLogin_Click(picLogin, Nothing)
            End If
        End If
    End Sub
    Private Sub txtPWD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPWD.KeyPress
        If e.KeyChar = Chr(13) Then
            btLogin_Click(picLogin, Nothing)
        End If
    End Sub

    Private Sub btGoHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGoHome.Click
        ' Opens the site in a browser; the dialog stays open.
        Process.Start("IExplore.exe", "http://www.homepage.example")
    End Sub

    Private Sub lblChkID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChkID.Click
        ' Clicking the label toggles its checkbox.
        chkIDSave.Checked = Not (chkIDSave.Checked)
    End Sub

    Private Sub lblChkPWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChkPWD.Click
        chkPWDSave.Checked = Not (chkPWDSave.Checked)
    End Sub

    Private Sub btMemberJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMemberJoin.Click
        ' The ID, password and save flags are not copied back here, so the caller still sees the
        ' values it passed in.
        dlgIsCanceled = False
        dlgIsMeberJoin = True
        Me.Close()
    End Sub
End Class
