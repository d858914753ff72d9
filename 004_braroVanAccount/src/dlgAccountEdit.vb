' Edits one existing account record and the financial-organ login details linked to it. On load,
' the form opens the account row by its index, and a one-shot timer then enables fields by account
' type, fills the lists and shows the stored values, decrypting them per book. On save, the input
' is checked, the organ (and any signing certificate) is saved, and its index is written back into
' the same open recordset. AccountEdit is then raised. The recordset m_Rst is shared by every
' step, from load to save and close.
Imports ADODB

Public Class dlgAccountEdit
    Friend Event AccountEdit()

    Public Property dlgMFile As sylaVio.cMBFile
    Public Property dlgAccountIDX As String = ""
    Public Property dlgAccountType As Integer = 0
    Public Property dlgOwnerType As Integer = 1
    Public Property dlgOrganName As String = ""
    Public Property dlgIsEditMode As Boolean = True
    Public Property dlgIsBizOwner As Boolean = False

    ''' <summary>
    ''' Holds the one account row from Form_Load until the form closes. DisplayData reads it and
    ''' SaveData updates it in place, so both need it open and positioned on that row.
    ''' </summary>
    Private m_Rst As Recordset

    ''' <summary>
    ''' SaveData may already have closed the recordset, and Form_Load may have set it to Nothing, so
    ''' a failing Close is ignored here.
    ''' </summary>
    Private Sub dlgAccountEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            m_Rst.Close()
        Catch ex As Exception

        End Try
        m_Rst = Nothing
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Rst = New Recordset

        Dim strQuery As String
        ' Single quotes in the index are doubled so the value stays a single SQL string literal.
        strQuery = "SELECT * FROM account WHERE aiidx='" & Replace(dlgAccountIDX, "'", "''") & "'"
        ' If the query fails or finds no row, the method exits before the timer is enabled. The
        ' fields are then never filled and Save keeps its designer state.
        If mdDB.OpenQueryRecord(dlgMFile.MBookCon, m_Rst, strQuery) = False Then
            m_Rst = Nothing
            Exit Sub
        End If

        ' EOF and BOF together mean the result set is empty.
        If m_Rst.EOF And m_Rst.BOF Then
            m_Rst.Close()
            m_Rst = Nothing
            Exit Sub
        End If
        m_Rst.MoveFirst()

        ' In view mode the Save button is hidden, but the fields are still filled.
        btSave.Visible = dlgIsEditMode

        Call SetFormImage()
        Call SetSignLists()
        ' The remaining setup runs from the timer, so it happens after Load returns and the form
        ' can appear first.
        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' The timer is turned off first so the setup runs only once.
        tmrStart.Enabled = False
        Call setFormInit(dlgAccountType, 0)
        Call setOrganLists(dlgAccountType, dlgOwnerType)
        Call mdAccount.InitOwnerLists(dlgMFile.MBookCon, Me.lueOwnerLists.Properties, dlgMFile.MBookID)
        Call mdGrid.InitAccountPart(dlgMFile.MBookCon, Me.lueAccountPart.Properties, dlgAccountType)

        ' Save is enabled from DisplayData's result, which DisplayOrganData currently always makes
        ' True.
        btSave.Enabled = DisplayData()
    End Sub

    ''' <summary>
    ''' The organ list is built from the form's dlgAccountType together with the given owner type.
    ''' The list is filled only when GetOrganLists reports success.
    ''' </summary>
    Private Sub setOrganLists(ByVal iAccountType As Integer, ByVal iOwnerType As Integer)
        Dim cRefer As New braroVanOrganRefer.cOrganRefer
        If cRefer.GetOrganLists(dlgMFile.MBookID, dlgAccountType, iOwnerType) = True Then
            Call mdAccount.InitOrganLists(Me.lueOrganLists.Properties)
            Call mdAccount.setOrganLists(Me.lueOrganLists.Properties, cRefer)
        End If
    End Sub

    ''' <summary>
    ''' Picking a signing certificate refills its password box with the stored password. The lookup
    ''' uses the encrypted certificate name plus its publisher and validity, and the result is
    ''' decrypted.
    ''' </summary>
    Private Sub glueSignLists_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles glueSignLists.EditValueChanged
        Dim DRV As System.Data.DataRowView
        Dim DR As System.Data.DataRow

        DRV = glueSignLists.GetSelectedDataRow
        If DRV Is Nothing Then Exit Sub
        DR = DRV.Row

        ' The old password is cleared before any early exit, so choosing the "사용안함" entry leaves
        ' the box empty.
        Me.txtSignPwd.Text = ""
        If DR Is Nothing Then Exit Sub
        If DR.Item("certname") = "사용안함" Then Exit Sub

        Dim clsSign As New braroVanOrgan.cCertSign
        Dim CertID As String = ""

        clsSign.mFile = Me.dlgMFile
        CertID = mdCommon.getEncryptData(dlgMFile.MBookID, DR.Item("certname"))
        Me.txtSignPwd.Text = mdCommon.getDecryptData(dlgMFile.MBookID, clsSign.getCertPWDByCertInfo(CertID, DR.Item("certpublish"), DR.Item("certvalid"), ""))

    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' Focus is moved to txtFocus first, so the editor being typed in can post its value before
        ' it is read.
        txtFocus.Focus()

        If Not InvalidData() Then Exit Sub
        If SaveData() = False Then Exit Sub
        Me.Close()
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. The organ check applies only while the organ list
    ''' is enabled, and the number check only while the number box is enabled.
    ''' </summary>
    Private Function InvalidData() As Boolean
        If lueOrganLists.Enabled = True Then
            If lueOrganLists.GetSelectedDataRow Is Nothing Then
                MsgBox("[금융기관]을 선택해 주세요.", MsgBoxStyle.Information, "금융기관 선택")
                lueOrganLists.Focus()
                Return False
            End If
        End If
        If mdCommon.InvalidText(txtName, "장부이름", "장부이름을 입력하세요.") = False Then Return False
        ' The current account index is passed so the record being edited is not counted as its own
        ' duplicate.
        If mdAccount.IsDuplicateName(dlgMFile.MBookCon, dlgAccountIDX, Trim(txtName.Text), dlgMFile.MBookID) = True Then
            MsgBox("[" & txtName.Text & "] 장부이름은 등록되어 있습니다.. 다른 이름을 입력하세요.", MsgBoxStyle.Information, "장부이름 중복")
            txtName.Focus()
            Return False
        End If
        If txtNumber.Enabled = True Then
            If mdAccount.IsDuplicateNumber(dlgMFile.MBookCon, dlgMFile.MBookID, dlgAccountIDX, Trim(txtNumber.Text)) = True Then
                MsgBox("[" & txtNumber.Text & "] 번호는 등록되어 있습니다. 다른 번호를 입력하세요.", MsgBoxStyle.Information, "중복 계좌번호")
                txtNumber.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills the organ name, site ID, site password and certificate choice for organ iIDX. The text
    ''' fields are reset first, so a missing organ row leaves them blank. The result is always True.
    ''' </summary>
    Private Function DisplayOrganData(ByVal iIDX As String) As Boolean
        Dim clsRst As New Recordset
        Dim strOrganRegType As String = ""
        Dim strQuery As String = "SELECT oi.oiname,oi.oiid,oi.oipwd," & _
                                 "IIF(ISNULL(sgn.sgnname),'',sgn.sgnname) AS [sgnname] " & _
                                 "FROM organinfo AS oi LEFT JOIN " & _
                                 "(SELECT * FROM signinfo WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "') AS sgn ON oi.sgnidx=sgn.sgnidx " & _
                                 "WHERE oi.oiidx='" & Replace(iIDX, "'", "''") & "'"

        Me.txtSiteID.Text = ""
        Me.txtSitePwd.Text = ""
        Me.txtSignPwd.Text = ""
        Me.glueSignLists.EditValue = "사용안함"

        If mdDB.OpenQueryRecord(dlgMFile.MBookCon, clsRst, strQuery) = True Then
            If Not (clsRst.EOF And clsRst.BOF) Then
                clsRst.MoveFirst()

                Me.lueOrganLists.EditValue = Trim("" & clsRst.Fields("oiname").Value)
                Me.txtSiteID.Text = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & clsRst.Fields("oiid").Value))
                Me.txtSitePwd.Text = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & clsRst.Fields("oipwd").Value))
                strOrganRegType = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & clsRst.Fields("sgnname").Value))

                ' A decrypted name that is empty or contains "안함" selects the "사용안함" entry; any
                ' other name is selected as is.
                If strOrganRegType = "" Or InStr(1, strOrganRegType, "안함") <> 0 Then
                    Me.glueSignLists.EditValue = "사용안함"
                Else
                    Me.glueSignLists.EditValue = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & clsRst.Fields("sgnname").Value))
                End If
            End If

            clsRst.Close()
        End If

        clsRst = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Copies the open account row into the controls, decrypting the number, password and
    ''' excluded-number list with the book ID. The organ fields are then filled from oiidx.
    ''' </summary>
    Private Function DisplayData() As Boolean
        txtAccountType.Text = mdAccount.getAccountPartName(dlgAccountType)
        Me.lueAccountPart.EditValue = m_Rst.Fields("atidx").Value
        Me.lueOwnerLists.EditValue = m_Rst.Fields("owidx").Value
        Me.txtName.Text = Trim("" & m_Rst.Fields("ainame").Value)
        Me.txtNumber.Text = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & m_Rst.Fields("ainumber").Value))
        Me.txtPwd.Text = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & m_Rst.Fields("aipwd").Value))
        Me.txtExceptLists.Text = mdCommon.getDecryptData(dlgMFile.MBookID, Trim("" & m_Rst.Fields("aiexceptnumber").Value))
        Me.txtMemo.Text = Trim("" & m_Rst.Fields("aimemo").Value)

        DisplayData = DisplayOrganData(m_Rst.Fields("oiidx").Value)
    End Function

    ''' <summary>
    ''' Save order matters. The organ is saved first so its index can be stored in the account row,
    ''' and the row is written only after that index is known.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim DRV1 As System.Data.DataRowView
        Dim DR1 As System.Data.DataRow
        Dim strOrgan As String

        DRV1 = lueOwnerLists.GetSelectedDataRow
        ' Without a selected owner nothing is saved and the form stays open.
        If DRV1 Is Nothing Then Return False
        DR1 = DRV1.Row

        strOrgan = SaveOrganData(DR1.Item("owidx"))
        Me.lueOrganLists.Tag = strOrgan
        ' An empty organ index stops the save before the account row is touched.
        If strOrgan = "" Then Return False

        Try
            m_Rst.Fields("oiidx").Value = strOrgan
            m_Rst.Fields("atidx").Value = Me.lueAccountPart.EditValue
            m_Rst.Fields("ainame").Value = Trim("" & Me.txtName.Text)
            m_Rst.Fields("ainumber").Value = mdCommon.getEncryptData(dlgMFile.MBookID, Trim("" & Me.txtNumber.Text))
            m_Rst.Fields("aipwd").Value = mdCommon.getEncryptData(dlgMFile.MBookID, Trim("" & Me.txtPwd.Text))
            m_Rst.Fields("aiexceptnumber").Value = mdCommon.getEncryptData(dlgMFile.MBookID, Trim("" & Me.txtExceptLists.Text))
            m_Rst.Fields("owidx").Value = DR1.Item("owidx")
            m_Rst.Fields("aimemo").Value = Trim("" & Me.txtMemo.EditValue)
            m_Rst.Update()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' CancelUpdate drops the partly assigned field values, so the row stays as loaded and
            ' the user can retry.
            m_Rst.CancelUpdate()
            Return False
        End Try
        m_Rst.Close()

        ' Listeners are told only after Update has succeeded.
        RaiseEvent AccountEdit()

        Return True
    End Function

    ''' <summary>
    ''' Returns the organ index to store on the account, or an empty string when saving the organ
    ''' fails.
    ''' </summary>
    Private Function SaveOrganData(ByVal iOwnerIDX As String) As String
        Dim cOrgan As New braroVanOrgan.cOrgan
        Dim strOrganIDX As String

        strOrganIDX = ""

        Dim DRV1 As System.Data.DataRowView
        Dim DR1 As System.Data.DataRow
        Dim DR2 As System.Data.DataRow


        ' With no organ or certificate row selected (a disabled list, or a name the list lacks), the
        ' account keeps the organ it has.
        DRV1 = lueOrganLists.GetSelectedDataRow
        If DRV1 Is Nothing Then Return Trim("" & m_Rst.Fields("oiidx").Value)
        DR1 = DRV1.Row

        DRV1 = glueSignLists.GetSelectedDataRow
        If DRV1 Is Nothing Then Return Trim("" & m_Rst.Fields("oiidx").Value)
        DR2 = DRV1.Row

        With cOrgan
            .mFile = dlgMFile
            ' When LoadOrganInfo returns an empty string, the name and owner are set on the
            ' object, so SaveOrganInfo has them for a new organ.
            If .LoadOrganInfo(iOwnerIDX, DR1.Item("organname")) = "" Then
                .OrganName = DR1.Item("organname")
                .OwnerIDX = iOwnerIDX
            End If

            .OrganID = mdCommon.getEncryptData(dlgMFile.MBookID, Me.txtSiteID.Text.Trim)
            .OrganPWD = mdCommon.getEncryptData(dlgMFile.MBookID, Me.txtSitePwd.Text.Trim)
            ' The "사용안함" choice clears the certificate link. Any other choice saves the
            ' certificate with its encrypted name and password, then links the index SaveCertSign
            ' returns.
            If DR2.Item("certname") = "사용안함" Then
                .OrganCertIDX = ""
            Else
                .CertSign.CertName = mdCommon.getEncryptData(dlgMFile.MBookID, DR2.Item("certname"))
                .CertSign.CertPublish = DR2.Item("certpublish")
                .CertSign.CertValid = DR2.Item("certvalid")
                .CertSign.CertType = DR2.Item("certtype")
                .CertSign.CertPWD = mdCommon.getEncryptData(dlgMFile.MBookID, Me.txtSignPwd.Text.Trim)
                .OrganCertIDX = .CertSign.SaveCertSign()
            End If
            strOrganIDX = .SaveOrganInfo(0)
        End With

        cOrgan = Nothing
        DR1 = Nothing
        DR2 = Nothing
        DRV1 = Nothing

        Return strOrganIDX
    End Function

    ''' <summary>
    ''' Choose picks by account type, starting at 1, so each list gives the state for types 1 to 8.
    ''' For example, type 3 is the only type that enables the excluded-number box. Type 6 enables
    ''' the site login and certificate but not the organ list, number or password. A type outside 1
    ''' to 8 makes Choose return Nothing.
    ''' </summary>
    Private Function setFormInit(ByVal iAccountType As Integer, ByVal iAccountPart As Integer) As Boolean
        Dim saColor As Color = Color.White
        Dim disColor As Color = Color.FromArgb(240, 240, 240)

        lblOrganLists.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, disColor, disColor, disColor)
        lueOrganLists.Enabled = Choose(iAccountType, False, True, True, True, True, False, False, False)

        lblAccountPart.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, disColor, saColor, saColor)
        lueAccountPart.Enabled = Choose(iAccountType, False, True, True, True, True, False, True, True)

        lblNumber.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, disColor, disColor, disColor)
        txtNumber.Enabled = Choose(iAccountType, False, True, True, True, True, False, False, False)

        lblPWD.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, disColor, disColor, disColor)
        txtPwd.Enabled = Choose(iAccountType, False, True, True, True, True, False, False, False)

        lblSiteID.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, saColor, disColor, disColor)
        txtSiteID.Enabled = Choose(iAccountType, False, True, True, True, True, True, False, False)

        lblSitePwd.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, saColor, disColor, disColor)
        txtSitePwd.Enabled = Choose(iAccountType, False, True, True, True, True, True, False, False)

        lblSignLists.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, saColor, disColor, disColor)
        glueSignLists.Enabled = Choose(iAccountType, False, True, True, True, True, True, False, False)

        lblSignPwd.BackColor = Choose(iAccountType, disColor, saColor, saColor, saColor, saColor, saColor, disColor, disColor)
        txtSignPwd.Enabled = Choose(iAccountType, False, True, True, True, True, True, False, False)

        lblExceptNumber.BackColor = Choose(iAccountType, disColor, disColor, saColor, disColor, disColor, disColor, disColor, disColor)
        txtExceptLists.Enabled = Choose(iAccountType, False, False, True, False, False, False, False, False)

        Return True
    End Function


    ''' <summary>
    ''' The certificate choices come as one string from LoadSignLists, and InitSignLists turns that
    ''' string into the grid list.
    ''' </summary>
    Private Sub SetSignLists()
        Dim cOrgan As New braroVanOrgan.cOrgan
        Dim strItem As String

        strItem = cOrgan.LoadSignLists()
        Call mdAccount.InitSignLists(strItem, Me.glueSignLists.Properties)

        cOrgan = Nothing
    End Sub

    Private Sub SetFormImage()
        ' Images load from files under the book's image path. Each button's Tag names its image,
        ' and pnTitle's Tag names the title image.
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "/service.ico")
        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)
        btSave.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        ' The old image is disposed after the swap, which frees the file and graphics handle that
        ' Image.FromFile keeps open.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub NextFocus(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lueOrganLists.KeyPress, lueAccountPart.KeyPress, lueOwnerLists.KeyPress, txtName.KeyPress, txtNumber.KeyPress, txtPwd.KeyPress, txtSiteID.KeyPress, txtSitePwd.KeyPress, glueSignLists.KeyPress, txtSignPwd.KeyPress, txtExceptLists.KeyPress
        ' Enter moves focus to the next control in tab order.
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
