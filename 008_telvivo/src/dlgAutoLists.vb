' Lists the auto-keyword rules stored for the current book and lets the user add, edit, delete,
' import and export them. The caller must set dlgMFile before the form loads, because loading
' reads its image path, connection and book ID. DisplayData fills a DataTable through
' GridDataBound and binds it to the grid. Add and edit open dlgAutoInput modally, and its DataAdd
' event writes the result back into that bound table without requerying. CSV import requeries the
' whole grid when the CSV dialog reports a change.
Imports sylaVio.cMBFile

Public Class dlgAutoLists

#Region "Variable Object..."
    ''' <summary>
    ''' Declared WithEvents so frm_DataAdd receives DataAdd from whichever input form is open; each
    ''' ShowInputForm call replaces it with a new instance.
    ''' </summary>
    Private WithEvents frm As dlgAutoInput   '입력폼
    Public Property dlgMFile() As sylaVio.cMBFile


#End Region

#Region "Form Events..."
    Private Sub dlgAutoLists_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormImage()

        DisplayData()
    End Sub
    Private Sub gvLists_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.DoubleClick
        btEdit_Click(btEdit, System.EventArgs.Empty)
    End Sub
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        ShowInputForm(Nothing)
    End Sub

    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEdit.Click
        If gvLists.RowCount = 0 Then Exit Sub
        ' Edit acts on the focused row, not the selection; frm_DataAdd later writes into the
        ' focused row, so focus must stay put while the input form is open.
        Dim drData As DataRow = gvLists.GetFocusedDataRow
        If drData Is Nothing Then Exit Sub

        ShowInputForm(drData)
    End Sub

    Private Sub btDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDel.Click
        '삭제할 대상이 있는지...
        If gvLists.SelectedRowsCount = 0 Then Exit Sub
        ' The focused position is kept so focus can return near the deleted row once it is gone.
        Dim frh As Integer = gvLists.FocusedRowHandle

        '___________________________________________________________________________________________________
        '실제 데이터 삭제...
        If DeleteGridData(dlgMFile.MBookCon, gcLists, "autokeyword", "akwidx", "키워드 삭제", "akwkeyword") = False Then Exit Sub

        gvLists.ClearSelection()
        ' Clamps to the new last row: with focus on row 4 of 5, deleting leaves 4 rows and focus
        ' moves to row 3. If the grid is now empty, frh becomes -1.
        If frh > gvLists.RowCount - 1 Then
            frh = gvLists.RowCount - 1
        End If
        gvLists.FocusedRowHandle = frh
        gvLists.SelectRow(frh)
    End Sub


    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog does not dispose it, so the caller keeps the instance.
        Me.Close()
    End Sub
#End Region

