' Lets the user enter per-account amounts for one of the ten previous years, split across five
' grids for account classes 1 to 5. Choosing a year in cmbYear loads each grid from a query that
' returns every account of that class, with zero where no amount is stored. Editing a money cell
' sets m_IsDataChanged. Saving deletes all stored rows for the year and re-inserts one row per
' grid row. The reset button zeroes the year in the database and in the grids, and dlgDataChanged
' tells the caller that stored data changed.
Imports sylaVio
Imports ADODB
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid


Friend Class dlgProfitInput
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies the database connection (MBookCon) and the application path (MBookAppPath). It must
    ''' be set before the form loads, because Form_Load already builds image paths from it.
    ''' </summary>
    Friend Property dlgMFile As cMBFile
    ''' <summary>
    ''' Set by the save and reset paths for the caller to read after the dialog closes; nothing here
    ''' resets it to False.
    ''' </summary>
    Friend Property dlgDataChanged As Boolean = False
    ''' <summary>
    ''' Marks unsaved grid edits. It is raised by the money cell editor and cleared by a save or by
    ''' leaving the year.
    ''' </summary>
    Dim m_IsDataChanged As Boolean = False

#Region " API Functions "
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '초기화 작업
        Call SetFormImage()
        Call InitYearCombo()

        ' Selecting index 0 raises SelectedIndexChanged, so the newest year in the list is loaded
        ' at startup.
        Me.cmbYear.SelectedIndex = 0
    End Sub
    Private Sub cmbYear_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles cmbYear.EditValueChanging
        ' This handler runs before the combo value changes, so e.OldValue is still the year being
        ' left and any save goes to that year, not the one about to load.
        If m_IsDataChanged Then
            If MsgBox("데이터가 변경되었습니다. 변경된 데이터를 저장할까요?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "변경 데이터 저장") = MsgBoxResult.Yes Then
                dlgDataChanged = SaveData(CInt(CStr(e.OldValue).Replace("년", "")))
            End If

            ' The flag is cleared even when the user declines, so the unsaved edits are dropped
            ' when the new year loads.
            m_IsDataChanged = False
        End If
    End Sub
    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        ' Index -1 means nothing is selected, and there is then no year text to parse.
        If cmbYear.SelectedIndex = -1 Then Exit Sub

        ' Items are the year followed by "년", so the suffix is stripped before CInt.
        Dim iYear As Integer = CInt(CStr(cmbYear.EditValue).Replace("년", ""))
        Call DisplayData(iYear)
    End Sub
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' A modal form is not disposed by Close, so the caller can still read dlgDataChanged. Unsaved
        ' edits are not written.
        Me.Close()
    End Sub
    Private Sub btFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFormat.Click
        '선택된 날짜의 자료를 초기화 한다.
        If InitProfitDataSet(CInt(CStr(cmbYear.EditValue).Replace("년", ""))) = False Then Exit Sub

        ' InitProfitDataSet only changes rows already stored for the year, so the grids are zeroed
        ' separately to match the screen.
        InitProfitDataTable(gcClass1.DataSource)
        InitProfitDataTable(gcClass2.DataSource)
        InitProfitDataTable(gcClass3.DataSource)
        InitProfitDataTable(gcClass4.DataSource)
        InitProfitDataTable(gcClass5.DataSource)
        Me.dlgDataChanged = True
    End Sub
    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        '데이터 저장: Poup 종료 전에 저장...
        Call Me.txtFocus.Focus()
        m_IsDataChanged = False

        dlgDataChanged = SaveData(CInt(CStr(cmbYear.EditValue).Replace("년", "")))
    End Sub
    Private Sub gvClass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvClass5.KeyDown, gvClass4.KeyDown, gvClass3.KeyDown, gvClass2.KeyDown, gvClass1.KeyDown
        ' Tab moves to the next row's money cell instead of the next control.
        Select Case e.KeyCode
            Case Keys.Tab
                Call NextFocusedRow(TryCast(sender, GridView))
        End Select
    End Sub


    Private Sub gvClass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gvClass5.KeyPress, gvClass4.KeyPress, gvClass3.KeyPress, gvClass2.KeyPress, gvClass1.KeyPress
        Select Case Asc(e.KeyChar)
            ' Asc of a carriage return is 13, which equals Keys.Enter, so Enter also advances one
            ' row.
            Case Keys.Enter
                Call NextFocusedRow(TryCast(sender, GridView))
        End Select
    End Sub
#End Region

#Region " Save Data "
    '자료 저장 
    Private Function SaveData(ByVal iYear As Integer) As Boolean
        ' Rows for the year are deleted first, so the grid contents replace the stored ones
        ' instead of adding to them.
        Dim bResult As Boolean = True

        If DeleteProfitData(iYear) = True Then
            bResult = bResult Or SaveClassData(DirectCast(gcClass1.DataSource, DataTable), iYear)
            bResult = bResult Or SaveClassData(DirectCast(gcClass2.DataSource, DataTable), iYear)
            bResult = bResult Or SaveClassData(DirectCast(gcClass3.DataSource, DataTable), iYear)
            bResult = bResult Or SaveClassData(DirectCast(gcClass4.DataSource, DataTable), iYear)
            bResult = bResult Or SaveClassData(DirectCast(gcClass5.DataSource, DataTable), iYear)
        Else
            bResult = False
        End If
        Return bResult
    End Function
    Private Function SaveClassData(ByVal tbl As DataTable, ByVal iYear As Integer) As Boolean
        Dim rec As New ADODB.Recordset
        Dim R As DataRow
        Dim iRows As Integer
        Dim bResult As Boolean = False
        Dim sQuery As String

        sQuery = "SELECT * FROM fixedprofit WHERE fixedyear=" & iYear.ToString

        ' If the recordset cannot open, Exit Function returns the default False and the table is
        ' skipped.
        If OpenQueryRecord(dlgMFile.MBookCon, rec, sQuery, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) = False Then Exit Function

        Try
            For iRows = 0 To tbl.Rows.Count - 1
                R = tbl.Rows(iRows)

                ' A null amount is written back into the grid table as 0 before the insert, so the
                ' grid shows it as 0 too.
                If DBNull.Value.Equals(R("fixedmoney")) = True Then R("fixedmoney") = Val(0)

                rec.AddNew()
                rec.Fields("fixedyear").Value = iYear
                rec.Fields("loweridx").Value = R("loweridx")
                rec.Fields("fixedmoney").Value = R("fixedmoney")
                rec.Update()
            Next
            bResult = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "[" & iYear.ToString & "] 데이터 저장 실패")

            ' Rows added before the failure remain; only the pending AddNew is cancelled.
            rec.CancelUpdate()
        End Try

        rec.Close()
        rec = Nothing

        Return bResult
    End Function
    Private Function DeleteProfitData(ByVal iYear As Integer) As Boolean
        ' The "DELETE *" form is Access-style SQL, which matches the IIF and ISNULL used in
        ' getProfitQuery.
        Return ExecuteNonQuery(dlgMFile.MBookCon, "DELETE * FROM fixedprofit WHERE fixedyear=" & iYear.ToString, "[" & iYear.ToString & "] 데이터 저장 준비")
    End Function
