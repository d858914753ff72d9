' A dialog that reads one row of the ownerinfo table, keyed by dlgIDX, into the name, identifier,
' type and memo controls, and writes the edits back through an ADODB recordset. When dlgIDX is
' empty, saving appends a new row for the user in dlgMBookid; otherwise the matching row is
' updated. The caller must set dlgCon, dlgMBookid, dlgIDX and dlgAppImagePath before the form
' loads, because Load uses them. On each save, validation runs first and leaves the encrypted
' identifier in txtOwnerSID.Tag for SaveData. After each successful update, OwnerAdd or OwnerEdit
' is raised so the caller can refresh.
Imports ADODB
Public Class dlgOwnerInput
    Public Event OwnerAdd As OwnerAddEventHandler
    Public Event OwnerEdit As OwnerEditEventHandler
    Public Delegate Sub OwnerAddEventHandler()
    Public Delegate Sub OwnerEditEventHandler()

    Public Property dlgCon As ADODB.Connection
    Public Property dlgMBookid As String = ""
    Public Property dlgIDX As String = ""
    Public Property dlgIsCancel As Boolean = True
    Public Property dlgAppPath As String = ""
    Public Property dlgAppImagePath As String = ""
    Public Property dlgSID As String = ""

    Private Sub From_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call SetFormImage()
        Call DisplayData()
    End Sub

    Private Sub btSave_Click(sender As System.Object, e As System.EventArgs) Handles btSave.Click
        ' This is cleared before validation, so a save attempt that fails validation still leaves
        ' it False unless Close is clicked afterwards.
        dlgIsCancel = False
        txtFocus.Focus()

        dlgSID = txtOwnerSID.Text.Trim
        ' InvalidData returns True when the input is acceptable, despite its name; False stops the
        ' save.
        If InvalidData() = False Then Exit Sub

        If SaveData() Then
            ' In add mode the form clears for the next owner; in edit mode it closes (a modal
            ' dialog is not disposed), so the caller can still read the properties.
            If dlgIDX = "" Then
                Call InitData()
                txtOwnerName.Focus()
            Else
                Me.Close()
            End If
        End If

    End Sub

#Region "Form"
    Private Sub SetFormImage()
        ' Every file is found under dlgAppImagePath, and each button's Tag gives the name stem: a
        ' Tag of "save" loads btn/save_up.png.
        Me.Icon = New Icon(dlgAppImagePath & "/service.ico")

        ''background
        pnTitle.BackgroundImage = Image.FromFile(dlgAppImagePath & "/title/" & pnTitle.Tag)

        '' button
        btSave.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & btClose.Tag & "_up.png")

    End Sub

    Private Sub bt_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        ' The replaced image is disposed only after the new one is assigned, because
        ' Image.FromFile keeps the file and its resources held until disposal.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgAppImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub btClose_Click(sender As Object, e As System.EventArgs) Handles btClose.Click
        dlgIsCancel = True
        Close()
    End Sub

    Private Sub txtOwnerName_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtOwnerName.KeyPress
        ' Pressing Enter moves focus along name, then identifier, then memo.
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtOwnerSID.Focus()
        End If
    End Sub

    Private Sub txtOwnerSID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtOwnerSID.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtMemo.Focus()
        End If
    End Sub

    Private Sub InitData()
        txtOwnerName.Text = ""
        txtOwnerSID.Text = ""
        txtMemo.Text = ""
    End Sub

#End Region

