' Shows and edits the lower-level account items of one book as a grid with one tab per upper
' group. Changing tab reloads the grid from the book's database, joining each item with its tag
' name. Add and edit open a modal input dialog, whose DataADD event writes the result straight
' into the bound table. Delete removes the item and its links in three statements before dropping
' the grid row. dlgMFile must be set before the form loads, since images, connection and keys all
' come from it.
Option Strict Off
Option Explicit On
Imports sylavio
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports MyTaxBookTelmevik
Imports ADODB
Public Class dlgItemLists

#Region "변수선언"
    Public Property dlgMFile As cMBFile
    Dim m_SelectedUpperIDX As Integer = 0
#End Region

#Region "폼이벤트"
    ''' <summary>
    ''' Images load first, then the tab index is set to -1 and back to 0, so the second assignment
    ''' counts as a change and raises SelectedPageChanged even if tab 0 was already selected.
    ''' </summary>
    Private Sub dlgItemLists_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetFormImage()

        '탭선택시 데이터로드
        xtcProfit.SelectedTabPageIndex = -1
        xtcProfit.SelectedTabPageIndex = 0

        Call DisplayData(0)
    End Sub
    Private Sub xtcProfit_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtcProfit.SelectedPageChanged
        ' Skips the -1 index that Load assigns before selecting the first tab.
        If xtcProfit.SelectedTabPageIndex = -1 Then Exit Sub
        DisplayData(xtcProfit.SelectedTabPageIndex)
    End Sub
#End Region

#Region "버튼이벤트"
    '추가
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        ' The upper-group key is the book ID joined to the tab's Tag, and an empty lower key tells
        ' the input form to create a new item.
        ShowInputForm(dlgMFile.MBookID & "_" & xtcProfit.SelectedTabPage.Tag.ToString, "")
    End Sub
    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEdit.Click
        Dim dRow As DataRow = Nothing

        ' Passing 0 makes any block message say editing, and the focused row comes back through
        ' dRow.
        If IsFixedCheck(0, dRow) Then Exit Sub

        Call ShowInputForm(dlgMFile.MBookID & "_" & xtcProfit.SelectedTabPage.Tag.ToString, dRow("ilidx"))
    End Sub
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog keeps this instance for the caller.
        Me.Close()
    End Sub
    '수정/삭제 할수 있는지 확인
    '0:수정, -1:삭제
    Private Function IsFixedCheck(ByVal iMode As Integer, ByRef dRow As DataRow) As Boolean
        Dim strTitle As String

        dRow = gvLists.GetFocusedDataRow

        If dRow Is Nothing Then Return True
        If dRow("ilfixed") = True Then

            If iMode = 0 Then strTitle = "수정" Else strTitle = "삭제"
            MsgBox("" & strTitle & "할 수 없는 고정 계정과목입니다.", MsgBoxStyle.Information, "계정과목")
            Return True

        Else

            Return False

        End If


    End Function
#End Region