#Region "Input screen events..."

    Private Sub ShowInputForm(ByRef pRow As DataRow)
        Dim cData As New dlgAutoInput.AUTOINPUTDATA

        ' A null pRow means add mode.
        cData.InputType = 0
        If pRow Is Nothing Then
            cData.akIDX = ""
            cData.akName = ""
            cData.ilIDX = ""
            cData.ilName = ""
            ' These defaults match what DisplayData's query returns for an unlinked rule: the
            ' first condition label, '지정안함' for no opponent book and '모두' for all books. A new row
            ' therefore looks like a requeried one.
            cData.akCondition = "포함할 때"
            cData.oppIDX = ""
            cData.oppName = "지정안함"
            cData.AccountCount = "모두"

        Else
            ' The joined columns come through IIF(ISNULL(...)) in the query, so they arrive as
            ' text rather than DBNull for these casts.
            cData.akIDX = CType(pRow("akwidx"), String)
            cData.akName = CType(pRow("akwkeyword"), String)
            cData.ilIDX = CType(pRow("ilidx"), String)
            cData.ilName = CType(pRow("ilname"), String)
            cData.akCondition = CType(pRow("akwcondition"), String)
            cData.oppIDX = CType(pRow("oppidx"), String)
            cData.oppName = CType(pRow("oppname"), String)
            cData.AccountCount = CType(pRow("acccount"), String)

        End If

        frm = New dlgAutoInput
        frm.dlgInputData = cData
        frm.dlgMFile = dlgMFile

        ' ShowDialog blocks until the input form closes; any DataAdd it raises meanwhile is
        ' handled by frm_DataAdd before the form is closed and disposed here.
        frm.ShowDialog(Me)
        frm.Close()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Applies an entry from the input form to the bound table. Add mode builds a new row keyed by
    ''' the returned akIDX. Edit mode overwrites the focused row, the one ShowInputForm was opened
    ''' from.
    ''' </summary>
    Private Sub frm_DataAdd(ByVal IsAdd As Boolean, ByRef pInData As dlgAutoInput.AUTOINPUTDATA) Handles frm.DataAdd
        Dim dt As DataTable = CType(gcLists.DataSource, DataTable)
        Dim newRow As DataRow
        If IsAdd Then
            newRow = dt.NewRow
            newRow("akwidx") = pInData.akIDX
        Else
            newRow = gvLists.GetFocusedDataRow
        End If
        newRow("akwkeyword") = pInData.akName
        newRow("ilidx") = pInData.ilIDX
        newRow("ilname") = pInData.ilName
        newRow("akwcondition") = pInData.akCondition
        newRow("oppidx") = pInData.oppIDX
        newRow("oppname") = pInData.oppName
        newRow("acccount") = pInData.AccountCount

        If IsAdd Then
            dt.Rows.Add(newRow)
        End If
        gvLists.UpdateCurrentRow()
        If IsAdd Then
            gvLists.ClearSelection()
            ' Focus moves to the added row, found by its akwidx value rather than assumed to be
            ' the last row.
            gvLists.FocusedRowHandle = FindRowNumberByIDX(dt, "akwidx", pInData.akIDX)
            gvLists.SelectRow(gvLists.FocusedRowHandle)
        End If
    End Sub

#End Region


#Region "initialize..."
    Private Sub DisplayData()
        Dim sSQL As String
        Dim dt As New DataTable("autokey")
        ' CHOOSE is one-based, so the stored index is shifted by one: akwconditionidx 0 gives the
        ' first label, 3 the fourth.
        sSQL = "SELECT akw.akwidx,akw.akwkeyword,CHOOSE(akw.akwconditionidx+1,'포함할 때','똑같을 때','시작할 때','끝날 때') AS akwcondition,"
        sSQL += "IIF(ISNULL(il.ilidx),'',il.ilidx) AS [ilidx],IIF(ISNULL(il.ilname),'',il.ilname) AS [ilname]," & vbCrLf
        sSQL += "IIF(ISNULL(acc2.aiidx),'',acc2.aiidx) AS [oppidx],IIF(ISNULL(acc2.ainame),'지정안함',acc2.ainame) AS [oppname],"
        ' A rule flagged akwallaccount shows '모두'. Otherwise it shows the count of linked book
        ' rows, e.g. 3 rows gives '3개 장부'. A rule with no linked rows shows an empty string.
        sSQL += "IIF(akw.akwallaccount,'모두',IIF(ISNULL(acccnt.acccount),'',acccnt.acccount & '개 장부')) AS [acccount]" & vbCrLf
        ' Access SQL needs each further JOIN wrapped in parentheses, hence the nested FROM
        ' ((...)...).
        sSQL += "FROM (("
        ' Only the current book's keywords are read; single quotes in the ID are doubled so the
        ' string literal stays closed.
        sSQL = sSQL & "(SELECT * FROM autokeyword WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "')  AS akw LEFT JOIN (SELECT akwidx, COUNT(*) AS acccount FROM autokeyaccount GROUP BY akwidx)  AS acccnt ON akw.akwidx=acccnt.akwidx)" & vbCrLf
        sSQL += " LEFT JOIN account AS acc2 ON akw.akwopponentidx=acc2.aiidx)"
        sSQL += " LEFT JOIN itemlower AS il ON akw.ilidx=il.ilidx ORDER BY akw.akwkeyword"
        GridDataBound(dlgMFile.MBookCon, dt, sSQL)
        gcLists.DataSource = dt
        ' PopulateColumns creates columns from the table, and SetColumnHeader looks them up by
        ' name, so it must run after this.
        gvLists.PopulateColumns()
        SetColumnHeader()

    End Sub

    ''' <summary>
    ''' The ID columns are hidden but stay in the data, because ShowInputForm and frm_DataAdd read
    ''' and write them by name. Always returns True.
    ''' </summary>
    Private Function SetColumnHeader() As Boolean
        gvLists.Columns("akwidx").Visible = False
        gvLists.Columns("ilidx").Visible = False
        gvLists.Columns("oppidx").Visible = False
        ColumnSize(gvLists.Columns("akwkeyword"), "키워드", 120, 120, False)
        ColumnSize(gvLists.Columns("akwcondition"), "조건", 100, 100, False)
        ColumnSize(gvLists.Columns("ilname"), "계정과목", 100, 100, False)
        gvLists.Columns("oppname").Caption = "거래추가장부"
        ColumnSize(gvLists.Columns("acccount"), "대상장부", 130, 130, False)

        Return True
    End Function


#End Region


#Region "etc function..."
    Private Sub SetFormImage()
        ' Each image path is built from MBookImagePath plus the control's Tag, so every Tag must
        ' name an existing file.
        Me.Icon = New Icon(dlgMFile.MBookImagePath & "/service.ICO")
        Me.pnTitle.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/title" & "/" & Me.pnTitle.Tag)

        '버튼 처리
        btAdd.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btAdd.Tag & "_up.png")
        btEdit.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btEdit.Tag & "_up.png")
        btDel.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btDel.Tag & "_up.png")
        btImport.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btImport.Tag & "_up.png")
        btExport.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btExport.Tag & "_up.png")
        btClose.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btClose.Tag & "_up.png")
        btGuide.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & btGuide.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseDown, btImport.MouseDown, btEdit.MouseDown, btDel.MouseDown, btExport.MouseDown, btClose.MouseDown, btGuide.MouseDown
        ' The new image is assigned before the old one is disposed, so the button never holds a
        ' disposed image; MouseUp does the same with the _up file.
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btAdd.MouseUp, btImport.MouseUp, btEdit.MouseUp, btDel.MouseUp, btExport.MouseUp, btClose.MouseUp, btGuide.MouseUp
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/btn" & "/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    '______________________________________________________________________________
    'Document를 보여주기 위해 HTML 문서를 열어준다.
    Private Sub btGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGuide.Click
        ' The guide page's address is kept in lblTitle.Tag.
        Process.Start("IExplore.exe", lblTitle.Tag)
    End Sub
    '______________________________________________________________________________
    '2008.2.1 CSV Export 루틴...
    Private Sub btCSVOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExport.Click
        Dim dlg As New dlgCSV
        dlg.dlgMFile = dlgMFile
        ' Export runs through SaveFile without showing the dialog.
        dlg.SaveFile()
        dlg.Close()
        dlg.Dispose()
    End Sub
    '2008.2.1 CSV Import루틴..
    Private Sub btCSVImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImport.Click
        Dim dlg As New dlgCSV
        dlg.dlgMFile = dlgMFile
        ' The dialog is shown only after ImportFile returns True.
        If dlg.ImportFile = True Then
            dlg.ShowDialog(Me)

            '2008.4.3 업데이트 이된 경우 다시한번 그리드를 보여준다.
            If dlg.dlgIsDataChanged Then
                ' Columns are cleared so DisplayData's PopulateColumns rebuilds them from the
                ' requeried table.
                gcLists.DataSource = Nothing
                gvLists.Columns.Clear()
                Me.DisplayData()
            End If
        End If
        dlg.Close()
        dlg.Dispose()
    End Sub
#End Region

End Class
