' Shows the book's accounts in a DevExpress grid grouped by account type. Each row comes from one
' SQL query over an ADO connection that joins account, type, owner and institution data and sums
' this calendar year's trade amounts. Users change an account's refresh method and period through
' popup editors that write straight back to the account table, and they add, edit or delete
' accounts; adding runs a three-dialog wizard loop. Fetching account lists and trades is left to
' the host through RequestAccountLists and RequestTradeLists, and when the host sets IsRedraw the
' affected rows are re-queried by RedrawRefreshRow. ucMFile must be assigned before ShowAccount,
' since the connection, book id, key counter and image path all come from it; ShowAccount then
' starts tmrStart, whose tick loads the grid. Rows are matched by their aiidx string, SQL id lists
' are quoted comma-joined aiidx values, and refresh dictionaries are keyed by "refresh" plus the
' numeric IDX.
Imports sylaVio
Imports ADODB
Imports System.Drawing
Imports braroVanOwner
Imports braroVanOrgan
Imports braroVanOrganRefer

''' <summary>
''' The DataTable bound to gcLists.DataSource is the shared state here: DisplayData replaces it,
''' while adding, deleting, redrawing and the popup editors change its rows in place.
''' </summary>
Public Class ucAccountMain
    ''''''''''''''''''''''''''''''''''
    ' 계정목록 조회요청 이벤트
    Public Event RequestTradeLists(ByVal strIDXs As Dictionary(Of String, ACCOUNTREFRESHIDXS), ByVal IsReg As Boolean, ByRef IsRedraw As Boolean)
    ''' <summary>
    ''' strInput is the tab-separated 19-field request built by GetAccountLists. The handler must
    ''' fill strOutPut synchronously with CR-separated lines of 20 tab-separated fields; an empty
    ''' strOutPut is what this control treats as failure.
    ''' </summary>
    Public Event RequestAccountLists(ByVal strInput As String, ByRef IsSuccess As Boolean, ByRef strOutPut As String)


    Public Event ShowTradeLits(ByVal idx As String)                                 ' 일별보기(바로가기)
    ''' <summary>
    ''' Raised with an aiidx after the first load, a data-row click, a delete, a newly added account
    ''' and a redraw, so the host can follow the current account; a redraw that matched no row
    ''' passes "".
    ''' </summary>
    Public Event SelectedAccount(ByVal idx As String)                                ' 선택 계정 변경 이벤트

    ''''''''''''''''''''''''''''''''''
    ' 계정 조회 상태 구조체
    Public Structure ACCOUNTREFRESHIDXS
        ''' <summary>
        ''' Comes from getExtractKeyNumber of the aiidx and also forms the dictionary key "refresh"
        ''' &amp; IDX. Two accounts that yield the same number cannot share one request dictionary,
        ''' because Dictionary.Add throws on a duplicate key.
        ''' </summary>
        Public IDX As Double                                                        ' 계정 고유번호(account테이블의 11자리 인덱스)
        Public AccountIDX As String                                                 ' account IDX
        ''' <summary>
        ''' Taken from the row's refreshdate1 and refreshdate2 columns, which RefeshDateCompute or
        ''' the period popup fill. MakeIDXsString instead uses Jan 1 of the current year through
        ''' today, formatted yyyy-MM-dd.
        ''' </summary>
        Public Date1 As String                                                      ' 조회 기간 시작
        Public Date2 As String                                                      ' 조회 기간 끝
        Public SuccessRefreshDate As String                                         ' 성공 일시(조회)
    End Structure

    Private _ucRefreshIDXs As Dictionary(Of String, ACCOUNTREFRESHIDXS)             ' 계정 조회상태 변수
    ''' <summary>
    ''' Supplies MBookCon, MBookID, MBookLoginID, the account key counter and the image folder;
    ''' every database call and image load in this control dereferences it.
    ''' </summary>
    Private _ucMFile As cMBFile                                                     ' 시트 클래스 변수
    ''' <summary>
    ''' FormInit shows the add, edit and delete buttons only when this is 0. With the default 1 they
    ''' stay hidden, although AddAccountProc still works.
    ''' </summary>
    Private _ucType As Integer = 1                                                  ' 전체목록(0),조회목록(1) 화면 종류
    Private m_Params As Dictionary(Of Integer, mdDB.ADOPARAM)                       ' SQL 파라메타 입력용 변수


    ''' <summary>
    ''' RefreshStatus replaces this object on every call, so it only holds the support flags and
    ''' error message of the most recent check.
    ''' </summary>
    Private m_OrgRef As cOrganRefer                                                 ' 상태 확인 클래스

    ''' <summary>
    ''' WithEvents lets frmEdit_AccountEdit1 receive the dialog's AccountEdit event while ShowDialog
    ''' is open; btEdit_Click assigns a fresh dialog each time.
    ''' </summary>
    Private WithEvents frmEdit As dlgAccountEdit

#Region "Property"
    Public Property ucRefreshIDXs() As Dictionary(Of String, ACCOUNTREFRESHIDXS)
        Get
            Return Me._ucRefreshIDXs
        End Get
        Set(ByVal value As Dictionary(Of String, ACCOUNTREFRESHIDXS))
            Me._ucRefreshIDXs = value
        End Set
    End Property

    Public Property ucMFile() As cMBFile
        Get
            Return Me._ucMFile
        End Get
        Set(ByVal value As cMBFile)
            Me._ucMFile = value
        End Set
    End Property

    Public Property ucType() As Integer
        Get
            Return Me._ucType
        End Get
        Set(ByVal value As Integer)
            Me._ucType = value
        End Set
    End Property
