' Lists the owners stored in the ownerinfo table for the current book in a grid, in one of two
' modes: a select mode with a check column and a single add button, or a manage mode with add,
' edit and delete buttons. ucMFile must be set before ucLoadOwner is called, because button
' images, the connection and the book id all come from it. ucLoadOwner binds the table first, then
' pre-checks the previously selected owner and sets up the columns. Adding and editing go through
' the modal dlgOwnerInput, whose OwnerAdd and OwnerEdit events patch the bound table in place
' instead of reloading it. The chosen owner is kept in the ucSelectOwner properties together with
' m_SelRow.
Imports ADODB.Connection
Imports sylaVio
Imports sylaVio.cMBFile
Imports sylaVio.cMBFile.enumKEYUPDATETYPE

Public Partial Class ucOwner

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' ============================================================================== '
    '   => added [ ucIsSelectMode -> True | member popup ]
    '   => 재산소유자 선택 및 관리
    ' ============================================================================== '

    Property ucMFile As cMBFile     ' 장부정보
    ''' <summary>
    ''' setFocusedRow reads this at load to pre-check that owner's row; setSelectData and
    ''' ucGetSelectOwner write it.
    ''' </summary>
    Property ucSelectOwnerIDX As String = ""        ' 현재 선택된 소유자 인덱스
    Property ucSelectOwnerName As String = 0        ' 현재 선택된 소유자 이름
    Property ucSelectOwnerSID As String = ""        ' 현재 선택된 소유자 주번
    Property ucSelectOwnerType As Integer = 0       ' 현재 선택된 소유자 구분
    ''' <summary>
    ''' Decides which buttons are shown, whether the check column is visible, and whether grid
    ''' clicks change the selection.
    ''' </summary>
    Property ucIsSelectMode As Boolean = False      ' ture=소유자선택폼 | false=소유자관리폼
    ''' <summary>
    ''' When true, DisplayData loads only owners with owtype=2.
    ''' </summary>
    Property ucIsBizType As Boolean = False         ' false=개인|사업자 [ ucIsSelectMode=True 인경우 ]
    ReadOnly Property ucOwnerCount As Integer
        ' 소유자 건수 확인 프로퍼티
        Get
            ' Counts the rows the grid view holds, read at call time.
            ucOwnerCount = gvLists.RowCount
        End Get
    End Property

#Region " 소유자 관리 루틴 "
    ' =============================================================== '
    '   페이지 로드시 소유자 정보와 체크된 데이타 행 인덱스를
    '   설정실행
    ' --------------------------------------------------------------- '
    '   포인트 : is2
    '
    ' =============================================================== '
    Function ucLoadOwner() As Boolean
        ' 화면 초기화
        FormInit()
        ' Select mode shows only btAdd2; manage mode shows add, edit and delete.
        btAdd2.Visible = ucIsSelectMode
        btAdd.Visible = Not ucIsSelectMode
        btEdit.Visible = btAdd.Visible
        btDel.Visible = btAdd.Visible

        ' The table must be bound before setFocusedRow searches it and before setColumnHeader
        ' touches its columns, which exist only after binding.
        If DisplayData() Then
            setFocusedRow()
            ucLoadOwner = setColumnHeader()
        Else
            ucLoadOwner = False
        End If
    End Function

    Function ucGetSelectOwner() As String
        ' 선택상태의 소유자 인덱스를 리턴
        Dim tbl As DataTable = gcLists.DataSource
        Dim rw As DataRow
        Dim i As Integer

        ' Scans from the last row, so the last checked row wins; if none is checked, the
        ' properties keep their earlier values and that stale index is returned.
        For i = (tbl.Rows.Count - 1) To 0 Step -1
            rw = tbl.Rows(i)
            If rw("isselect") <> 0 Then
                ucSelectOwnerIDX = rw("owidx")
                ucSelectOwnerName = rw("owname")
                ucSelectOwnerSID = ReplaceNumberTypeData(rw("owsid"))
                ' Maps the display text built in DisplayData back to a type code: 1 for the
                ' owtype=1 label, 2 for anything else.
                ucSelectOwnerType = IIf(rw("ownertype") = "개인", 1, 2)
                Exit For
            End If
        Next
        ucGetSelectOwner = ucSelectOwnerIDX
    End Function

    ''' <summary>
    ''' An empty index tells the dialog to create a new owner.
    ''' </summary>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click, btAdd2.Click
        ' 소유자 추가화면 출력
        ShowInput("")
    End Sub

    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEdit.Click
        ' 수정화면 출력
        Dim idx As String = gvLists.GetFocusedRowCellValue("owidx")

        ' With no focused row there is no index, so no dialog opens.
        If idx = "" Then Exit Sub
        ShowInput(idx)
    End Sub

    Private Sub btDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDel.Click
        Dim row As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        Dim sqlstr As String

        If row Is Nothing Then Exit Sub
        sqlstr = "[" & row("owname") & "]을 삭제하면, 등록된 장부와 거래내역이 모두 삭제됩니다." _
            & vbCrLf _
            & "그래도 삭제할까요?"
        ' The prompt warns that the owner's books and transactions go too; No cancels.
        If MsgBox(sqlstr, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "소유자 삭제") = MsgBoxResult.No Then Exit Sub

        ' Single quotes are doubled so the index stays inside the SQL literal; the grid row is
        ' removed only if the command succeeds.
        sqlstr = "DELETE * FROM ownerinfo WHERE owidx='" & Replace(row("owidx"), "'", "''") & "'"
        If ExecuteNonQuery(ucMFile.MBookCon, sqlstr, "소유자 삭제") Then
            row.Delete()
            gvLists.UpdateCurrentRow()
        End If
    End Sub
