' Runs the registration-method step of an account wizard: the user picks an organ and one of four
' registration methods (account, certificate, ID/password, quick), and the dialog copies the
' matching inputs into shared dlg* fields. Load sets captions and panel sizes and loads
' certificates, then starts tmrStart, whose first tick fills the organ list and shows the saved
' values. Changing the organ refilters the account-part list and refreshes organ info through
' m_OrgRefer. Closing sets dlgStep, where 1 means back, -1 means cancel, and 3 to 6 come from the
' chosen method. On the Next path, getFormData runs only after InvalidData passes.
Imports DevExpress.XtraEditors

Partial Friend Class dlgStepMethod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the book ID, the database connection and the image folder that the handlers below
    ''' use, so it must be set before the form loads.
    ''' </summary>
    Friend Property dlgMFile As sylaVio.cMBFile

#Region " Form Event "
    Private Sub dlgStepMethod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' init def 
        m_OrgRefer = New braroVanOrganRefer.cOrganRefer

        'init tag
        lblTitle.Tag = mdAccount.getAccountPartName(dlgAccountPart)
        lblTitle.Text = "[" & lblTitle.Tag & "]을 선택하고 등록방법을 선택합니다."

        lblAccountType.Text = "장부종류선택<br><color='white'>(" & lblTitle.Tag & ")</color>"
        lblOwner.Text = "소유자<br><color='white'>(" + dlgOwnerName + ")</color>"

        FormImage()
        ShowAccountName()
        ' An empty organ name loads the account parts without a filter; the list is narrowed
        ' later, once an organ is chosen.
        AccountPartChange(cmbOffAccountPart.Properties, dlgAccountPart, "")

        'ucCert define
        With ucCert
            .ucSelSignName = dlgCertName
            .ucSelSignpublish = dlgCertPublish
            .ucSelSignType = dlgCertType
            .ucSelSignValid = dlgCertValid
            .ucLoadSignLists()
        End With

        ' -1 matches none of the method values 0 to 3, so every method panel stays hidden until
        ' DisplayData sets the saved method.
        rgMethod.EditValue = -1
        ' The organ list is built on the first timer tick rather than here, so Load can return
        ' before that work starts.
        tmrStart.Enabled = True
    End Sub

    Private Sub Form_Closed(sender As System.Object, e As System.EventArgs) Handles Me.FormClosed
        m_OrgRefer = Nothing
    End Sub

    Private Sub tmrStart_Tick(sender As System.Object, e As System.EventArgs) Handles tmrStart.Tick
        ' The timer is stopped at once so this setup runs only one time.
        tmrStart.Enabled = False
        If setOrganLists() = False Then
            Exit Sub
        End If

        DisplayData()

        ' For account part 10 the organ cannot be changed by the user.
        lueOrganName.Enabled = dlgAccountPart <> 10
        If lueOrganName.EditValue <> "" Then
            Dim strpart As String = lueOrganName.EditValue
            Dim accountType As Object = cmbOffAccountPart.EditValue
            ' Writing the same value back raises no change, so the value is cleared and then
            ' restored to fire EditValueChanging again. The account part is saved and restored
            ' because AccountPartChange can reset it to the first row.
            lueOrganName.EditValue = ""
            lueOrganName.EditValue = strpart
            cmbOffAccountPart.EditValue = accountType
        End If
    End Sub

    Private Sub lueOrganName_EditValueChanging(sender As System.Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles lueOrganName.EditValueChanging
        ' This skips the temporary empty value set during the tick; otherwise that value would
        ' reload the account parts without a filter.
        If e.NewValue = "" Then Return

        'surve part range
        AccountPartChange(cmbOffAccountPart.Properties, dlgAccountPart, e.NewValue)
        ' When the organ reports a status for this book and owner type, InputBoxEnable is called.
        If m_OrgRefer.GetOrganStatus(dlgMFile.MBookID, dlgOwnerType, e.NewValue) = True Then
            InputBoxEnable()
        End If

        'change Organ Info
        ChangeOrganInfo(dlgOwnerIDX, e.NewValue)

    End Sub

#Region "cmbposition"
    ''' <summary>
    ''' Only part type 6 is filtered by organ name. For example, the business Hometax entry keeps
    ''' account types 2 to 7 and then selects the first row's atidx. An unknown name leaves the list
    ''' as it is. For other types, only an empty name reloads the full list. The function returns
    ''' True on every path.
    ''' </summary>
    Private Function AccountPartChange(ByRef pLue As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit, iType As Integer, strPartName As String) As Boolean
        If iType = 6 Then
            Select Case strPartName
                Case "건강보험심사평가원"
                    InitAccountPart(dlgMFile.MBookCon, pLue, iType, "10")
                Case "여신금융(카드매출)"
                    InitAccountPart(dlgMFile.MBookCon, pLue, iType, "8,12")
                Case "요양정보(보험매출)"
                    InitAccountPart(dlgMFile.MBookCon, pLue, iType, "9,11")
                Case "홈택스(개인)"
                    InitAccountPart(dlgMFile.MBookCon, pLue, iType, "1")
                Case "홈택스(사업자)"
                    InitAccountPart(dlgMFile.MBookCon, pLue, iType, "2,3,4,5,6,7")
                Case Else
                    Return True
            End Select

            ' After the list is refiltered, the previous selection may no longer exist, so the
            ' first remaining row is selected.
            cmbOffAccountPart.EditValue = cmbOffAccountPart.Properties.GetDataSourceValue("atidx", 0)
        ElseIf strPartName = "" Then
            InitAccountPart(dlgMFile.MBookCon, pLue, iType)
        End If
        Return True
    End Function
#End Region

    Private Sub btPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrev.Click
        dlgStep = 1
        ' Closing a modal dialog keeps the form and its properties alive, so the caller can read them or show the
        ' dialog again.
        Me.Close()
    End Sub

    Private Sub btNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.Click
        ' Focus moves to a neutral control first, which ends any edit still in progress before
        ' InvalidData reads the fields.
        txtFocus.Focus()
        If InvalidData() = False Then Exit Sub
        ' Method values 0 to 3 become steps 3 to 6; for example, the certificate method (1) gives
        ' step 4.
        dlgStep = rgMethod.EditValue + 3
        getFormData()
        Me.Close()
    End Sub
    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        dlgStep = -1
        Me.Close()
    End Sub

    Private Sub rgMethod_EditValueChanging(sender As System.Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles rgMethod.EditValueChanging
        ' Each method value shows exactly one of the four panels; -1 hides all of them.
        pnOff.Visible = e.NewValue = 0
        pnCert.Visible = e.NewValue = 1
        pnID.Visible = e.NewValue = 2
        pnSpeed.Visible = e.NewValue = 3

        Select Case e.NewValue
            Case 0
                ' The account method (0) shows a finish button image; every other method builds
                ' the image name from the button's Tag.
                btNext.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath + "/btn/bt_finish_pop_up.png")
            Case Else
                btNext.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath + "/btn/" & btNext.Tag & "_up.png")
        End Select

    End Sub

    Private Sub ucCert_ucCertChanged() Handles ucCert.ucCertChanged
        ' This entry means no local certificate is used, so there is no saved password to look up.
        If ucCert.ucSelSignName = "인증서 선택 안함(다른장치)" Then
            txtCertPWD.Text = ""
        Else
            Dim pCertObj As New braroVanOrgan.cCertSign
            Dim strData As String = ""
            pCertObj.mFile = dlgMFile
            ' The certificate name is encrypted with the book ID to form the lookup key. The
            ' stored password that comes back is decrypted with the same book ID.
            strData = getEncryptData(dlgMFile.MBookID, ucCert.ucSelSignName)

            ' The box is cleared first so that an empty lookup result does not leave the previous
            ' certificate's password in place.
            txtCertPWD.Text = ""
            txtCertPWD.Text = getDecryptData(dlgMFile.MBookID, pCertObj.getCertPWDByCertInfo(strData, ucCert.ucSelSignpublish, ucCert.ucSelSignValid, ""))
            pCertObj = Nothing
        End If

    End Sub