#Region "Database"
    Private Function DisplayData() As Boolean
        Dim rs As ADODB.Recordset = Nothing
        Dim sqlstr As String
        Dim strsid As String = ""

        DisplayData = False
        ' Doubling single quotes keeps the key inside the SQL string literal.
        sqlstr = "SELECT * FROM ownerinfo WHERE owidx='" & Replace(dlgIDX, "'", "''") & "'"
        If OpenReadOnlyRecord(dlgCon, rs, sqlstr) = True Then
            If rs.RecordCount > 0 Then
                rs.MoveFirst()

                txtOwnerName.Text = Trim("" & rs.Fields("owname").Value)
                ' The identifier is stored encrypted using dlgMBookid and is decrypted here before
                ' MakeSIDString formats it for display.
                strsid = getDecryptData(dlgMBookid, Trim("" & rs.Fields("owsid").Value))
                ' owtype is 1-based while the radio index is 0-based, so an owtype of 2 selects
                ' index 1.
                rgType.SelectedIndex = rs.Fields("owtype").Value - 1
                txtOwnerSID.Text = MakeSIDString(strsid, False)
                txtMemo.Text = "" & rs.Fields("owmemo").Value
            Else
                Call InitData()
                rgType.SelectedIndex = 0
            End If
            rs.Close()
            ' The result is True whenever the query opened, whether or not a row was found.
            DisplayData = True

        Else

            Call InitData()
        End If
        rs = Nothing
    End Function


    Private Function SaveData() As Boolean
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Dim sqlstr As String
        Dim strsid As String = ""

        SaveData = False
        If dlgIDX = "" Then
            ' In add mode, the user's rows are opened only so that AddNew has a recordset to
            ' append to.
            sqlstr = "SELECT * FROM ownerinfo WHERE uid='" & Replace(dlgMBookid, "'", "''") & "'"

        Else
            sqlstr = "SELECT * FROM ownerinfo WHERE owidx='" & Replace(dlgIDX, "'", "''") & "'"

        End If
        If OpenQueryRecord(dlgCon, rs, sqlstr) = True Then
            Try
                If dlgIDX = "" Then
                    rs.AddNew()
                    ' The new key is dlgMBookid, an underscore, then unbrowner plus one: uid "A"
                    ' with unbrowner 4 gives "A_5".
                    rs.Fields("owidx").Value = dlgMBookid & "_" & (getNewIDX() + 1).ToString
                End If
                rs.Fields("owname").Value = Trim(txtOwnerName.Text)
                ' InvalidData filled this Tag just before, so SaveData must run after it.
                rs.Fields("owsid").Value = txtOwnerSID.Tag

                rs.Fields("owtype").Value = rgType.SelectedIndex + 1
                ' Only the first 98 characters of the memo are stored.
                rs.Fields("owmemo").Value = Microsoft.VisualBasic.Left(txtMemo.Text, 98)

                rs.Fields("uid").Value = dlgMBookid

                rs.Update()

                If dlgIDX = "" Then
                    ' dlgIDX briefly holds the new key so that OwnerAdd handlers can read it, then
                    ' is reset so the form stays in add mode.
                    dlgIDX = rs.Fields("owidx").Value
                    RaiseEvent OwnerAdd()
                    dlgIDX = ""
                Else
                    RaiseEvent OwnerEdit()
                End If
                rs.Close()
                SaveData = True
            Catch ex As Exception
                MsgBox(ex.Message, 16, "소유주 저장")
                ' Only a pending new row is cancelled; a failed edit leaves the opened row as it
                ' is.
                If dlgIDX = "" Then rs.Cancel()
            End Try
        End If
        Return SaveData
    End Function

#End Region

#Region "Valid Check"
    Private Function InvalidData() As Boolean
        If InvalidText(txtOwnerName, "이름", "이름을 입력하세요.") = False Then Return False
        ' dlgSID was trimmed, so whitespace alone counts as empty.
        If dlgSID = "" Then
            MsgBox("식별번호(개인-생년월일, 사업자-사업자번호)를 입력하세요.", MsgBoxStyle.Information, "식별번호")
            txtOwnerSID.Focus()
            Return False
        End If

        ' The identifier passes through ReplaceNumberTypeData and is then encrypted with
        ' dlgMBookid.
        txtOwnerSID.Tag = getEncryptData(dlgMBookid, ReplaceNumberTypeData(dlgSID))

        ' The duplicate test is on the owner name: another row of the same uid with the same
        ' owname, other than the current owidx, blocks the save.
        If OwnerNameDuplication() = True Then
            MsgBox("해당 소유주는 이미 사용되고 있습니다.", MsgBoxStyle.Information, "주민/사업자 중복")
            txtOwnerSID.Focus()
            Return False
        End If
        Return True
    End Function

    Private Function SIDDuplication() As Boolean
        Dim sqlstr As String
        Dim irec As Integer

        ' This counts rows with the same encrypted identifier other than the current owidx.
        sqlstr = "SELECT owidx FROM ownerinfo WHERE owsid='" & txtOwnerSID.Tag & "' AND owidx<>" & dlgIDX.ToString


        irec = getRecordCount(dlgCon, sqlstr)
        SIDDuplication = False
        If irec <> 0 Then
            SIDDuplication = True '주민번호 중복되고 있습니다.
        End If
    End Function

    Private Function OwnerNameDuplication() As Boolean
        Dim sqlstr As String
        Dim irec As Integer

        sqlstr = "SELECT owidx FROM ownerinfo WHERE uid='" & Replace(dlgMBookid, "'", "''") & "' AND owidx<>'" & Replace(dlgIDX, "'", "''") & "' AND owname='" & Replace(txtOwnerName.Text, "'", "''") & "'"
        irec = getRecordCount(dlgCon, sqlstr)
        ' IIf yields 0 or 1, and the conversion to Boolean makes 1 True.
        OwnerNameDuplication = IIf(irec = 0, 0, 1)
    End Function

    Private Function getNewIDX() As Integer
        Dim sqlstr As String
        Dim Result As Object
        sqlstr = "SELECT unbrowner FROM userkey WHERE uid='" & Replace(dlgMBookid, "'", "''") & "'"
        Result = FindFieldValue(dlgCon, sqlstr, "unbrowner")
        ' Val turns a non-numeric result into 0, so that user's next key ends in "_1".
        getNewIDX = Val(Result)
    End Function

    Private Sub rgType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles rgType.SelectedIndexChanged
        ' Index 1 is the business type, stored as owtype 2, which switches the hint to a business
        ' number.
        If rgType.SelectedIndex = 1 Then
            lblSiD.Text = "(사업자번호)"
        Else
            lblSiD.Text = "(생년월일,예:900101)"
        End If
    End Sub
#End Region
End Class
