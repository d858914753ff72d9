' Validates and prepares the registration-method step of a dialog that adds a
' financial-institution account to a book. setOrganLists fills the institution lookup through
' m_OrgRefer. InputBoxEnable reads support and requirement flags from the same m_OrgRefer to
' enable the method choices and the input boxes. ChangeOrganInfo fills in saved, decrypted
' credentials and a default book name for the chosen institution. InvalidData checks the fields of
' whichever method rgMethod holds, and the remaining handlers swap button images from the book's
' image folder on mouse down and up.
Imports ADODB
Imports sylaVio
Imports System.Windows.Forms

Partial Friend Class dlgStepMethod
    Inherits System.Windows.Forms.Form

#Region "Property"
    ''' <summary>
    ''' Returns True only when every check for the selected method passes. On the first failure it
    ''' shows a message, usually focuses the offending control, and returns False. An empty
    ''' institution selection is rejected before the method is looked at.
    ''' </summary>
    Private Function InvalidData() As Boolean
        With Me
            If .lueOrganName.EditValue = "" Then
                MsgBox("금융기관을 선택하세요.", MsgBoxStyle.Information, "금융기관")
                .lueOrganName.Focus()
                Return False
            End If

            ' Each method checks only its own fields. Boxes that are disabled (as set in
            ' InputBoxEnable) or hidden are skipped, so a field the institution doesn't require is
            ' never demanded.
            Select Case .rgMethod.EditValue
                Case 0 ' 수동
                    If mdCommon.InvalidText(.txtOffAccountName, "장부이름", "장부이름을 입력하세요.") = False Then
                        Return False
                    End If
                    ' The account number is required only when its box is enabled, which
                    ' InputBoxEnable allows for account parts 2 through 6. With part 1, for
                    ' example, a manual book needs only a name.
                    If .txtOffAccountNumber.Enabled Then
                        If mdCommon.InvalidText(.txtOffAccountNumber, "계좌번호", "계좌번호를 입력하세요.") = False Then
                            Return False
                        End If
                    End If
                Case 1 '인증서
                    ' Both a focused certificate row with sign data and a non-empty selected sign
                    ' name are needed, and either failure gives the same message.
                    If .ucCert.ucGetFocusedRowSignData = False Then
                        MsgBox("사용할 인증서를 선택하세요.", MsgBoxStyle.Information, "인증서 선택")
                        Return False
                    ElseIf .ucCert.ucSelSignName = "" Then
                        MsgBox("사용할 인증서를 선택하세요.", MsgBoxStyle.Information, "인증서 선택")
                        Return False
                    End If
                    If .txtSignAccName.Visible Then
                        If mdCommon.InvalidText(.txtSignAccName, "장부 이름", "장부 이름을 입력하세요.") = False Then Return False
                        ' The trimmed name is checked against the existing names through the
                        ' book's connection, and a duplicate is refused so names stay unique
                        ' within this book.
                        If mdAccount.IsDuplicateName(.dlgMFile.MBookCon, "", Trim(.txtSignAccName.Text), .dlgMFile.MBookID) Then
                            MsgBox("[" & .txtSignAccName.Text.Trim & "] 장부이름은 등록되어 있습니다.. 다른 이름을 입력하세요.", MsgBoxStyle.Information, "장부이름 중복")
                            .txtSignAccName.Focus()
                            Return False
                        End If
                    End If

                    If .txtCertID.Enabled Then
                        If mdCommon.InvalidText(.txtCertID, "접속 아이디", "접속 아이디를 입력하세요.") = False Then Return False
                    End If
                    If .txtCertIDPWD.Enabled Then
                        If mdCommon.InvalidText(.txtCertIDPWD, "접속 비밀번호", "접속 비밀번호를 입력하세요.") = False Then Return False
                    End If
                Case 2 '아이디
                    If .txtIDAccountName.Visible Then
                        If mdCommon.InvalidText(.txtIDAccountName, "장부 이름", "장부 이름을 입력하세요.") = False Then Return False
                        If mdAccount.IsDuplicateName(.dlgMFile.MBookCon, "", Trim(.txtIDAccountName.Text), .dlgMFile.MBookID) Then
                            MsgBox("[" & .txtIDAccountName.Text.Trim & "] 장부이름은 등록되어 있습니다.. 다른 이름을 입력하세요.", MsgBoxStyle.Information, "장부이름 중복")
                            .txtIDAccountName.Focus()
                            Return False
                        End If
                    End If
                    If mdCommon.InvalidText(.txtID, "접속 아이디", "접속 아이디를 입력하세요.") = False Then Return False
                    If mdCommon.InvalidText(.txtIDPWD, "접속 비밀번호", "접속 비밀번호를 입력하세요.") = False Then Return False
                Case 3 '계좌
                    If mdCommon.InvalidText(.txtSpeedAccountnumber, "계좌 번호", "계좌 번호를 입력하세요.") = False Then Return False
                    ' Duplicate account numbers are refused the same way using the trimmed number,
                    ' though the message shows the text as typed.
                    If mdAccount.IsDuplicateNumber(.dlgMFile.MBookCon, .dlgMFile.MBookID, "", Trim(.txtSpeedAccountnumber.Text)) Then
                        MsgBox("[" & .txtSpeedAccountnumber.Text & "] 번호는 등록되어 있습니다. 다른 번호를 입력하세요.", MsgBoxStyle.Information, "중복 계좌번호")
                        .txtSpeedAccountnumber.Focus()
                        Return False
                    End If

                    If .txtSpeedID.Enabled Then
                        If mdCommon.InvalidText(.txtSpeedID, "접속 아이디", "접속 아이디를 입력하세요.") = False Then Return False
                    End If
                    If .txtSpeedPWD.Enabled Then
                        If mdCommon.InvalidText(.txtSpeedPWD, "접속 비밀번호", "접속 비밀번호를 입력하세요.") = False Then Return False
                    End If

                ' Any other value, including no selection, asks the user to pick a method.
                Case Else
                    MsgBox("등록 방법을 선택하세요.", MsgBoxStyle.Information, "등록방법")
                    .rgMethod.Focus()
                    Return False
            End Select
            Return True
        End With
    End Function

    ''' <summary>
    ''' Loads the institutions available for this book, account part and owner type into m_OrgRefer.
    ''' On success it clears and then refills the lookup's list. On failure it shows the error with
    ''' a hint to set the owner to individual, and returns False.
    ''' </summary>
    Private Function setOrganLists() As Boolean
        With Me
            If .m_OrgRefer.GetOrganLists(.dlgMFile.MBookID, .dlgAccountPart, .dlgOwnerType) Then
                mdAccount.InitOrganLists(.lueOrganName.Properties)
                mdAccount.setOrganLists(.lueOrganName.Properties, .m_OrgRefer)
                Return True
            Else
                MsgBox(m_OrgRefer.MsgError & vbCrLf & "혹은, 사업자용 기관을 제공하지 않습니다. 소유주를 개인으로 선택하세요.", MsgBoxStyle.Information, "닥터북")
                Return False
            End If
        End With
    End Function
