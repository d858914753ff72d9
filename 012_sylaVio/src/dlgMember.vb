' Shows a modal dialog that loads a member's account details from the member service, lets the
' user edit them, sends the edits back and, when the password changes, rewrites the locally stored
' credentials. Load applies skin images, then tmrStart defers the "check" request in RoadUserInfo
' until after Load returns. DisplayData fills the boxes from dlgMFile and the tab-separated reply.
' Save runs InvalidData and then the "modify" request in SetMemberInfo. On a password change,
' btSave copies values into dlgServiceName, dlgMemID, dlgMemPass and dlgCon, which
' SaveUserDBUpdate then reads. The caller must set dlgMFile before showing the dialog and reads
' dlgIsCancel afterwards.
Imports System.Runtime.InteropServices

Imports ADODB

Public Class dlgMember
    ''' <summary>
    ''' Must be set before the form loads, because SetFormImage, DisplayData and both requests read
    ''' it as soon as the form opens.
    ''' </summary>
    Public Property dlgMFile As cMBFile
    Public Property dlgAppPath As String = ""
    ''' <summary>
    ''' Starts True, so any close other than a successful save reports a cancel.
    ''' </summary>
    Public Property dlgIsCancel As Boolean = True
    ''' <summary>
    ''' This and the next three properties are filled only by btSave_Click on a password change, and
    ''' they are the inputs of SaveUserDBUpdate.
    ''' </summary>
    Public Property dlgMemID As String = ""
    Public Property dlgMemPass As String = ""
    Public Property dlgServiceName As String = ""
    Public Property dlgMemPassChanged As Boolean = False

    Public Property dlgCon As Connection

#Region "윈도우 API 선언 "

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Long, ByVal hWndInsertAfter As Long, ByVal x As Long, ByVal y As Long, ByVal cx As Long, ByVal cy As Long, ByVal wFlags As Long) As Long

    ''' <summary>
    ''' Used with ReleaseCapture, WM_NCLBUTTONDOWN and HT_CAPTION by pnBack_MouseDown.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")> _
    Private Shared Function ReleaseCapture() As Boolean
    End Function


    Private Const HWND_TOP As Integer = 0
    Private Const HWND_TOPMOST As Integer = -1
    Private Const HWND_NOTOPMOST As Integer = -2
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOMOVE As Integer = 2
    Private Const SWP_NOACTIVATE As Integer = &H10
    Private Const SWP_SHOWWINDOW As Integer = &H40
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HT_CAPTION As Integer = &H2


#End Region


#Region " 이벤트 처리 부분 "

    Private Sub dlgMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()

        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled first so the request below runs only once.
        tmrStart.Enabled = False


        ' The progress panel stays up during the request; DisplayData always returns True, so the
        ' next line always hides it.
        pnProg.Visible = True

        ' RoadUserInfo runs first and sets btSave.Enabled from the service reply; DisplayData then
        ' receives that reply.
        pnProg.Visible = Not DisplayData(RoadUserInfo)
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub

    Private Sub btSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' InvalidData returns True when the input is acceptable; False stops the save here.
        If Not InvalidData() Then Exit Sub

        If SetMemberInfo() Then
            MsgBox("고객정보를 변경하였습니다.", MsgBoxStyle.Information, "정보 변경")

            ' The local credentials and the user name are rewritten only when a password was entered
            ' and it differs from the stored one; empty boxes keep the stored password, as sent.
            If txtPass.EditValue <> "" AndAlso dlgMFile.MBookLoginPWD <> txtPass.EditValue Then
                dlgMFile.MBookLoginPWD = txtPass.EditValue
                dlgMFile.MBookUserName = txtName.EditValue
                dlgServiceName = dlgMFile.ServiceName : dlgMemID = dlgMFile.MBookLoginID : dlgMemPass = dlgMFile.MBookLoginPWD : dlgCon = dlgMFile.MBookCon

                SaveUserDBUpdate()
            End If

            ' A modal dialog is not disposed by Close, so the caller can still read dlgIsCancel
            ' and the other properties.
            dlgIsCancel = False
            Me.Close()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sends a "check" request with the login ID and the encrypted stored password. If MemberInfo
    ''' reports failure, Save is disabled so no change can be sent. The returned string stays ""
    ''' unless MemberInfo fills it.
    ''' </summary>
    Private Function RoadUserInfo() As String
        Dim strInfo As String
        Dim strUserInfo As String 'user info

        strInfo = ""
        strUserInfo = ""

        AddParams(strInfo, "uid", dlgMFile.MBookLoginID)
        AddParams(strInfo, "upass", EncryptPassword(dlgMFile.MBookLoginPWD))
        AddParams(strInfo, "servicecode", "brarovan")
        AddParams(strInfo, "utype", "check")

        If Not MemberInfo(strInfo, strUserInfo) Then
            btSave.Enabled = False
        Else
            btSave.Enabled = True
        End If

        Return strUserInfo
    End Function


    Private Function InvalidData() As Boolean
        ' Raw values are compared, so two empty boxes pass; SetMemberInfo then sends the stored
        ' password.
        If txtPass.EditValue <> txtPass2.EditValue Then
            MsgBox("입력한 비밀번호가 일치하지 않습니다. 비밀번호 확인을 다시 입력하세요.", MsgBoxStyle.Information, "비밀번호 확인")

            txtPass2.SelectedText = txtPass2.EditValue

            txtPass2.Focus()

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds a "modify" request from the trimmed box values and returns MemberInfo's result; the
    ''' reply in strInfo is not used.
    ''' </summary>
    Private Function SetMemberInfo() As Boolean
        Dim strParam As String
        Dim strInfo As String

        strParam = ""
        strInfo = ""

        SetMemberInfo = False

        AddParams(strParam, "username", txtName.EditValue.trim)
        AddParams(strParam, "uid", txtUID.EditValue.trim)
        AddParams(strParam, "mid", txtMID.EditValue.trim)


        If txtPass.EditValue = "" Then
            AddParams(strParam, "upass", EncryptPassword(dlgMFile.MBookLoginPWD))
        Else
            AddParams(strParam, "upass", EncryptPassword(txtPass.EditValue.trim))
        End If
        AddParams(strParam, "bizname", txtHName.EditValue.trim)
        AddParams(strParam, "mphone", txtTel.EditValue.trim)
        AddParams(strParam, "email", txtEMail.EditValue.trim)
        AddParams(strParam, "utype", "modify")
        AddParams(strParam, "servicecode", "brarovan")

        SetMemberInfo = MemberInfo(strParam, strInfo)
    End Function

