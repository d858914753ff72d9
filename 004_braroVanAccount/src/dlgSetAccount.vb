''' <summary>
''' A dialog that lists every account, joined with its type, owner and institution and grouped by a
''' display key, and lets the user flip two per-account flags by clicking grid cells. On load it
''' sets the images, prepares the lookup editor for the key column and then fills the grid. Each
''' click on a flag cell inverts the row value and writes it straight to the account table through
''' the connection in dlgMFile. dlgMFile must be set before the form loads, because every image path
''' and query reads it, and dlgIsDataChanged holds the result of the most recent save for the
''' caller.
''' </summary>
Public Class dlgSetAccount

    Public Property dlgIsDataChanged As Boolean = False
    Public Property dlgMFile As sylaVio.cMBFile

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()

        ' Runs before DisplayData because setColumnHeader attaches lueDispKey as the editor of the
        ' dispkey column.
        mdGrid.InitAccountDisplayKey(dlgMFile.MBookCon, lueDispKey)

        Call DisplayData()
    End Sub

    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookAppPath & "/images/service.ico")

        Panel1.BackgroundImage = Image.FromFile(dlgMFile.MBookAppPath & "/images/title/" & Panel1.Tag)

        btSave.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & btSave.Tag & "_up.png")
        ' The save button stays hidden because each flag click is saved at once.
        btSave.Visible = False

        btClose.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & btClose.Tag & "_up.png")
    End Sub
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown, btSave.MouseDown
        ' sender is an Object, so Appearance and tag are resolved late-bound. The button's Tag is
        ' the base name of its _up/_dn image pair, and the replaced image is disposed to release
        ' its handle.
        Dim oldImage As Image = sender.Appearance.Image
        sender.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp, btSave.MouseUp
        Dim oldImage As Image = sender.Appearance.Image
        sender.Appearance.Image = Image.FromFile(dlgMFile.MBookAppPath & "/images/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' txtFocus sits off-screen and takes focus away from the grid; Close leaves the modal form undisposed
        ' so the caller can read dlgIsDataChanged.
        txtFocus.Focus()
        Me.Close()
    End Sub

    Private Sub gvLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.Click
        Dim rowHandle As Integer, strFld As String

        rowHandle = CInt(GetClickRowHandle(gvLists, e))
        strFld = GetClickColumnFldName(gvLists, e)

        ' Group rows and clicks outside data rows give negative handles and are ignored.
        If rowHandle < 0 Then Exit Sub

        Select Case strFld
            Case "isondue", "isreport"
                dlgIsDataChanged = SaveData(gvLists.GetDataRow(rowHandle), strFld)
                gvLists.UpdateCurrentRow()
        End Select
    End Sub

    Private Function SaveData(ByVal row As DataRow, ByVal strFld As String) As Boolean
        Dim sqlstr As String

        ' The grid holds NOT of the stored flag, and Access stores True as -1. For example, a
        ' displayed 0 becomes -1, and the UPDATE below writes False, so NOT(False) still equals
        ' the new displayed -1.
        row.Item(strFld) = IIf(row.Item(strFld) = 0, -1, 0)

        sqlstr = "UPDATE account SET " & strFld & "=" & _
                    IIf(row.Item(strFld) = 0, True, False) & _
                    " WHERE aiidx=" & row.Item("aiidx")

        ' The label is chosen by field name, and the Boolean result of ExecuteNonQuery becomes the
        ' save result.
        Return ExecuteNonQuery(dlgMFile.MBookCon, sqlstr, _
                                IIf(strFld = "isondue", "만료", "제외") & " 설정")

    End Function

    Private Function DisplayData() As Boolean
        Dim strSQL As String, dtLists As New DataTable("acclists")

        gvLists.Columns.Clear()
        gcLists.DataSource = Nothing

        ' dispkey is '000' for favourites, otherwise the zero-padded two-digit accountpart
        ' followed by accounttype; for example, part 3 and type A give '03A'. ORDER BY repeats the
        ' same expression.
        strSQL = "SELECT IIf(ai.isfavorite,'000',(Right('0' & ati.accountpart,2)) & ati.accounttype) AS dispkey,org.organname,ai.aiidx,ai.accountname,ai.accountnumber,"
        strSQL += "own.ownername,CHOOSE(own.ownertype,'개인용','사업자용') AS [ownertype],NOT(ai.isondue) AS [isondue],NOT(ai.isreport) AS [isreport]" & vbCrLf
        strSQL += "FROM ((account AS ai LEFT JOIN accounttype AS ati ON ai.accounttypeidx=ati.accounttypeidx) LEFT JOIN ownerinfo AS own ON ai.owneridx=own.owneridx) LEFT JOIN organinfo AS org ON ai.organidx=org.organidx" & vbCrLf
        strSQL += "ORDER BY IIf(ai.isfavorite,'000',(Right('0' & ati.accountpart,2)) & ati.accounttype), ati.accountbiztype, org.organname, ai.accountname"

        If GridDataBound(dlgMFile.MBookCon, dtLists, strSQL) < 0 Then Return False

        ' Account numbers are decrypted in the loaded table before it is bound to the grid.
        FieldDecrypt(dtLists, dlgMFile.MBookID, "accountnumber")

        gcLists.DataSource = dtLists
        ' Columns are rebuilt from the table, and Clear above keeps a reload from stacking them;
        ' setColumnHeader looks them up by these names.
        gvLists.PopulateColumns()

        Return setColumnHeader()
    End Function

    Private Function setColumnHeader() As Boolean
        With gvLists
            .Columns("dispkey").Caption = "장부구분"
            .Columns("dispkey").ColumnEdit = lueDispKey
            .Columns("dispkey").GroupIndex = 0
            .Columns("dispkey").SortIndex = 0
            .Columns("dispkey").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            ' Sorting by Value orders groups by the raw key rather than by the lookup text that
            ' the group rows show.
            .Columns("dispkey").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            .Columns("dispkey").Visible = False

            .Columns("aiidx").Visible = False
            ColumnSize(.Columns("organname"), "금융기관", 70, 70, False)

            .Columns("accountname").Caption = "장부이름"
            ColumnSize(.Columns("accountnumber"), "계좌번호", 90, 120, False)
            ColumnSize(.Columns("ownername"), "소유자", 60, 60, False)
            ColumnSize(.Columns("ownertype"), "구분", 60, 60, False)
            ColumnSize(.Columns("isondue"), "화면제외", 60, 60, False)
            .Columns("isondue").ColumnEdit = riSelect

            ColumnSize(.Columns("isreport"), "관리제외", 60, 60, False)
            .Columns("isreport").ColumnEdit = riSelect
        End With
        Return True
    End Function
End Class