#End Region

#Region "data send"
    Private Sub txtCertPWD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCertPWD.KeyPress
        ' Enter moves to the next field the organ requires and skips fields it does not need,
        ' ending on Next.
        If e.KeyChar = vbCr Then
            If m_OrgRefer.IsRequireCertID Then
                txtCertID.Focus()
            ElseIf m_OrgRefer.IsRequireCertPWD Then
                txtCertIDPWD.Focus()
            Else
                btNext.Focus()
            End If
        End If
    End Sub

    Private Sub txtCertID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCertID.KeyPress
        If e.KeyChar = vbCr Then
            If m_OrgRefer.IsRequireCertPWD Then
                txtCertIDPWD.Focus()
            Else
                btNext.Focus()
            End If
        End If
    End Sub
    Private Sub txtCertIDPWD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCertIDPWD.KeyPress
        If e.KeyChar = vbCr Then
            btNext.Focus()
        End If
    End Sub

    Private Sub txtID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        If e.KeyChar = vbCr Then
            If m_OrgRefer.IsRequireIDPWD Then
                txtIDPWD.Focus()
            Else
                btNext.Focus()
            End If
        End If
    End Sub
    Private Sub txtIDPWD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDPWD.KeyPress
        If e.KeyChar = vbCr Then
            btNext.Focus()
        End If
    End Sub

