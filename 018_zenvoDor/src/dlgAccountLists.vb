' A modal dialog that turns a tab-separated request string into a single scrape sheet, runs it
' through a modal progress dialog, and lists the accounts or cards it returns in a grid so the
' user can pick which to register. Load builds the sheet and starts a one-shot timer. Its tick
' fills the header labels and opens dlgProg, whose CurrentWorkEnd event stores the returned
' comma-separated lines in m_ScrapData, then builds a table layout for the account type and fills
' it. Grid clicks toggle the isselect and accexcept flags, where -1 marks a row whose number a
' handler reported as a duplicate. Save validates the selection, raising DuplicateName and
' DuplicateNumber so handlers can reject values already in use, then writes tab-separated records
' to dlgAccountLists and sets dlgStep to 1 before closing.
Imports velraTra
Imports velreZa
Imports ADODB

Partial Public Class dlgAccountLists

    ''' <summary>
    ''' Handlers report a conflict by setting isDup to True. It is raised once per listed line while
    ''' the grid is filled, and again for each selected row on save.
    ''' </summary>
    Public Event DuplicateNumber(ByVal strNumber As String, ByRef isDup As Boolean)
    ''' <summary>
    ''' Raised only on save, for each selected row, before the number check for that row.
    ''' </summary>
    Public Event DuplicateName(ByVal strName As String, ByRef isDup As Boolean)
    Public Event RefreshEnd(idx As Integer)

    ''' <summary>
    ''' Set by frmProg_CurrentWorkEnd from the sheet's outcome, and stays False if that event never
    ''' fires.
    ''' </summary>
    Public IsSuccess As Boolean

    ''' <summary>
    ''' Read by MakeGetAccountLists in Form_Load, so it must be set before the form is shown; it
    ''' needs at least 19 tab-separated fields because indexes up to 18 are read.
    ''' </summary>
    Public WriteOnly Property dlgWorkString As String
        Set(ByVal value As String)
            m_WorkString = value
        End Set
    End Property

    ''' <summary>
    ''' Empty until a save succeeds; it then holds the text built by GetData_Bank or GetData_Card.
    ''' </summary>
    Public ReadOnly Property dlgAccountLists As String
        Get
            Return m_AccLists
        End Get
    End Property

    ''' <summary>
    ''' Chooses the message panel, table layout, row-filling path and validation rules, so it must
    ''' be set before the form loads.
    ''' </summary>
    Public Property dlgAccountType As Integer = 0
    Public Property dlgAccountTypeName As String = ""
    ''' <summary>
    ''' Offset added to the line index to number each generated book name.
    ''' </summary>
    Public Property dlgAccountRowNumber As Long = 0

    Public Property dlgStep As Integer = 0
    Public Property dlgImagePath As String = ""
    Public Property dlgUserID As String = ""

    Public Property dlgCon As Connection

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call FormImage()

        ' The riLueAccountPart editor set up here is the one later attached to the acctype column
        ' by the SetHeader methods.
        mdGrid.InitAccountPart(dlgCon, riLueAccountPart, dlgAccountType)

        ' Each panel is visible only when the type equals that panel's value; type 6 uses a bare
        ' number for its panel.
        pnBankMSG.Visible = dlgAccountType = enmAccountType.ecBank
        pnCardMSG.Visible = dlgAccountType = enmAccountType.ecCard
        pnStockMSG.Visible = dlgAccountType = enmAccountType.ecSecurities
        pnEtcMsg.Visible = dlgAccountType = 6

        ' Building the sheet here, before the timer tick, matters: DisplayFormData reads
        ' m_RefreshTypeName and the sheet's owner and account fields, both filled by this call.
        m_Lists = MakeGetAccountLists(m_WorkString)

        ' The long work runs on the first tick, after Load has returned, instead of inside the
        ' Load handler.
        tmrStart.Enabled = True

    End Sub
    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick

        ' Disabling the timer first keeps the tick to one run, so the progress dialog opens only
        ' once.
        tmrStart.Enabled = False

        Call DisplayFormData()
        Call ShowProg()

    End Sub
    Private Function ShowProg() As Boolean

        ' Assigning to the WithEvents field is what connects frmProg_CurrentWorkEnd. m_ScrapData
        ' is filled through that handler while ShowDialog blocks.
        Me.frmProg = New dlgProg
        Me.frmProg.ProgMethod = 0
        Me.frmProg.dlgAppPath = dlgImagePath
        Me.frmProg.dlgUserID = dlgUserID

        Me.frmProg.dlgWLists = m_Lists
        Me.frmProg.ShowDialog(Me)

        ' Runs only after the progress dialog closes, so the table shape follows the sheet's final
        ' IsSuccess.
        Call CreateListTable()

        ' On failure the grid gets one error row and saving is disabled.
        If m_Lists.Item(0, False).IsSuccess = False Then
            Call DisplayData_Error()
            btNext.Enabled = False
        Else
            btNext.Enabled = True

            If dlgAccountType = enmAccountType.ecCard Then
                Call DisplayData_Card()
            Else
                Call DisplayData_Bank()
            End If

        End If

        Me.frmProg.Dispose()
        Me.frmProg = Nothing

        ' The caller of ShowProg ignores this value; the outcome lives in the sheet and in
        ' IsSuccess.
        Return m_Lists.Item(0, False).IsSuccess

    End Function

    Private m_WorkString As String = ""
    Private m_AccLists As String = ""
    ''' <summary>
    ''' Index of the current main-card row in card mode; -1 means none is chosen yet.
    ''' </summary>
    Private m_CurRow As Integer = -1
    ''' <summary>
    ''' CRLF-separated lines of comma-separated fields, read by the DisplayData and GetData methods.
    ''' </summary>
    Private m_ScrapData As String
    ''' <summary>
    ''' The refresh method number from request field 1, kept as text and used by DisplayFormData as
    ''' a 1-based Choose index.
    ''' </summary>
    Private m_RefreshTypeName As String = ""

#Region "========== 장부리스트 조회 및 등록 위해 진행상황 알려주기 "
    Private WithEvents frmProg As dlgProg
    Private m_Lists As ScrapSheets
    ''' <summary>
    ''' On success the returned text is copied out and removed from the sheet's store. On failure
    ''' m_ScrapData keeps whatever it held before, which is Nothing on the first run.
    ''' </summary>
    Private Sub frmProg_CurrentWorkEnd(idx As Long) Handles frmProg.CurrentWorkEnd

        With m_Lists.Item(idx, True)

            If .IsSuccess = True Then
                m_ScrapData = .ScrapDataStore.GetSetKeyStr("Data_Account_List")
                IsSuccess = True
                .ScrapDataStore.Remove("Data_Account_List")
            Else
                IsSuccess = False
            End If

        End With

    End Sub
#End Region
    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Close leaves the modal form undisposed, so the caller can read dlgStep and dlgAccountLists. dlgStep is
        ' 1 after a save and 0 after a cancel.
        dlgStep = 0
        Me.Close()
    End Sub
    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btNext.Click

        ' Focus moves off the grid first, so any open cell editor is ended before the checks read
        ' the table.
        txtFocus.Focus()

        If InvalidSelected() = False Then
            MsgBox("저장할 장부를 선택하세요.", MsgBoxStyle.Information, "선택")
            Exit Sub
        End If


        ' InvalidAccountType shows its own message, so none is shown here.
        If InvalidAccountType() = False Then Exit Sub

        ' Names are compared only among selected rows, before handlers are asked about names
        ' already in use.
        If InvalidDuplicateRow() Then
            MsgBox("선택한 장부중 중복된 장부이름이 있습니다. 선택을 해제하거나, 장부이름을 변경하세요.", MsgBoxStyle.Information, "선택 중복")
            Exit Sub
        End If

        ' The event-based checks come last because they stop at the first conflicting row and
        ' focus it.
        If InvalidDuplicate() = False Then Exit Sub

        If dlgAccountType = enmAccountType.ecCard Then
            m_AccLists = GetData_Card()
        Else
            m_AccLists = GetData_Bank()
        End If

        ' The caller tells save from cancel by this value; the form stays undisposed after Close.
        dlgStep = 1
        Me.Close()

    End Sub
    Private Sub gvLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.Click

        Dim iRow As Integer = GetClickRowHandle(gvLists, e)
        Dim sFldName As String = GetClickColumnFldName(gvLists, e)

        ' Clicks that resolve to no data row, or to no column field, are ignored.
        If iRow < 0 Then Exit Sub

        If sFldName = "" Then Exit Sub

        ' Both columns have AllowEdit set to False in the SetHeader methods, so their flags change
        ' only through this handler.
        Select Case sFldName
            Case "isselect" : Call IsSelected(iRow)
            Case "accexcept" : Call IsExcepted(iRow)
        End Select

    End Sub
    Private Sub ricmbAccountType_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles ricmbAccountType.EditValueChanging

        Dim selDataRow As DataRow

        selDataRow = gvLists.GetFocusedDataRow
        ' The new value goes straight into the focused row during the change, then the row is
        ' posted to the grid.
        selDataRow.Item("acctype") = e.NewValue

        gvLists.UpdateCurrentRow()

    End Sub
    ''' <summary>
    ''' Toggles a card's exclusion flag, but never on the row chosen as main card.
    ''' </summary>
    Private Function IsExcepted(iRow As Integer) As Boolean

        Dim dr As DataRow

        dr = gvLists.GetDataRow(iRow)

        If dr.Item("isselect") = 1 Then
            MsgBox("메인 카드로 선택된 장부는 제외카드로 선택할 수 없습니다.", MsgBoxStyle.Information, "제외 불가")
            Return False
        End If

        ' Toggles the flag between 0 and 1: 0 becomes 1 and 1 becomes 0.
        dr.Item("accexcept") = (dr.Item("accexcept") + 1) Mod 2

        Return True

    End Function
    ''' <summary>
    ''' In bank mode each row toggles independently. In card mode it acts like a radio choice: the
    ''' clicked row becomes the main card and the previous one is cleared.
    ''' </summary>
    Private Function IsSelected(iRow As Integer) As Boolean
        ' 이미 선택되어 있으면, 다른 항목을 선택한다.
        Dim dr As DataRow

        dr = gvLists.GetDataRow(iRow)

        ' Rows marked -1 (duplicate number) cannot be selected.
        If dr.Item("isselect") = -1 Then Return False

        If dlgAccountType = enmAccountType.ecCard Then
            ' Clicking the current main card does nothing, so card mode cannot end up with no main
            ' card after the first choice.
            If iRow = m_CurRow Then
                Return False
            End If
        End If

        dr.Item("isselect") = (dr.Item("isselect") + 1) Mod 2

        If dlgAccountType = enmAccountType.ecCard Then
            ' A row that becomes the main card loses any exclusion mark, matching the rule
            ' IsExcepted enforces.
            dr.Item("accexcept") = 0
        End If

        gvLists.UpdateCurrentRow()

        If dlgAccountType = enmAccountType.ecCard Then
            ' No earlier main card (for example when every listed card was a duplicate), so there
            ' is nothing to clear.
            If m_CurRow < 0 Then
                m_CurRow = iRow
                Return True
            End If

            dr = gvLists.GetDataRow(m_CurRow)
            If dr.Item("isselect") = -1 Then Return False

            dr.Item("isselect") = 0

            ' A -1 exclusion flag on the old main row is normalised to 0 when the row is released.
            If dr.Item("accexcept") = -1 Then dr.Item("accexcept") = 0

            gvLists.UpdateCurrentRow()

            m_CurRow = iRow
        End If

        Return True

    End Function
    Private Sub DisplayFormData()

        lblAccountType.Text = "장부종류선택" & "<br><color='blue'>(" & dlgAccountTypeName & ")</color>"
        lblOwner.Text = "소유자" & "<br><color='blue'>(" & m_Lists.Item(0, False).Owner4 & ")</color>"
        ' m_RefreshTypeName picks 1, 2 or 3 from the list; the values come from request field 1 in
        ' MakeGetAccountLists.
        lblMethod.Text = "금융기관/등록정보" & "<br><color='blue'>(" & m_Lists.Item(0, False).Account5 & "/" & Choose(CDbl(m_RefreshTypeName), "인증서", "아이디", "빠른조회") & ")</color>"

        ' The grid stays hidden until CreateListTable makes it visible after the progress dialog.
        gcLists.Visible = False

    End Sub
    ''' <summary>
    ''' Each selected row becomes one line: the 19 fields of its scraped line, each followed by a
    ''' tab (the last included), then CRLF. Fields 0, 1 and 2 are replaced by the grid's type,
    ''' number and name, which the user may have edited.
    ''' </summary>
    Private Function GetData_Bank() As String

        Dim dr As DataRow
        Dim dt As DataTable
        Dim sb As Text.StringBuilder
        Dim lines() As String, sInfo() As String, s As String

        dt = gcLists.DataSource

        sb = New System.Text.StringBuilder("")

        ' Only the lines that DisplayData_Bank listed are kept, so grid row i is paired with line i.
        lines = Array.FindAll(Split(m_ScrapData, vbCrLf), Function(l) Split(l, ",").Length >= 19)

        For i As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)

            If dr.Item("isselect") = 1 Then
                ' Grid row i is paired with listed line i. This holds only while the table's rows
                ' are in the same order as the lines they were built from; grid sorting is
                ' switched off in the designer.
                sInfo = Split(lines(i), ",")

                ' Only lines with exactly 19 fields are written, although the filter above admits
                ' longer ones.
                If sInfo.Length <> 19 Then Continue For

                sInfo(0) = dr.Item("acctype").ToString
                sInfo(1) = dr.Item("accnumber")
                sInfo(2) = dr.Item("accname")
                ' Field 5 gets the institution code with "temp" stripped, so when request field 18
                ' was empty the code is written as an empty string.
                sInfo(5) = Replace(m_Lists.Item(0, False).Account2, "temp", "")

                For j As Integer = 0 To 18
                    sb.Append(sInfo(j) & vbTab)
                Next

                sb.Append("")

                sb.Append(vbCrLf)
            End If

        Next

        s = sb.ToString

        Return s

    End Function
    ''' <summary>
    ''' Unlike GetData_Bank, records get no CRLF of their own. The selected records, then the
    ''' excluded card numbers each followed by ":", share a single line ended by one CRLF. Excluded
    ''' cards 1111 and 2222 give "1111:2222:" at the end.
    ''' </summary>
    Private Function GetData_Card() As String

        Dim dr As DataRow
        Dim dt As DataTable
        Dim sb As Text.StringBuilder
        Dim s As String

        Dim lines() As String, sInfo() As String, sO As String

        dt = gcLists.DataSource

        sb = New System.Text.StringBuilder("")
        sO = ""
        ' Uses the same 18-field threshold as DisplayData_Card, so grid row i matches filtered
        ' line i.
        lines = Array.FindAll(Split(m_ScrapData, vbCrLf), Function(l) Split(l, ",").Length >= 18)

        For i As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)

            If dr.Item("isselect") = 1 Then
                ' As in GetData_Bank, row i comes from the i-th line that DisplayData_Card listed.
                sInfo = Split(lines(i), ",")

                If sInfo.Length <> 19 Then Continue For

                sInfo(0) = dr.Item("acctype").ToString
                sInfo(1) = dr.Item("accnumber")
                sInfo(2) = dr.Item("accname")

                For j As Integer = 0 To 18
                    sb.Append(sInfo(j) & vbTab)
                Next
            End If
        Next

        ' Exclusions are gathered from every row, whether or not it is selected.
        For i As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)

            If dr.Item("accexcept") = 1 Then
                sO &= dr.Item("accnumber") & ":"
            End If
        Next

        sb.Append(sO & vbCrLf)
        s = sb.ToString

        Return s

    End Function

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