#Region " 소유자 open form control: error "
    ''' <summary>
    ''' Declared WithEvents so the dialog's OwnerAdd and OwnerEdit events reach the handlers below;
    ''' ShowInput replaces it on every open.
    ''' </summary>
    Private WithEvents frm As dlgOwnerInput
    ''' <summary>
    ''' Grid row handle of the currently checked row, or -1 when none is checked.
    ''' </summary>
    Private m_SelRow As Integer = -1

    Private Sub gvLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.Click
        ' 그리드 클릭시
        If Not ucIsSelectMode Then Exit Sub

        Dim row As DataRow
        Dim cRow As Integer = GetClickRowHandle(gvLists, e)
        Dim StrField As String

        ' A click outside the rows keeps the checked row.
        If cRow < 0 Then
            Exit Sub
        End If

        StrField = GetClickColumnFldName(gvLists, e)
        If StrField = "" Then Exit Sub
        ' Clicking the already-checked row does nothing, so the check cannot be cleared by
        ' clicking it again.
        If cRow = m_SelRow Then Exit Sub        ' 현재행이면 리턴

        row = gvLists.GetDataRow(cRow)
        If row Is Nothing Then Exit Sub

        ' 기존에 선택된 값을 취소하고, 현재 행을 선택한다.
        Select Case StrField
            Case "isselect"
                ' Toggles between 0 and 1. For example, with row 3 checked (m_SelRow=3), clicking
                ' row 5 sets row 5 to 1, clears row 3 and sets m_SelRow to 5.
                row("isselect") = (row("isselect") + 1) Mod 2       ' 0|1

                If row("isselect") = 1 Then
                    ' set default(global variant) data
                    setSelectData(row)
                End If

                gvLists.UpdateCurrentRow()
                If m_SelRow >= 0 Then
                    ' 기존에 선택된 행의 체크를 제거한다.
                    row = gvLists.GetDataRow(m_SelRow)
                    row("isselect") = 0
                    gvLists.UpdateCurrentRow()
                End If

                ' set to current selected row
                m_SelRow = cRow
        End Select
    End Sub

    ''' <summary>
    ''' Runs while the dialog is still open, after it has saved; the row is built from the dialog's
    ''' fields, so no requery is needed.
    ''' </summary>
    Private Sub frm_OwnerAdd() Handles frm.OwnerAdd
        Dim tbl As DataTable = gcLists.DataSource
        Dim rw As DataRow = tbl.NewRow
        Dim idx As Integer

        'owidx,name,ownertype,owsid
        rw("isselect") = 0      ' add isselect data value to zero
        rw("owidx") = frm.dlgIDX
        rw("owname") = frm.txtOwnerName.Text
        rw("ownertype") = frm.rgType.Properties.Items(frm.rgType.SelectedIndex).Description
        rw("owsid") = frm.dlgSID
        ' The flag passed follows whether the first type option is chosen.
        rw("dispsid") = MakeSIDString(frm.dlgSID, frm.rgType.SelectedIndex = 0)
        rw("owmemo") = frm.txtMemo.Text
        tbl.Rows.Add(rw)

        ' update data.
        With ucMFile
            ' The owner key counter is raised first and then persisted through UpdateUserKeyData.
            .UserKeyOwner += 1
        End With
        ucMFile.UpdateUserKeyData(enumKEYUPDATETYPE.enum_KEY_OWNER)

        ' move to last added row
        gvLists.UpdateCurrentRow()
        ' Finds the new row by its index so it can take focus; stops if the row is not found.
        idx = FindRowNumberByIDX(tbl, "owidx", frm.dlgIDX)
        If idx < 0 Then Exit Sub

        gvLists.FocusedRowHandle = idx
        gvLists.IsRowSelected(idx)
    End Sub

    ''' <summary>
    ''' Writes into the focused row, which relies on focus not having moved since btEdit opened the
    ''' dialog.
    ''' </summary>
    Private Sub frm_OwnerEdit() Handles frm.OwnerEdit
        ' 대화상자에서 OK를 한 경우이므로, 입력정보를 취득한다.
        Dim rw As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)

        If rw Is Nothing Then Exit Sub

        rw("owname") = frm.txtOwnerName.Text
        rw("ownertype") = frm.rgType.Properties.Items(frm.rgType.SelectedIndex).Description
        rw("owsid") = frm.dlgSID
        rw("dispsid") = MakeSIDString(frm.dlgSID, frm.rgType.SelectedIndex = 0)
        ' Memo is cut to 98 characters on edit, while the add path stores the full text.
        rw("owmemo") = Strings.Left(frm.txtMemo.Text, 98)
        gvLists.UpdateCurrentRow()
    End Sub

    ''' <summary>
    ''' Copies the row's values only when it is checked, so unchecking leaves the properties
    ''' unchanged.
    ''' </summary>
    Private Sub setSelectData(ByVal row As DataRow)
        If row Is Nothing Then Exit Sub
        If row("isselect") = 0 Then Exit Sub

        ucSelectOwnerIDX = row("owidx")
        ucSelectOwnerName = row("owname")
        ucSelectOwnerSID = ReplaceNumberTypeData(row("owsid"))
        ucSelectOwnerType = IIf(row("ownertype") = "개인", 1, 2)
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the dialog closes; the add and edit events fire during that call,
    ''' before Close and Dispose run.
    ''' </summary>
    Private Sub ShowInput(ByVal idx As String)
        frm = New dlgOwnerInput

        With frm
            .dlgCon = ucMFile.MBookCon
            .dlgMBookid = ucMFile.MBookID
            .dlgIDX = idx
            .dlgAppPath = ucMFile.MBookAppPath
            .dlgAppImagePath = ucMFile.MBookImagePath
            .ShowDialog(Me)
            .Close()
            .Dispose()
        End With
    End Sub
#End Region
#End Region

#Region " 화면 초기화 및 데이타 처리, 기본 폼설정 루틴 "

    Private Sub FormInit()
        ' Each image path is built from the button's Tag, e.g. Tag "add" gives MBookImagePath &
        ' "/btn/add_up.png".
        btAdd.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btAdd.Tag & "_up.png")
        btAdd2.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btAdd2.Tag & "_up.png")
        btEdit.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btEdit.Tag & "_up.png")
        btDel.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btDel.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseDown, btAdd2.MouseDown, btEdit.MouseDown, btDel.MouseDown
        ' sender is late-bound; the previous image is disposed after the swap so its file and GDI
        ' handle are released.
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseUp, btAdd2.MouseUp, btEdit.MouseUp, btDel.MouseUp
        ' Restores the _up image with the same swap-and-dispose steps as the mouse-down handler.
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Function DisplayData() As Boolean
        Dim sqlstr As String
        Dim tbl As New DataTable("owner")
        ' isselect starts at 0 for every row, and owsid is duplicated into dispsid so
        ' OwnerNumberDecrypt has both columns to overwrite.
        sqlstr = "SELECT 0 AS isselect,owidx,owname,iif(owtype=1,'개인','사업자') AS [ownertype],"
        sqlstr = sqlstr & "owsid,owsid AS dispsid,owmemo FROM ownerinfo WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "'" _
            & IIf(ucIsBizType, " AND owtype=2", " ")

        If GridDataBound(ucMFile.MBookCon, tbl, sqlstr) <= 0 Then
        End If
        If OwnerNumberDecrypt(tbl) Then
            gcLists.DataSource = tbl
            DisplayData = True
        Else
            DisplayData = False
        End If
    End Function

    ''' <summary>
    ''' Decrypts each owsid using the book id and stores two formatted forms: the plain one in owsid
    ''' and the display one in dispsid.
    ''' </summary>
    Private Function OwnerNumberDecrypt(ByRef tbl As DataTable) As Boolean
        Dim i As Integer
        Dim rw As DataRow
        Dim sid As String

        For i = 0 To tbl.Rows.Count - 1
            rw = tbl.Rows(i)
            ' Prefixing "" turns a DBNull owsid into an empty string before decryption.
            sid = getDecryptData(ucMFile.MBookID, "" & rw("owsid"))
            rw("owsid") = MakeSIDString(sid, False)
            rw("dispsid") = MakeSIDString(sid, True)
        Next
        Return True
    End Function

    Private Function setColumnHeader() As Boolean
        ' owidx and owsid stay bound but hidden; users see the formatted dispsid instead.
        With gvLists.Columns("owidx")
            .Visible = False
        End With

        With gvLists.Columns("isselect")
            .MinWidth = 60
            .MaxWidth = 70
            .ColumnEdit = riSelect
            .Visible = ucIsSelectMode
            .Caption = "선택"
        End With

        With gvLists.Columns("owname")
            .Caption = "이름"
            .MinWidth = 100
            .MaxWidth = 110
        End With

        With gvLists.Columns("ownertype")
            .Caption = "구분"
            .MinWidth = 80
            .MaxWidth = 100
        End With

        With gvLists.Columns("owsid")
            .Caption = "주민/사업자 번호"
            .Visible = False
        End With

        With gvLists.Columns("dispsid")
            .Caption = "식별번호"
        End With

        With gvLists.Columns("owmemo")
            .Caption = "메모"
        End With

        Return True
    End Function

    Private Sub setFocusedRow()
        Try
            ' Any error here is swallowed, and m_SelRow then keeps its earlier value.
            Dim idx As Integer = FindRowNumberByIDX(gcLists.DataSource, "owidx", ucSelectOwnerIDX)

            If idx >= 0 Then
                gvLists.FocusedRowHandle = idx
                gvLists.IsRowSelected(idx)
                ' Checks the previously chosen owner, and m_SelRow is set to match, so a click on
                ' that row is ignored.
                gvLists.SetFocusedRowCellValue("isselect", 1)
                m_SelRow = idx
            Else
                m_SelRow = -1
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