#Region "speed"
    Private Sub txtSpeedName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = vbCr Then
            txtSpeedAccountnumber.Focus()
        End If
    End Sub
    Private Sub txtSpeedAccountnumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeedAccountnumber.KeyPress
        If e.KeyChar = vbCr Then
            txtSpeedAccountPWD.Focus()
        End If
    End Sub
    Private Sub txtSpeedAccountPWD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeedAccountPWD.KeyPress
        If e.KeyChar = vbCr Then
            ' Quick ID and quick password are each optional per organ, so Enter skips straight to
            ' Next when neither is required.
            If m_OrgRefer.IsRequireQuickID Then
                txtSpeedID.Focus()
            ElseIf m_OrgRefer.IsRequireQuickPWD Then
                txtSpeedPWD.Focus()
            Else
                btNext.Focus()
            End If
        End If
    End Sub
    Private Sub txtSpeedID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeedID.KeyPress
        If e.KeyChar = vbCr Then
            If m_OrgRefer.IsRequireQuickPWD Then
                txtSpeedPWD.Focus()
            Else
                btNext.Focus()
            End If
        End If
    End Sub
    Private Sub txtSpeedPWD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeedPWD.KeyPress
        If e.KeyChar = vbCr Then
            btNext.Focus()
        End If
    End Sub
#End Region

    Private Sub txtOffAccountName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOffAccountName.KeyPress
        If e.KeyChar = vbCr Then
            cmbOffAccountPart.Focus()
        End If
    End Sub
    Private Sub txtOffAccountNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOffAccountNumber.KeyPress
        If e.KeyChar = vbCr Then
            btNext.Focus()
        End If
    End Sub

#End Region

#Region " Display Data "
    Private Sub ShowAccountName()
        ' Only account parts 1 and 10 show the account-name row.
        pnCertAccName.Visible = dlgAccountPart = 1 Or dlgAccountPart = 10 'account name enabled or disabled
        ' The fixed heights are set again before shrinking, so repeated calls do not keep reducing
        ' the panels.
        pnCert.Height = 240
        pnbdCertID.Height = 88

        If Not (dlgAccountPart = 1 Or dlgAccountPart = 10) Then
            ' Hiding the row removes its height from both the panel and the border; for example,
            ' the certificate panel becomes 240 minus the row height.
            pnCert.Height = pnCert.Height - pnCertAccName.Height
            pnbdCertID.Height = pnbdCertID.Height - pnCertAccName.Height
        End If

        pnIDAccountName.Visible = dlgAccountPart = 1 Or dlgAccountPart = 10
        pnID.Height = 114
        If Not (dlgAccountPart = 1 Or dlgAccountPart = 10) Then
            pnID.Height = pnID.Height - pnIDAccountName.Height
        End If
    End Sub
    Private Sub DisplayData()
        ' With no saved organ, the first row of the list is used, so the list must hold at least
        ' one row.
        If dlgOrganName = "" Then
            Dim ds As DataTable = lueOrganName.Properties.DataSource
            lueOrganName.EditValue = ds.Rows(0).Item("organname")
        Else
            lueOrganName.EditValue = dlgOrganName
        End If
        ' Setting the method here raises rgMethod_EditValueChanging, which shows the matching
        ' panel.
        rgMethod.EditValue = dlgRefreshType

        txtCertPWD.Text = dlgCertPWD

        'site info
        txtCertID.Text = dlgSiteID
        txtCertIDPWD.Text = dlgSitePWD

        'site info
        txtSpeedID.Text = dlgSiteID
        txtSpeedPWD.Text = dlgSitePWD

        'account info
        txtSpeedAccountnumber.Text = dlgAccountNumber
        txtSpeedAccountPWD.Text = dlgAccountPWD

        txtOffAccountName.Text = dlgAccountName
        ' An account type of -1 means none was saved, so the first account part in the list is
        ' chosen.
        If dlgAccountType = -1 Then
            cmbOffAccountPart.EditValue = cmbOffAccountPart.Properties.GetDataSourceValue("atidx", 0)
        Else
            cmbOffAccountPart.EditValue = dlgAccountType
        End If
        txtOffAccountNumber.Text = dlgAccountNumber
    End Sub