#End Region

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 화면 진입 함수
    ''' </summary>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Public Function ShowAccount() As Boolean
        ' FormInit needs ucMFile for image paths and the display-key lookup, so ucMFile has to be
        ' set before this is called.
        Call FormInit()
        m_OrgRef = New cOrganRefer
        ' The grid is filled later on the timer's tick, not here, so this returns True even if the
        ' load then fails.
        tmrStart.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' 계정 갯수
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsAccountCount() As Long
        Return mdAccount.getAccountCount(ucMFile.MBookCon)
    End Function

    ''' <summary>
    ''' 계정명 중복 체크
    ''' </summary>
    ''' <param name="iAccountIDX">계정 IDX</param>
    ''' <param name="strAccName">계정명</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsDuplicateName(ByVal iAccountIDX As String, ByVal strAccName As String) As Boolean
        ' Both duplicate checks delegate to mdAccount; the book id is passed last here but second
        ' in IsDuplicateNumber.
        Return mdAccount.IsDuplicateName(ucMFile.MBookCon, iAccountIDX, strAccName, ucMFile.MBookID)
    End Function

    ''' <summary>
    ''' 계정번호 중복 체크
    ''' </summary>
    ''' <param name="iAccountIDX">계정 IDX</param>
    ''' <param name="strAccountNumber">계정번호</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsDuplicateNumber(ByVal iAccountIDX As String, ByVal strAccountNumber As String) As Boolean
        Return mdAccount.IsDuplicateNumber(ucMFile.MBookCon, ucMFile.MBookID, iAccountIDX, strAccountNumber)
    End Function

    ''' <summary>
    ''' 계정 추가
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AddAccountProc() As Boolean
        ' Unlike btAdd_Click, this entry point runs the wizard without the IsServiceExpired check
        ' and returns the wizard's result.
        Return AddnewAccount()
    End Function

    ''' <summary>
    ''' 시작 화면 표시 타이머 클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabling the timer first makes the load run on this tick only.
        Me.tmrStart.Enabled = False
        If DisplayData() Then
            ' When the load succeeds and has rows, row handle 0 is focused and announced so the
            ' host starts with a selected account; an empty grid raises nothing.
            If Me.gvLists.RowCount > 0 Then
                Me.gvLists.FocusedRowHandle = 0
                Me.gvLists.IsRowSelected(0)
                RaiseEvent SelectedAccount(Me.gvLists.GetFocusedRowCellValue("aiidx"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' 전체 계정 조회 버튼
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btRefreshAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefreshAll.Click
        ' An expired service ends the handler before any request is built.
        If ucMFile.IsServiceExpired(Me) Then Exit Sub
        Dim IsRedraw As Boolean = False

        Dim strKey As String = ""
        ' 전계정 조회 
        Dim refreshIDXs As Dictionary(Of String, ACCOUNTREFRESHIDXS) = getRefreshALLIDXs(strKey)

        ' getRefreshALLIDXs leaves strKey empty when no row has a nonzero airefreshmethod, so a
        ' grid of only OFF accounts raises no request.
        If strKey = "" Then Exit Sub
        RaiseEvent RequestTradeLists(refreshIDXs, False, IsRedraw)
        If IsRedraw Then
            ' strKey is the quoted list, such as 'b_1','b_2', that RedrawRefreshRow places in its
            ' IN clauses.
            Call RedrawRefreshRow(strKey)
        End If
    End Sub

    ''' <summary>
    ''' 조회 상태 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ripopeRType_QueryPopUp(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ripopeRType.QueryPopUp
        Dim dRow As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        ' RefreshStatus enables only the methods the row's institution supports; if the status
        ' check fails it shows a message and the popup is cancelled.
        e.Cancel = Not RefreshStatus(dRow)
        ' The radio group starts at the row's stored method, so reopening the popup shows the
        ' current choice.
        rgRefreshType.EditValue = dRow.Item("airefreshmethod")
    End Sub

    ''' <summary>
    ''' 조회 상태 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ripopeRType_QueryResultValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryResultValueEventArgs) Handles ripopeRType.QueryResultValue
        Dim dRow As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        ' The choice is written to the row and saved at once. refreshrun becomes 0 for method 0
        ' and 1 otherwise, which turns the row's refresh button off or on and changes the
        ' colouring in gvLists_CustomDrawCell.
        dRow.Item("airefreshmethod") = rgRefreshType.EditValue
        dRow.Item("refreshrun") = IIf(dRow.Item("airefreshmethod") = 0, 0, 1)
        Call SaveRefreshType(dRow)
        ' The chosen item's Description becomes the text shown in the methodcaption cell.
        e.Value = rgRefreshType.Properties.Items(rgRefreshType.SelectedIndex).Description
    End Sub

    ''' <summary>
    ''' 조회상태중 확인 클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btRTypeOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRTypeOK.Click, btTermOK.Click
        ' Both OK buttons only return focus to the grid; the chosen values are committed by the
        ' QueryResultValue handlers, not here.
        gvLists.Focus()
    End Sub

    ''' <summary>
    ''' 조회기간 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rgRefreshTerm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgRefreshTerm.SelectedIndexChanged
        ' ripopcRDate_QueryPopUp sets -1 briefly to force a change event, and that pass is ignored
        ' here.
        If rgRefreshTerm.SelectedIndex = -1 Then Exit Sub
        ' Only the last item, the custom period, enables the two date editors; every preset
        ' disables them.
        rdate1.Enabled = rgRefreshTerm.SelectedIndex = rgRefreshTerm.Properties.Items.Count - 1
        rdate2.Enabled = rdate1.Enabled

        If Not rdate2.Enabled Then
            ' For a preset, RefeshDateCompute derives the range from the term index and the row's
            ' last refresh date, with a null date passed as "".
            Dim dRow As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
            Dim strRefreshDate As String = ""
            If Not IsDBNull(dRow.Item("refreshdate")) Then strRefreshDate = dRow.Item("refreshdate")
            Call RefeshDateCompute(rgRefreshTerm.SelectedIndex, strRefreshDate, rdate1.EditValue, rdate2.EditValue)
        End If
    End Sub

    ''' <summary>
    ''' 사용자 지정기간 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rdate1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdate1.EditValueChanged
        ' This handler and rdate2_EditValueChanged keep the start no later than the end. Moving
        ' the start past the end drags the end along: a start on the 10th with an end on the 1st
        ' moves the end to the 10th.
        If CDate(rdate1.EditValue) > CDate(rdate2.EditValue) Then
            rdate2.EditValue = rdate1.EditValue
        End If
    End Sub

    ''' <summary>
    ''' 사용자 지정기간 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rdate2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdate2.EditValueChanged
        If CDate(rdate2.EditValue) < CDate(rdate1.EditValue) Then
            rdate1.EditValue = rdate2.EditValue
        End If
    End Sub

    ''' <summary>
    ''' 조회 기간 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ripopcRDate_QueryPopUp(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ripopcRDate.QueryPopUp
        Dim dRow As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        ' OFF accounts (method 0) have no refresh period, so the popup is refused.
        If dRow.Item("airefreshmethod") = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Setting -1 before the stored term makes SelectedIndexChanged fire even when the stored
        ' index equals the current one, so the editors and dates are recomputed for this row.
        rgRefreshTerm.SelectedIndex = -1
        rgRefreshTerm.SelectedIndex = dRow.Item("airefreshterm")
    End Sub

    ''' <summary>
    ''' 조회 기간 변경
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ripopcRDate_QueryResultValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryResultValueEventArgs) Handles ripopcRDate.QueryResultValue
        Dim dRow As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        ' An unset selection falls back to index 6 before the value is stored.
        If rgRefreshTerm.SelectedIndex = -1 Then rgRefreshTerm.SelectedIndex = 6
        ' EditValue, not SelectedIndex, is stored. The caption lookup below uses it as an item
        ' position, so each item's value must equal its position.
        dRow.Item("airefreshterm") = rgRefreshTerm.EditValue
        ' The custom period, the last item, is not written to the database; it lives only in this
        ' row's term and date columns until the grid is reloaded.
        If rgRefreshTerm.SelectedIndex <> rgRefreshTerm.Properties.Items.Count - 1 Then Call SaveRefreshTerm(dRow)


        e.Value = rgRefreshTerm.Properties.Items.Item(CInt(rgRefreshTerm.EditValue)).Description
        ' The displayed range is copied into the row as short date strings. Refresh requests read
        ' Date1 and Date2 from these columns.
        dRow.Item("refreshdate1") = CDate(rdate1.EditValue).ToShortDateString()
        dRow.Item("refreshdate2") = CDate(rdate2.EditValue).ToShortDateString()
    End Sub

    ''' <summary>
    ''' Grid Ltd갯수만큼 클릭
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gvLists_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.Click
        If ucMFile.IsServiceExpired(Me) Then Exit Sub
        ' Data rows have non-negative handles and group rows negative ones; handles below -900
        ' match neither branch and do nothing.
        Dim nClickRow As Integer = mdGrid.GetClickRowHandle(gvLists, e)
        Dim strClickName As String = mdGrid.GetClickColumnFldName(gvLists, e)
        Dim ldRow As DataRow = gvLists.GetDataRow(nClickRow)
        Dim strKeys As String = ""
        Dim IsRedraw As Boolean = False
        Dim sRefreshIDXs As New Dictionary(Of String, ACCOUNTREFRESHIDXS)

        If nClickRow >= 0 Then      ' 계정의 경우
            If strClickName = "refreshrun" Then
                ' Only a click in the refreshrun column of an account with a nonzero method starts
                ' a refresh; the nonzero method converts to True in the If test.
                If ldRow.Item("airefreshmethod") Then
                    ' A one-element quoted list, later passed to RedrawRefreshRow.
                    strKeys = "'" & SqlText(ldRow.Item("aiidx")) & "'"
                    Dim cAIDX As ACCOUNTREFRESHIDXS = New ACCOUNTREFRESHIDXS
                    cAIDX.IDX = getExtractKeyNumber(ldRow.Item("aiidx"))
                    cAIDX.AccountIDX = ldRow.Item("aiidx")
                    cAIDX.Date1 = ldRow.Item("refreshdate1")
                    cAIDX.Date2 = ldRow.Item("refreshdate2")
                    ' A single-entry dictionary keyed "refresh" & IDX carries only this account
                    ' and its own period.
                    sRefreshIDXs.Add("refresh" & cAIDX.IDX.ToString, cAIDX)
                    RaiseEvent RequestTradeLists(sRefreshIDXs, False, IsRedraw)
                End If
            End If
            ' A click on a data row in any column reports that account as selected.
            RaiseEvent SelectedAccount(ldRow.Item("aiidx"))
        ElseIf nClickRow >= -900 Then
            If strClickName = "refreshrun" Then
                strKeys = ""
                ' The group's attype is read from its first data row. getRefreshGroupIDXs then
                ' replaces strKeys with the quoted list of that type's accounts with a nonzero
                ' method, or "" when there are none.
                strKeys = gvLists.GetRowCellValue(gvLists.GetDataRowHandleByGroupRowHandle(nClickRow), "attype")
                sRefreshIDXs = getRefreshGroupIDXs(strKeys)
                If strKeys = "" Then
                    MsgBox("그룹 조회할 온라인 장부가 없습니다.", MsgBoxStyle.Information, "닥터북")
                    Exit Sub
                End If
                RaiseEvent RequestTradeLists(sRefreshIDXs, False, IsRedraw)
            End If
        End If

        ' Rows are redrawn only when a handler asked for it through IsRedraw.
        If IsRedraw Then
            Call RedrawRefreshRow(strKeys)
        End If

        gvLists.UpdateCurrentRow()

    End Sub

    ''' <summary>
    ''' 조회 버튼 화면에 그리기(계정 조회 일시의 마지막행)
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function setFooterImage(ByRef e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) As Boolean
        Dim nLevel As Integer = gvLists.GetRowLevel(e.RowHandle)
        Dim nRowIndex As Integer = gvLists.GetDataRowHandleByGroupRowHandle(e.RowHandle)
        ' Draws the second image of imglstRefresh shifted right by the image's own width: with
        ' bounds at X 100 and a 16-pixel image it is drawn at X 116. The function always returns
        ' True.
        Dim rectOccupied As Point = New Point(e.Bounds.X + imglstRefresh.Images(1).Width, e.Bounds.Y)
        e.Graphics.DrawImage(imglstRefresh.Images(1), rectOccupied)
        setFooterImage = True
    End Function

    ''' <summary>
    ''' 그리드 더블 클릭 (일별 보기)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gvLists_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvLists.DoubleClick
        ' Negative handles are group rows with no aiidx, so double-clicking them does nothing.
        If gvLists.FocusedRowHandle < 0 Then Exit Sub

        Dim strIDX As String = gvLists.GetRowCellValue(gvLists.FocusedRowHandle, "aiidx")
        RaiseEvent ShowTradeLits(strIDX)

    End Sub

    ''' <summary>
    ''' 그리디 Description
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gvLists_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles gvLists.CustomDrawCell
        ' Rows with method 0 (OFF) get gray text everywhere except the balance. Refresh-enabled
        ' rows also show the account name in blue. In both cases the balance colour comes from
        ' SetRMoneyForeColor.
        Dim volume As Object = gvLists.GetRowCellValue(e.RowHandle, "airefreshmethod")
        If volume = 0 Then
            If e.Column.FieldName = "accountsum" Then
                e.Appearance.ForeColor = SetRMoneyForeColor(e, gvLists.GetRowCellValue(e.RowHandle, "accountsum"))
            Else
                e.Appearance.ForeColor = ColorTranslator.FromOle(RGB(55, 55, 55))
            End If
        Else
            Select Case e.Column.FieldName
                Case "ainame"
                    e.Appearance.ForeColor = Color.FromArgb(0, 87, 255)
                Case "accountsum"
                    e.Appearance.ForeColor = SetRMoneyForeColor(e, gvLists.GetRowCellValue(e.RowHandle, "accountsum"))
                Case Else
                    e.Appearance.ForeColor = ColorTranslator.FromOle(RGB(55, 55, 55))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Footer 그리디
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gvList_CustomDrawFooterCell(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles gvLists.CustomDrawFooterCell
        ' Only the refreshdate total footer is painted by mdGrid.DrawFooterCellText; e.Handled
        ' suppresses the default summary drawing in that cell.
        Select Case e.Column.FieldName
            Case "refreshdate"
                mdGrid.DrawFooterCellText(e, TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView))
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Footer Row 그리디
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gvList_CustomDrawRowFooterCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.FooterCellCustomDrawEventArgs) Handles gvLists.CustomDrawRowFooterCell

        ' Group footers paint the refreshdate text and, for refreshrun, the refresh image; other
        ' columns keep the default drawing.
        Select Case e.Column.FieldName
            Case "refreshdate"
                mdGrid.DrawFooterCellText(e, TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView))
                e.Handled = True
            Case "refreshrun"
                setFooterImage(e)
                e.Handled = True
        End Select

    End Sub


    ''' <summary>
    ''' 장부 추가
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        If ucMFile.IsServiceExpired(Me) Then Exit Sub
        Call AddnewAccount()
    End Sub

    ''' <summary>
    ''' 장부 수정
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEdit.Click
        ' Group rows and an empty grid are ignored.
        If gvLists.FocusedRowHandle < 0 Then Exit Sub
        Dim ldRow As DataRow = gvLists.GetDataRow(gvLists.FocusedRowHandle)
        If ldRow Is Nothing Then Exit Sub

        ' A new dialog is bound to the focused account's id, type and owner type. Edits made in it
        ' come back through frmEdit_AccountEdit1 before Close and Dispose run.
        frmEdit = New dlgAccountEdit
        frmEdit.dlgMFile = ucMFile
        frmEdit.dlgAccountIDX = ldRow.Item("aiidx")
        frmEdit.dlgAccountType = ldRow.Item("attype")
        frmEdit.dlgOwnerType = ldRow.Item("owtype")
        frmEdit.ShowDialog(Me)

        frmEdit.Close()
        frmEdit.Dispose()
    End Sub

    ''' <summary>
    ''' 장부 수정후 알림
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmEdit_AccountEdit1() Handles frmEdit.AccountEdit
        ' After the dialog reports a save, the focused row is patched from the dialog's selections
        ' instead of reloading the grid.
        Dim ldRow As DataRow = gvLists.GetFocusedDataRow
        Dim tRow As DataRow

        Dim rowView As DataRowView = frmEdit.lueAccountPart.GetSelectedDataRow()
        ' With no account part selected nothing is copied. A missing owner selection further down
        ' stops the copy after the part and institution fields are already set.
        If rowView Is Nothing Then Exit Sub
        tRow = rowView.Row

        ldRow.Item("atidx") = tRow.Item("atidx")
        ldRow.Item("atpartname") = tRow.Item("atpartname")
        ' The type and part are joined as text to form a sort key: type 1 and part 2 give "12".
        ldRow.Item("acctypepart") = tRow.Item("attype").ToString & tRow.Item("atpart").ToString           ' 정렬 키 속성
        ' The institution id is read from lueOrganLists.Tag and its name from EditValue.
        ldRow.Item("oiidx") = frmEdit.lueOrganLists.Tag
        ldRow.Item("oiname") = frmEdit.lueOrganLists.EditValue
        rowView = frmEdit.lueOwnerLists.GetSelectedDataRow()
        If rowView Is Nothing Then Exit Sub
        tRow = rowView.Row
        ldRow.Item("owname") = tRow.Item("owname")
        ldRow.Item("owtype") = tRow.Item("owtype")
        ldRow.Item("ainame") = frmEdit.txtName.Text
        ldRow.Item("ainumber") = frmEdit.txtNumber.Text

        gvLists.UpdateCurrentRow()
    End Sub

    ''' <summary>
    ''' 장부 삭제
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btDel.Click
        Dim ldRow As DataRow
        Dim nRowHandle As Integer
        Dim strAIIDX As String() = Nothing
        Dim selRows As Integer()
        Dim strSQL As String
        Dim strIDX As String
        Dim strMSG As String
        Dim strAINAME As String = ""

        ' The focused handle is kept so focus can be restored near the same place after removal.
        nRowHandle = gvLists.FocusedRowHandle
        selRows = gvLists.GetSelectedRows()
        If selRows.Count = 0 Then Exit Sub
        '***************************************************************
        ' 2014.10.07
        ' 복수 거래내역 삭제 가능 처리. 그룹 삭제 
        '   엑셀 문서 가져오기 이외의 기능에서 사용
        '***************************************************************
        ReDim strAIIDX(selRows.Count - 1)
        For ii As Integer = 0 To selRows.Count - 1
            ' Ids are read by handle before anything is deleted, because handles change once rows
            ' leave the table.
            strAIIDX(ii) = gvLists.GetRowCellValue(selRows(ii), "aiidx")
        Next
        strAINAME = gvLists.GetRowCellValue(selRows(0), "ainame")

        '삭제 확인 메시지 
        Dim strName As String = "[" & strAINAME & "]"
        ' The confirmation names the first selected account and, when several are selected, adds
        ' the selection count.
        strMSG = strName & IIf(selRows.Count = 1, " ", "외 " & selRows.Count.ToString() & "]개의 ") & "장부를 삭제합니다." & vbCrLf
        strMSG = strMSG & "장부를 삭제하면 장부 거래내역, 거래원장이 모두 삭제됩니다." & vbCrLf
        strMSG = strMSG & "그래도 삭제할까요? [예]를 클릭하면 삭제합니다."
        If MsgBox(strMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "장부 삭제") = vbNo Then Exit Sub

        strIDX = ""
        ' 2014.10.07
        '   그룹삭제 처리
        For ii As Integer = 0 To selRows.Count - 1
            ' Each id is quoted with SqlText escaping; ids a and b become 'a','b' once the
            ' trailing comma is cut below.
            strIDX = strIDX & "'" & SqlText(strAIIDX(ii)) & "',"
        Next
        If strIDX.Length < 1 Then Exit Sub

        strIDX = strIDX.Substring(0, strIDX.Length - 1)
        If strIDX.Length < 2 Then Exit Sub

        ' The account rows are deleted first. If that fails, nothing else changes: neither the
        ' autokeyword table nor the grid.
        strSQL = "DELETE * FROM account WHERE aiidx IN (" & strIDX & ")"
        If Not ExecuteNonQuery(ucMFile.MBookCon, strSQL, "장부 삭제") Then Exit Sub

        ' 2014.09.17 자동변환 대상 계좌 삭제시 
        strSQL = "UPDATE autokeyword SET akwopponentidx='' WHERE akwopponentidx IN (" & strIDX & ")"
        If Not ExecuteNonQuery(ucMFile.MBookCon, strSQL, "자동변환 대상 장부 삭제") Then Exit Sub


        ' Grid View & Grid Control 의 데이터 바인딩 Data Table에서 삭제
        Dim tbl As DataTable = gcLists.DataSource
        ' Rows are found by key, since the view's handles shift after each removal.
        For ii As Integer = 0 To selRows.Count - 1
            ldRow = tbl.Rows(FindRowNumberByIDX(tbl, "aiidx", strAIIDX(ii)))
            tbl.Rows.Remove(ldRow)
        Next
        gvLists.UpdateCurrentRow()

        ' If the old focus now lies past the end, it is clamped to the last row: focus 5 with
        ' three rows left becomes 2, and an empty table gives -1.
        If nRowHandle > tbl.Rows.Count - 1 Then
            nRowHandle = tbl.Rows.Count - 1
        End If
        gvLists.ClearSelection()
        gvLists.FocusedRowHandle = nRowHandle
        gvLists.SelectRow(nRowHandle)
        ' **************************************************************
        RaiseEvent SelectedAccount(gvLists.GetFocusedRowCellValue("aiidx"))
    End Sub

#Region "화면 초기화 Procedure"
    ''' <summary>
    ''' 계좌 연결 마법사 호출
    ''' </summary>
    ''' <returns>연결 성공 여부 반환</returns>
    ''' <remarks></remarks>
    Public Function AddnewAccount() As Boolean
        ' The three pages are created once and reused across the loop, so going back shows what
        ' was entered before.
        Dim dlgStep1 As dlgStepAccount = New dlgStepAccount()
        Dim dlgStep2 As dlgStepOwner = New dlgStepOwner()
        Dim dlgStep3 As dlgStepMethod = New dlgStepMethod()

        ' Holds the page to show next: 0, 1 and 2 are the three pages and -1 means cancel. After
        ' the last page it holds AddNewAccountNextStep's result.
        Dim nCurrFrameNum As Integer = 0
        Dim nLastAccountType As Integer = 0
        Dim strIDXs As String = ""
        Dim lAccountCount As Long = 0

        ' 2014.05.09 경과 기간 변경
        dlgStep1.dlgAppPath = ucMFile.MBookAppPath
        dlgStep1.dlgAppImagePath = ucMFile.MBookImagePath
        dlgStep2.dlgFile = ucMFile
        dlgStep3.dlgMFile = ucMFile

        Do While True

            '-----------------------------------------------
            ' 1페이지(금융기관 분류 선택) 호출
            If nCurrFrameNum = 0 Then
                dlgStep1.ShowDialog()
                ' -1 from the first page cancels; otherwise the page's step chooses which page
                ' comes next.
                If dlgStep1.dlgStep = -1 Then Exit Do
                nCurrFrameNum = dlgStep1.dlgStep
            End If

            '-----------------------------------------------
            ' 2페이지(소유자 선택(법인,개인,등록소유자)) 호출
            If nCurrFrameNum = 1 Then                   ' check First Page
                dlgStep2.dlgTitle = dlgStep1.dlgAccountTypeName
                dlgStep2.dlgBizType = 0
                dlgStep2.ShowDialog()
                nCurrFrameNum = dlgStep2.dlgStep
                If nCurrFrameNum = -1 Then Exit Do
                ' A 0 from the owner page means Back, so the loop restarts on the first page.
                If nCurrFrameNum = 0 Then GoTo nextStep
            End If

            '-----------------------------------------------
            ' 3페이지(조회 방법 선택) 호출
            If nCurrFrameNum = 2 Then                   ' check Second Page
                dlgStep3.dlgAccountPart = dlgStep1.dlgAccountType
                dlgStep3.dlgOwnerIDX = dlgStep2.dlgOwnerIDX
                dlgStep3.dlgOwnerName = dlgStep2.dlgOwnerName
                dlgStep3.dlgOwnerType = dlgStep2.dlgOwnerType
                dlgStep3.ShowDialog()
                nCurrFrameNum = dlgStep3.dlgStep
                If nCurrFrameNum = -1 Then Exit Do
                ' A 1 from the method page means Back to the owner page.
                If nCurrFrameNum = 1 Then GoTo nextStep
            End If
            '-----------------------------------------------
            '   마지막 페이지 까지 진행했을 경우 처리
            nCurrFrameNum = AddNewAccountNextStep(dlgStep1, dlgStep2, dlgStep3, strIDXs)
            ' When no account was saved, AddNewAccountNextStep returns 2 and the loop shows the
            ' method page again; 0, 7 and 8 end the loop.
            If nCurrFrameNum <> 2 Then Exit Do