#End Region

#Region " Cancel "
    ''' <summary>
    ''' Zeroes every amount in a bound table. The grid is not reloaded, so the column setup stays as
    ''' it is.
    ''' </summary>
    Private Function InitProfitDataTable(ByRef tbl As DataTable) As Boolean
        Dim irow As Integer
        Dim R As DataRow

        For irow = 0 To tbl.Rows.Count - 1
            R = tbl.Rows(irow)

            R("fixedmoney") = 0
        Next

        Return True
    End Function
    Private Function InitProfitDataSet(ByVal iYear As Integer) As Boolean
        ' Only existing rows for the year are set to zero. Accounts with no stored row already
        ' show 0 through the query.
        Dim sQuery As String = "UPDATE fixedprofit SET fixedmoney=VAL(0) WHERE fixedyear=" & iYear
        Return ExecuteNonQuery(dlgMFile.MBookCon, sQuery, "[" & iYear.ToString & "]년 데이터 초기화")
    End Function
#End Region

#Region " Form Load "
    Private Function DisplayData(ByVal iYear As Integer) As Boolean
        '기존 데이터를 모두 삭제....
        ClearLists()

        Dim tblC1 As New DataTable("class1")
        Dim tblC2 As New DataTable("class2")
        Dim tblC3 As New DataTable("class3")
        Dim tblC4 As New DataTable("class4")
        Dim tblC5 As New DataTable("class5")

        SetDataSource(gcClass1, tblC1, iYear, 1)
        SetDataSource(gcClass2, tblC2, iYear, 2)
        SetDataSource(gcClass3, tblC3, iYear, 3)
        SetDataSource(gcClass4, tblC4, iYear, 4)
        SetDataSource(gcClass5, tblC5, iYear, 5)

        ' These calls must come after SetDataSource, because they refer to the loweridx, lowername
        ' and fixedmoney columns that PopulateColumns creates.
        SetColumnHeader(gvClass1)
        SetColumnHeader(gvClass2)
        SetColumnHeader(gvClass3)
        SetColumnHeader(gvClass4)
        SetColumnHeader(gvClass5)

        Return True
    End Function
    Private Function SetColumnHeader(ByRef gv As GridView) As Boolean
        gv.Appearance.HorzLine.BackColor = Color.FromArgb(&HCC, &HCC, &HCC)
        gv.Appearance.VertLine.BackColor = Color.FromArgb(&HCC, &HCC, &HCC)

        gv.Columns("loweridx").Visible = False
        gv.Columns("lowername").Caption = "계정과목"
        gv.Columns("lowername").MinWidth = 150
        gv.Columns("lowername").MaxWidth = 150
        gv.Columns("lowername").OptionsColumn.AllowEdit = False

        gv.Columns("fixedmoney").Caption = "세무신고 금액"
        gv.Columns("fixedmoney").ColumnEdit = ritxtMoney
        gv.Columns("fixedmoney").OptionsColumn.AllowEdit = True
        gv.Columns("fixedmoney").AppearanceCell.BackColor = Color.White
        gv.Columns("fixedmoney").AppearanceCell.Options.UseBackColor = True

        Return True
    End Function
    Private Function SetDataSource(ByRef gc As GridControl, ByRef tbl As DataTable, ByVal iYear As Integer, ByVal iClassIDX As Integer) As Boolean
        ' Only the first view of the control is configured. The five gc/gv pairs are assumed to
        ' match.
        Dim gv As GridView = TryCast(gc.Views(0), GridView)
        Dim sQuery As String

        sQuery = getProfitQuery(iYear, iClassIDX)

        ' GridDataBound receives the query and the empty table before the table is bound to the
        ' control.
        GridDataBound(dlgMFile.MBookCon, tbl, sQuery)

        gc.DataSource = tbl
        ' Builds grid columns from the columns of the bound table.
        gv.PopulateColumns()

        Return True
    End Function
    Private Function ClearLists() As Boolean
        gvClass1.Columns.Clear()
        gcClass1.DataSource = Nothing

        gvClass2.Columns.Clear()
        gcClass2.DataSource = Nothing

        gvClass3.Columns.Clear()
        gcClass3.DataSource = Nothing

        gvClass4.Columns.Clear()
        gcClass4.DataSource = Nothing

        gvClass5.Columns.Clear()
        gcClass5.DataSource = Nothing

        Return True
    End Function
    Private Function getProfitQuery(ByVal iYear As Integer, ByVal iClassIDX As Long) As String
        Dim sQuery As String

        ' A null amount from the outer join becomes 0, so every account of the class appears even
        ' with no stored row.
        sQuery = "SELECT il.loweridx,lowername, IIF(ISNULL(fp.fixedmoney),0, fp.fixedmoney) AS [fixedmoney]"
        ' Each account group is joined to its accounts, and then to the rows of the chosen year
        ' only.
        sQuery &= "FROM (itemupper AS iu LEFT JOIN itemlower AS il ON iu.upperidx=il.upperidx) LEFT JOIN "
        sQuery &= "(SELECT * FROM fixedprofit WHERE fixedyear=" & iYear & ")  AS fp ON il.loweridx=fp.loweridx" & vbCrLf
        ' Restricts the result to one class, and to accounts that have no row for the year or have
        ' a row for that year. One account name is excluded from entry.
        sQuery &= "WHERE (iu.classidx=" & iClassIDX & " AND (ISNULL(fp.loweridx) OR fp.fixedyear=" & iYear & ")) AND il.lowername<>'자산(비품)구입'"
        ' Rows follow the account display order, which is the order SaveClassData inserts them.
        sQuery &= "ORDER BY il.lowerorder"

        Return sQuery
    End Function
