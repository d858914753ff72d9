' Lets the user link a stored certificate to financial institutions for a chosen owner. Form_Load
' fills and decrypts the owner lookup, loads the button images and starts a timer. The timer's
' tick builds the certificate list and the institution check boxes. After that, changing the
' certificate or the owner runs ChangeUIData, which looks up the owner and certificate indices,
' enables each box by its auto-login support and ticks the institutions already saved. The shared
' m_IsFirstLoad flag keeps the check-box handlers from saving while the code itself changes box
' states; once it is cleared, each user toggle saves through SaveSignInfo.
Imports braroVanOrganRefer
Imports braroVanOrgan
Imports sylaVio

Public Class dlgCertConnect
    ''' <summary>
    ''' Supplies the database connection, the book ID used as the encryption key, the application
    ''' path and the service name. It must be set before the form loads, because Form_Load reads it
    ''' at once.
    ''' </summary>
    Private _dlgFile As cMBFile
    ''' <summary>
    ''' While True, the four Change*Status handlers return at once, so Checked changes made by
    ''' DisplayAllNotChecked and DisplayData do not trigger saves. It is True until the first timer
    ''' tick finishes, and ChangeUIData sets it True again for the length of its refresh.
    ''' </summary>
    Private m_IsFirstLoad As Boolean = True
    Private m_OrgRefer As braroVanOrganRefer.cOrganRefer
    ''' <summary>
    ''' Check boxes are created at runtime by DisplayOrganLists, one array per tab. m_OrgEtc holds
    ''' group 1 followed by group 10.
    ''' </summary>
    Private m_OrgBank() As DevExpress.XtraEditors.CheckEdit
    Private m_OrgCard() As DevExpress.XtraEditors.CheckEdit
    Private m_OrgStock() As DevExpress.XtraEditors.CheckEdit
    Private m_OrgEtc() As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Set by ChangeUIData. Either index is 0 when there is no selected owner or no matching
    ''' certificate row.
    ''' </summary>
    Private m_SelCertIDX As Long = 0
    Private m_SelOwnerIDX As Long = 0
    ''' <summary>
    ''' The check box whose state changed last. SaveSignInfo uses its Text as the institution name.
    ''' </summary>
    Private m_chkWRK As DevExpress.XtraEditors.CheckEdit

    Public Property dlgFile() As cMBFile
        Get
            Return Me._dlgFile
        End Get
        Set(ByVal value As cMBFile)
            Me._dlgFile = value
        End Set
    End Property
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_OrgRefer = New cOrganRefer
        ' The owner list's ownersid column is stored encrypted with the book ID and is decrypted
        ' in place right after loading.
        Call mdAccount.InitOwnerLists(dlgFile.MBookCon, lueOwner.Properties, dlgFile.MBookID)
        Call mdCommon.FieldDecrypt(lueOwner.Properties.DataSource, dlgFile.MBookID, "ownersid")
        Call FormImage()
        ' Building the lists is left to the timer, so the form can appear first and show its wait
        ' panel.
        tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabling the timer first makes the tick run only once.
        tmrStart.Enabled = False
        pnWait.Visible = True
        Call DisplayCertLists()
        Call DisplayOrganLists()
        pnWait.Visible = False
        ' Saving from the check boxes becomes possible only from this point on.
        m_IsFirstLoad = False
    End Sub

    ''' <summary>
    ''' getCertIDX, reached through ChangeUIData, may fill the password box from the stored record,
    ''' so focus moves there afterwards.
    ''' </summary>
    Private Sub ucCert_ucCertChanged() Handles ucCert.ucCertChanged
        Call ChangeUIData()
        txtCertPWD.Focus()
    End Sub

    Private Sub lueOwner_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lueOwner.EditValueChanged
        Call ChangeUIData()
    End Sub

    Private Sub ChangeBankStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_IsFirstLoad Then Exit Sub
        ' TryCast gives Nothing when the sender is not a CheckEdit.
        m_chkWRK = TryCast(sender, DevExpress.XtraEditors.CheckEdit)
        Call SaveSignInfo()
    End Sub

    Private Sub ChangeCardStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_IsFirstLoad Then Exit Sub
        m_chkWRK = TryCast(sender, DevExpress.XtraEditors.CheckEdit)
        Call SaveSignInfo()
    End Sub

    Private Sub ChangeStockStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_IsFirstLoad Then Exit Sub
        m_chkWRK = TryCast(sender, DevExpress.XtraEditors.CheckEdit)
        Call SaveSignInfo()
    End Sub

    Private Sub ChangeEtcStatus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If m_IsFirstLoad Then Exit Sub
        m_chkWRK = TryCast(sender, DevExpress.XtraEditors.CheckEdit)
        Call SaveSignInfo()
    End Sub

    ''' <summary>
    ''' Returns 0 when validation stops the save; otherwise it returns the index from SaveOrganInfo.
    ''' It never reads the box's Checked state, so ticking and unticking run the same save.
    ''' </summary>
    Private Function SaveSignInfo() As Long
        Dim l_OrgIDX As Long
        Dim mdOrgan As cOrgan
        ' InvalidText returning False means the password box failed its check, and nothing is
        ' saved.
        If Not mdCommon.InvalidText(txtCertPWD, "인증서비밀번호", "인증서 비밀번호를 입력하세요.") Then Return 0

        ' This list entry stands for "no local certificate", so there is nothing to link.
        If ucCert.ucSelSignName = "인증서 선택 안함(다른장치)" Then
            MsgBox("로그인에 사용할 인증서를 선택하세요.", MsgBoxStyle.Information, "인증서선택")
            Return 0
        End If

        mdOrgan = New cOrgan
        l_OrgIDX = 0
        With mdOrgan
            .mFile = dlgFile
            .CertSign.mFile = dlgFile

            ' A return of 0 from LoadOrganInfo means no record exists for this owner and name, so
            ' the name and owner are set on the object before it is saved.
            If .LoadOrganInfo(m_SelOwnerIDX, m_chkWRK.Text) = 0 Then
                .OrganName = m_chkWRK.Text
                .OwnerIDX = m_SelOwnerIDX
            End If
            ' The name and password are encrypted with the book ID. getCertIDX encrypts the
            ' selected name the same way to match rows, so both must use the same key.
            .CertSign.CertName = mdCommon.getEncryptData(dlgFile.MBookID, ucCert.ucSelSignName)
            .CertSign.CertPublish = ucCert.ucSelSignpublish
            .CertSign.CertValid = ucCert.ucSelSignValid
            .CertSign.CertType = ucCert.ucSelSignType
            .CertSign.CertPWD = mdCommon.getEncryptData(dlgFile.MBookID, txtCertPWD.EditValue)
            ' The certificate index returned by SaveCertSign becomes the organ record's
            ' certificate link before SaveOrganInfo runs.
            .OrganCertIDX = .CertSign.SaveCertSign()
            .OrganCertIDX = .CertSign.SaveCertSign()
            l_OrgIDX = .SaveOrganInfo(0)
        End With
        Return l_OrgIDX
    End Function
    ''' <summary>
    ''' Sets m_IsFirstLoad and disables the inputs so the handlers stay quiet and nothing re-enters
    ''' while the boxes are reset. The owner is read before the certificate because it yields the
    ''' owner type that DisplayData needs. Returns DisplayData's result.
    ''' </summary>
    Private Function ChangeUIData() As Boolean
        Dim l_OwnerType As Integer = 0 '본인인덱스
        ChangeUIData = False
        m_IsFirstLoad = True
        pnWait.Visible = True
        btClose.Enabled = False
        btSave.Enabled = False
        lueOwner.Enabled = False
        ucCert.Enabled = False
        m_SelOwnerIDX = getOwnerIDX(l_OwnerType)
        m_SelCertIDX = getCertIDX()
        ChangeUIData = DisplayData(m_SelCertIDX, m_SelOwnerIDX, l_OwnerType)
        pnWait.Visible = False
        btClose.Enabled = True
        btSave.Enabled = True
        lueOwner.Enabled = True
        ucCert.Enabled = True
        m_IsFirstLoad = False
    End Function

    ''' <summary>
    ''' Matches on the encrypted name, validity date, type and publisher, with single quotes doubled
    ''' in each value. On a match it also fills the password box with the decrypted stored password.
    ''' With no match it returns 0 and leaves the box as it was.
    ''' </summary>
    Private Function getCertIDX() As Long
        Dim l_Rs As New ADODB.Recordset
        Dim l_Sql As String
        getCertIDX = 0
        l_Sql = "SELECT certidx,certpwd FROM certsign WHERE certname='" & Replace(mdCommon.getEncryptData(dlgFile.MBookID, ucCert.ucSelSignName), "'", "''") & "' AND certvaliddate='" & Replace(ucCert.ucSelSignValid, "'", "''") & "'" & _
                                         " AND certtype='" & Replace(ucCert.ucSelSignType, "'", "''") & "' AND certpublish='" & Replace(ucCert.ucSelSignpublish, "'", "''") & "'"
        If mdDB.OpenQueryRecord(dlgFile.MBookCon, l_Rs, l_Sql) Then
            If l_Rs.RecordCount > 0 Then
                l_Rs.MoveFirst()
                getCertIDX = l_Rs.Fields("certidx").Value
                txtCertPWD.Text = mdCommon.getDecryptData(dlgFile.MBookID, Trim("" & l_Rs.Fields("certpwd").Value))
            End If
            l_Rs.Close()
        End If
        l_Rs = Nothing
    End Function

    ''' <summary>
    ''' With no selected row, both the index and the type come back as 0. The type is 1 when
    ''' ownertype equals the literal compared below, otherwise 2. For example, a row with that
    ''' literal and owneridx 7 gives 7 and type 1.
    ''' </summary>
    Private Function getOwnerIDX(ByRef iOwnerType As Integer) As Long
        Dim mDR As System.Data.DataRowView, mR As DataRow
        mDR = lueOwner.GetSelectedDataRow
        If mDR Is Nothing Then
            iOwnerType = 0
            getOwnerIDX = 0
        Else
            mR = mDR.Row
            If mR Is Nothing Then
                mDR = Nothing : iOwnerType = 0 : getOwnerIDX = 0 : Exit Function
            End If
            mDR = Nothing
            iOwnerType = IIf(mR.Item("ownertype") = "개인", 1, 2)
            getOwnerIDX = mR.Item("owneridx")
        End If
    End Function

    ''' <summary>
    ''' Enables each box by support first, then clears all boxes, then ticks every box whose Text
    ''' equals an organname saved for this owner and certificate. Groups are searched in the order
    ''' bank, card, stock, etc, and the first match wins. Returns True whether or not the query
    ''' opened.
    ''' </summary>
    Private Function DisplayData(ByVal iCertIDX As Long, ByVal iOwnerIDX As Long, ByVal iOwnerType As Integer) As Boolean
        Call IsAutoLoginSupport(iOwnerType)
        Call DisplayAllNotChecked()
        Dim l_sql As String = ""
        Dim l_rs As New ADODB.Recordset
        Dim i, j, k, l As Integer

        ' Both indices are numeric and are concatenated directly. The query still runs when either
        ' one is 0.
        l_sql = "SELECT organname FROM organinfo WHERE owneridx=" & iOwnerIDX.ToString & " AND certidx=" & iCertIDX.ToString
        If mdDB.OpenQueryRecord(dlgFile.MBookCon, l_rs, l_sql) Then
            If l_rs.RecordCount > 0 Then
                l_rs.MoveFirst()
                Do While Not l_rs.EOF
                    For i = 0 To m_OrgBank.Length - 1
                        If m_OrgBank(i).Text = Trim("" & l_rs.Fields("organname").Value) Then
                            m_OrgBank(i).Checked = True
                            ' Each row is advanced exactly once: either here before the jump, or
                            ' at the fall-through MoveNext, which the jump skips.
                            l_rs.MoveNext()
                            GoTo GOTO_Skip
                        End If
                    Next
                    For j = 0 To m_OrgCard.Length - 1
                        If m_OrgCard(j).Text = Trim("" & l_rs.Fields("organname").Value) Then
                            m_OrgCard(j).Checked = True
                            l_rs.MoveNext()
                            GoTo GOTO_Skip
                        End If
                    Next
                    For k = 0 To m_OrgStock.Length - 1
                        If m_OrgStock(k).Text = Trim("" & l_rs.Fields("organname").Value) Then
                            m_OrgStock(k).Checked = True
                            l_rs.MoveNext()
                            GoTo GOTO_Skip
                        End If
                    Next
                    For l = 0 To m_OrgEtc.Length - 1
                        If m_OrgEtc(l).Text = Trim("" & l_rs.Fields("organname").Value) Then
                            m_OrgEtc(l).Checked = True
                            l_rs.MoveNext()
                            GoTo GOTO_Skip
                        End If
                    Next

                    ' No box carries this name, so the row is skipped to keep the loop moving
                    ' toward EOF.
                    l_rs.MoveNext()