nextStep:
        Loop

        ' The pages are closed only after the loop, because their properties are read until the
        ' last step.
        dlgStep1.Close()
        dlgStep2.Close()
        dlgStep3.Close()

        Dim IsRedraw As Boolean = False

        ' 2014.04.08 히스토리 처리
        ' 2014.05.09 경과 기간 변경
        Select Case nCurrFrameNum
            ' Only result 7 (accounts saved through steps 4, 5 or 6) asks the host for their
            ' trades with IsReg True and then resets their period to 0 in the database; results 8
            ' and 0 request nothing.
            Case 7
                RaiseEvent RequestTradeLists(MakeIDXsString(strIDXs), True, IsRedraw)   ' mod 2014.05.09

                Call ChangeRefreshTerm(strIDXs)
        End Select

        Dim Result As Boolean
        ' Returns True unless a requested redraw fails, so a cancelled wizard also returns True.
        If IsRedraw Then
            Result = RedrawRefreshRow(strIDXs)
        Else
            Result = True
        End If
        Return Result

    End Function

    ''' <summary>
    ''' 계정 IDX String을 필요한 형식으로 전환
    ''' </summary>
    ''' <param name="iIDXs"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeIDXsString(ByVal iIDXs As String) As Dictionary(Of String, ACCOUNTREFRESHIDXS)
        Dim cAIDX As ACCOUNTREFRESHIDXS
        Dim sRefreshIDXs As New Dictionary(Of String, ACCOUNTREFRESHIDXS)

        ' Splits a quoted list such as 'b_1','b_2' on commas. The key number is taken from each
        ' quoted piece, AccountIDX has the quotes stripped, and every entry gets the range from
        ' Jan 1 of this year through today.
        Dim strIDXs As String() = Split(iIDXs, ",")
        For ii As Integer = 0 To strIDXs.Length - 1
            cAIDX = New ACCOUNTREFRESHIDXS
            cAIDX.IDX = getExtractKeyNumber(strIDXs(ii))
            cAIDX.AccountIDX = Replace(strIDXs(ii), "'", "")
            cAIDX.Date1 = Format(DateSerial(Year(Now), 1, 1), "yyyy-MM-dd")
            cAIDX.Date2 = Format(Now(), "yyyy-MM-dd")

            ' A repeated key number makes Dictionary.Add throw.
            sRefreshIDXs.Add("refresh" & cAIDX.IDX.ToString, cAIDX)
        Next

        Return sRefreshIDXs
    End Function

    ''' <summary>
    ''' 선택 그룹에 따른 조회 계정 목록 
    ''' </summary>
    ''' <param name="strKey">그룹 또는 ALL</param>
    ''' <returns>조회할 계정의 Accounf IDX 목록</returns>
    ''' <remarks></remarks>
    Private Function getRefreshGroupIDXs(ByRef strKey As String) As Dictionary(Of String, ACCOUNTREFRESHIDXS)
        Dim cAIDX As ACCOUNTREFRESHIDXS
        Dim sRefreshIDXs As New Dictionary(Of String, ACCOUNTREFRESHIDXS)

        Dim dTable As DataTable = gcLists.DataSource
        Dim strKeys As String = ""
        ' 2014.10.24
        ' getRefreshGroupIDXs
        '   조회 가능 계좌 strKeys 가 비어있을 경우 처리
        For ii As Integer = 0 To dTable.Rows.Count - 1       ' 조회 가능 계좌 판단
            Dim drow As DataRow = dTable.Rows(ii)
            ' strKey comes in as the group's attype value and goes out as the quoted id list of
            ' that type's accounts with a nonzero method; OFF accounts in the group are skipped.
            If drow.Item("attype") = strKey Then
                If drow.Item("airefreshmethod") <> 0 Then
                    cAIDX = New ACCOUNTREFRESHIDXS
                    cAIDX.IDX = getExtractKeyNumber(drow.Item("aiidx"))
                    ' 2014.10.07 조회대상 메뉴 변경  
                    strKeys = strKeys & "'" & SqlText(drow.Item("aiidx")) & "',"
                    cAIDX.AccountIDX = drow.Item("aiidx")
                    cAIDX.Date1 = drow.Item("refreshdate1")
                    cAIDX.Date2 = drow.Item("refreshdate2")
                    sRefreshIDXs.Add("refresh" & cAIDX.IDX.ToString, cAIDX)
                End If
            End If


        Next

        ' Any non-empty list ends in a comma, which is cut here: 'b_1','b_3', becomes 'b_1','b_3'.
        If strKeys.Length > 1 Then
            strKey = strKeys.Substring(0, Len(strKeys) - 1)
        Else
            strKey = ""
        End If

        Return sRefreshIDXs
    End Function

    ' 모든 계좌의 조회 계정 목록 조회 
    ' 2014.10.24 getRefreshALLIDXs 
    '   조회 가능 계좌 strKeys가 비어 있을 경우 처리
    Private Function getRefreshALLIDXs(ByRef strKeys As String) As Dictionary(Of String, ACCOUNTREFRESHIDXS)
        Dim cAIDX As ACCOUNTREFRESHIDXS
        Dim dTable As DataTable = gcLists.DataSource
        Dim sRefreshIDXs As New Dictionary(Of String, ACCOUNTREFRESHIDXS)

        ' Same selection as the group version but over every row regardless of type; strKeys is
        ' reset first so an empty grid yields "".
        strKeys = ""
        For ii As Integer = 0 To dTable.Rows.Count - 1
            Dim drow As DataRow = dTable.Rows(ii)
            If drow.Item("airefreshmethod") <> 0 Then
                strKeys = strKeys & "'" & SqlText(drow.Item("aiidx")) & "',"

                cAIDX = New ACCOUNTREFRESHIDXS
                cAIDX.IDX = getExtractKeyNumber(drow.Item("aiidx"))
                cAIDX.AccountIDX = drow.Item("aiidx")
                cAIDX.Date1 = drow.Item("refreshdate1")
                cAIDX.Date2 = drow.Item("refreshdate2")
                sRefreshIDXs.Add("refresh" & cAIDX.IDX.ToString, cAIDX)
            End If
        Next

        If strKeys.Length > 1 Then
            strKeys = strKeys.Substring(0, Len(strKeys) - 1)
        Else
            strKeys = ""
        End If

        getRefreshALLIDXs = sRefreshIDXs
    End Function

    ''' <summary>
    ''' 계정 추가시 조회기간 변경
    ''' </summary>
    ''' <param name="iIDXs">추가된 계정의 ID 목록</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ChangeRefreshTerm(ByVal iIDXs As String) As Boolean
        ' iIDXs must already be a quoted list. Period 0 is applied to freshly registered accounts
        ' after their first trade request.
        Return ExecuteNonQuery(ucMFile.MBookCon, "UPDATE account SET airefreshterm=0 WHERE aiidx IN (" & iIDXs & ")", "조회기간 자동변경")
    End Function

    ''' <summary>
    ''' 다음단계(횟수:5),장부추가(횟수:7),장부수정(횟수:6),옵션추가(횟수:8)
    ''' </summary>
    ''' <param name="frm1">계좌 추가 첫번째 페이지</param>
    ''' <param name="frm2">계좌 추가 두번째 페이지</param>
    ''' <param name="frm3">계좌 추가 3번째 페이지</param>
    ''' <param name="resultIDXs">추가한 결과 계좌의 IDX</param>
    ''' <returns>추가 성공시 7 또는 8, 다시 진행이면 2, 금융기관 저장 실패시 0</returns>
    ''' <remarks></remarks>
    Private Function AddNewAccountNextStep(ByRef frm1 As dlgStepAccount, ByRef frm2 As dlgStepOwner, ByRef frm3 As dlgStepMethod, ByRef resultIDXs As String) As Integer
        Dim strIDX As String = ""
        Dim nFlag As Integer = 0

        ' The institution record is saved first because its id becomes the new accounts' oiidx. An
        ' empty id returns 0, which ends the wizard with no account added.
        If setOrganInfo(frm3) = "" Then Return 0

        ' 2014.07.04 배당정보 처리
        Select Case frm3.dlgStep
            ' frm3.dlgStep picks how accounts are saved. Step 4 saves owner type 1 with account
            ' type 6 locally and otherwise asks the host. Step 5 saves parts 1 and 10 locally.
            ' Step 6 always asks the host. Any other step saves locally and yields 8.
            Case 4      '장부 추가
                If frm2.dlgOwnerType = 1 And frm1.dlgAccountType = 6 Then
                    resultIDXs = SaveAccountOFF(frm1, frm2, frm3).ToString()
                Else
                    resultIDXs = GetAccountLists(frm1, frm2, frm3)
                End If
                ' An empty id list returns 2 so the method page is shown again; otherwise the
                ' result is 7.
                nFlag = IIf(resultIDXs = "", 2, 7)

            Case 5      '옵션 추가                
                If frm3.dlgAccountPart = 1 Or frm3.dlgAccountPart = 10 Then    ' 개인연금,퇴직연금
                    resultIDXs = SaveAccountOFF(frm1, frm2, frm3).ToString
                Else
                    resultIDXs = GetAccountLists(frm1, frm2, frm3)

                End If

                nFlag = IIf(resultIDXs = "", 2, 7)

            Case 6
                resultIDXs = GetAccountLists(frm1, frm2, frm3)
                nFlag = IIf(resultIDXs = "", 2, 7)
            Case Else
                resultIDXs = SaveAccountOFF(frm1, frm2, frm3).ToString()
                nFlag = IIf(resultIDXs = "", 2, 8)
        End Select

        ' The new rows are appended to the grid, and the first one is focused and announced. With
        ' an empty list AddNewAccountRow adds nothing and returns "".
        strIDX = AddNewAccountRow(resultIDXs)
        SetFocusedAccountRow(strIDX)

        Return nFlag
    End Function

    ''' <summary>
    ''' 신규 계좌 Lists 조회
    ''' </summary>
    ''' <param name="frm1"></param>
    ''' <param name="frm2"></param>
    ''' <param name="frm3"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAccountLists(ByVal frm1 As dlgStepAccount, ByVal frm2 As dlgStepOwner, ByVal frm3 As dlgStepMethod) As String
        Dim ret As String = "0"

        Dim IsSuccess As Boolean = False
        Dim ooError As New System.Text.StringBuilder("")
        Dim strResult As String = ""

        With ooError
            ' The host relies on this field order: a fixed "0", refresh type, account type,
            ' institution name, five certificate fields, site id and password, owner name, SID and
            ' type, script name, service name, account type name, and the quick-lookup number and
            ' password. That makes 19 fields with no trailing tab.
            Call .Append("0" & vbTab)
            Call .Append(frm3.dlgRefreshType.ToString & vbTab)
            Call .Append(frm1.dlgAccountType.ToString & vbTab)

            Call .Append(frm3.dlgOrganName & vbTab)
            Call .Append(frm3.dlgCertName & vbTab)
            Call .Append(frm3.dlgCertPublish & vbTab)
            Call .Append(frm3.dlgCertType & vbTab)
            Call .Append(frm3.dlgCertValid & vbTab)
            Call .Append(frm3.dlgCertPWD & vbTab)
            ' Empty site credentials are sent as the word temp.
            Call .Append(IIf(frm3.dlgSiteID = "", "temp", frm3.dlgSiteID) & vbTab)
            Call .Append(IIf(frm3.dlgSitePWD = "", "temp", frm3.dlgSitePWD) & vbTab)

            Call .Append(frm2.dlgOwnerName & vbTab)
            Call .Append(frm2.dlgOwnerSID & vbTab)
            Call .Append(frm2.dlgOwnerType.ToString & vbTab)

            Call .Append(frm3.dlgScriptName & vbTab)
            Call .Append(ucMFile.ServiceName & vbTab)
            Call .Append(frm1.dlgAccountTypeName & vbTab)
            Call .Append(frm3.txtSpeedAccountnumber.Text & vbTab)
            Call .Append(frm3.txtSpeedAccountPWD.Text)
        End With

        ' RaiseEvent
        RaiseEvent RequestAccountLists(ooError.ToString, IsSuccess, strResult)

        '실패
        If strResult = "" Then
            ' Only whether the handler filled strResult decides the outcome; an empty reply counts
            ' as failure and makes the wizard show the method page again.
            ret = ""
        Else
            ' Saved accounts come back as a quoted id list, which can still be "" when no reply
            ' line had 20 fields.
            ret = SaveAccountON(frm1, frm2, frm3, strResult)
            Return ret
        End If

        Return ret
    End Function

    ''' <summary>
    ''' 계좌 Lists 저장
    ''' </summary>
    ''' <param name="frm1"></param>
    ''' <param name="frm2"></param>
    ''' <param name="frm3"></param>
    ''' <param name="strValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveAccountON(ByVal frm1 As dlgStepAccount, ByVal frm2 As dlgStepOwner, ByVal frm3 As dlgStepMethod, ByRef strValue As String) As String
        ' 응답 문자열을 행(CR)과 항목(Tab)으로 나누어 계좌별로 저장한다.
        Dim rs As Recordset = New Recordset
        Dim ii As Integer
        Dim strResult As String = ""


        Dim strLine1 As String = strValue
        Dim arrLine1 As String()
        arrLine1 = strLine1.Split(ControlChars.Cr)

        Dim arrLine2 As String()
        ' The whole account table is opened only to append rows. If it cannot be opened, nothing
        ' is saved and "" is returned.
        If OpenQueryRecord(ucMFile.MBookCon, rs, "SELECT * FROM account") Then
            For ii = 0 To arrLine1.Length - 1
                arrLine2 = arrLine1(ii).Split(ControlChars.Tab)
                ' Lines without exactly 20 fields are skipped, such as an empty trailing line that
                ' splits into one field.
                If arrLine2.Length <> 20 Then Continue For

                ' Each saved line takes the next value of the book's account key, and the new
                ' aiidx is the book id, "_" and that value: with the counter at 41 the row gets
                ' the suffix _42.
                ucMFile.UserKeyAccount = ucMFile.UserKeyAccount + 1

                Call rs.AddNew()
                rs.Fields("owidx").Value = frm2.dlgOwnerIDX
                rs.Fields("oiidx").Value = frm3.dlgOrganIDX
                ' Reply field 0 is the account type id, 1 the number, 2 the name, 5 the password
                ' and 19 the excluded number. The number, password and excluded number are
                ' encrypted with the book id.
                rs.Fields("atidx").Value = CInt(arrLine2(0))
                rs.Fields("ainame").Value = arrLine2(2)
                rs.Fields("ainumber").Value = getEncryptData(ucMFile.MBookID, arrLine2(1))
                rs.Fields("aipwd").Value = getEncryptData(ucMFile.MBookID, arrLine2(5))


                rs.Fields("airefreshmethod").Value = frm3.dlgRefreshType
                ' Choose picks the balance position from account type 1 to 10: type 2 gives 1 and
                ' type 3 gives 0. Any type outside 1 to 10 yields Nothing.
                rs.Fields("aibalancepos").Value = Choose(frm1.dlgAccountType, 0, 1, 0, 1, 1, 0, 0, 0, 0, 0)
                ' 2014.05.09 계좌 조회기간 변경
                rs.Fields("airefreshterm").Value = 4
                rs.Fields("airefreshdate").Value = ""
                rs.Fields("aiexceptnumber").Value = getEncryptData(ucMFile.MBookID, arrLine2(19))
                rs.Fields("uid").Value = ucMFile.MBookID
                rs.Fields("aidisplayterm").Value = 0
                rs.Fields("aiidx").Value = ucMFile.MBookID & "_" & ucMFile.UserKeyAccount.ToString
                rs.Fields("aimemo").Value = ""

                rs.Update()

                strResult = strResult & "'" & SqlText(rs.Fields("aiidx").Value.ToString) & "',"
            Next

            Call rs.Close()
            ' The raised key counter is persisted once, after all lines are saved.
            Call ucMFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_ALL)
        End If

        ' The trailing comma is removed so the result can go straight into an IN clause.
        If strResult.Length > 0 Then strResult = strResult.Substring(0, strResult.Length - 1)
        Return strResult
    End Function

    ''' <summary>
    ''' 계좌 Lists 저장
    ''' </summary>
    ''' <param name="frm1"></param>
    ''' <param name="frm2"></param>
    ''' <param name="frm3"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveAccountOFF(ByVal frm1 As dlgStepAccount, ByVal frm2 As dlgStepOwner, ByVal frm3 As dlgStepMethod) As String
        Dim rs As Recordset = New Recordset
        Dim sqlstr As String = ""
        Dim strResult As String = ""
        Dim recordCount As Integer = -1

        sqlstr = "SELECT * FROM account "
        If Not OpenQueryRecord(ucMFile.MBookCon, rs, sqlstr) Then
            Return ""
        End If

        ' Update Account Key
        ucMFile.UserKeyAccount = ucMFile.UserKeyAccount + 1
        ' The key is raised and persisted before the insert, so an insert that fails still uses up
        ' a key value.
        Call ucMFile.UpdateUserKeyData(sylaVio.cMBFile.enumKEYUPDATETYPE.enum_KEY_ALL)
        rs.AddNew()

        rs.Fields("aiidx").Value = ucMFile.MBookID & "_" & ucMFile.UserKeyAccount.ToString
        rs.Fields("owidx").Value = frm2.dlgOwnerIDX
        rs.Fields("oiidx").Value = frm3.dlgOrganIDX
        ' Here atidx comes from the method page rather than from a host reply.
        rs.Fields("atidx").Value = frm3.dlgAccountType
        rs.Fields("ainame").Value = frm3.dlgAccountName
        rs.Fields("ainumber").Value = getEncryptData(ucMFile.MBookID, frm3.dlgAccountNumber)
        rs.Fields("aipwd").Value = getEncryptData(ucMFile.MBookID, frm3.dlgAccountPWD)

        ' The balance-position table applied next differs from SaveAccountON's only at type 3,
        ' which gives 1 here.
        rs.Fields("airefreshmethod").Value = frm3.dlgRefreshType

        '수입,지출,이체,대출
        rs.Fields("aibalancepos").Value = Choose(frm1.dlgAccountType, 0, 1, 1, 1, 1, 0, 0, 0, 0, 0)

        ' 2014.05.09 계좌 조회기간 변경 
        rs.Fields("airefreshterm").Value = 4
        rs.Fields("airefreshdate").Value = ""
        rs.Fields("aiexceptnumber").Value = ""
        rs.Fields("uid").Value = ucMFile.MBookID
        rs.Fields("aidisplayterm").Value = 0

        rs.Update()
        ' Returns a single quoted id such as 'b_7', the same shape as SaveAccountON's list.
        strResult = "'" & SqlText(rs.Fields("aiidx").Value) & "'"

        Call rs.Close()

        Return strResult
    End Function

    ''' <summary>
    ''' 계좌 한건을 Record로부터 계정 Grid에 추가 
    ''' </summary>
    ''' <param name="iAccIDXs">추가한 계정의 IDX(aiidx)</param>
    ''' <returns>추가 계정 IDX 또는 빈문자열 반환</returns>
    ''' <remarks></remarks>
    Private Function AddNewAccountRow(ByVal iAccIDXs As String) As String
        Dim ldRow As Data.DataRow
        Dim sqlstr As String
        Dim strAiidx As String = ""
        Dim rs As Recordset = New Recordset
        Dim ii As Integer

        If iAccIDXs = "" Then Return ""

        ' The selected columns and their order must match the grid table, because each field is
        ' copied into the new row by position below.
        sqlstr = "SELECT acc.aiidx,acc.atidx,acctype.attype,acc.oiidx,org.oiname,acctype.atpartname,acctype.attype & acctype.atpart AS acctypepart,acc.ainame,acc.ainumber,own.owname,own.owtype,acc.airefreshmethod,"
        sqlstr = sqlstr & "CHOOSE(acc.airefreshmethod+1,'OFF','인증서','아이디','빠른조회') AS methodcaption,acc.airefreshterm,CHOOSE(acc.airefreshterm+1,'자동조회','1개월','3개월','6개월','올해','작년') AS termcaption," & vbCrLf
        sqlstr = sqlstr & "IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate) AS refreshdate,'' AS refreshdate1,'' AS refreshdate2,IIF(acc.airefreshmethod=0,0,1) AS refreshrun,"
        ' Each trade adds titotalmoney when tilmoney is nonzero and subtracts it otherwise, so a
        ' trade with tilmoney 0 and total 3000 counts as -3000. Trades of the listed account types
        ' count only within the current calendar year; other types count all years. Unlike
        ' DisplayData and RedrawRefreshRow, no medicareinfo rows are added here.
        sqlstr = sqlstr & "SUM(IIF(ISNULL(trd.aiidx),0,IIF(trd.tilmoney<>0,trd.titotalmoney,-trd.titotalmoney))) AS [accountsum]" & vbCrLf
        sqlstr = sqlstr & "FROM (((((SELECT * FROM account WHERE aiidx IN(" & iAccIDXs & ")) AS acc)"
        sqlstr = sqlstr & " LEFT JOIN accounttype AS acctype ON acc.atidx=acctype.atidx)"
        sqlstr = sqlstr & " LEFT JOIN ownerinfo AS own ON (acc.owidx=own.owidx))" & vbCrLf
        sqlstr = sqlstr & " LEFT JOIN organinfo AS org ON (acc.oiidx=org.oiidx))"
        sqlstr = sqlstr & " LEFT JOIN ("
        sqlstr = sqlstr & "SELECT tlst.* FROM (SELECT * FROM tradeinfo WHERE aiidx IN (" & iAccIDXs & ")) AS tlst LEFT JOIN account ON tlst.aiidx=account.aiidx" & vbCrLf
        sqlstr = sqlstr & "WHERE (account.atidx IN (10,20,21,22,23,24,25,26,27,41) AND (tlst.tidate BETWEEN #" & DateSerial(Year(Now), 1, 1).ToShortDateString & "# AND #" & CDate(DateSerial(Year(Now), 12, 31)) & "#)) OR (account.atidx NOT IN (10,20,21,22,23,24,25,26,27,41))"
        sqlstr = sqlstr & ") AS trd ON acc.aiidx=trd.aiidx" & vbCrLf
        sqlstr = sqlstr & "GROUP BY "
        sqlstr = sqlstr & "acc.aiidx,acc.atidx,acctype.attype,acc.oiidx,org.oiname,acctype.atpartname,acctype.attype & acctype.atpart,acc.ainame,acc.ainumber,own.owname,own.owtype,"
        sqlstr = sqlstr & "acc.airefreshmethod,CHOOSE(acc.airefreshmethod+1,'OFF','인증서','아이디','빠른조회')," & vbCrLf
        sqlstr = sqlstr & "acc.airefreshterm,CHOOSE(acc.airefreshterm+1,'자동조회','1개월','3개월','6개월','올해','작년'),"
        sqlstr = sqlstr & "IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate),"
        sqlstr = sqlstr & "IIF(acc.airefreshmethod=0,0,1)"

        If Not OpenQueryRecord(ucMFile.MBookCon, rs, sqlstr) Then
            rs = Nothing
            Return ""
        End If

        ' EOF and BOF together mean no row matched the ids.
        If rs.EOF And rs.BOF Then
            rs.Close()
            rs = Nothing
            Return ""
        End If

        Dim tbl As DataTable = gcLists.DataSource
        strAiidx = ""

        rs.MoveFirst()
        While Not rs.EOF
            ldRow = tbl.NewRow()

            ' Fields are copied by position, which is why the query's column order matters.
            For ii = 0 To rs.Fields.Count - 1
                ldRow(ii) = rs.Fields(ii).Value
            Next
            ' Numbers are stored encrypted and decrypted only for display; "" & turns a null into
            ' "" first.
            ldRow.Item("ainumber") = getDecryptData(ucMFile.MBookID, "" & ldRow.Item("ainumber"))

            ' 2014.05.09 계좌 조회기간 변경
            If ldRow.Item("airefreshmethod") <> 0 Then
                ' Only refresh-enabled accounts get a computed date range; OFF accounts keep empty
                ' dates.
                Call RefeshDateCompute(ldRow.Item("airefreshterm"), ldRow.Item("refreshdate"), ldRow.Item("refreshdate1"), ldRow.Item("refreshdate2"))
            End If
            tbl.Rows.Add(ldRow)

            ' Only the first added id is returned, and it is used for focusing.
            If strAiidx = "" Then
                strAiidx = rs.Fields("aiidx").Value
            End If
            rs.MoveNext()
        End While

        gvLists.UpdateCurrentRow()
        Return strAiidx
    End Function

    ''' <summary>
    ''' 계정 Grid에 신규 추가된 계좌로 포커스 이동
    ''' </summary>
    ''' <param name="iAccIDX">계좌의 IDX</param>
    ''' <remarks></remarks>
    Private Sub SetFocusedAccountRow(ByVal iAccIDX As String)
        Dim tbl As DataTable = gcLists.DataSource
        Dim nIndex As Long = FindRowNumberByIDX(tbl, "aiidx", iAccIDX)

        ' The id is first checked in the table. Focus needs the view's row handle, which differs
        ' from the table index under grouping and sorting.
        If nIndex < 0 Then Exit Sub
        nIndex = FindRowNumberByView(gvLists, "aiidx", iAccIDX)
        gvLists.FocusedRowHandle = nIndex
        gvLists.SelectRow(nIndex)
        RaiseEvent SelectedAccount(iAccIDX)
    End Sub

    ''' <summary>
    ''' 금융기관 정보를 지정
    ''' </summary>
    ''' <param name="frm3"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function setOrganInfo(ByRef frm3 As dlgStepMethod) As String
        Dim oOrgan As cOrgan = New cOrgan
        setOrganInfo = ""
        oOrgan.mFile = ucMFile
        oOrgan.CertSign.mFile = ucMFile
        With oOrgan
            ' An empty result from LoadOrganInfo means there is no record for this owner and
            ' institution name, so the name and owner are set for a new record.
            If .LoadOrganInfo(frm3.dlgOwnerIDX, frm3.dlgOrganName) = "" Then
                .OrganName = frm3.dlgOrganName
                .OwnerIDX = frm3.dlgOwnerIDX
            End If
            ' Site credentials are kept only for a nonzero refresh type and are encrypted with the
            ' book id; type 3 skips the certificate part.
            If frm3.dlgRefreshType <> 0 Then
                .OrganID = getEncryptData(ucMFile.MBookID, frm3.dlgSiteID)
                .OrganPWD = getEncryptData(ucMFile.MBookID, frm3.dlgSitePWD)
                If frm3.dlgRefreshType <> 3 Then
                    ' With no certificate name, the certificate link is cleared. Otherwise the
                    ' certificate is saved first and its returned id is linked.
                    If frm3.dlgCertName = "" Then
                        .OrganCertIDX = ""
                    Else
                        .CertSign.CertName = getEncryptData(ucMFile.MBookID, frm3.dlgCertName)
                        .CertSign.CertPublish = frm3.dlgCertPublish
                        .CertSign.CertValid = frm3.dlgCertValid
                        .CertSign.CertType = frm3.dlgCertType
                        .CertSign.CertPWD = getEncryptData(ucMFile.MBookID, frm3.dlgCertPWD)
                        .CertSign.CertPath = frm3.dlgCertPath
                        .OrganCertIDX = .CertSign.SaveCertSign()
                    End If
                End If
            End If
            ' The saved institution id is returned and also written to frm3.dlgOrganIDX, where
            ' both save routines read it as oiidx.
            setOrganInfo = .SaveOrganInfo(0)
        End With
        frm3.dlgOrganIDX = setOrganInfo
    End Function

    ''' <summary>
    ''' 계좌 목록 조회 및 화면 표시
    ''' </summary>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function DisplayData() As Boolean
        ' Columns, summaries and the data source are cleared before binding, so PopulateColumns
        ' rebuilds the columns from the new table.
        Me.gvLists.Columns.Clear()
        Me.gvLists.GroupSummary.Clear()

        Me.gcLists.DataSource = Nothing

        Dim tbl As DataTable = New DataTable("accountlists")
        Dim sqlstr As String

        sqlstr = "SELECT acc.aiidx,acc.atidx,acctype.attype,acc.oiidx,org.oiname,acctype.atpartname,acctype.attype & acctype.atpart AS acctypepart,acc.ainame,acc.ainumber,own.owname,own.owtype,acc.airefreshmethod,"
        sqlstr = sqlstr & "CHOOSE(acc.airefreshmethod+1,'OFF','인증서','아이디','빠른조회') AS methodcaption,acc.airefreshterm,CHOOSE(acc.airefreshterm+1,'자동조회','1개월','3개월','6개월','올해','작년') AS termcaption," & vbCrLf
        sqlstr = sqlstr & "IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate) AS refreshdate,'' AS refreshdate1,'' AS refreshdate2,IIF(acc.airefreshmethod=0,0,1) AS refreshrun,"
        sqlstr = sqlstr & "SUM(IIF(ISNULL(trd.aiidx),0,IIF(trd.tilmoney<>0,trd.titotalmoney,-trd.titotalmoney))) AS [accountsum]" & vbCrLf
        ' When the open book is not the login's own book, only accounts with aiisactive true are
        ' listed.
        sqlstr = sqlstr & "FROM (((((SELECT * FROM account WHERE uid='" & SqlText(ucMFile.MBookID) & "'" & IIf(ucMFile.MBookID = ucMFile.MBookLoginID, "", " AND aiisactive=true") & ") AS acc)"
        sqlstr = sqlstr & " LEFT JOIN accounttype AS acctype ON acc.atidx=acctype.atidx)"
        sqlstr = sqlstr & " LEFT JOIN ownerinfo AS own ON (acc.owidx=own.owidx))" & vbCrLf
        sqlstr = sqlstr & " LEFT JOIN organinfo AS org ON (acc.oiidx=org.oiidx))"
        sqlstr = sqlstr & " LEFT JOIN ("
        ' The balance subquery has two parts. Trade rows are limited to the current calendar year
        ' for the listed account types. Medicare rows are taken for account types 28 and 40 within
        ' the current year.
        sqlstr = sqlstr & "SELECT tlst.aiidx, tlst.tilmoney, tlst.tirmoney, tlst.titotalmoney" & vbCrLf
        sqlstr = sqlstr & "FROM (SELECT * FROM tradeinfo WHERE uid='" & SqlText(ucMFile.MBookID) & "')  AS tlst LEFT JOIN account ON tlst.aiidx=account.aiidx" & vbCrLf
        sqlstr = sqlstr & "WHERE (account.atidx IN (10,20,21,22,23,24,25,26,27,41) AND (tlst.tidate BETWEEN #" & DateSerial(Year(Now), 1, 1).ToShortDateString & "# AND #" & CDate(DateSerial(Year(Now), 12, 31)).ToShortDateString & "#)) OR (account.atidx NOT IN (10,20,21,22,23,24,25,26,27,41))" & vbCrLf
        ' 2014.07.24 배당정보 관련 처리
        sqlstr = sqlstr & "UNION ALL SELECT med.aiidx,med.mitotalmoney,med.mitotalmoney,med.mitotalmoney" & vbCrLf
        ' Medicare rows put mitotalmoney in all three money positions, so a nonzero amount counts
        ' as positive. An account with no such rows contributes a null row, which the ISNULL test
        ' turns into 0.
        sqlstr = sqlstr & "FROM (SELECT * FROM account WHERE uid='" & SqlText(ucMFile.MBookID) & "' AND atidx IN(28,40)) AS acc2" & vbCrLf
        sqlstr = sqlstr & "LEFT JOIN (SELECT * FROM medicareinfo WHERE uid='" & SqlText(ucMFile.MBookID) & "' AND (midate BETWEEN #" & DateSerial(Year(Now), 1, 1).ToShortDateString & "# AND #" & CDate(DateSerial(Year(Now), 12, 31)).ToShortDateString & "#)) AS med ON acc2.aiidx=med.aiidx"
        sqlstr = sqlstr & ") AS trd ON acc.aiidx=trd.aiidx" & vbCrLf
        sqlstr = sqlstr & "GROUP BY "
        sqlstr = sqlstr & "acc.aiidx,acc.atidx,acctype.attype,acc.oiidx,org.oiname,acctype.atpartname,acctype.attype & acctype.atpart,acc.ainame,acc.ainumber,own.owname,own.owtype,"
        sqlstr = sqlstr & "acc.airefreshmethod,CHOOSE(acc.airefreshmethod+1,'OFF','인증서','아이디','빠른조회')," & vbCrLf
        sqlstr = sqlstr & "acc.airefreshterm,CHOOSE(acc.airefreshterm+1,'자동조회','1개월','3개월','6개월','올해','작년'),"
        sqlstr = sqlstr & "IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate),"
        sqlstr = sqlstr & "IIF(acc.airefreshmethod=0,0,1)"

        ' -1 from GridDataBound means the query failed, and the grid is left unbound.
        If mdGrid.GridDataBound(ucMFile.MBookCon, tbl, sqlstr) = -1 Then
            Return False
        End If

        '   Sort Num 수정 
        FieldValueRenewal(tbl)

        ' The table is bound only after FieldValueRenewal has decrypted the numbers and filled the
        ' date ranges.
        gcLists.DataSource = tbl
        gvLists.PopulateColumns()
        Return setColumnHeaders()
    End Function

    ''' <summary>
    ''' Grid에 표시되는 자료에 대해 변환처리
    ''' </summary>
    ''' <param name="tbl">표시 변환용 DataTable</param>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function FieldValueRenewal(ByRef tbl As DataTable) As Boolean
        Dim dRow As DataRow
        Dim ii As Integer
        ' Any exception silently stops the remaining rows, and True is returned either way.
        Try
            For ii = 0 To tbl.Rows.Count - 1
                dRow = tbl.Rows(ii)
                dRow.Item("ainumber") = getDecryptData(ucMFile.MBookID, "" & dRow.Item("ainumber"))
                If dRow.Item("airefreshmethod") <> 0 Then
                    Call RefeshDateCompute(dRow.Item("airefreshterm"), dRow.Item("refreshdate"), dRow.Item("refreshdate1"), dRow.Item("refreshdate2"))
                End If
            Next
        Catch ex As Exception
        End Try
        Return True
    End Function

    ''' <summary>
    ''' 피봇 테이블 칼럼 지정
    ''' </summary>
    ''' <returns>성공여부</returns>
    ''' <remarks></remarks>
    Private Function setColumnHeaders() As Boolean
        ' Key and code columns are hidden but stay in the table for the handlers and queries that
        ' read them.
        gvLists.Columns.Item("aiidx").Visible = False
        gvLists.Columns.Item("oiidx").Visible = False
        gvLists.Columns.Item("atidx").Visible = False
        gvLists.Columns.Item("acctypepart").Visible = False
        gvLists.Columns.Item("owtype").Visible = False
        gvLists.Columns.Item("airefreshmethod").Visible = False
        gvLists.Columns.Item("airefreshterm").Visible = False
        gvLists.Columns.Item("refreshdate1").Visible = False
        gvLists.Columns.Item("refreshdate2").Visible = False

        ' attype is the grouping column. It is hidden, and lueDispKey supplies its group caption
        ' text.
        With gvLists.Columns.Item("attype")
            .ColumnEdit = lueDispKey
            .Caption = "장부종류"
            .Visible = False
        End With

        With gvLists.Columns.Item("oiname")
            ColumnSize(gvLists.Columns.Item("oiname"), "금융기관", 100, 100, False)
        End With

        With gvLists.Columns.Item("atpartname")
            Call mdGrid.ColumnSize(gvLists.Columns.Item("atpartname"), "장부구분", 100, 100, False)
        End With

        With gvLists.Columns.Item("ainame")
            Call mdGrid.ColumnSize(gvLists.Columns.Item("ainame"), "장부이름", 150, 0, False)
        End With

        With gvLists.Columns.Item("ainumber")
            Call mdGrid.ColumnSize(gvLists.Columns.Item("ainumber"), "계좌번호", 130, 200, False)
        End With

        With gvLists.Columns.Item("owname")
            Call mdGrid.ColumnSize(gvLists.Columns.Item("owname"), "소유자", 80, 80, False)
        End With

        With gvLists.Columns.Item("methodcaption")
            ' The popup editors on the two caption columns drive the refresh method and period
            ' changes handled above.
            .ColumnEdit = ripopeRType
            Call ColumnSize(gvLists.Columns.Item("methodcaption"), "조회방법", 60, 60, True)
        End With

        With gvLists.Columns.Item("termcaption")
            .ColumnEdit = ripopcRDate
            ColumnSize(gvLists.Columns.Item("termcaption"), "기간", 60, 60, True)

        End With

        '2014.09.02 최종조회일시에 합계 설정 추가
        With gvLists.Columns.Item("refreshdate")
            ColumnSize(gvLists.Columns.Item("refreshdate"), "최종조회일시", 120, 120, False)
            ' These are custom summaries whose text the footer draw handlers paint.
            Call mdGrid.CreateSummaryItem(gvLists.Columns.Item("refreshdate"), gvLists.Columns.Item("refreshdate").FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")
            Call mdGrid.CreateGroupSummaryItem(gvLists, gvLists.Columns.Item("refreshdate"), gvLists.Columns.Item("refreshdate").FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")
        End With

        With gvLists.Columns.Item("accountsum")
            Call ColumnSize(gvLists.Columns.Item("accountsum"), "잔액", 90, 90, False)
            Call mdGrid.ColumnStyleCurrency(gvLists.Columns.Item("accountsum"))
            Call mdGrid.CreateSummaryItem(gvLists.Columns.Item("accountsum"), gvLists.Columns.Item("accountsum").FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")
            Call mdGrid.CreateGroupSummaryItem(gvLists, gvLists.Columns.Item("accountsum"), gvLists.Columns.Item("accountsum").FieldName, DevExpress.Data.SummaryItemType.Sum, "{0:n0}")
        End With

        With gvLists.Columns.Item("refreshrun")
            .Caption = "조회"
            .ColumnEdit = riimgcmbRefresh

            .OptionsColumn.AllowEdit = False
            ' refreshrun is pinned last, fixed at 50 pixels and not editable, so clicks on it are
            ' handled by gvLists_Click instead of opening an editor.
            .VisibleIndex = gvLists.Columns.Count - 1
            .MinWidth = 50
            .MaxWidth = 50
            Call mdGrid.CreateSummaryItem(gvLists.Columns.Item("refreshrun"), gvLists.Columns.Item("refreshrun").FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")
            ' The group summary's field name is prefixed with "g".
            Call mdGrid.CreateGroupSummaryItem(gvLists, gvLists.Columns.Item("refreshrun"), "g" & gvLists.Columns.Item("refreshrun").FieldName, DevExpress.Data.SummaryItemType.Custom, "{0}")
        End With

        ' 2014.09.20 칼럼 소트 설정
        Dim tei As Boolean = setColumnSort()

        Return tei
    End Function

    ''' <summary>
    ''' 칼럼 소트 설정
    ''' </summary>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function setColumnSort() As Boolean
        ' 2014.09.20 칼럼 소트 설정
        gvLists.BeginSort()
        ' attype groups and sorts first, then institution name, account type id and account name,
        ' all ascending; BeginSort and EndSort apply these settings in one pass.
        gvLists.ClearSorting()
        gvLists.Columns.Item("oiname").SortIndex = 1
        gvLists.Columns.Item("atidx").SortIndex = 2
        gvLists.Columns.Item("ainame").SortIndex = 3
        gvLists.Columns.Item("attype").GroupIndex = 0
        gvLists.Columns.Item("attype").SortIndex = 0
        gvLists.Columns.Item("attype").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.Columns.Item("attype").SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        gvLists.Columns.Item("oiname").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.Columns.Item("atidx").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.Columns.Item("ainame").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        gvLists.EndSort()

        Return True
    End Function

    ''' <summary>
    ''' 화면 기본 설정
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormInit()

        ' The edit and delete buttons follow the add button, which is visible only for ucType 0.
        btAdd.Visible = (ucType = 0)
        btDel.Visible = btAdd.Visible
        btEdit.Visible = btAdd.Visible

        ' Each button's image is the file <image path>/btn/<Tag>_up.png; a missing file makes
        ' FromFile throw.
        btAdd.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btAdd.Tag & "_up.png")
        btEdit.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btEdit.Tag & "_up.png")
        btDel.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btDel.Tag & "_up.png")
        btRefreshAll.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btRefreshAll.Tag & "_up.png")
        btRTypeOK.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btRTypeOK.Tag & "_up.png")
        btTermOK.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & btTermOK.Tag & "_up.png")

        ' Fills lueDispKey, the editor that supplies the group caption text for attype.
        Call mdGrid.InitAccountDisplayKey(ucMFile.MBookCon, lueDispKey)
    End Sub

    ''' <summary>
    ''' 버튼을 누른것처럼 이미지 변환
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btRefreshAll.MouseDown, btEdit.MouseDown, btDel.MouseDown, btAdd.MouseDown
        ' The old image is disposed after the swap, which releases the file FromFile loaded. Only
        ' the four main buttons take part; the popup OK buttons keep their up image.
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' 버튼을 뗀것처럼 이미지 변환
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btRefreshAll.MouseUp, btEdit.MouseUp, btDel.MouseUp, btAdd.MouseUp
        Dim oldImage As System.Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = System.Drawing.Image.FromFile(ucMFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' 계좌 조회방법 변경 저장
    ''' </summary>
    ''' <param name="row">계좌 자료</param>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function SaveRefreshType(ByVal row As DataRow) As Boolean
        ' The method is concatenated as a number and only the id is escaped.
        Dim strSQL As String = "UPDATE account SET airefreshmethod=" & row.Item("airefreshmethod") & " WHERE aiidx='" & SqlText(row.Item("aiidx")) & "'"
        Return ExecuteNonQuery(ucMFile.MBookCon, strSQL, "조회 방법 저장")
    End Function

    ''' <summary>
    ''' 계좌 조회 기간 변경 저장
    ''' </summary>
    ''' <param name="row">계좌 자료</param>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function SaveRefreshTerm(ByVal row As DataRow) As Boolean
        ' Same shape as SaveRefreshType; the period is concatenated as a number.
        Dim strSQL As String = "UPDATE account SET airefreshterm=" & row.Item("airefreshterm") & " WHERE aiidx='" & SqlText(row.Item("aiidx")) & "'"
        Return ExecuteNonQuery(ucMFile.MBookCon, strSQL, "조회 방법 저장")
    End Function

    ''' <summary>
    ''' 금융기관의 지원 조회방법 확인
    ''' </summary>
    ''' <param name="row">계좌 자료</param>
    ''' <returns>확인 성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function RefreshStatus(ByVal row As DataRow) As Boolean
        m_OrgRef = New cOrganRefer
        ' The institution is looked up by book id, owner type and institution name. The first
        ' three radio items are enabled according to certificate, site id and quick-lookup
        ' support.
        If m_OrgRef.GetOrganStatus(ucMFile.MBookID, CInt(row.Item("owtype")), CStr(row.Item("oiname"))) Then
            With rgRefreshType
                .Properties.Items(0).Enabled = m_OrgRef.IsSupportCert
                .Properties.Items(1).Enabled = m_OrgRef.IsSupportID
                .Properties.Items(2).Enabled = m_OrgRef.IsSupportQuick
            End With
        Else
            MsgBox(m_OrgRef.MsgError, MsgBoxStyle.Critical, "상태확인")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 금액 부호에 따른 글자색
    ''' </summary>
    ''' <param name="cell">그리는 셀</param>
    ''' <param name="dmoney">금액</param>
    ''' <returns>글자색</returns>
    ''' <remarks></remarks>
    Private Function SetRMoneyForeColor(ByRef cell As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs, ByVal dmoney As Double) As Color
        ' A null cell is drawn black. Zero or positive amounts are blue and negative amounts
        ' reddish, so -5000 gives (228,90,63).
        If IsDBNull(cell.CellValue) Then
            SetRMoneyForeColor = Color.Black
        Else
            SetRMoneyForeColor = IIf(dmoney >= 0, Color.FromArgb(0, 87, 255), Color.FromArgb(228, 90, 63))
        End If
    End Function

    ''' <summary>
    ''' SQL 문자열 값의 작은따옴표 처리
    ''' </summary>
    ''' <param name="value">SQL 문자열에 넣을 값</param>
    ''' <returns>작은따옴표를 두 번 쓴 문자열</returns>
    ''' <remarks></remarks>
    Private Function SqlText(ByVal value As Object) As String
        ' A null becomes "" and each quote is doubled: a'b becomes a''b, which reads back as a'b
        ' inside a quoted SQL literal.
        Return ("" & value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' 금융기관 인덱스로부터 금융기관 자료 조회
    ''' </summary>
    ''' <param name="idx"></param>
    ''' <param name="dRow">금융기관 조회값을 반환하는 DataRow변수</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DisplayOrganInfo(ByVal idx As String, ByRef dRow As DataRow) As Long
        Dim rs As Recordset = Nothing
        Dim strSQL As String
        Dim nRecordCount As Long = 0

        strSQL = "SELECT * FROM organinfo AS org LEFT JOIN ownerinfo AS own ON (org.owneridx=own.owneridx) "
        strSQL = strSQL & "WHERE org.organidx='" & SqlText(idx.ToString) & "'"

        ' If the query cannot be opened, 0 is returned and dRow is left untouched.
        If Not OpenReadOnlyRecord(ucMFile.MBookCon, rs, strSQL) Then
            Return 0
        End If

        dRow.Item("organname") = Trim("" & rs.Fields("organname").Value)
        dRow.Item("ownername") = Trim("" & rs.Fields("ownername").Value)
        dRow.Item("ownertype") = rs.Fields("ownertype").Value

        ' Returns the first record's organidx, after its trimmed names and owner type have been
        ' copied into dRow.
        nRecordCount = CLng(rs.Fields("organidx").Value)

        rs.Close()
        rs = Nothing

        DisplayOrganInfo = nRecordCount
    End Function

    ''' <summary>
    ''' 계정 종류 조회
    ''' </summary>
    ''' <param name="idx">계정 IDX</param>
    ''' <param name="isFavorite">즐겨찾기 포함 여부</param>
    ''' <param name="dRow">계정 종류 반환 배열</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DisplayAccountType(ByVal idx As Long, ByVal isFavorite As Boolean, ByRef dRow As DataRow) As Long
        Dim rs As Recordset = Nothing
        Dim strSQL As String
        Dim nRecordCount As Long = 0

        strSQL = "SELECT * FROM accounttype WHERE accounttypeidx=" & idx.ToString

        If Not OpenReadOnlyRecord(ucMFile.MBookCon, rs, strSQL) Then
            Return 0
        End If

        ' dispkey is "000" for favorites. Otherwise it is the part padded to two digits followed
        ' by the type: part 3 and type 1 give "031", and part 12 and type 1 give "121".
        dRow.Item("dispkey") = IIf(isFavorite, "000", Microsoft.VisualBasic.Right("0" & rs.Fields("accountpart").Value, 2) & rs.Fields("accounttype").Value)
        dRow.Item("accounttype") = rs.Fields("accounttype").Value
        dRow.Item("accountpartname") = Trim("" & rs.Fields("accountpartname").Value)
        dRow.Item("accounttypename") = Trim("" & rs.Fields("accounttypename").Value)
        dRow.Item("accountbiztype") = rs.Fields("accountbiztype").Value

        nRecordCount = CLng(rs.Fields("accounttypeidx").Value)

        rs.Close()
        rs = Nothing

        DisplayAccountType = nRecordCount
    End Function


#End Region

    ''' <summary>
    ''' 조회가 완료된 계좌 행의 정보 재지정
    ''' </summary>
    ''' <param name="idxs">조회된 account idx 문자열(','로 join된 문자열)</param>
    ''' <returns>성공 여부 반환</returns>
    ''' <remarks></remarks>
    Private Function RedrawRefreshRow(ByVal idxs As String) As Boolean
        Dim ldRow As DataRow
        Dim nRowHandle As Integer
        Dim rs As Recordset = New Recordset

        ' An empty list means there is nothing to redraw and counts as success.
        If idxs = "" Then Return True

        ' Uses the same column list and balance rules as DisplayData, limited to the given ids.
        Dim sqlstr As String = "SELECT acc.aiidx,acc.atidx,acctype.attype,acc.oiidx,org.oiname,acctype.atpartname,acctype.attype & acctype.atpart AS acctypepart,acc.ainame,acc.ainumber,own.owname,own.owtype,acc.airefreshmethod,"
        sqlstr = sqlstr & "CHOOSE(acc.airefreshmethod+1,'OFF','인증서','아이디','빠른조회') AS methodcaption,acc.airefreshterm,CHOOSE(acc.airefreshterm+1,'자동조회','1개월','3개월','6개월','올해','작년') AS termcaption," & vbCrLf
        sqlstr = sqlstr & "IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate) AS refreshdate,'' AS refreshdate1,'' AS refreshdate2,IIF(acc.airefreshmethod=0,0,1) AS refreshrun,"
        sqlstr = sqlstr & "SUM(IIF(ISNULL(trd.aiidx),0,IIF(trd.tilmoney<>0,trd.titotalmoney,-trd.titotalmoney))) AS [accountsum]" & vbCrLf
        sqlstr = sqlstr & "FROM (((((SELECT * FROM account WHERE aiidx IN(" & idxs & ")) AS acc)"
        sqlstr = sqlstr & " LEFT JOIN accounttype AS acctype ON acc.atidx=acctype.atidx)"
        sqlstr = sqlstr & " LEFT JOIN ownerinfo AS own ON (acc.owidx=own.owidx))" & vbCrLf
        sqlstr = sqlstr & " LEFT JOIN organinfo AS org ON (acc.oiidx=org.oiidx))"
        sqlstr = sqlstr & " LEFT JOIN ("
        sqlstr = sqlstr & "SELECT tlst.aiidx, tlst.tilmoney, tlst.tirmoney, tlst.titotalmoney" & vbCrLf
        sqlstr = sqlstr & "FROM (SELECT * FROM tradeinfo WHERE aiidx IN (" & idxs & "))  AS tlst LEFT JOIN account ON tlst.aiidx=account.aiidx" & vbCrLf
        sqlstr = sqlstr & "WHERE (account.atidx IN (10,20,21,22,23,24,25,26,27,41) AND (tlst.tidate BETWEEN #" & DateSerial(Year(Now), 1, 1).ToShortDateString & "# AND #" & CDate(DateSerial(Year(Now), 12, 31)).ToShortDateString & "#)) OR (account.atidx NOT IN (10,20,21,22,23,24,25,26,27,41))" & vbCrLf

        ' 2014.07.04 배당정보 처리
        sqlstr = sqlstr & "UNION ALL SELECT med.aiidx,med.mitotalmoney,med.mitotalmoney,med.mitotalmoney" & vbCrLf
        sqlstr = sqlstr & "FROM (SELECT * FROM account WHERE aiidx IN (" & idxs & ") AND atidx IN(28,40)) AS acc2" & vbCrLf
        sqlstr = sqlstr & "LEFT JOIN (SELECT * FROM medicareinfo WHERE aiidx IN (" & idxs & ") AND (midate BETWEEN #" & DateSerial(Year(Now), 1, 1).ToShortDateString & "# AND #" & CDate(DateSerial(Year(Now), 12, 31)).ToShortDateString & "#)) AS med ON acc2.aiidx=med.aiidx"

        sqlstr = sqlstr & ") AS trd ON acc.aiidx=trd.aiidx" & vbCrLf
        sqlstr = sqlstr & "GROUP BY "
        sqlstr = sqlstr & "acc.aiidx,acc.atidx,acctype.attype,acc.oiidx,org.oiname,acctype.atpartname,acctype.attype & acctype.atpart,acc.ainame,acc.ainumber,own.owname,own.owtype,"
        sqlstr = sqlstr & "acc.airefreshmethod,CHOOSE(acc.airefreshmethod+1,'OFF','인증서','아이디','빠른조회')," & vbCrLf
        sqlstr = sqlstr & "acc.airefreshterm,CHOOSE(acc.airefreshterm+1,'자동조회','1개월','3개월','6개월','올해','작년'),"
        sqlstr = sqlstr & "IIF(ISNULL(acc.airefreshdate),'',acc.airefreshdate),"
        sqlstr = sqlstr & "IIF(acc.airefreshmethod=0,0,1)"

        If Not OpenQueryRecord(ucMFile.MBookCon, rs, sqlstr) Then
            rs = Nothing
            Return False
        End If

        Dim strIDX As String = ""
        rs.MoveFirst()
        While Not rs.EOF
            ' Rows that are not currently in the view are skipped.
            nRowHandle = FindRowNumberByView(gvLists, "aiidx", rs.Fields("aiidx").Value)
            ldRow = gvLists.GetDataRow(nRowHandle)
            ' MoveNext has to come before Continue, or the loop would read the same record
            ' forever.
            If ldRow Is Nothing Then rs.MoveNext() : Continue While

            ' Only the period, its caption, the last refresh date and the balance are refreshed; a
            ' null balance becomes 0.
            ldRow.Item("airefreshterm") = rs.Fields("airefreshterm").Value
            ldRow.Item("termcaption") = rs.Fields("termcaption").Value
            ldRow.Item("refreshdate") = Trim("" & rs.Fields("refreshdate").Value)
            ldRow.Item("accountsum") = IIf(IsDBNull(rs.Fields("accountsum").Value), 0, rs.Fields("accountsum").Value)
            strIDX = ldRow.Item("aiidx")
            ' 2014.05.09 계좌 조회기간 변경
            If ldRow.Item("airefreshmethod") <> 0 Then Call RefeshDateCompute(ldRow.Item("airefreshterm"), ldRow.Item("refreshdate"), ldRow.Item("refreshdate1"), ldRow.Item("refreshdate2"))
            ' Commits the edits to the focused row so the grid shows the new values.
            gvLists.UpdateCurrentRow()
            rs.MoveNext()
        End While
        rs.Close()
        rs = Nothing

        ' The last redrawn id is announced as selected; if no row matched, this is "".
        RaiseEvent SelectedAccount(strIDX)

        ' False is returned only when the query could not be opened.
        Return True
    End Function

End Class
