' Edits one auto-keyword rule: its keyword, match condition, subject item, optional opponent
' account and the accounts it applies to. Load binds three lookup sources from the book database
' held by dlgMFile, then a one-shot timer copies dlgInputData into the controls. Save validates
' the input, writes the autokeyword row, rebuilds that rule's autokeyaccount rows and raises
' DataAdd with a summary of what was stored. An empty akIDX puts the dialog in add mode; otherwise
' the existing row is updated. dlgMFile must be set before the form loads, because Load reads its
' connection, book id and image path.
Imports sylaVio

Public Class dlgAutoInput
    ''' <summary>
    ''' Summary of one rule, passed in through dlgInputData and handed out through DataAdd. An empty
    ''' akIDX marks a new rule and an empty oppIDX means no opponent. AccountCount is display text,
    ''' either "모두" or a count followed by "개 장부", and DisplayData tests it against "모두". InputType
    ''' 1 makes an add close the dialog.
    ''' </summary>
    Public Structure AUTOINPUTDATA
        Dim akIDX As String
        Dim akName As String
        Dim akCondition As String
        Dim ilIDX As String
        Dim ilName As String
        Dim oppIDX As String
        Dim oppName As String
        Dim AccountCount As String
        Dim InputType As Integer
    End Structure
    ''' <summary>
    ''' Raised once after each successful save, with IsAdd true when a new row was created.
    ''' </summary>
    Friend Event DataAdd(ByVal IsAdd As Boolean, ByRef pInData As AUTOINPUTDATA)

    ''' <summary>
    ''' Supplies the connection, book id, image folder and the counter used for new ids.
    ''' </summary>
    Private _dlgMFile As cMBFile
    Property dlgMFile() As cMBFile
        Get
            Return _dlgMFile
        End Get
        Set(ByVal value As cMBFile)
            _dlgMFile = value
        End Set
    End Property
    ''' <summary>
    ''' Its akIDX chooses between add and update on save, and keeps the rule's own row out of the
    ''' duplicate check.
    ''' </summary>
    Private _dlgInputData As AUTOINPUTDATA
    Property dlgInputData() As AUTOINPUTDATA
        Get
            Return _dlgInputData
        End Get
        Set(ByVal value As AUTOINPUTDATA)
            _dlgInputData = value
        End Set
    End Property
    ''' <summary>
    ''' Binds every lookup first, because DisplayData writes into the account grid's table and into
    ''' editors whose sources must already exist.
    ''' </summary>
    Private Sub dlgAutoInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "닥터북"
        SetFormImage()
        InitItems()
        InitAccountLists()
        InitOpponentLists()
        tmrStart.Enabled = True
    End Sub
    ''' <summary>
    ''' Disabling the timer first makes the tick run once, after loading has finished.
    ''' </summary>
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False

        DisplayData()
    End Sub
    ''' <summary>
    ''' Set while code changes chkALL, so the change handler skips resetting every row.
    ''' </summary>
    Private m_NotDraw As Boolean = False
    Private Sub chkALL_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkALL.EditValueChanged
        If m_NotDraw Then Exit Sub
        ' Sets isselect to 1 on every row when checked and to 0 when unchecked.
        setAccountSelect(IIf(chkALL.EditValue, 1, 0))
    End Sub
    Private Sub gvLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.Click
        Dim fldName As String = GetClickColumnFldName(gvLists, e)
        Dim rowhandle As Integer = GetClickRowHandle(gvLists, e)
        If fldName = "isselect" Then
            If rowhandle >= 0 Then
                Dim item As DataRow
                item = gvLists.GetFocusedDataRow
                ' isselect is an integer, so (0+1) Mod 2 = 1 and (1+1) Mod 2 = 0 toggles it.
                item.Item("isselect") = (item.Item("isselect") + 1) Mod 2
                ' Unticking a row clears the header box under the guard, so the other rows keep
                ' their ticks. Ticking a row does not set the box again.
                If item.Item("isselect") = False Then
                    m_NotDraw = True
                    chkALL.EditValue = False
                    m_NotDraw = False
                End If
                gvLists.UpdateCurrentRow()
            Else
                ' A negative handle means the column header was clicked, and every row is set to
                ' the opposite of chkALL. chkALL itself is left unchanged.
                setAccountSelect((IIf(chkALL.EditValue, 1, 0) + 1) Mod 2)
            End If
        End If
    End Sub
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Closing a modal dialog does not dispose it, so the caller keeps the instance and its data.
        Me.Close()
    End Sub
    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        If InvalidData() = False Then Exit Sub
        ' SaveData returns False when its recordset cannot be opened, and then the dialog stays as
        ' it is.
        If SaveData(dlgInputData.akIDX = "") Then
            With dlgInputData
                If .akIDX = "" Then
                    If dlgInputData.InputType = 1 Then
                        Me.Close()
                    Else
                        ' Clears the editors for the next entry. dlgInputData still has an empty
                        ' akIDX, so the next save adds again.
                        txtKeyWord.Text = ""
                        glueItem.EditValue = ""
                        m_NotDraw = False
                        chkALL.EditValue = True
                        m_NotDraw = False
                        ' "00" selects the placeholder row added by InitOpponentLists.
                        glueOpponent.EditValue = "00"
                        txtKeyWord.Focus()
                    End If
                Else
                    Me.Close()
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' In add mode the book's autokeyword rows are opened only to get an updatable recordset for
    ''' AddNew. In edit mode the rule's own row is opened. Every value written is mirrored into
    ''' dataCur, so listeners see what was stored. The result is True after the rule row and its
    ''' account links are written.
    ''' </summary>
    Private Function SaveData(ByVal isAdd As Boolean) As Boolean
        Dim rsTmp As New ADODB.Recordset
        Dim strQuery As String
        Dim idx As String
        Dim dataCur As AUTOINPUTDATA = Nothing
        If isAdd = True Then
            strQuery = "SELECT * FROM autokeyword WHERE uid='" & dlgMFile.MBookID & "'"
            dlgMFile.UserKeyAutoItem += 1
            ' For example, MBookID "B1" with the counter going from 4 to 5 gives the id "B1_5".
            ' The counter is raised before the recordset is opened.
            idx = dlgMFile.MBookID & "_" & dlgMFile.UserKeyAutoItem.ToString
        Else
            With dlgInputData
                idx = .akIDX
            End With
            strQuery = "SELECT * FROM autokeyword WHERE akwidx='" & idx & "'"
        End If
        If OpenQueryRecord(dlgMFile.MBookCon, rsTmp, strQuery) = False Then
            rsTmp = Nothing
            SaveData = False
            Exit Function
        End If
        If isAdd = True Then
            rsTmp.AddNew()
            rsTmp.Fields("akwidx").Value = idx
        End If
        dataCur.akIDX = idx
        rsTmp.Fields("akwkeyword").Value = Trim(txtKeyWord.Text)
        dataCur.akName = Trim(txtKeyWord.Text)
        rsTmp.Fields("akwconditionname").Value = Trim("" & cmbCondition.EditValue)
        dataCur.akCondition = Trim("" & cmbCondition.EditValue)
        ' The condition index is stored next to its text. getConditionValue turns indexes 0 to 3
        ' into exact, contains, starts-with and ends-with patterns.
        rsTmp.Fields("akwconditionidx").Value = cmbCondition.SelectedIndex
        Dim dataRow As DataRow = Nothing
        dataRow = getDataRowByKey(glueItem.Properties.DataSource, "ilidx", glueItem.EditValue)
        ' The "지정안함" row has an empty ilidx, so choosing it stores an empty item, the same as
        ' finding no row.
        If dataRow Is Nothing Then
            rsTmp.Fields("ilidx").Value = ""
            dataCur.ilIDX = ""
            dataCur.ilName = ""
        Else
            rsTmp.Fields("ilidx").Value = dataRow.Item("ilidx")
            dataCur.ilIDX = dataRow.Item("ilidx")
            dataCur.ilName = dataRow.Item("ilname")
        End If
        ' The subject's name is kept too, where dlgCSV's export reads it.
        rsTmp.Fields("akwlowername").Value = dataCur.ilName
        rsTmp.Fields("akwallaccount").Value = chkALL.EditValue
        rsTmp.Fields("uid").Value = dlgMFile.MBookID
        dataRow = getDataRowByKey(glueOpponent.Properties.DataSource, "aiidx", glueOpponent.EditValue)
        If dataRow Is Nothing Then
            rsTmp.Fields("akwopponentidx").Value = ""
            dataCur.oppIDX = ""
            dataCur.oppName = "지정안함"
        Else
            ' The placeholder id "00" is stored as empty. For example, "00" gives akwopponentidx
            ' "" while oppName takes that row's ainame, "지정안함".
            rsTmp.Fields("akwopponentidx").Value = IIf(dataRow.Item("aiidx") = "00", "", dataRow.Item("aiidx"))
            dataCur.oppIDX = rsTmp.Fields("akwopponentidx").Value
            dataCur.oppName = dataRow.Item("ainame")
        End If
        rsTmp.Update()
        rsTmp.Close()
        rsTmp = Nothing
        ' Called only for adds, after Update has committed the new row.
        If isAdd = True Then
            dlgMFile.UpdateUserKeyData(cMBFile.enumKEYUPDATETYPE.enum_KEY_AUTOKEY)
        End If
        ' Existing links are always deleted and rebuilt, so edits never leave stale links. When
        ' all accounts apply, no link rows remain and only akwallaccount records it.
        strQuery = "DELETE * FROM autokeyaccount WHERE akwidx='" & idx & "'"
        ExecuteNonQuery(dlgMFile.MBookCon, strQuery, "적용 장부 정리")
        Dim i As Integer
        Dim iCount As Integer = 0
        ' One link row is added per ticked account. For example, three ticked rows give "3개 장부".
        If Not chkALL.EditValue Then
            rsTmp = New ADODB.Recordset
            OpenQueryRecord(dlgMFile.MBookCon, rsTmp, "SELECT * FROM autokeyaccount WHERE akwidx='" & idx & "'")
            Dim dataSrc As DataTable
            dataSrc = gcLists.DataSource
            With dataSrc
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Item("isselect") Then
                        rsTmp.AddNew()
                        rsTmp.Fields("akwidx").Value = idx
                        rsTmp.Fields("aiidx").Value = .Rows(i).Item("aiidx")
                        rsTmp.Update()
                        iCount += 1
                    End If
                Next
            End With
            dataCur.AccountCount = iCount.ToString & "개 장부"
            rsTmp.Close()
            rsTmp = Nothing
        Else
            dataCur.AccountCount = "모두"
        End If

        RaiseEvent DataAdd(isAdd, dataCur)
        SaveData = True
    End Function
    ''' <summary>
    ''' With "모두" every row is ticked and chkALL is set under the guard. Otherwise every row is
    ''' cleared, and then each row whose aiidx matches one of the rule's link rows is ticked. The
    ''' left join limits this to accounts of the current book, so links to other accounts match no
    ''' grid row. Each link is compared with every grid row.
    ''' </summary>
    Private Sub SelectAccountLists(ByVal strKeyIDX As String)
        Dim rs As ADODB.Recordset
        If strKeyIDX = "모두" Then
            m_NotDraw = True
            chkALL.Checked = True
            m_NotDraw = False
            setAccountSelect(1)
            Exit Sub
        End If
        setAccountSelect(0)
        rs = New ADODB.Recordset
        Dim strQuery As String
        strQuery = "SELECT acc.aiidx FROM " & _
                   "(SELECT * FROM autokeyaccount WHERE akwidx='" & strKeyIDX & "') AS aka " & _
                   "LEFT JOIN (SELECT * FROM account WHERE uid='" & dlgMFile.MBookID & "') AS acc"
        strQuery &= " ON aka.aiidx=acc.aiidx ORDER BY acc.atidx"
        If OpenQueryRecord(dlgMFile.MBookCon, rs, strQuery) = False Then
            rs = Nothing
            Exit Sub
        End If
        Dim dataSrc As DataTable
        dataSrc = gcLists.DataSource
        Dim i As Integer
        Dim j As Integer
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            For i = 0 To rs.RecordCount - 1
                For j = 0 To dataSrc.Rows.Count - 1
                    If "" & rs.Fields("aiidx").Value = dataSrc.Rows(j).Item("aiidx") Then
                        dataSrc.Rows(j).Item("isselect") = 1
                    End If
                Next
                rs.MoveNext()
            Next
        End If
    End Sub
    Private Sub DisplayData()
        With dlgInputData
            txtKeyWord.Text = .akName
            cmbCondition.EditValue = .akCondition
            glueItem.EditValue = .ilIDX
            ' Inverse of SaveData: an empty opponent id is shown as the "00" placeholder.
            glueOpponent.EditValue = IIf(dlgInputData.oppIDX = "", "00", dlgInputData.oppIDX)
            SelectAccountLists(IIf(dlgInputData.AccountCount = "모두", "모두", .akIDX))
        End With
    End Sub
    ''' <summary>
    ''' Resets the editors to defaults: condition index 1, which getConditionValue treats as
    ''' contains, all accounts ticked, and the placeholder opponent.
    ''' </summary>
    Private Function InitFormData() As Boolean
        txtKeyWord.Text = ""
        cmbCondition.SelectedIndex = 1
        glueItemView.FocusedRowHandle = 0
        glueItemView.IsRowSelected(0)
        chkALL.EditValue = True
        glueOpponent.EditValue = "00"
        InitFormData = True
    End Function

    ''' <summary>
    ''' Returns True when the input passes. The checks run in order and stop at the first failure,
    ''' which shows a message and moves focus. Either an item or an opponent must be chosen, and at
    ''' least one account must be ticked.
    ''' </summary>
    Private Function InvalidData() As Boolean
        If InvalidText(txtKeyWord, "키워드", "키워드를 입력하세요.") = False Then
            InvalidData = False
        ElseIf glueOpponent.EditValue = "00" AndAlso glueItem.EditValue = "" Then
            MsgBox("계정과목을 지정하세요.", MsgBoxStyle.Information, "계정과목 선택")
            glueItem.Focus()
            InvalidData = False
        ElseIf IsCheckState() = False Then
            MsgBox("찾을 장부를 하나라도 선택해야합니다.", MsgBoxStyle.Information, "장부 선택")
            gcLists.Focus()
            InvalidData = False
        ElseIf IsDuplicateData(Trim(txtKeyWord.Text)) Then
            txtKeyWord.Focus()
            InvalidData = False
        Else
            InvalidData = True
        End If
    End Function
    ''' <summary>
    ''' Matches by substring within the same book, leaving out the rule's own row. For example, the
    ''' key "card" clashes with an existing "visa card". Single quotes are doubled for the LIKE
    ''' literal. If the query cannot be opened, the result is True, which blocks the save without a
    ''' message. Only the first match is named in the message.
    ''' </summary>
    Private Function IsDuplicateData(ByVal strKey As String) As Boolean
        Dim rs As ADODB.Recordset = Nothing
        Dim strQuery As String
        strQuery = "SELECT * FROM autokeyword WHERE uid='" & dlgMFile.MBookID & "' AND akwidx<>'" & dlgInputData.akIDX & "'" & _
                    " AND akwkeyword LIKE '%" & Replace(strKey, "'", "''") & "%'"
        If OpenReadOnlyRecord(dlgMFile.MBookCon, rs, strQuery) = False Then
            Return True
        End If
        If rs.EOF And rs.EOF = True Then
            rs.Close()
            rs = Nothing
            Return False
        Else
            rs.MoveFirst()
            strQuery = "[" & strKey & "] 키워드는 [" & Trim("" & rs.Fields("akwkeyword").Value) & "]와 중복됩니다. 다른 키워드를 입력하세요."
            MsgBox(strQuery, MsgBoxStyle.Information, "키워드 중복")
            rs.Close()
            rs = Nothing
            Return True
        End If
    End Function
    ''' <summary>
    ''' Builds an Access-style criterion with * wildcards. For example, key "abc" with index 2 gives
    ''' "LIKE 'abc*'", and any index outside 0 to 3 gives "".
    ''' </summary>
    Private Function getConditionValue(ByVal strKey As String, ByVal iSelIndex As Integer) As String
        Select Case iSelIndex
            Case 0
                getConditionValue = "='" & strKey & "'"
            Case 1
                getConditionValue = "LIKE '*" & strKey & "*'"
            Case 2
                getConditionValue = "LIKE '" & strKey & "*'"
            Case 3
                getConditionValue = "LIKE '*" & strKey & "'"
            Case Else
                getConditionValue = ""
        End Select
    End Function
    ''' <summary>
    ''' Returns True at the first ticked row. An empty table gives False.
    ''' </summary>
    Private Function IsCheckState() As Boolean
        Dim dataSrc As DataTable
        dataSrc = gcLists.DataSource
        Dim i As Integer
        With dataSrc
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Item("isselect") = 1 Then
                    Return True
                End If
            Next
        End With
        Return False
    End Function
    ''' <summary>
    ''' Writes the same value into isselect on every row and always returns True.
    ''' </summary>
    Private Function setAccountSelect(ByVal bVal As Integer) As Boolean
        Dim dataSrc As DataTable
        dataSrc = gcLists.DataSource
        Dim i As Integer
        With dataSrc
            For i = 0 To .Rows.Count - 1
                .Rows(i).Item("isselect") = bVal
            Next
        End With
        Return True
    End Function
    ''' <summary>
    ''' Builds the item lookup. rilueUpper is filled to show group names for the iuidx column. After
    ''' the bound rows, a "지정안함" row with empty ids is appended, so "no item" can be chosen and
    ''' found by SaveData.
    ''' </summary>
    Private Function InitItems() As Boolean
        Dim dataSrc As DataTable
        Dim strQuery As String
        Dim dataRow As DataRow
        InitProfitItemLists(dlgMFile.MBookCon, rilueUpper, dlgMFile.MBookID)
        dataSrc = New DataTable("profititem")
        strQuery = "SELECT iuidx,ilidx,ilname FROM itemlower WHERE uid='" & dlgMFile.MBookID & "' ORDER BY ilorder"
        GridDataBound(dlgMFile.MBookCon, dataSrc, strQuery)
        glueItem.Properties.DataSource = dataSrc
        dataRow = dataSrc.NewRow()
        dataRow.Item("iuidx") = ""
        dataRow.Item("ilidx") = ""
        dataRow.Item("ilname") = "지정안함"
        dataSrc.Rows.Add(dataRow)
        glueItem.Properties.DisplayMember = "ilname"
        glueItem.Properties.ValueMember = "ilidx"
        glueItemView.PopulateColumns()
        glueItemView.OptionsBehavior.AutoExpandAllGroups = True
        Return setProfitItemHeader()
    End Function
    ''' <summary>
    ''' Offers only accounts of types 3, 10, 23 and 25, plus a "지정안함" row with id "00" that stands
    ''' for no opponent. setColumnHeaderOpponent then sorts the grid by atidx and then by ainame.
    ''' </summary>
    Private Function InitOpponentLists() As Boolean
        Dim dataSrc As New DataTable("opponentaccount")
        Dim strQuery As String
        Dim dataRow As DataRow
        strQuery = "SELECT acc.aiidx,acc.atidx,att.attypename,att.atpartname,org.oiname,acc.ainame,own.owname" & vbCrLf
        strQuery &= "FROM (((SELECT * FROM account WHERE uid='" & dlgMFile.MBookID & "' AND atidx IN (3,10,23,25)) AS acc"
        strQuery &= " LEFT JOIN (SELECT * FROM ownerinfo WHERE uid='" & dlgMFile.MBookID & "') AS own ON acc.owidx=own.owidx)" & vbCrLf
        strQuery &= " LEFT JOIN accounttype AS att ON (acc.atidx=att.atidx))"
        strQuery &= " LEFT JOIN (SELECT * FROM organinfo WHERE uid='" & dlgMFile.MBookID & "') AS org ON (acc.oiidx=org.oiidx)" & vbCrLf
        strQuery &= "ORDER BY att.atidx"
        GridDataBound(dlgMFile.MBookCon, dataSrc, strQuery)
        dataRow = dataSrc.NewRow
        dataRow.Item("aiidx") = "00"
        dataRow.Item("attypename") = ""
        dataRow.Item("atpartname") = ""
        dataRow.Item("oiname") = ""
        dataRow.Item("ainame") = "지정안함"
        dataRow.Item("owname") = ""
        dataSrc.Rows.Add(dataRow)
        glueOpponent.Properties.DataSource = dataSrc
        glueOpponent.Properties.DisplayMember = "ainame"
        glueOpponent.Properties.ValueMember = "aiidx"
        glueOppView.PopulateColumns()
        Return setColumnHeaderOpponent()
    End Function
    Private Function setColumnHeaderOpponent() As Boolean
        glueOppView.Columns("aiidx").Visible = False
        glueOppView.Columns("atidx").Visible = False
        ColumnSize(glueOppView.Columns("attypename"), "장부종류", 50, 50, False)
        ColumnSize(glueOppView.Columns("atpartname"), "장부구분", 80, 80, False)
        ColumnSize(glueOppView.Columns("oiname"), "기관명", 60, 60, False)
        glueOppView.Columns("ainame").Caption = "장부명"
        ColumnSize(glueOppView.Columns("owname"), "소유주", 50, 80, False)
        glueOppView.BeginSort()
        glueOppView.Columns("atidx").SortIndex = 0
        glueOppView.Columns("atidx").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        glueOppView.Columns("atidx").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        glueOppView.Columns("ainame").SortIndex = 1
        glueOppView.Columns("ainame").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        glueOppView.Columns("ainame").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        glueOppView.EndSort()
        Return True
    End Function
    ''' <summary>
    ''' Excludes account types 22, 27, 28, 29 and 40. isselect starts as integer 1 on every row,
    ''' which matches chkALL's default and suits the Mod 2 toggling.
    ''' </summary>
    Private Function InitAccountLists() As Boolean
        Dim dataSrc As New DataTable("account")
        Dim strQuery As String
        strQuery = "SELECT acc.aiidx,att.attypename,att.atpartname,org.oiname,acc.ainame,own.owname,CINT(1) AS [isselect]"
        strQuery &= "FROM (((SELECT * FROM account WHERE uid='" & dlgMFile.MBookID & "' AND atidx NOT IN (22,27,28,29,40)) AS acc"
        strQuery &= " LEFT JOIN (SELECT * FROM ownerinfo WHERE uid='" & dlgMFile.MBookID & "') AS own ON acc.owidx=own.owidx)"
        strQuery &= " LEFT JOIN accounttype AS att ON (acc.atidx=att.atidx))"
        strQuery &= " LEFT JOIN (SELECT * FROM organinfo WHERE uid='" & dlgMFile.MBookID & "') AS org ON (acc.oiidx=org.oiidx)"
        strQuery &= "ORDER BY att.atidx"
        GridDataBound(dlgMFile.MBookCon, dataSrc, strQuery)
        gcLists.DataSource = dataSrc
        gvLists.PopulateColumns()
        Return setAccountHeader()
    End Function
    Private Function setAccountHeader() As Boolean
        ' aiidx is hidden but kept, because saving and SelectAccountLists match on it.
        gvLists.Columns("aiidx").Visible = False
        ColumnSize(gvLists.Columns("attypename"), "장부종류", 50, 50, False)
        ColumnSize(gvLists.Columns("atpartname"), "장부구분", 80, 80, False)
        ColumnSize(gvLists.Columns("oiname"), "기관명", 60, 60, False)
        gvLists.Columns("ainame").Caption = "장부명"
        ColumnSize(gvLists.Columns("owname"), "소유주", 50, 80, False)
        With gvLists.Columns("isselect")
            ' The check editor makes isselect show as a tick box. Clicks are handled in
            ' gvLists_Click.
            .ColumnEdit = richkSelect
            ColumnSize(gvLists.Columns("isselect"), "선택", 30, 40, False)
        End With
        Return True
    End Function
    ''' <summary>
    ''' Replaces each row's accountnumber with its decrypted value for this book. Calling it again
    ''' would decrypt values that were already decrypted.
    ''' </summary>
    Private Function FieldValueRenewal() As Boolean
        Dim dataSrc As DataTable
        Dim dataRow As DataRow
        dataSrc = gcLists.DataSource
        Dim i As Integer
        With dataSrc
            For i = 0 To .Rows.Count - 1
                dataRow = .Rows(i)
                dataRow.Item("accountnumber") = getDecryptData(dlgMFile.MBookID, dataRow.Item("accountnumber"))
            Next
        End With
        Return True
    End Function

    ''' <summary>
    ''' Groups the item list under hidden iuidx values, shown through rilueUpper. InitItems sets
    ''' every group to expand.
    ''' </summary>
    Private Function setProfitItemHeader()
        With glueItemView.Columns("iuidx")
            .ColumnEdit = rilueUpper
            .Caption = "구분"
            .GroupIndex = 0
            .SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            .Visible = False
        End With
        glueItemView.Columns("ilname").Caption = "계정과목"

        glueItemView.Columns("ilidx").Visible = False
        Return True
    End Function

    ''' <summary>
    ''' Image file names come from each control's Tag. The icon path uses a backslash and the others
    ''' use forward slashes.
    ''' </summary>
    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "\service.ico")
        Me.Text = "닥터북"
        pnTitle.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/title/" & pnTitle.Tag)
        btSave.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown, btSave.MouseDown
        ' The previous image is disposed after the swap, which releases the file it was loaded
        ' from. sender is late-bound, so any control with BackgroundImage and Tag works.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp, btSave.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Returns 0 when no row is selected, and otherwise the selected row's classtype.
    ''' </summary>
    Private Function getItemClassType() As Integer
        Dim dataRow As DataRowView
        Dim itemRow As DataRow
        dataRow = glueItem.GetSelectedDataRow
        If dataRow Is Nothing Then
            getItemClassType = 0
            Exit Function
        End If
        itemRow = dataRow.Row
        If itemRow Is Nothing Then
            getItemClassType = 0
            Exit Function
        End If
        getItemClassType = itemRow.Item("classtype")
    End Function
End Class
