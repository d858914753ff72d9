' A dialog that adds a new lower-level account item (an itemlower row) under an upper item, or
' edits one, and links it to at most one tag. The caller sets dlgMFile, dlgUIDX, dlgUName and
' dlgLIDX before showing it, and an empty dlgLIDX selects add mode. On load it fills the tag combo
' and m_TagLists from tagmain and, when editing, the current name and tag. Saving checks the name,
' writes the itemlower row, then sets or removes the tagsub link, and raises DataADD so the caller
' can refresh.
Imports ADODB
Imports sylavio

Public Class dlgItemInput
    ''' <summary>
    ''' Holds one tagmain row. It is stored in m_TagLists under its tmName, so the combo text maps
    ''' back to a tag index.
    ''' </summary>
    Private Structure TAGLISTS
        Dim tmIDX As String
        Dim tmName As String
        Dim tmType As Integer
        Dim uID As String
    End Structure

    ''' <summary>
    ''' Raised after each successful save. ilOrder is the book's UserKeyItemLower counter, and
    ''' tmName is the combo text with the placeholder removed, so it is "" when no tag is chosen.
    ''' </summary>
    Public Event DataADD(ByVal IsAdd As Boolean, ByVal ilIDX As String, _
                         ByVal ilOrder As Double, ByVal ilName As String, _
                         ByVal tmName As String)

    Public Property dlgMFile As cMBFile
    Public Property dlgUIDX As String = ""
    Public Property dlgUName As String = ""
    ''' <summary>
    ''' An empty string means add mode; otherwise it is the ilidx of the row being edited.
    ''' </summary>
    Public Property dlgLIDX As String = ""

    ''' <summary>
    ''' Filled by LoadTagLists and read by SaveTagData when resolving a tag name to its tmidx.
    ''' </summary>
    Private m_TagLists As Dictionary(Of String, TAGLISTS)
    Private m_ADDMode As Boolean

    Private Sub dlgItemInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()

        LoadTagLists()
        DisplayData()

        ' Depends only on dlgLIDX, so setting it after DisplayData changes nothing that those
        ' calls read.
        m_ADDMode = dlgLIDX = ""
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog keeps the form object and its properties usable by the caller.
        Me.Close()
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' InvalidData returns True when the input passes, despite its name.
        If Not InvalidData() Then Return

        If SaveData() Then
            ' In add mode the dialog stays open and resets for the next entry. In edit mode it
            ' closes after one save.
            If m_ADDMode Then
                txtItemName.Text = ""
                ' Index 0 is the placeholder entry whenever the book has tags.
                cmbTag.SelectedIndex = 0

                txtItemName.Focus()
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal strValue As String) As String
        Return Replace(strValue, "'", "''")
    End Function

    Private Function InvalidData() As Boolean
        If Trim(txtItemName.Text) = "" Then
            MsgBox("계정과목을 입력하세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "계정과목")
            txtItemName.Focus()
            Return False
        End If

        ' Looks for another item of the same book with the same trimmed name. The ilidx condition
        ' leaves out the row being edited, so keeping an item's own name is not a clash.
        Dim bIsDup As Boolean = IsDuplicateData(dlgMFile.MBookCon, "SELECT * FROM itemlower WHERE uid='" & _
                                                SqlText(dlgMFile.MBookID) & "' AND ilidx<>'" & SqlText(dlgLIDX) & "' AND ilname='" & _
                                                SqlText(Trim(txtItemName.Text)) & "'")
        If bIsDup Then
            MsgBox("이미 사용중인 계정과목입니다. 다른 이름을 입력하세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "계정과목")
            txtItemName.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True when the book has no itemlower rows other than dlgLIDX (EOF and BOF both set),
    ''' and False when rows exist or the query fails to open.
    ''' </summary>
    Private Function IsDepulicateData() As Boolean
        Dim rs As Recordset = Nothing
        Dim strSQL As String

        Dim bIsDup As Boolean = False

        strSQL = "SELECT * FROM itemlower WHERE uid='" & SqlText(dlgMFile.MBookID) & "' AND ilidx<>'" & SqlText(Me.dlgLIDX) & "'"

        If Not OpenReadOnlyRecord(dlgMFile.MBookCon, rs, strSQL) Then
            Return False
        End If

        bIsDup = rs.EOF And rs.BOF
        rs.Close()
        rs = Nothing

        Return bIsDup
    End Function

    Private Sub DisplayData()
        lblUpperName.Text = Me.dlgUName

        If dlgLIDX <> "" Then
            DisplayDataEdit(dlgLIDX)
        End If

        txtItemName.Focus()
    End Sub

    Private Sub DisplayDataEdit(ByVal strIDX As String)
        Dim rs As Recordset = Nothing
        Dim strSQL As String

        ' Left-joins the item to its tag links among this book's tags, and untagged items get the
        ' placeholder name so the combo can select it.
        strSQL = "SELECT il.ilidx, il.ilorder, il.ilname, IIF(ISNULL(tag.tmname),'지정안함',tag.tmname) AS [tagname]" & vbCrLf
        strSQL &= "FROM (SELECT * FROM itemlower WHERE ilidx='" & SqlText(strIDX) & "') " & _
                " AS il LEFT JOIN (SELECT * FROM (SELECT * FROM tagmain WHERE uid='" & _
                SqlText(dlgMFile.MBookID) & "') " & _
                " AS tm LEFT JOIN tagsub ON tm.tmidx=tagsub.tmidx " & vbCrLf
        ' Dropping rows with a null tagsub.tmidx keeps only tags that actually link to something
        ' before the outer join.
        strSQL &= "WHERE ISNULL(tagsub.tmidx)=FALSE) " & _
                " AS tag ON il.ilidx=tag.targetidx ORDER BY il.ilORDER"


        If Not OpenReadOnlyRecord(dlgMFile.MBookCon, rs, strSQL) Then
            rs = Nothing
            Return
        End If

        ' Only the first returned row is read.
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            txtItemName.Text = rs.Fields("ilname").Value
            ' Setting Text picks the matching combo entry, which is the placeholder when the item
            ' has no tag.
            cmbTag.Text = rs.Fields("tagname").Value
        End If

        rs.Close()
        rs = Nothing
    End Sub

    Private Function SaveData() As Boolean
        Dim rs As New RecordsetClass
        Dim sSql As String

        Dim strNewIDX As String = ""

        If m_ADDMode Then
            ' In add mode the book's rows are opened only to get an updatable recordset for
            ' AddNew.
            sSql = "SELECT * FROM itemlower WHERE uid='" & SqlText(dlgMFile.MBookID) & "'"
        Else
            sSql = "SELECT * FROM itemlower WHeRE ilidx='" & SqlText(dlgLIDX) & "'"
        End If

        If Not OpenQueryRecord(dlgMFile.MBookCon, rs, sSql) Then
            rs = Nothing
            Return False
        End If

        If m_ADDMode Then
            ' The counter is bumped before use, e.g. MBookID "B1" with counter 7 gives 8, ilidx
            ' "B1_8" and ilorder 8.
            dlgMFile.UserKeyItemLower += 1

            strNewIDX = dlgMFile.MBookID & "_" & dlgMFile.UserKeyItemLower.ToString

            rs.AddNew()
            rs.Fields("ilidx").Value = strNewIDX
            rs.Fields("ilorder").Value = dlgMFile.UserKeyItemLower
            rs.Fields("iuidx").Value = dlgUIDX
            rs.Fields("uid").Value = dlgMFile.MBookID
            rs.Fields("ilfixed").Value = False
        Else
            rs.MoveFirst()
            strNewIDX = rs.Fields("ilidx").Value
        End If

        rs.Fields("ilname").Value = Trim(txtItemName.Text)
        rs.Update()

        If m_ADDMode Then
            ' Called only in add mode and only after the row update, since only add mode changes
            ' the counter.
            dlgMFile.UpdateUserKeyData(sylavio.cMBFile.enumKEYUPDATETYPE.enum_KEY_ITEM)
        End If

        ' Runs after the item row is written because tagsub links by the item's ilidx. Its return
        ' value is not used here.
        SaveTagData(strNewIDX, cmbTag.Text)

        ' In edit mode ilOrder carries the current counter, not the edited row's ilorder.
        RaiseEvent DataADD(m_ADDMode, strNewIDX, dlgMFile.UserKeyItemLower, _
                            Trim(txtItemName.Text), _
                           Replace(cmbTag.Text, "지정안함", ""))

        Return True
    End Function

    Private Function SaveTagData(ByVal strLidx As String, ByVal strTagName As String) As String
        Dim rs As Recordset
        Dim tagData As TAGLISTS
        Dim strSql As String

        ' The placeholder or an empty choice means no tag, so every link for the item is deleted.
        If strTagName = "지정안함" Or strTagName = "" Then
            strSql = "DELETE * FROM tagsub WHERE targetidx='" & SqlText(strLidx) & "'"

            ExecuteNonQuery(dlgMFile.MBookCon, strSql, "태그제거")
            Return ""
        End If

        rs = New Recordset
        ' Looks the selected combo name up in the map built by LoadTagLists.
        tagData = m_TagLists.Item(strTagName)

        strSql = "SELECT * FROM tagsub WHERE targetidx='" & SqlText(strLidx) & "'"

        If Not OpenQueryRecord(dlgMFile.MBookCon, rs, strSql) Then
            rs = Nothing
            Return ""
        End If

        ' Acts as an upsert: a missing link is added, otherwise the first existing tagsub row for
        ' the item is overwritten.
        If rs.EOF And rs.BOF Then
            rs.AddNew()
        Else
            rs.MoveFirst()
        End If

        rs.Fields("tmidx").Value = tagData.tmIDX
        rs.Fields("targetidx").Value = strLidx
        rs.Fields("uid").Value = dlgMFile.MBookID
        rs.Update()

        Return tagData.tmIDX
    End Function

    Private Function LoadTagLists() As Boolean
        Dim strSql As String
        Dim rs As New Recordset
        Dim tagData As TAGLISTS

        m_TagLists = New Dictionary(Of String, TAGLISTS)

        cmbTag.Properties.Items.Clear()

        strSql = "SELECT * FROM tagmain WHERE uid='" & SqlText(dlgMFile.MBookID) & "' ORDER BY tmname"

        If Not OpenQueryRecord(dlgMFile.MBookCon, rs, strSql) Then
            rs = Nothing
            Return False
        End If

        ' With no tags the combo stays empty, no placeholder is added and no index is selected.
        If rs.EOF And rs.BOF Then
            rs.Close()
            rs = Nothing
            Return True
        End If

        rs.MoveFirst()

        ' The placeholder, with an empty tmIDX, goes first so index 0 always means "no tag".
        tagData = New TAGLISTS
        tagData.tmIDX = ""
        tagData.tmName = "지정안함"
        tagData.tmType = 0
        tagData.uID = dlgMFile.MBookID

        cmbTag.Properties.Items.Add("지정안함")
        m_TagLists.Add(tagData.tmName, tagData)

        ' The loop relies on RecordCount reporting the row total.
        For i = 0 To rs.RecordCount - 1
            tagData = New TAGLISTS
            tagData.tmIDX = rs.Fields("tmidx").Value
            tagData.tmName = rs.Fields("tmname").Value
            tagData.tmType = rs.Fields("tmtype").Value
            tagData.uID = rs.Fields("uid").Value

            m_TagLists.Add(tagData.tmName, tagData)
            cmbTag.Properties.Items.Add(tagData.tmName)

            rs.MoveNext()
        Next

        rs.Close()
        rs = Nothing

        cmbTag.SelectedIndex = 0
        Return True
    End Function

    Private Sub SetFormImage()
        ' Every image comes from MBookImagePath, and each control's Tag supplies the file's base
        ' name.
        Me.Icon = New Icon(dlgMFile.MBookImagePath & "/service.ico")
        Me.Text = "닥터북"

        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)

        btSave.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown
        ' The previous image is disposed only after the swap, releasing the file Image.FromFile
        ' held open. MouseUp mirrors this with the _up image.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub txtItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemName.GotFocus
        ' Selecting all on focus lets typing replace the whole name.
        txtItemName.SelectAll()
    End Sub
End Class
