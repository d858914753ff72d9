''' <summary>
''' Modal error dialog that shows dlgErrMsg and lets the user retry, cancel, or replace the user's
''' data file with a chosen .dbk backup. The caller must set the public properties before showing
''' it, since Load builds every image path from dlgAppPath. The result goes back through
''' dlgIsCancel: False after Retry or a successful restore, True otherwise. A restore runs
''' btReload_Click, then SelectFileName, then FileUserCheck, then FileRestore.
''' </summary>
Public Class dlgFail

    Public Property dlgInputID As String = ""
    Public Property dlgBKPath As String = ""
    Public Property dlgDataPath As String = ""
    Public Property dlgAppPath As String = ""
    Public Property dlgExtName As String = ""
    Public Property dlgErrNumber As Integer = 0 '오류번호
    Public Property dlgErrMsg As String = ""    '오류메세지
    Public Property dlgServiceName As String = ""
    ''' <summary>
    ''' Defaults to True so that closing the window any other way, such as the title-bar close box,
    ''' is read as a cancel.
    ''' </summary>
    Public Property dlgIsCancel As Boolean = True
    Public Property dlgIsFileRestore As Boolean = False

    Private m_ImagePath As String

    Private Sub dlgFail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()
        lblMSG.Text = dlgErrMsg
    End Sub

    Private Sub SetFormImage()    '메인 윈도우 이미지 설정
        Me.Icon = New Icon(dlgAppPath & "\service.ico")
        pnBG.BackgroundImage = Image.FromFile(dlgAppPath & "/pop/pop_login_error.png")
        btRetry.BackgroundImage = Image.FromFile(dlgAppPath & "/pop/" & btRetry.Tag & "_up.png")
        btCancel.BackgroundImage = Image.FromFile(dlgAppPath & "/pop/" & btCancel.Tag & "_up.png")
        picGoHome.BackgroundImage = Image.FromFile(dlgAppPath & "/pop/" & picGoHome.Tag & "_up.png")
        lblMSG.Text = dlgErrMsg

    End Sub

    ''' <summary>
    ''' Each button's Tag holds the base name of its image, so pressing swaps in
    ''' "&lt;Tag&gt;_dn.png" and MouseUp restores "&lt;Tag&gt;_up.png". The replaced image is
    ''' disposed to release its handle and the file that Image.FromFile keeps open.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btRetry.MouseDown, btCancel.MouseDown, picGoHome.MouseDown
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppPath & "/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btRetry.MouseUp, btCancel.MouseUp, picGoHome.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppPath & "/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub picGoHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGoHome.Click
        Process.Start("IExplore.exe", "http://www.vendor-home.example")
    End Sub

    Private Sub btRetry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRetry.Click    '재시도 버튼 클릭시.

        dlgIsCancel = False
        ' Close ends the dialog but leaves the modal form undisposed, so the caller can still read dlgIsCancel.
        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        dlgIsCancel = True
        Me.Close()
    End Sub


    Private Sub btReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btReload.Click    '파일 리로드
        Dim strSelectFile As String = SelectFileName()
        ' This is the live data file to overwrite. For example, ID kim with extension ext gives
        ' dlgDataPath\kim.ext.
        Dim strUserFile As String = dlgDataPath & "\" & dlgInputID & "." & dlgExtName
        ' SelectFileName returns "" when the user cancels or the dialog ends any other way than
        ' OK/Yes.
        If strSelectFile = "" Then Exit Sub
        If FileUserCheck(strSelectFile, dlgInputID) = False Then
            MsgBox("올바른 파일 선택이 아닙니다. 다시 시도해 주세요.", MsgBoxStyle.Information, "파일검증")
            Exit Sub
        Else
            If FileRestore(strUserFile, strSelectFile) = True Then
                MsgBox("파일을 복사했습니다. 다시 로그인하세요.", MsgBoxStyle.Information, "백업파일 복구")
                ' A successful restore counts as a retry, so the caller tries the login again
                ' against the restored file.
                dlgIsCancel = False
                Me.Close()
            Else
                MsgBox("[" & strSelectFile & "] 파일도 손상이 의심됩니다. 다른 파일을 선택해 주세요.", MsgBoxStyle.Critical, "파일손상")
                Exit Sub
            End If
        End If

    End Sub

    Private Function FileRestore(ByVal strUserFile As String, ByVal strSelectFile As String) As Boolean
        '사용중인 데이터 파일 백업 후  선택한 파일 복원
        Dim ErrFileName As String = dlgBKPath & "\" & dlgInputID & "_" & Format(Now(), "yyyy-MM-dd") & "_" & "err" & ".dbk"

        ' The current file is saved first. If that copy throws, the function returns before the
        ' backup is copied in, so the live file stays as it was.
        Try
            My.Computer.FileSystem.CopyFile(strUserFile, _
                                            ErrFileName, _
                                            True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "손상된 파일 백업")
            Return False
        End Try
        ErrFileName = strUserFile
        ' The overwrite flag lets the selected backup replace the existing live data file.
        Try
            My.Computer.FileSystem.CopyFile(strSelectFile, _
                                            strUserFile, _
                                            True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "백업 파일 복원")
            Return False
        End Try

        Return True
    End Function


    Private Function FileUserCheck(ByVal strFileName As String, ByVal userID As String) As Boolean
        ' Returns True only when OpenDB succeeds on the chosen file and IsUserIDCheck finds userID
        ' in it. The connection is closed only if it was opened.
        Dim isChecked As Boolean = False
        Dim cn As New ADODB.Connection
        If OpenDB(cn, strFileName, dlgServiceName) = True Then   '파일이 존재하는지.
            isChecked = IsUserIDCheck(cn, userID)        '로그인 아이디가 있는지 확인.
            cn.Close()
        End If
        cn = Nothing
        Return isChecked

    End Function

    '데이터 파일 선택
    Private Function SelectFileName() As String
        With Me.dlgFileOpen
            .Filter = "백업파일(*.dbk)|*.dbk"
            .DefaultExt = ".dbk"
            .InitialDirectory = dlgBKPath & "\"
            ' Clears the previous selection so the dialog doesn't pre-fill an old file name.
            .FileName = ""
        End With
        Dim strSelectFile As String = ""

        ' OK and Yes both count as a choice. Every other result leaves strSelectFile empty, which
        ' callers treat as no file chosen.
        Select Case dlgFileOpen.ShowDialog(Me)
            Case DialogResult.Cancel, DialogResult.Abort
                MsgBox("작업을 취소했습니다.", MsgBoxStyle.Information, dlgServiceName)
            Case DialogResult.OK, DialogResult.Yes
                strSelectFile = dlgFileOpen.FileName
            Case Else
                MsgBox("작업중단", MsgBoxStyle.Information, dlgServiceName)
        End Select
        dlgFileOpen.Dispose()
        Return strSelectFile

    End Function

End Class