#Region "입력폼"

    ''' <summary>
    ''' Held as a WithEvents field so DataADD is handled while the modal dialog is open.
    ''' </summary>
    Private WithEvents frmInput As dlgItemInput
    Private Sub ShowInputForm(ByVal strUIDX As String, ByVal strLIDX As String)


        frmInput = New dlgItemInput

        frmInput.dlgMFile = dlgMFile
        frmInput.dlgUIDX = strUIDX
        frmInput.dlgLIDX = strLIDX
        frmInput.dlgUName = xtcProfit.SelectedTabPage.Text

        ' Blocks until the user closes the input form; any DataADD event fires during this call.
        frmInput.ShowDialog(Me)

        frmInput.Close()
        frmInput = Nothing
    End Sub

    ''' <summary>
    ''' An add builds a new row, while an edit overwrites the focused row in place. Either way
    ''' ilfixed is forced to False, because only user items come through this form.
    ''' </summary>
    Private Sub frmInput_DataADD(ByVal IsAdd As Boolean, ByVal ilIDX As String, ByVal ilOrder As Double, ByVal ilName As String, ByVal tmName As String) Handles frmInput.DataADD
        Dim dtChange As DataTable = gcLists.DataSource
        Dim drNew As DataRow

        If IsAdd = True Then
            drNew = dtChange.NewRow

        Else
            drNew = gvLists.GetFocusedDataRow
        End If

        drNew("ilidx") = ilIDX
        drNew("ilorder") = ilOrder
        drNew("ilname") = ilName
        drNew("ilfixed") = False
        drNew("tmname") = tmName

        If IsAdd = True Then
            dtChange.Rows.Add(drNew)

            gvLists.UpdateCurrentRow()
            gvLists.ClearSelection()

            ' Refocuses on the new row by looking up its ilidx, because the grid's sort can place
            ' it anywhere.
            gvLists.FocusedRowHandle = mdGrid.FindRowNumberByIDX(dtChange, "ilidx", ilIDX)
            gvLists.SelectRow(gvLists.FocusedRowHandle)

        End If

        gvLists.UpdateCurrentRow()

    End Sub
#End Region

    Private Sub btDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDel.Click
        Dim strQuery As String
        Dim dtChange As DataTable
        Dim drChange As DataRow
        Dim iRowNum As Integer

        Dim strTitle As String
        '조건
        If IsFixedCheck(-1, drChange) Then Exit Sub

        strTitle = "[" & drChange("ilname") & "] 과목을 삭제할까요?"
        If MsgBox(strTitle, vbQuestion + vbYesNo, "계정과목삭제") = vbNo Then
            Exit Sub
        End If

        strQuery = "DELETE * FROM itemlower WHERE ilidx='" & Replace(drChange("ilidx") & "", "'", "''") & "'"
        mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "계정과목 삭제")

        '거래항목 초기화
        strQuery = "UPDATE tradeinfo SET ilidx='' WHERE ilidx='" & Replace(drChange("ilidx") & "", "'", "''") & "'"
        mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "계정과목 삭제")

        '자동키워드 삭제
        strQuery = "DELETE * FROM autokeyword WHERE ilidx='" & Replace(drChange("ilidx") & "", "'", "''") & "'"
        mdDB.ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "계정과목 삭제")

        dtChange = gcLists.DataSource

        iRowNum = gvLists.FocusedRowHandle

        dtChange.Rows.Remove(drChange)

        gvLists.ClearSelection()

        ' Keeps focus in range after the removal. For example, deleting handle 4 of five rows
        ' leaves RowCount 4, so focus moves to 3. An emptied grid gets -1.
        If iRowNum > gvLists.RowCount - 1 Then iRowNum = gvLists.RowCount - 1

        gvLists.FocusedRowHandle = iRowNum
        gvLists.SelectRow(iRowNum)
    End Sub

    Private Sub DisplayData(ByVal iSelectTab As Integer)
        Dim dtLists As New DataTable("items")
        Dim strQuery As String
        Dim strIUIDX As String

        '탭에 따른 쿼리생성
        strIUIDX = dlgMFile.MBookID & "_" & Choose(iSelectTab + 1, 2, 1, 3).ToString

        '그리드초기화
        With gvLists.Columns
            ' Columns are cleared so PopulateColumns rebuilds them from the new table.
            .Clear()
        End With
        gcLists.DataSource = Nothing

        strQuery = "SELECT il.ilidx,il.ilorder,il.ilname,il.ilfixed,tag.tmname "
        ' The inner join keeps only tagmain rows of this book that have a tagsub match. The outer
        ' LEFT JOIN leaves tmname null for untagged items and gives one row per tag for items with
        ' several tags.
        strQuery += "FROM (SELECT * FROM itemlower WHERE iuidx='" & Replace(strIUIDX, "'", "''") & "') " & _
            " AS il LEFT JOIN (SELECT * FROM (SELECT * FROM tagmain WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "') " & _
            " AS tm LEFT JOIN tagsub ON tm.tmidx=tagsub.tmidx WHERE ISNULL(tagsub.tmidx)=FALSE) " & _
            " AS tag ON il.ilidx=tag.targetidx" & vbCrLf

        strQuery += "ORDER BY il.ilorder"

        ' Only a failed query, which leaves the table without columns, keeps the grid unbound; an
        ' empty tab is bound, so an item can be added to it.
        If GridDataBound(dlgMFile.MBookCon, dtLists, strQuery) = 0 AndAlso dtLists.Columns.Count = 0 Then Exit Sub


        gcLists.DataSource = dtLists
        gvLists.PopulateColumns()

        Call setColumnHeader()

    End Sub

    ''' <summary>
    ''' The column names must match the query's select list. ilidx and ilfixed stay in the table
    ''' though hidden, because edit, delete and IsFixedCheck read them. Always returns True.
    ''' </summary>
    Private Function setColumnHeader() As Boolean
        gvLists.OptionsView.ColumnAutoWidth = True

        gvLists.Columns("ilidx").Visible = False
        gvLists.Columns("ilorder").Visible = False
        gvLists.Columns("ilname").Caption = "계정과목"
        gvLists.Columns("tmname").Caption = "태그"

        gvLists.Columns("ilfixed").Visible = False

        Return True
    End Function

    Private Sub SetFormImage()

        ' Each button's Tag holds the base file name of its image, and the plain "_up.png" image
        ' is its normal state.
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "\service.ICO")
        '제목표시줄
        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)
        'tag에 연결된 이미지 파일명을 입력해주어야 함.
        btAdd.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btAdd.Tag & "_up.png")
        btEdit.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btEdit.Tag & "_up.png")
        btDel.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btDel.Tag & "_up.png")

        btUP.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btUP.Tag & "_up.png")
        btDown.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btDown.Tag & "_up.png")

        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
        btGuide.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btGuide.Tag & "_up.png")
    End Sub

#Region "버튼이미지처리"
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown, btGuide.MouseDown, btEdit.MouseDown, btDel.MouseDown, btAdd.MouseDown, btDown.MouseDown, btUP.MouseDown
        ' The old image is disposed after the swap, because Image.FromFile keeps its file open
        ' until then. sender is late-bound, which Option Strict Off allows.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp, btGuide.MouseUp, btEdit.MouseUp, btDel.MouseUp, btAdd.MouseUp, btDown.MouseUp, btUP.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' One handler serves both the up and down buttons and only shows a not-ready notice.
    ''' </summary>
    Private Sub btDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDown.Click, btUP.Click
        MsgBox("준비 중입니다.")


    End Sub

    Private Sub btGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuide.Click
        ' The guide address is stored in the title label's Tag and is handed to Internet Explorer.
        Process.Start("IExplore.exe", lblTitle.Tag)
    End Sub
End Class