#Region "========== 중복확인 "
    ''' <summary>
    ''' Stops at the first selected row that a handler flags, focuses that row and returns False;
    ''' True means no handler reported a conflict.
    ''' </summary>
    Private Function InvalidDuplicate() As Boolean
        Dim isDup As Boolean
        Dim dt As DataTable
        Dim dr As DataRow

        dt = gcLists.DataSource
        isDup = False
        For i As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)

            If dr.Item("isselect") = 1 Then
                ' isDup is passed by reference and read straight after each raise; its value
                ' carries over between raises.
                RaiseEvent DuplicateName(dr.Item("accname"), isDup)

                If isDup Then
                    MsgBox("[" & dr.Item("accname") & "] 이름은 사용 중입니다. 장부이름을 다시 입력하세요.", MsgBoxStyle.Information, "장부이름 중복")
                    ' The DataTable index is used as the grid row handle, which matches while rows
                    ' keep their table order.
                    Me.gvLists.FocusedRowHandle = i
                    Me.gvLists.SelectRow(i)
                    Return False
                End If

                RaiseEvent DuplicateNumber(dr.Item("accnumber"), isDup)
                If isDup Then
                    MsgBox("[" & dr.Item("accnumber") & "] 번호는 사용 중입니다. 계좌(카드)번호를 다시 입력하세요.", MsgBoxStyle.Information, "계좌번호 중복")
                    Me.gvLists.FocusedRowHandle = i
                    Me.gvLists.SelectRow(i)
                    Return False
                End If

            End If
        Next

        Return True


    End Function
    ''' <summary>
    ''' Returns True when at least one row has isselect above 0; rows marked -1 do not count.
    ''' </summary>
    Private Function InvalidSelected() As Boolean

        Dim dt As DataTable
        Dim dr As DataRow

        dt = gcLists.DataSource
        For i As Integer = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)

            If dr.Item("isselect") > 0 Then Return True
        Next

        Return False
    End Function
    Private Function InvalidAccountType() As Boolean

        Dim dr As DataRow

        Select Case dlgAccountType
            ' Card type 3 needs no book-type check.
            Case 3

            Case 2, 4, 6

                For i As Integer = 0 To gvLists.RowCount - 1
                    dr = gvLists.GetDataRow(i)

                    If dr.Item("isselect") > 0 Then

                        ' A null type must be tested before the -1 comparison below, which would
                        ' fail on DBNull.
                        If DBNull.Value.Equals(dr.Item("acctype")) Then
                            MsgBox("[" & Format(i + 1, "") & "]번째 [" & dr.Item("accname") & "]의 장부구분을 지정하세요.", MsgBoxStyle.Information, "1inTax")
                            Return False
                        End If

                        If dr.Item("acctype") = -1 Then
                            MsgBox("[" & Format(i + 1, "") & "]번째 [" & dr.Item("accname") & "]의 장부구분을 지정하세요.", MsgBoxStyle.Information, "1inTax")
                            Return False
                        End If
                    End If
                Next
        End Select

        Return True


    End Function
    ''' <summary>
    ''' Returns True as soon as two selected rows share a name. If rows 0 and 2 are both selected
    ''' and named "A-1", it returns True on the first pass.
    ''' </summary>
    Private Function InvalidDuplicateRow() As Boolean

        Dim dt As DataTable
        Dim dr1 As DataRow

        dt = gcLists.DataSource
        For iRow1 As Integer = 0 To dt.Rows.Count - 1
            dr1 = dt.Rows(iRow1)

            If dr1.Item("isselect") = 1 Then

                ' Starting at iRow1 + 1 compares each pair once.
                For iRow2 As Integer = iRow1 + 1 To dt.Rows.Count - 1
                    If dt.Rows(iRow2).Item("isselect") = 1 Then
                        If dr1.Item("accname") = dt.Rows(iRow2).Item("accname") Then
                            Return True
                        End If
                    End If

                Next

            End If
        Next

        Return False

    End Function
#End Region

#Region "========== Create Table and Display Data "
    ''' <summary>
    ''' sender is late-bound; its tag names the image files for the pressed and released states.
    ''' </summary>
    Private Sub imgButtonDN(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.MouseDown, btCancel.MouseDown
        Dim oldImage As System.Drawing.Image = sender.Appearance.image
        sender.Appearance.image = System.Drawing.Image.FromFile(dlgImagePath & "/refresh/" & sender.tag & "_dn.png")
        ' The replaced image is disposed only after the new one is assigned, so the button never
        ' points at a disposed image.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub imgButtonUP(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.MouseUp, btCancel.MouseUp
        Dim oldImage As System.Drawing.Image = sender.Appearance.image
        sender.Appearance.image = System.Drawing.Image.FromFile(dlgImagePath & "/refresh/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Icon and button images are loaded from files under dlgImagePath, so missing files make
    ''' loading the form fail.
    ''' </summary>
    Private Sub FormImage()
        Icon = New System.Drawing.Icon(dlgImagePath & "/service.ico")
        Me.Text = "온라인 계좌 목록 조회"
        Me.btNext.Appearance.image = System.Drawing.Image.FromFile(dlgImagePath & "/refresh/" & btNext.Tag & "_up.png")
        Me.btCancel.Appearance.image = System.Drawing.Image.FromFile(dlgImagePath & "/refresh/" & btCancel.Tag & "_up.png")
    End Sub
    ''' <summary>
    ''' The error table built by CreateTable_Error has only errnum and errmsg columns, which this
    ''' row fills.
    ''' </summary>
    Private Function DisplayData_Error() As Boolean
        Dim dt As DataTable, dr As DataRow

        dt = gcLists.DataSource

        dr = dt.NewRow
        dr.Item("errnum") = m_Lists.Item(0, False).OnErrorNumber.ToString
        dr.Item("errmsg") = m_Lists.Item(0, False).OnStatusMessage
        dt.Rows.Add(dr)

        Return True

    End Function
    ''' <summary>
    ''' Lines with fewer than 19 comma fields (including a trailing empty line) are skipped. Field 0
    ''' is the type, 1 the number, 2 the name and 18 the balance.
    ''' </summary>
    Private Function DisplayData_Bank() As Boolean

        Dim dt As DataTable, dr As DataRow
        Dim lines() As String, lineinfo() As String
        Dim bDup As Boolean

        dt = gcLists.DataSource
        bDup = False

        lines = Split(m_ScrapData, vbCrLf)

        For j As Integer = 0 To lines.Length - 1
            lineinfo = Split(lines(j), ",")

            If lineinfo.Length < 19 Then Continue For

            RaiseEvent DuplicateNumber(lineinfo(1), bDup)

            dr = dt.NewRow()

            ' A line with no name starts unselected; otherwise it is selected unless its number
            ' was reported as a duplicate (-1).
            If lineinfo(2) = "" Then
                dr.Item("isselect") = 0
            Else
                dr.Item("isselect") = IIf(bDup = True, -1, 1)
            End If

            dr.Item("acctype") = getAccountTypeName(dlgAccountType, lineinfo(0))
            dr.Item("accname") = Replace(lineinfo(2) & "-" & Format(dlgAccountRowNumber + j + 1, ""), "'", " ")
            dr.Item("accnumber") = lineinfo(1)
            ' The text is stored in an Int64 column, so a balance that does not convert makes
            ' Rows.Add fail.
            dr.Item("accmoney") = lineinfo(18)

            dt.Rows.Add(dr)

        Next

        Return True

    End Function
    ''' <summary>
    ''' Lines need 18 or more fields; field 4 holds the validity period.
    ''' </summary>
    Private Function DisplayData_Card() As Boolean

        Dim dt As DataTable, dr As DataRow
        Dim lines() As String, lineinfo() As String
        Dim bDup As Boolean

        dt = gcLists.DataSource
        bDup = False

        lines = Split(m_ScrapData, vbCrLf)

        For j As Integer = 0 To lines.Length - 1
            lineinfo = Split(lines(j), ",")

            If lineinfo.Length < 18 Then Continue For

            RaiseEvent DuplicateNumber(lineinfo(1), bDup)

            dr = dt.NewRow()
            ' Duplicates get -1. The first non-duplicate row gets 1 and becomes the main card;
            ' later rows get 0.
            dr.Item("isselect") = IIf(bDup = True, -1, IIf(m_CurRow < 0, 1, 0))
            ' Rows.Count before Add is the index the new row will take. For lines A (duplicate), B
            ' and C, this gives -1, 1 and 0, and m_CurRow becomes 1.
            If m_CurRow < 0 And bDup = False Then m_CurRow = dt.Rows.Count

            dr.Item("acctype") = getAccountTypeName(dlgAccountType, lineinfo(0))
            dr.Item("accname") = Replace(lineinfo(2) & "-" & Format(dlgAccountRowNumber + j + 1, ""), "'", " ")
            dr.Item("accvalid") = lineinfo(4)
            dr.Item("accnumber") = lineinfo(1)
            ' The value is Int16 to match the accexcept column type.
            dr.Item("accexcept") = Convert.ToInt16(0)

            dt.Rows.Add(dr)

        Next

        Return True

    End Function
    ''' <summary>
    ''' The DataSource must be set here, before the DisplayData methods, because they add rows to
    ''' gcLists.DataSource.
    ''' </summary>
    Private Function CreateListTable() As Boolean

        gcLists.Visible = True

        If m_Lists.Item(0, False).IsSuccess = False Then
            Return Me.CreateTable_Error()
        End If

        Select Case dlgAccountType
            ' Types 2, 4 and any unlisted type share the bank layout; type 3 gets the card layout
            ' and 6 the etc layout.
            Case 2 : Return CreateTable_Bank()
            Case 3 : Return CreateTable_Card()
            Case 4 : Return CreateTable_Bank()
            Case 6 : Return CreateTable_Etc()
            Case Else : Return CreateTable_Bank()

        End Select

    End Function
    Private Function CreateTable_Bank() As Boolean

        Dim dt As DataTable, dcs() As System.Data.DataColumn

        dt = New DataTable("banklists")

        ReDim dcs(4)

        dcs(0) = NewDataColumn("isselect", "저장", "System.Int32")
        dcs(1) = NewDataColumn("acctype", "장부구분", "System.Int32")
        dcs(2) = NewDataColumn("accname", "장부이름", "System.String")
        dcs(3) = NewDataColumn("accnumber", "계좌번호", "System.String")
        dcs(4) = NewDataColumn("accmoney", "잔액", "System.Int64")

        dt.BeginInit()
        dt.Columns.AddRange(dcs)
        dt.EndInit()

        gcLists.DataSource = dt

        ' PopulateColumns rebuilds the grid columns from the new table, so SetHeader must run
        ' after it to find the columns by field name.
        Me.gvLists.PopulateColumns()
        Me.gvLists.BestFitColumns()

        Return SetHeader_Bank()


    End Function
    Private Function CreateTable_Card() As Boolean

        Dim dt As DataTable, dcs() As System.Data.DataColumn

        dt = New DataTable("cardlists")

        ReDim dcs(5)

        dcs(0) = NewDataColumn("isselect", "선택", "System.Int32")
        dcs(1) = NewDataColumn("acctype", "장부구분", "System.Int32")
        dcs(2) = NewDataColumn("accnumber", "카드번호", "System.String")
        dcs(3) = NewDataColumn("accname", "장부이름", "System.String")
        dcs(4) = NewDataColumn("accvalid", "유효기간", "System.String")
        dcs(5) = NewDataColumn("accexcept", "제외카드", "System.Int16")

        dt.BeginInit()
        dt.Columns.AddRange(dcs)
        dt.EndInit()

        gcLists.DataSource = dt

        Me.gvLists.PopulateColumns()
        Me.gvLists.BestFitColumns()

        Return SetHeader_Card()


    End Function
    ''' <summary>
    ''' Same columns as the bank table under another table name, and formatted by SetHeader_Bank.
    ''' </summary>
    Private Function CreateTable_Stock() As Boolean

        Dim dt As DataTable, dcs() As System.Data.DataColumn

        dt = New DataTable("stocklists")

        ReDim dcs(4)

        dcs(0) = NewDataColumn("isselect", "저장", "System.Int32")
        dcs(1) = NewDataColumn("acctype", "장부구분", "System.Int32")
        dcs(2) = NewDataColumn("accname", "장부이름", "System.String")
        dcs(3) = NewDataColumn("accnumber", "계좌번호", "System.String")
        dcs(4) = NewDataColumn("accmoney", "잔액", "System.Int64")

        dt.BeginInit()
        dt.Columns.AddRange(dcs)
        dt.EndInit()

        gcLists.DataSource = dt

        Me.gvLists.PopulateColumns()
        Me.gvLists.BestFitColumns()

        Return SetHeader_Bank()


    End Function
    Private Function CreateTable_Etc() As Boolean

        Dim dt As DataTable, dcs() As System.Data.DataColumn

        dt = New DataTable("etclist")

        ReDim dcs(4)

        dcs(0) = NewDataColumn("isselect", "저장", "System.Int32")
        dcs(1) = NewDataColumn("acctype", "장부구분", "System.Int32")
        dcs(2) = NewDataColumn("accname", "장부이름", "System.String")
        dcs(3) = NewDataColumn("accnumber", "계좌번호", "System.String")
        dcs(4) = NewDataColumn("accmoney", "잔액", "System.Int64")

        dt.BeginInit()
        dt.Columns.AddRange(dcs)
        dt.EndInit()

        gcLists.DataSource = dt

        Me.gvLists.PopulateColumns()
        Me.gvLists.BestFitColumns()

        Return SetHeader_Etc()

    End Function
    ''' <summary>
    ''' Differs from SetHeader_Bank by hiding the balance column and making the account-name column
    ''' editable through the column settings.
    ''' </summary>
    Private Function SetHeader_Etc() As Boolean

        Dim gcs As DevExpress.XtraGrid.Columns.GridColumn

        gcs = gvLists.Columns.Item("isselect")
        gcs.MinWidth = 50
        gcs.MaxWidth = 60
        gcs.OptionsColumn.AllowEdit = False

        ' riSelect is shared by all layouts, so its check style is set again on every layout.
        riSelect.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard

        gcs.ColumnEdit = riSelect

        gcs = gvLists.Columns.Item("acctype")
        gcs.MinWidth = 120
        gcs.MaxWidth = 130
        gcs.ColumnEdit = Me.riLueAccountPart
        gcs.OptionsColumn.AllowEdit = True

        gcs = gvLists.Columns.Item("accname")
        gcs.MinWidth = 250
        gcs.MaxWidth = 300
        gcs.OptionsColumn.AllowEdit = True

        gvLists.Columns.Item("accnumber").Visible = True
        gvLists.Columns.Item("accnumber").OptionsColumn.AllowEdit = False

        gvLists.Columns.Item("accmoney").Visible = False

        Return True

    End Function
    ''' <summary>
    ''' Failure layout: two text columns for the error number and the status message.
    ''' </summary>
    Private Function CreateTable_Error() As Boolean

        Dim dt As DataTable, dcs() As DataColumn

        dt = New DataTable("errorlists")

        ReDim dcs(1)

        dcs(0) = NewDataColumn("errnum", "오류", "System.String")
        dcs(1) = NewDataColumn("errmsg", "메시지", "System.String")

        dt.BeginInit()
        dt.Columns.AddRange(dcs)
        dt.EndInit()

        gcLists.DataSource = dt

        Me.gvLists.PopulateColumns()
        Me.gvLists.BestFitColumns()

        Return SetHeader_Error()


    End Function
    Private Function SetHeader_Bank() As Boolean

        Dim gcs As DevExpress.XtraGrid.Columns.GridColumn

        gcs = gvLists.Columns.Item("isselect")
        gcs.MinWidth = 50
        gcs.MaxWidth = 60
        gcs.OptionsColumn.AllowEdit = False

        riSelect.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard

        gcs.ColumnEdit = riSelect

        gcs = gvLists.Columns.Item("acctype")
        gcs.MinWidth = 120
        gcs.MaxWidth = 130
        gcs.ColumnEdit = Me.riLueAccountPart
        gcs.OptionsColumn.AllowEdit = True

        gcs = gvLists.Columns.Item("accname")
        gcs.MinWidth = 250
        gcs.MaxWidth = 300

        gcs = gvLists.Columns.Item("accmoney")
        gcs.MinWidth = 70
        gcs.MaxWidth = 80
        gcs.ColumnEdit = ritxtMoney
        gcs.OptionsColumn.AllowEdit = False

        Me.gvLists.Columns.Item("accname").OptionsColumn.AllowEdit = True
        Me.gvLists.Columns.Item("accnumber").OptionsColumn.AllowEdit = False
        Me.gvLists.Columns.Item("accmoney").OptionsColumn.AllowEdit = False

        Return True


    End Function
    Private Function SetHeader_Card() As Boolean
        Dim gcs As DevExpress.XtraGrid.Columns.GridColumn

        gcs = gvLists.Columns.Item("isselect")
        gcs.MinWidth = 50
        gcs.MaxWidth = 60
        ' The card layout uses the default check style, while the bank and etc layouts use
        ' Standard.
        riSelect.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Default
        gcs.OptionsColumn.AllowEdit = False
        gcs.ColumnEdit = riSelect

        gcs = gvLists.Columns.Item("acctype")
        gcs.MinWidth = 80
        gcs.MaxWidth = 90
        gcs.ColumnEdit = Me.riLueAccountPart

        gcs = gvLists.Columns.Item("accname")
        gcs.MinWidth = 200
        gcs.MaxWidth = 250
        gcs.OptionsColumn.AllowEdit = True

        gcs = gvLists.Columns.Item("accvalid")
        gcs.MinWidth = 90
        gcs.MaxWidth = 110

        gcs = gvLists.Columns.Item("accexcept")
        gcs.MinWidth = 70
        gcs.MaxWidth = 80
        gcs.ColumnEdit = riExcept
        gcs.OptionsColumn.AllowEdit = False

        gvLists.Columns.Item("accname").OptionsColumn.AllowEdit = True
        gvLists.Columns.Item("accnumber").OptionsColumn.AllowEdit = False
        gvLists.Columns.Item("accvalid").OptionsColumn.AllowEdit = False

        Return True

    End Function
    ''' <summary>
    ''' Only the first column's width is bounded; the message column keeps its best-fit width.
    ''' </summary>
    Private Function SetHeader_Error() As Boolean

        gvLists.Columns.Item(0).MinWidth = 50
        gvLists.Columns.Item(0).MaxWidth = 70

        Return True

    End Function
#End Region

#Region "========== MSMLDocument make xml "
    ''' <summary>
    ''' Builds the one sheet the progress dialog works on, from the tab-separated request fields,
    ''' and returns it in a new collection under key 0. Every later Item(0, False) lookup reads this
    ''' sheet.
    ''' </summary>
    Private Function MakeGetAccountLists(strInput As String) As ScrapSheets

        Dim AccountInfo As New ScrapSheet
        Dim vals() As String
        Dim dummySheets As ScrapSheets

        vals = Split(strInput, vbTab)

        With AccountInfo

            .RefreshType1 = vals(0)                 ' 장부대분류
            .BalancePosition = 1                    ' 잔액 출력 위치 : 최상단
            .RefreshStatus = ScrapSheet.enmStatus.enm_Ready           ' 상태
            .Account6 = 0                           ' [SS_sheets] - 잔액/보관금액
            .Account5 = vals(3)                     ' [SS_sheets] - 계좌/카드번호           
            .AccountIDX = 0                         ' [SS_sheets] - 계좌색인
            .InETC1 = dlgUserID                     ' [SS_sheets] - C/S전송
            .ScriptName = "http://www.bookscripts.example/install/script/doctorbook/" & vals(14)   ' [SS_sheets] - 스크립트명
            ' An empty code becomes "temp"; GetData_Bank strips that marker again when it writes
            ' field 5.
            .Account1 = IIf(vals(17) = "", "temp", vals(17))    ' md계좌순번     
            .Account2 = IIf(vals(18) = "", "temp", vals(18))    ' [SS_sheets] - 은행코드/증권사코드/카드사코드/보험사코드/기관코드
            .Owner2 = vals(9)           ' [SS_SheetsOwner] - 조직구분
            .Owner3 = vals(10)          ' [SS_SheetsOwner] - 실명번호
            .Owner4 = vals(11)          ' [SS_SheetsOwner] - 대표자
            .Owner1 = vals(12)          ' [SS_SheetsOwner] - 본인소유
            .Account4 = "temp"          ' [SS_sheets] - 업태분류
            .Account11 = "temp"         ' 개설일           
            .Account12 = "temp"         ' 해지일
            .Account13 = "temp"         ' 관리점명         
            .Account14 = "temp"         ' 예금과목         
            .Account15 = "temp"         ' 이자만기일       
            .Account16 = "temp"         ' 이자입금일       
            .Account17 = "temp"         ' 이체한도         
            .Account18 = "temp"         ' 상환방법         
            .Account19 = "temp"         ' 최종거래일       
            .Account20 = "temp"         ' 통신사           
            .RefreshType3 = vals(13)    ' 인증서 사용구분   
            ' Field 1 must be 1, 2 or 3 to choose "cert", "id" or "speed". The same number is
            ' kept, as text, for the label in DisplayFormData.
            .RefreshType2 = Choose(Convert.ToInt16(vals(1)), "cert", "id", "speed")           ' 인증서 무인증구분
            m_RefreshTypeName = Convert.ToInt16(vals(1))
            .ServiceName = vals(15)
            .InETC2 = vals(2)           ' 사업자번호
            ' Date1 is the first day of the previous month and Date2 is today. DateAdd moves back
            ' a month before Year and Month are read, so a run in January yields the 1st of
            ' December of the previous year.
            .Date1 = Format(DateSerial(Year(DateAdd(DateInterval.Month, -1, Now)), Month(DateAdd(DateInterval.Month, -1, Now)), 1), "yyyyMMdd")
            .Date2 = Format(Now, "yyyyMMdd")
            .Date3 = .Date1
            .Date4 = .Date2
            .CertName = vals(4)         ' 인증서CN명
            .CertPass = vals(8)         ' 인증서 암호       
            .CertPublish = vals(5)      ' 인증서 발급기관
            .CertType = vals(6)         ' 인증서 종류  
            .CertIsAutoLogin = "True"

            .ScrapDataStore.Clear()

        End With

        dummySheets = New ScrapSheets
        ' AccountIDX is 0, so the sheet is stored under key 0, which later lookups depend on.
        dummySheets.Add(AccountInfo, CInt(AccountInfo.AccountIDX))

        Return dummySheets

    End Function
#End Region

  
End Class