#Region " 자체 로그인 설정 XML 업데이트 "

    ''' <summary>
    ''' Saves the password encrypted into the settings store under dlgServiceName, then rewrites
    ''' userpwd in the member's userinfo row over dlgCon. Returns True whenever the query opens,
    ''' even if the update throws and is reported.
    ''' </summary>
    Private Function SaveUserDBUpdate() As Boolean
        'id & pass
        SaveUserPWD(dlgServiceName, getEncryptData("ENCRYPTION_KEY_PLACEHOLDER", dlgMemPass))

        SaveUserDBUpdate = False

        Dim rsInfo As New Recordset
        ' Doubling single quotes keeps an ID such as O'Neil inside the literal as O''Neil.
        If OpenQueryRecord(dlgCon, rsInfo, "SELECT * FROM userinfo WHERE userid='" & Replace(dlgMemID, "'", "''") & "'") Then
            Try
                ' Only the first matching row is changed; zero rows leaves the table untouched but
                ' still returns True.
                If rsInfo.RecordCount <> 0 Then
                    rsInfo.MoveFirst()
                    ' The database copy is encrypted with the member ID, while the settings copy
                    ' above uses a fixed key.
                    rsInfo.Fields("userpwd").Value = getEncryptData(dlgMemID, dlgMemPass)
                    rsInfo.Update()
                End If
            Catch err As Exception
                MsgBox(err.Message, MsgBoxStyle.Critical, "닥터북")
            End Try

            ' Runs after the Try whether or not the update failed.
            rsInfo.Close()

            SaveUserDBUpdate = True
        End If
        rsInfo = Nothing


    End Function

#End Region

#Region " Form 에 Data 표시 "

    ''' <summary>
    ''' Login fields come from dlgMFile. Reply fields 2, 3 and 4 fill business name, phone and
    ''' e-mail, so the reply is expected to hold at least five tab-separated fields. For example,
    ''' "a&lt;tab&gt;b&lt;tab&gt;Shop&lt;tab&gt;010&lt;tab&gt;x@y" yields Shop, 010 and x@y.
    ''' </summary>
    Private Function DisplayData(ByVal strUser As String) As Boolean
        'login info
        txtName.Text = dlgMFile.MBookUserName
        txtUID.Text = dlgMFile.MBookLoginID
        txtMID.Text = dlgMFile.MBookID
        ' Both password boxes start with the stored password, so saving without editing them
        ' leaves the local credentials unchanged.
        txtPass.Text = dlgMFile.MBookLoginPWD
        txtPass2.Text = dlgMFile.MBookLoginPWD

        If strUser = "" Then
            txtHName.Text = ""
            txtTel.Text = ""
            txtEMail.Text = ""
        Else
            Dim arrStr() As String

            arrStr = Split(strUser, vbTab)

            txtHName.Text = arrStr(2)
            txtTel.Text = arrStr(3)
            txtEMail.Text = arrStr(4)
        End If

        Return True
    End Function


#End Region

#Region " form state "

    'load form image
    Private Sub SetFormImage()
        ' Each image file name comes from the control's Tag under MBookImagePath.
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "\service.ico")

        pnTitle.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)

        picProg.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & picProg.Tag)


        ' Buttons use Tag plus "_up.png" at rest; bt_MouseDown and bt_MouseUp swap between
        ' "_dn.png" and "_up.png".
        btSave.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & btSave.Tag & "_up.png")
        btCancel.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & btCancel.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown, btSave.MouseDown

        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & sender.tag & "_dn.png")
        ' The replaced image is disposed because Image.FromFile keeps its file open until
        ' disposal.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp, btSave.MouseUp
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

#End Region

    Private Sub SaveUserPWD(ByVal strServiceCode As String, ByVal strPWD As String)
        ' Writes to the VB settings registry area, with the service code as the application name,
        ' "config" as the section and "userpwd" as the key.
        SaveSetting(strServiceCode, "config", "userpwd", strPWD)
    End Sub

    Private Sub txtPass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPass.GotFocus, txtPass2.GotFocus, txtMID.GotFocus, txtHName.GotFocus, txtTel.GotFocus
        Dim edt As DevExpress.XtraEditors.TextEdit

        ' Every control wired to this handler is a TextEdit, so the cast does not return Nothing
        ' here.
        edt = TryCast(sender, DevExpress.XtraEditors.TextEdit)

        edt.SelectAll()
    End Sub

    Private Sub txtHName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress, txtPass2.KeyPress, txtMID.KeyPress, txtHName.KeyPress, txtTel.KeyPress, txtName.KeyPress
        ' Enter is turned into Tab, which moves focus to the next box.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub pnBack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown, pnTitle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Releasing the mouse capture and then posting a caption click makes Windows drag the
            ' whole window while the panel is held.
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub
End Class