#End Region

#Region " Button Image & Style Setting "
    ''' <summary>
    ''' Button Tags name the image files, and Panel1's Tag names the title image.
    ''' </summary>
    Private Sub SetFormImage()
        '창의 기본 아이콘 설정...
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookAppPath & "\images\service.ico")

        '창의 이미지 설정
        Me.Panel1.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\title\" & Me.Panel1.Tag)

        '버튼의 이미지 설정....
        btSave.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & btSave.Tag & "_up.png")
        btClose.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & btClose.Tag & "_up.png")
        btFormat.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & btFormat.Tag & "_up.png")
    End Sub
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown, btFormat.MouseDown
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        ' The previous image is disposed after each swap, because Image.FromFile keeps its file
        ' open until disposed. Pressing loads the "_dn" image.
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp, btFormat.MouseUp
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        ' Releasing restores the "_up" image in the same way.
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookAppPath & "\images\pop\" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
#End Region

#Region " Form Function "
    Private Sub InitYearCombo()
        Me.cmbYear.Properties.Items.Clear()

        ' Lists the ten years before the current one, newest first: for current year N, items run
        ' from N-1 down to N-10.
        For i As Integer = 0 To 9
            Me.cmbYear.Properties.Items.Add(CStr(Year(Now) - i - 1) & "년")
        Next
    End Sub
    Private Sub ritxtMoney_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ritxtMoney.EditValueChanged
        ' Fires only for user edits in the money editor, not for values set from code such as the
        ' reset.
        Me.m_IsDataChanged = True
    End Sub
    Private Function NextFocusedRow(ByRef gv As GridView) As Boolean
        Dim iRow As Integer

        iRow = gv.FocusedRowHandle

        ' Example: with 5 rows and the focus on handle 2, 3 > 5 is false, so focus moves to the
        ' money cell of the next row.
        If iRow + 1 > gv.RowCount Then
            Return False
        Else
            gv.FocusedColumn = gv.Columns("fixedmoney")
            gv.MoveNext()
            Return True
        End If

    End Function
#End Region

End Class