#End Region

#Region " Get Data "
    Private Sub getFormData()
        dlgOrganName = lueOrganName.EditValue
        ' The organ code is read from the selected data row, which needs an organ to be selected.
        dlgOrganCode = lueOrganName.GetSelectedDataRow()("organcode")
        dlgRefreshType = rgMethod.EditValue

        ' Only the chosen method's fields are written; fields for other methods keep their earlier
        ' values.
        Select Case dlgRefreshType
            Case 0 '계좌
                dlgAccountName = txtOffAccountName.Text.Trim
                dlgAccountType = cmbOffAccountPart.EditValue
                dlgAccountNumber = txtOffAccountNumber.Text.Trim
            Case 1 '인증서
                ' The no-certificate entry clears every certificate field, so stale certificate
                ' data is not carried forward.
                If ucCert.ucSelSignName = "인증서 선택 안함(다른장치)" Then
                    dlgCertName = ""
                    dlgCertPublish = ""
                    dlgCertValid = ""
                    dlgCertType = ""
                    dlgCertPWD = ""
                    dlgCertPath = ""
                Else
                    dlgCertName = ucCert.ucSelSignName
                    dlgCertPublish = ucCert.ucSelSignpublish
                    dlgCertValid = ucCert.ucSelSignValid
                    dlgCertType = ucCert.ucSelSignType
                    dlgCertPath = ucCert.ucSelSignPath
                    dlgCertPWD = txtCertPWD.Text.Trim
                End If

                dlgAccountName = txtSignAccName.Text.Trim
                dlgSiteID = txtCertID.Text.Trim
                dlgSitePWD = txtCertIDPWD.Text.Trim
                ' The script name depends on the method; the account method (0) does not set a
                ' script name.
                dlgScriptName = m_OrgRefer.ScriptNameCert

            Case 2 'ID/PWD
                If ucCert.ucSelSignName = "인증서 선택 안함(다른장치)" Then
                    dlgCertName = ""
                    dlgCertPublish = ""
                    dlgCertValid = ""
                    dlgCertType = ""
                    dlgCertPWD = ""
                    dlgCertPath = ""
                Else
                    dlgCertName = ucCert.ucSelSignName
                    dlgCertPublish = ucCert.ucSelSignpublish
                    dlgCertValid = ucCert.ucSelSignValid
                    dlgCertType = ucCert.ucSelSignType
                    dlgCertPWD = txtCertPWD.Text.Trim
                    dlgCertPath = ucCert.ucSelSignPath
                End If

                dlgAccountName = txtIDAccountName.Text.Trim
                dlgSiteID = txtID.Text.Trim
                dlgSitePWD = txtIDPWD.Text.Trim
                dlgScriptName = m_OrgRefer.ScriptNameID

            Case 3 'quick
                If ucCert.ucSelSignName = "인증서 선택 안함(다른장치)" Then
                    dlgCertName = ""
                    dlgCertPublish = ""
                    dlgCertValid = ""
                    dlgCertType = ""
                    dlgCertPWD = ""
                    dlgCertPath = ""
                Else
                    dlgCertName = ucCert.ucSelSignName
                    dlgCertPublish = ucCert.ucSelSignpublish
                    dlgCertValid = ucCert.ucSelSignValid
                    dlgCertType = ucCert.ucSelSignType
                    dlgCertPWD = txtCertPWD.Text.Trim
                    dlgCertPath = ucCert.ucSelSignPath
                End If

                ' The quick method saves an account number and account password, and it saves site
                ' credentials from its own fields.
                dlgAccountNumber = txtSpeedAccountnumber.Text.Trim()
                dlgAccountPWD = txtSpeedAccountPWD.Text.Trim()
                dlgSiteID = txtSpeedID.Text.Trim()
                dlgSitePWD = txtSpeedPWD.Text.Trim()
                dlgScriptName = m_OrgRefer.ScriptNameQuick
        End Select

    End Sub
#End Region

End Class