GOTO_Skip:
                Loop
            End If
            l_rs.Close()
        End If
        l_rs = Nothing
        DisplayData = True
    End Function

    ''' <summary>
    ''' Setting Checked can raise CheckedChanged, so callers must have m_IsFirstLoad set to True.
    ''' </summary>
    Private Function DisplayAllNotChecked() As Boolean
        Dim i, j, k, l As Integer
        For i = 0 To m_OrgBank.Length - 1
            m_OrgBank(i).Checked = False
        Next
        For j = 0 To m_OrgCard.Length - 1
            m_OrgCard(j).Checked = False
        Next
        For k = 0 To m_OrgStock.Length - 1
            m_OrgStock(k).Checked = False
        Next
        For l = 0 To m_OrgEtc.Length - 1
            m_OrgEtc(l).Checked = False
        Next
        DisplayAllNotChecked = True
    End Function

    ''' <summary>
    ''' Clears the previous selection before the user control reloads its list, so getCertIDX does
    ''' not match against stale values.
    ''' </summary>
    Private Sub DisplayCertLists()
        With ucCert
            .ucSelSignName = ""
            .ucSelSignpublish = ""
            .ucSelSignType = ""
            .ucSelSignValid = ""
            .ucLoadSignLists()
        End With
    End Sub

    ''' <summary>
    ''' Group codes map to tabs: 2 is bank, 3 is card, 5 is stock, and 1 and 10 go to the etc tab,
    ''' in its left and right columns. ORLists is read with 1-based indices while the arrays are
    ''' 0-based, hence n + 1. Each group code is also stored in the box's Tag. When GetOrganLists
    ''' returns False, that group's array is left as it was.
    ''' </summary>
    Private Sub DisplayOrganLists()
        Dim j As Integer, k As Integer, l As Integer, m As Integer, n As Integer
        Dim l_Base As Integer

        If m_OrgRefer.GetOrganLists(dlgFile.MBookID, 2) Then
            ' Count - 1 as the upper bound gives Count elements. For example, Count 6 gives
            ' indices 0 to 5.
            ReDim m_OrgBank(m_OrgRefer.ORLists.Count - 1)
            For n = 0 To m_OrgRefer.ORLists.Count - 1
                m_OrgBank(n) = New DevExpress.XtraEditors.CheckEdit
                Me.tabBank.Controls.Add(m_OrgBank(n))
                m_OrgBank(n).Text = m_OrgRefer.ORLists(n + 1).orName
                m_OrgBank(n).Tag = 2           '은행
                m_OrgBank(n).Font = New System.Drawing.Font("굴림", 9)
                m_OrgBank(n).Size = New System.Drawing.Size(100, 25)
                ' Places the boxes in a three-column grid; see getControlLocation.
                m_OrgBank(n).Location = getControlLocation(n)
                m_OrgBank(n).Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
                m_OrgBank(n).Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                m_OrgBank(n).BackColor = System.Drawing.Color.Transparent
                m_OrgBank(n).Visible = True
                AddHandler m_OrgBank(n).CheckedChanged, AddressOf ChangeBankStatus
            Next
        End If
        If m_OrgRefer.GetOrganLists(dlgFile.MBookID, 3) Then
            ReDim m_OrgCard(m_OrgRefer.ORLists.Count - 1)
            For j = 0 To m_OrgRefer.ORLists.Count - 1
                m_OrgCard(j) = New DevExpress.XtraEditors.CheckEdit
                Me.tabCard.Controls.Add(m_OrgCard(j))
                m_OrgCard(j).Text = m_OrgRefer.ORLists(j + 1).orName
                m_OrgCard(j).Tag = 3           '카드
                m_OrgCard(j).Font = New System.Drawing.Font("굴림", 9)
                m_OrgCard(j).Size = New System.Drawing.Size(100, 25)
                m_OrgCard(j).Location = getControlLocation(j)
                m_OrgCard(j).Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
                m_OrgCard(j).Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                m_OrgCard(j).BackColor = System.Drawing.Color.Transparent
                m_OrgCard(j).Visible = True
                AddHandler m_OrgCard(j).CheckedChanged, AddressOf ChangeCardStatus
            Next
        End If
        If m_OrgRefer.GetOrganLists(dlgFile.MBookID, 5) Then
            ReDim m_OrgStock(m_OrgRefer.ORLists.Count - 1)
            For k = 0 To m_OrgRefer.ORLists.Count - 1
                m_OrgStock(k) = New DevExpress.XtraEditors.CheckEdit
                Me.tabStock.Controls.Add(m_OrgStock(k))
                m_OrgStock(k).Text = m_OrgRefer.ORLists(k + 1).orName
                m_OrgStock(k).Tag = 5          '증권사
                m_OrgStock(k).Font = New System.Drawing.Font("굴림", 9)
                m_OrgStock(k).Size = New System.Drawing.Size(100, 25)
                m_OrgStock(k).Location = getControlLocation(k)
                m_OrgStock(k).Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
                m_OrgStock(k).Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                m_OrgStock(k).BackColor = System.Drawing.Color.Transparent
                m_OrgStock(k).Visible = True
                AddHandler m_OrgStock(k).CheckedChanged, AddressOf ChangeStockStatus
            Next
        End If
        If m_OrgRefer.GetOrganLists(dlgFile.MBookID, 1) Then
            ReDim m_OrgEtc(m_OrgRefer.ORLists.Count - 1)
            For l = 0 To m_OrgRefer.ORLists.Count - 1
                m_OrgEtc(l) = New DevExpress.XtraEditors.CheckEdit
                Me.tabETC.Controls.Add(m_OrgEtc(l))
                m_OrgEtc(l).Text = m_OrgRefer.ORLists(l + 1).orName
                m_OrgEtc(l).Tag = 1          '보험사
                m_OrgEtc(l).Font = New System.Drawing.Font("굴림", 9)
                m_OrgEtc(l).Size = New System.Drawing.Size(100, 25)
                ' Group 1 fills the left column of the etc tab, one box per row.
                m_OrgEtc(l).Location = getControlEtcLocation(True, l)
                m_OrgEtc(l).Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
                m_OrgEtc(l).Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                m_OrgEtc(l).BackColor = System.Drawing.Color.Transparent
                m_OrgEtc(l).Visible = True
                AddHandler m_OrgEtc(l).CheckedChanged, AddressOf ChangeEtcStatus
            Next
        End If
        ' Needs group 1 to have filled m_OrgEtc first. l_Base is its last index. With 4 entries
        ' (l_Base 3) and Count 5, the new upper bound is 4 + 5 - 1 = 8, and indices 4 to 8 take
        ' items 1 to 5.
        If m_OrgRefer.GetOrganLists(dlgFile.MBookID, 10) Then
            l_Base = m_OrgEtc.Length - 1
            ReDim Preserve m_OrgEtc(m_OrgEtc.Length + m_OrgRefer.ORLists.Count - 1)
            For m = 1 To m_OrgRefer.ORLists.Count
                m_OrgEtc(l_Base + m) = New DevExpress.XtraEditors.CheckEdit
                Me.tabETC.Controls.Add(m_OrgEtc(l_Base + m))
                m_OrgEtc(l_Base + m).Text = m_OrgRefer.ORLists(m).orName
                m_OrgEtc(l_Base + m).Tag = 10
                m_OrgEtc(l_Base + m).Font = New System.Drawing.Font("굴림", 9)
                ' Right-column boxes are wider (150) than the 100 used elsewhere.
                m_OrgEtc(l_Base + m).Size = New System.Drawing.Size(150, 25)
                m_OrgEtc(l_Base + m).Location = getControlEtcLocation(False, m - 1)
                m_OrgEtc(l_Base + m).Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
                m_OrgEtc(l_Base + m).Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                m_OrgEtc(l_Base + m).BackColor = System.Drawing.Color.Transparent
                m_OrgEtc(l_Base + m).Visible = True
                AddHandler m_OrgEtc(l_Base + m).CheckedChanged, AddressOf ChangeEtcStatus
            Next
        End If
    End Sub

    ''' <summary>
    ''' After each GetOrganStatus call, the flags IsAutoLogin, IsSupportCert and IsOnError are read
    ''' from m_OrgRefer as that call left them, so the order of calls matters. A box is enabled only
    ''' when status is found and both auto-login and certificate support are set. Boxes in the etc
    ''' group are also disabled when IsOnError is set.
    ''' </summary>
    Private Function IsAutoLoginSupport(ByVal iOwnerType As Integer) As Boolean
        Dim i, j, k, m As Integer
        For i = 0 To m_OrgBank.Length - 1
            If m_OrgRefer.GetOrganStatus(dlgFile.ServiceName, iOwnerType, m_OrgBank(i).Text) Then
                m_OrgBank(i).Enabled = (m_OrgRefer.IsAutoLogin And m_OrgRefer.IsSupportCert)
            Else
                m_OrgBank(i).Enabled = False
            End If
        Next
        For j = 0 To m_OrgCard.Length - 1
            If m_OrgRefer.GetOrganStatus(dlgFile.ServiceName, iOwnerType, m_OrgCard(j).Text) Then
                m_OrgCard(j).Enabled = (m_OrgRefer.IsAutoLogin And m_OrgRefer.IsSupportCert)
            Else
                m_OrgCard(j).Enabled = False
            End If
        Next
        For k = 0 To m_OrgStock.Length - 1
            If m_OrgRefer.GetOrganStatus(dlgFile.ServiceName, iOwnerType, m_OrgStock(k).Text) Then
                m_OrgStock(k).Enabled = (m_OrgRefer.IsAutoLogin And m_OrgRefer.IsSupportCert)
            Else
                m_OrgStock(k).Enabled = False
            End If
        Next
        For m = 0 To m_OrgEtc.Length - 1
            If m_OrgRefer.GetOrganStatus(dlgFile.ServiceName, iOwnerType, m_OrgEtc(m).Text) Then
                m_OrgEtc(m).Enabled = IIf(m_OrgRefer.IsOnError, False, (m_OrgRefer.IsAutoLogin And m_OrgRefer.IsSupportCert))
            Else
                m_OrgEtc(m).Enabled = False
            End If
        Next

        IsAutoLoginSupport = True
    End Function

    ''' <summary>
    ''' For a left box, X is 10; otherwise X is half the tab width minus 10. Y steps by the 25-pixel
    ''' box height, so idx 3 gives Y = 3 * 25 + 10 = 85.
    ''' </summary>
    Private Function getControlEtcLocation(ByVal IsLeft As Boolean, ByVal idx As Integer) As System.Drawing.Point
        getControlEtcLocation = New System.Drawing.Point
        If IsLeft = True Then
            getControlEtcLocation.X = 10
        Else
            getControlEtcLocation.X = ((tabOrgan.Width) \ 2) - 10
        End If
        getControlEtcLocation.Y = idx * 25 + 10
    End Function

    ''' <summary>
    ''' The column comes from idx Mod 3 and the row from idx / 3 truncated. For example, idx 7 with
    ''' a tab width of 600 gives column 1, X = 600 / 3 - 10 = 190, row 2 and Y = 2 * 25 + 10 = 60.
    ''' </summary>
    Private Function getControlLocation(ByVal idx As Integer) As System.Drawing.Point
        getControlLocation = New System.Drawing.Point
        Dim iCnt As Integer = 0
        Select Case idx Mod 3
            Case 0  '10,10
                getControlLocation.X = 10
            Case 1  '1/3, 10
                getControlLocation.X = (tabOrgan.Width * (1 / 3)) - 10
            Case Else  '2/3,10
                getControlLocation.X = (tabOrgan.Width * (2 / 3)) - 10
        End Select
        iCnt = Fix(idx / 3)
        getControlLocation.Y = iCnt * 25 + 10
    End Function

    Private Sub UnLoadControl()
        ReDim m_OrgBank(0)
        ReDim m_OrgCard(0)
        ReDim m_OrgStock(0)
        ReDim m_OrgEtc(0)
        m_OrgBank(0).Dispose()
        m_OrgCard(0).Dispose()
        m_OrgStock(0).Dispose()
        m_OrgEtc(0).Dispose()
    End Sub

    ''' <summary>
    ''' Image names come from each button's Tag plus a state suffix. "_up" is the resting state that
    ''' the MouseUp and MouseLeave handlers restore.
    ''' </summary>
    Private Sub FormImage()
        Me.Icon = New System.Drawing.Icon(dlgFile.MBookAppPath + "/images/service.ico")
        btSave.Appearance.Image = System.Drawing.Image.FromFile(dlgFile.MBookAppPath & "/images/pop/" & btSave.Tag & "_up.png")
        btClose.Appearance.Image = System.Drawing.Image.FromFile(dlgFile.MBookAppPath & "/images/pop/" & btClose.Tag & "_up.png")
    End Sub

    ''' <summary>
    ''' Down, up, enter and leave swap in the "_dn", "_up", "_in" and "_up" images. The sender is
    ''' late-bound through Object. The old image is disposed only after the new one is assigned, so
    ''' the button never holds a disposed image, and Image.FromFile's lock on the file is released.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgFile.MBookAppPath & "/images/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgFile.MBookAppPath & "/images/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseIn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.MouseEnter, btClose.MouseEnter
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgFile.MBookAppPath & "/images/pop/" & sender.tag & "_in.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseOut(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.MouseLeave, btClose.MouseLeave
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgFile.MBookAppPath & "/images/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Class
