' Shows a password re-entry dialog whose look comes from image files. On Load, SetFormImage loads
' the icon, background and button images from dlgAppImagePath, so that path must be set before the
' form is shown. Dragging the background panel moves the window by faking a caption click. OK, or
' Enter in the password box, checks the trimmed entry against dlgAppPass. The outcome is left in
' dlgIsConfirmed: a match sets it True, while Cancel or a third wrong entry sets it False, and
' then the form closes.
Imports System.Runtime.InteropServices

''' <summary>
''' Asks for the login password again. The caller sets dlgAppPass and dlgAppImagePath before showing
''' it and reads dlgIsConfirmed after it closes.
''' </summary>
Public Class dlgUserPassCheck
    ''윈도우 크기,위치 설정
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Long, ByVal hWndInsertAfter As Long, _
    ByVal x As Long, ByVal y As Long, ByVal cx As Long, ByVal cy As Long, ByVal wFlags As Long) As Long
    Private Const HWND_TOP = 0
    Private Const HWND_TOPMOST = -1
    Private Const HWND_NOTOPMOST = -2
    Private Const SWP_NOSIZE = &H1
    Private Const SWP_NOMOVE = &H2
    Private Const SWP_NOACTIVATE = &H10
    Private Const SWP_SHOWWINDOW = &H40
    ''' <summary>
    ''' Sending a non-client left-button-down with the caption hit-test code makes Windows run its
    ''' own window-move loop, as if the title bar were dragged.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Int32 = 161
    Private Const HT_CAPTION As Int32 = 2

    <DllImportAttribute("user32.dll")> _
    Private Shared Function SendMessage(hWnd As IntPtr, Msg As Int32, wParam As Int32, lParam As Int32) As Int32
    End Function

    <DllImportAttribute("user32.dll")> _
    Private Shared Function ReleaseCapture() As Boolean
    End Function

    ''Field
    Private _dlgAppImagePath As String = ""
    Private _dlgAppPass As String = ""
    ''' <summary>
    ''' Starts False, so closing the form any way other than a matching OK leaves the caller with an
    ''' unconfirmed result.
    ''' </summary>
    Private _dlgIsConfirmed As Boolean = False

    ''Property
    Public Property dlgAppImagePath() As String
        Get
            Return _dlgAppImagePath
        End Get
        Set(ByVal Value As String)
            _dlgAppImagePath = Value
        End Set
    End Property
    Public Property dlgAppPass() As String
        Get
            Return _dlgAppPass
        End Get
        Set(ByVal Value As String)
            _dlgAppPass = Value
        End Set
    End Property

    Public Property dlgIsConfirmed() As Boolean
        Get
            Return _dlgIsConfirmed
        End Get
        Set(ByVal Value As Boolean)
            _dlgIsConfirmed = Value
        End Set
    End Property

    ''Form Handles
    Private Sub dlgMemberJoin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs in Load, so dlgAppImagePath must already be set here; Image.FromFile throws if a
        ' file under it is missing.
        SetFormImage()
    End Sub

    Private Sub pnBG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnBG.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        ' The panel holds the mouse capture during MouseDown, and it has to be released before the
        ' fake caption message can start the drag.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
    End Sub

    Private Sub txtPWD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPWD.KeyPress
        ' Chr(13) is Enter. The handler passes Nothing for e, which works because btOK_Click never
        ' reads e.
        If e.KeyChar = Chr(13) Then
            btOK_Click(btOK, Nothing)
        End If
    End Sub
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        ' A Static local in an instance method keeps its count for the life of this form instance,
        ' so each new dialog starts again at zero.
        Static intFailCount As Int32

        ' A blank or all-space entry is rejected before comparing and does not count as a failed
        ' attempt.
        If Trim(txtPWD.Text) = "" Then
            MsgBox("비밀번호를 입력하세요.", MsgBoxStyle.Information, "닥터북")
            txtPWD.Focus()
            Exit Sub
        End If

        ' Only the typed text is trimmed; dlgAppPass is compared exactly as the caller set it.
        If dlgAppPass = Trim(txtPWD.Text) Then
            dlgIsConfirmed = True
            Me.Close()
        Else
            ''3회 틀렸을때 실패처리래요.
            intFailCount += 1
            ' The third wrong entry closes the dialog unconfirmed and shows no message.
            If intFailCount = 3 Then
                dlgIsConfirmed = False
                Me.Close()
                Exit Sub
            End If

            ' Shown only after the first and second failures, with the running count; the box is
            ' then cleared for the next try.
            MsgBox("비밀번호를 [" & intFailCount.ToString & "]회 틀렸습니다." & vbCrLf & _
                   "로그인에 사용한 비밀번호를 입력하세요.", MsgBoxStyle.Information, "닥터북")
            txtPWD.Text = ""
            txtPWD.Focus()
        End If
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        dlgIsConfirmed = False
        Me.Close()
    End Sub

    Private Sub SetFormImage()
        Me.Icon = New Icon(dlgAppImagePath & "\service.ico")
        Me.Text = "닥터북"
        ' The control Tags hold file names. pnBG's Tag is a complete name, while a button Tag is a
        ' base name, e.g. Tag "ok" loads <path>/btn/ok_up.png.
        pnBG.BackgroundImage = Image.FromFile(dlgAppImagePath & "/pop/" & pnBG.Tag)
        btOK.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & btOK.Tag & "_up.png")
        btCancel.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & btCancel.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown, btOK.MouseDown
        ' sender is typed Object, so BackgroundImage and tag are resolved late-bound. The old
        ' image is disposed only after the new one is assigned, so the button never shows a
        ' disposed image and the file handle is released.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp, btOK.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        ' Restores the _up image so the button shows its released state again.
        sender.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Class