#End Region


    ''' <summary>
    ''' Fills the credential boxes of the certificate, ID and quick methods from the saved record
    ''' for this owner and institution, and returns its institution index. When LoadOrganInfo
    ''' returns an empty string, the boxes are cleared and an empty index is returned.
    ''' </summary>
    Friend Function ChangeOrganInfo(iOwnerIDX As String, strOrganName As String) As String
        With Me
            Dim StrCertIDX As String = ""
            Dim stOrganIDX As String = ""
            Dim cOrgan As New braroVanOrgan.cOrgan

            cOrgan.mFile = .dlgMFile
            cOrgan.CertSign.mFile = .dlgMFile
            If cOrgan.LoadOrganInfo(iOwnerIDX, strOrganName) <> "" Then
                stOrganIDX = cOrgan.OrganIDX

                ' Stored values are decrypted with the book ID as key. The ID and quick-method
                ' boxes reuse the trimmed certificate login, so one saved ID and password fill all
                ' three methods.
                .txtCertID.Text = mdCommon.getDecryptData(.dlgMFile.MBookID, cOrgan.OrganID)
                .txtCertIDPWD.Text = mdCommon.getDecryptData(.dlgMFile.MBookID, cOrgan.OrganPWD)

                .txtID.Text = .txtCertID.Text.Trim
                .txtIDPWD.Text = .txtCertIDPWD.Text.Trim
                .txtCertPWD.Text = mdCommon.getDecryptData(.dlgMFile.MBookID, cOrgan.CertSign.CertPWD)

                .txtSpeedID.Text = .txtCertID.Text.Trim
                .txtSpeedPWD.Text = .txtIDPWD.Text.Trim

                StrCertIDX = mdCommon.getDecryptData(.dlgMFile.MBookID, cOrgan.CertSign.CertName)
                ' An empty decrypted certificate name selects the "no certificate (other device)"
                ' entry. The issuer, type and validity are copied so that ucSetFocusRowSignName
                ' can focus the matching row.
                .ucCert.ucSelSignName = IIf(StrCertIDX = "", "인증서 선택 안함(다른장치)", StrCertIDX)
                .ucCert.ucSelSignpublish = cOrgan.CertSign.CertPublish
                .ucCert.ucSelSignType = cOrgan.CertSign.CertType
                .ucCert.ucSelSignValid = cOrgan.CertSign.CertValid
                .ucCert.ucSetFocusRowSignName()
            Else
                .txtID.Text = ""
                .txtIDPWD.Text = ""
                .txtCertID.Text = ""
                .txtCertIDPWD.Text = ""
                .txtCertPWD.Text = ""
                .txtSpeedID.Text = ""
                .txtSpeedPWD.Text = ""
            End If

            ' The default book name is the institution name, a dash and the next account key; for
            ' example, institution "X" with UserKeyAccount 4 gives "X-5". All three name boxes get
            ' this text whether or not loading succeeded.
            .txtSignAccName.Text = strOrganName & "-" & (.dlgMFile.UserKeyAccount + 1).ToString
            .txtIDAccountName.Text = .txtSignAccName.Text
            .txtOffAccountName.Text = .txtSignAccName.Text

            Return stOrganIDX

        End With
    End Function

    ''' <summary>
    ''' Enables each method radio item from the m_OrgRefer support flags and shows that item's
    ''' explanatory label only when the item is disabled. It then enables each credential box
    ''' according to the institution's requirement flags, and always returns True.
    ''' </summary>
    Private Function InputBoxEnable() As Boolean
        With Me

            Dim repositoryRatioGroup As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup = .rgMethod.Properties
            repositoryRatioGroup.Items(0).Enabled = m_OrgRefer.IsSupportCert
            .lblCertMsg.Visible = Not repositoryRatioGroup.Items(0).Enabled
            .lblCertMsg.Text = " " & m_OrgRefer.MsgSupportCert

            repositoryRatioGroup.Items(1).Enabled = m_OrgRefer.IsSupportID
            .lblIDMsg.Text = " " & m_OrgRefer.MsgSupportID
            .lblIDMsg.Visible = Not m_OrgRefer.IsSupportID

            repositoryRatioGroup.Items(2).Enabled = m_OrgRefer.IsSupportQuick
            .lblSpeedMsg.Text = " " & m_OrgRefer.MsgSupportQuick
            .lblSpeedMsg.Visible = Not m_OrgRefer.IsSupportQuick

            repositoryRatioGroup = Nothing

            With m_OrgRefer
                ' The certificate password box follows IsAutoLogin, and the label text is chosen
                ' to match whichever state results.
                txtCertPWD.Enabled = .IsAutoLogin
                lblNotAutologin.Visible = Not .IsAutoLogin
                If txtCertPWD.Enabled Then
                    lblNotAutologin.Text = " (입력하지 않으면 자동로그인을 안합니다.)"
                Else
                    lblNotAutologin.Text = " (인증서 자동로그인을 지원하지 않습니다.)"
                End If

                txtCertID.Enabled = .IsRequireCertID
                txtCertIDPWD.Enabled = .IsRequireCertPWD

                txtID.Enabled = .IsRequireID
                txtIDPWD.Enabled = .IsRequireIDPWD

                txtSpeedAccountnumber.Enabled = .IsRequireQuickAccNumber
                txtSpeedAccountPWD.Enabled = .IsRequireQuickAccPWD
                txtSpeedID.Enabled = .IsRequireQuickID
                txtSpeedPWD.Enabled = .IsRequireQuickPWD

                ' Manual account-number entry is enabled only for account parts 2 to 6, so any
                ' other value, such as 1 or 7, disables it.
                txtOffAccountNumber.Enabled = (dlgAccountPart = 2) Or (dlgAccountPart = 3) Or (dlgAccountPart = 4) Or (dlgAccountPart = 5) Or (dlgAccountPart = 6)
            End With

            Return True
        End With
    End Function

    ''' <summary>
    ''' Loads the form icon and the released ("_up") image for each button, with each file name
    ''' built from the button's Tag.
    ''' </summary>
    Private Sub FormImage()
        With Me

            .Icon = New System.Drawing.Icon(.dlgMFile.MBookImagePath & "/service.ico")
            .btPrev.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & .btPrev.Tag & "_up.png")
            .btNext.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & .btNext.Tag & "_up.png")
            .btCancel.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & .btCancel.Tag & "_up.png")
        End With

    End Sub

    ''' <summary>
    ''' Swaps in the "_dn" image while the button is pressed. The old image is captured first and
    ''' disposed only after the new one is assigned, so the control never holds a disposed image and
    ''' the file opened by Image.FromFile is released. sender is used late-bound, so it must expose
    ''' BackgroundImage and Tag.
    ''' </summary>
    Private Sub bt_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown, btPrev.MouseDown
        With Me
            Dim oldImage As Image = sender.BackgroundImage
            sender.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Mirrors bt_MouseDown, restoring the "_up" image with the same capture, assign and dispose
    ''' order.
    ''' </summary>
    Private Sub bt_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp, btPrev.MouseUp
        With Me
            Dim oldImage As Image = sender.BackgroundImage
            sender.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' With method value 0 (manual) selected, the button shows the fixed finish image instead of
    ''' the one named by its Tag; otherwise it behaves like bt_MouseDown.
    ''' </summary>
    Private Sub btNext_MouseDown(sender As Object, e As MouseEventArgs) Handles btNext.MouseDown
        With Me
            If .rgMethod.EditValue = 0 Then
                Dim oldImage As Image = sender.BackgroundImage
                sender.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/bt_finish_pop_dn.png")
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Else
                Dim oldImage As Image = sender.BackgroundImage
                sender.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
                If oldImage IsNot Nothing Then oldImage.Dispose()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the released image consistent with btNext_MouseDown, using the finish image when
    ''' method value 0 is selected.
    ''' </summary>
    Private Sub btNext_MouseUp(sender As Object, e As MouseEventArgs) Handles btNext.MouseUp
        With Me
            If .rgMethod.EditValue = 0 Then
                Dim oldImage As Image = sender.BackgroundImage
                sender.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/bt_finish_pop_up.png")
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Else
                Dim oldImage As Image = sender.BackgroundImage
                sender.BackgroundImage = Image.FromFile(.dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
                If oldImage IsNot Nothing Then oldImage.Dispose()

            End If
        End With
    End Sub

End Class
