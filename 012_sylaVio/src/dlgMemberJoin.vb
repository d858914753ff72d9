''' <summary>
''' Runs the member sign-up dialog: the user checks that a new user ID is free, optionally confirms
''' an existing main ID, and then submits the whole form to the server through mdLogin.MemberJoin.
''' The two check buttons store their results in the Tag of txtUID and txtMID. Editing either ID
''' resets that flag, and InvalidFormData refuses to submit until the needed flags are True.
''' dlgAppPath must be set before the form loads, because Load builds every icon, image and
''' agreement-text path from it. Callers read dlgIsCancel, dlgMemID and dlgMemPWD after the dialog
''' closes.
''' </summary>
Public Class dlgMemberJoin
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Long, _
        ByVal hWndInsertAfter As Long, ByVal x As Long, ByVal y As Long, _
        ByVal cx As Long, ByVal cy As Long, ByVal wFlags As Long) As Long

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, _
        ByVal Msg As Integer, ByVal wParam As Integer, _
        ByVal lParam As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Private Shared Function ReleaseCapture() As Boolean
    End Function

    Private Const HWND_TOP As Integer = 0
    Private Const HWND_TOPMOST As Integer = -1
    Private Const HWND_NOTOPMOST As Integer = -2

    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_NOMOVE As Integer = &H2
    Private Const SWP_NOACTIVATE As Integer = &H10
    Private Const SWP_SHOWWINDOW As Integer = &H40

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HT_CAPTION tells the window that a left press landed on its
    ''' title bar, so the system starts a window move; pnBack_MouseDown uses this to let the form be
    ''' dragged by its background panel.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    Private Const HT_CAPTION As Integer = 2

    Friend Property dlgAppPath As String = ""
    Friend Property dlgIsCancel As Boolean = True
    Friend Property dlgMemID As String = ""
    Friend Property dlgMemPWD As String = ""

    Private Sub dlgMemberJoin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetFormImage()
        ' Focus set during Load does not stick before the form is shown, so the timer sets it
        ' later; the tick disables the timer first so it runs only once.
        Me.tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False
        txtName.Focus()
    End Sub

    Private Sub pnBack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles pnBack.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The panel holds mouse capture after the press; releasing it lets the simulated
            ' title-bar press start the system move loop.
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    Private Sub btPower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPower.Click
        Me.dlgIsCancel = True
        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles btCancel.Click
        Me.dlgIsCancel = True
        Me.Close()
    End Sub

    Private Sub btUCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                    Handles btUCheck.Click
        Dim vSend As String
        Dim vRecv As String = ""
        If (txtUID.Text.Trim = "") Then
            MsgBox("사용할 아이디 입력후 [중복확인]합니다.", MsgBoxStyle.Information, "닥터북")
            Exit Sub
        End If
        vSend = "uid=" & mdWebCom.URLEncode(txtUID.Text.Trim) & "&" & _
                "uidtype=u&utype=require&servercode=brarovan"
        ' For the user ID check, True means the ID is free. The flag stays on the Tag for
        ' InvalidFormData and is reset by txtID_TextChanged.
        txtUID.Tag = mdLogin.UserIDExists(vSend, vRecv)
        If Not CBool(txtUID.Tag) Then
            MsgBox("[" & txtUID.Text.Trim & "]는(은) 이미 사용중입니다. " & _
                    "다른 아이디를 입력하세요.", _
                    MsgBoxStyle.Information, _
                    "닥터북")
            txtUID.Focus()
            Exit Sub
        End If

        MsgBox("사용가능한 아이디입니다..", MsgBoxStyle.Information, "닥터북")
        txtMID.Focus()
    End Sub

    Private Sub btMCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btMCheck.Click
        Dim vSend As String = ""
        Dim vRecv As String = ""
        If (txtUID.Text.Trim = "") Then
            MsgBox("[사용 아이디] 입력후 [주아이디 확인]합니다.", MsgBoxStyle.Information, "닥터북")
            txtUID.Focus()
            Exit Sub
        End If
        If (txtMID.Text.Trim = "") Then
            MsgBox("[주 아이디] 입력후 [주아이디 확인]합니다.", MsgBoxStyle.Information, "닥터북")
            txtMID.Focus()
            Exit Sub
        End If
        ' When the main ID is the user's own new ID, no server lookup is made and the flag is set
        ' directly.
        If (txtMID.Text.Trim = txtUID.Text.Trim) Then
            txtMID.Tag = True
            txtPWD.Focus()
            Exit Sub
        End If
        vSend = "uid=" & mdWebCom.URLEncode(txtMID.Text.Trim) & "&" & _
                "uidtype=m&utype=require&servercode=brarovan"
        ' Here the sense is reversed: True means the main ID already exists, and vRecv then
        ' carries the text shown as the hospital name.
        txtMID.Tag = mdLogin.UserIDExists(vSend, vRecv)
        If CBool(txtMID.Tag) Then
            MsgBox("주 아이디를 확인했습니다..", MsgBoxStyle.Information, "닥터북")
            Me.txtHospitalName.Text = vRecv
            txtPWD.Focus()
            Exit Sub
        End If
        MsgBox("주 아이디 [" & txtMID.Text.Trim() & "]는(은) 등록되어 있지 않습니다. " & _
                "주 아이디를 확인해 주세요.", _
                MsgBoxStyle.Information, _
                "닥터북")
        ' Clears any name left from an earlier successful check so it cannot be submitted with an
        ' unconfirmed main ID.
        Me.txtHospitalName.Text = ""
        txtMID.Focus()

    End Sub

    Private Sub btJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btJoin.Click
        Dim vSend As String
        Dim vRecv As String

        ' Takes focus off whichever editor was active before the form is validated.
        txtFocus.Focus()
        ' InvalidFormData returns True only when every check passes; False ends the join here.
        If Not Me.InvalidFormData Then Exit Sub
        vSend = ""
        vRecv = ""
        ' AddParams appends each name/value pair to vSend. Only uid and mid are URL-encoded here,
        ' the password goes through EncryptPassword, and the other fields are added as typed,
        ' trimmed.
        mdWebCom.AddParams(vSend, "username", txtName.Text.Trim)
        mdWebCom.AddParams(vSend, "uid", mdWebCom.URLEncode(txtUID.Text.Trim))
        mdWebCom.AddParams(vSend, "mid", mdWebCom.URLEncode(txtMID.Text.Trim))
        mdWebCom.AddParams(vSend, "upass", mdWebCom.EncryptPassword(txtPWD.Text.Trim))
        mdWebCom.AddParams(vSend, "bizname", txtHospitalName.Text.Trim)
        mdWebCom.AddParams(vSend, "mphone", txtPhone.Text.Trim)
        mdWebCom.AddParams(vSend, "email", txtEMail.Text.Trim)
        mdWebCom.AddParams(vSend, "utype", "register")
        mdWebCom.AddParams(vSend, "srvicecode", "brarovan")
        If Not mdLogin.MemberJoin(vSend, vRecv) Then
            MsgBox("회원 가입에 실패 했습니다. [" & vRecv & "]", _
                    MsgBoxStyle.Critical, _
                    "닥터북")
            Me.txtUID.Focus()
            Exit Sub
        End If
        ' After a successful join these properties are reset, whichever answer follows.
        Me.dlgMemID = ""
        Me.dlgMemPWD = ""
        Me.dlgIsCancel = True
        If MsgBox("[" & txtUID.Text.Trim & "] 회원가입 되었습니다." & vbCrLf & _
                    "보조 사용자 가입을 계속하시겠습니까?", _
                    MsgBoxStyle.Question Or _
                    MsgBoxStyle.YesNo, _
                    "닥터북") = MsgBoxResult.No Then
            Me.Close()
            Exit Sub
        End If
        ' Answering Yes keeps the dialog open for another sub-user. txtMID, its Tag and the
        ' hospital name are left alone, so the next user joins under the same main ID without a
        ' new main-ID check; only the user ID must be checked again.
        txtUID.Text = ""
        txtPWD.Text = ""
        txtPWD2.Text = ""
        txtPhone.Text = ""
        txtEMail.Text = ""
        txtName.Text = ""
        Me.txtUID.Tag = False
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows its message and returns False. Each
    ''' InvalidText call gets the control, caption and message, and a False result stops here.
    ''' </summary>
    Private Function InvalidFormData() As Boolean
        If Not mdCommon.InvalidText(txtUID, "닥터북", "사용아이디는 필수 입력입니다.") Then Return False
        If Not mdCommon.InvalidText(txtMID, "닥터북", "주아이디는 필수 입력입니다.") Then Return False
        If Not mdCommon.InvalidText(txtPWD, "닥터북", "비밀번호를 입력하세요.") Then Return False
        If Not CBool(txtUID.Tag) Then
            MsgBox("사용 아이디 중복 확인을 해야 합니다.", MsgBoxStyle.Information, "닥터북")
            Return False
        End If
        ' The main-ID check is required only when the two IDs differ; for example, UID "kim" with
        ' MID "kim" passes without it.
        If Not txtUID.Text.Trim() = txtMID.Text.Trim() Then
            If Not CBool(txtMID.Tag) Then
                MsgBox("주 아이디 확인을 해야 합니다.", MsgBoxStyle.Information, "닥터북")
                Return False
            End If
        End If
        ' Both entries are trimmed before comparing, so "abc " matches "abc", matching the trimmed
        ' password that is sent.
        If (txtPWD.Text.Trim() <> txtPWD2.Text.Trim()) Then
            MsgBox("비밀번호란과 비밀번호 확인란의 입력값이 다릅니다. 비밀번호를 확인해 주세요.", MsgBoxStyle.Information, "닥터북")
            txtPWD.Focus()
            Return False
        End If
        If Not mdCommon.InvalidText(txtName, "닥터북", "이름은 필수 입력입니다.") Then Return False
        If Not mdCommon.InvalidText(txtHospitalName, "닥터북", "병원명은 필수 입력입니다.") Then Return False
        If Not mdCommon.InvalidText(txtPhone, "닥터북", "연락처는 필수 입력입니다.") Then Return False
        ' In each agreement radio group, index 0 counts as consent.
        If Not rgAgreement.SelectedIndex = 0 Then
            MsgBox("회원가입 약관에 동의하셔야 정상이용 가능합니다. ", MsgBoxStyle.Information, "닥터북")
            Me.rgAgreement.Focus()
            Return False
        End If
        If Not rgPIAgreement.SelectedIndex = 0 Then
            MsgBox("개인정보보호 약관에 동의하셔야 정상이용 가능합니다. ", MsgBoxStyle.Information, "닥터북")
            Me.rgPIAgreement.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub SetFormImage()
        ' Each control's Tag holds an image base name under the "pop" subfolder. Buttons get
        ' "_up.png" appended, while pnBack's Tag is used as the full file name. A missing file
        ' makes Image.FromFile throw out of Load.
        Me.Icon = New Icon(Me.dlgAppPath & "\service.ico")
        Me.Text = "닥터북"
        Me.pnBack.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & Me.pnBack.Tag)
        Me.btJoin.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & Me.btJoin.Tag & "_up.png")
        Me.btCancel.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & Me.btCancel.Tag & "_up.png")
        Me.picPower.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & Me.picPower.Tag & "_up.png")
        Me.btMCheck.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & Me.btMCheck.Tag & "_up.png")
        Me.btUCheck.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & Me.btUCheck.Tag & "_up.png")
        Me.LoadTextFile(Me.txtAgreement)
        Me.LoadTextFile(Me.txtPIAgreement)
    End Sub
    ''' <summary>
    ''' Reads a memo's text from the resource folder beside dlgAppPath's parent, with the file name
    ''' taken from the memo's Tag. Splitting on "\" and dropping the last segment turns "C:\App\bin"
    ''' into "C:\App\", but a trailing "\" leaves "C:\App\bin\" because only the empty last segment
    ''' is dropped. Any failure returns False and leaves the text unchanged, and SetFormImage
    ''' ignores the result.
    ''' </summary>
    Private Function LoadTextFile(ByRef pObj As DevExpress.XtraEditors.MemoEdit) As Boolean
        Dim vApp As String = ""
        Dim vAR() As String = Split(Me.dlgAppPath, "\")
        For i As Integer = 0 To vAR.Length() - 2
            vApp = vApp & vAR(i) & "\"
        Next
        Try
            Dim sr As New System.IO.StreamReader(vApp & "resource\" & pObj.Tag.ToString, System.Text.Encoding.Default, True)
            pObj.Text = sr.ReadToEnd()
            sr.Close()
            sr.Dispose()
        Catch ex As System.Exception
            Return False
        End Try
        Return True
    End Function
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles btCancel.MouseDown, btJoin.MouseDown, picPower.MouseDown, _
                    btMCheck.MouseDown, btUCheck.MouseDown
        ' sender is late-bound, so any handled control works if it has BackgroundImage and Tag.
        ' The new image is loaded before the old one is disposed, so the control never shows a
        ' disposed image, and the old file's lock is released.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles btCancel.MouseUp, btJoin.MouseUp, picPower.MouseUp, _
                    btMCheck.MouseUp, btUCheck.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        ' Restores the "_up" image on release, disposing the pressed image the same way.
        sender.BackgroundImage = Image.FromFile(Me.dlgAppPath & "/pop" & "/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub txtID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles txtName.GotFocus, txtUID.GotFocus, _
                        txtPWD.GotFocus, _
                        txtMID.GotFocus, txtHospitalName.GotFocus, _
                        txtPhone.GotFocus, txtEMail.GotFocus
        ' Selects the existing text so typing replaces it.
        sender.SelectAll()
    End Sub
    Private Sub txtID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles txtUID.TextChanged, txtMID.TextChanged
        ' An ID edited after its check has to be checked again.
        sender.Tag = False
    End Sub
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                Handles txtName.KeyPress, txtUID.KeyPress, _
                        txtPWD.KeyPress, txtPWD2.KeyPress, _
                        txtMID.KeyPress, txtHospitalName.KeyPress, _
                        txtPhone.KeyPress
        ' Enter moves to the next control by simulating Tab; txtEMail is left out because Enter
        ' there submits instead.
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtConnect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                        Handles txtEMail.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Submits the form directly; passing Nothing for the event arguments is harmless
            ' because btJoin_Click never reads them.
            btJoin_Click(Me.btJoin, Nothing)
        End If
    End Sub
End Class
