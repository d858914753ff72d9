' Hosts an account selector, a date-range selector, an insurance-type combo and two trade list
' controls, and shows the current account's trades in one of the two lists. ShowData passes the
' book's connection and ID to the selector, hands ucMFile to both lists, then starts tmrStart; the
' tick restores the saved account and ends the first-load phase. Account, term and insurance-type
' changes all end in ShowFormData, which picks a list through IsCommonFormType. Add and batch-edit
' dialogs are opened for ucTCLists, and rows they produce go back into it.
Imports sylaVio

Public Class ucTradeMain
    Public Event ChangedAccount(ByVal idx As String)
    Public Event ChangedInsuType(ByVal idx As Integer)
    Public Event ChangedTradeIDX(ByVal idx As String)

    Public Property ucMFile As cMBFile
    Public Property ucAccountIDX As String = ""
    Public Property ucSelectTradeIDX As String = ""
    Public Property ucInsuTypeIndex As Integer = 0

    ''' <summary>
    ''' Stays True until the first tmrStart tick; until then insurance-type changes are ignored and
    ''' the display term is not written to the database.
    ''' </summary>
    Dim m_IsFirstLoad As Boolean = True

    ''' <summary>
    ''' ucMFile must be set before this is called. The saved account is not selected here but on the
    ''' timer tick, so selection waits until the control has finished its current processing. Always
    ''' returns True.
    ''' </summary>
    Public Function ShowData() As Boolean
        ucAccountSelect.ucCon = ucMFile.MBookCon
        ucAccountSelect.ucUID = ucMFile.MBookID
        ucAccountSelect.LoadAccountLists()
        ucTCLists.ucMFile = ucMFile
        ucTSLists.ucMFile = ucMFile
        tmrStart.Enabled = True
        Return True
    End Function

    Private Sub tmrStart_Tick(sender As System.Object, e As System.EventArgs) Handles tmrStart.Tick
        ' The timer is turned off first so the tick runs only once. The saved account is assigned
        ' while m_IsFirstLoad is still True, so anything that assignment triggers runs in
        ' first-load mode.
        tmrStart.Enabled = False
        ucAccountSelect.ucSelectIDX = ucAccountIDX
        m_IsFirstLoad = False
    End Sub

    'treat account name and tradelist
    Private WithEvents frmInput As dlgCommImput
    Private Sub ucTCLists_ShowTListAddForm(ByVal AccountIDX As String, ByVal iAccountType As Integer, ByVal iAccountPart As Integer, ByRef dRow As System.Data.DataRow) Handles ucTCLists.ShowTListAddForm
        Dim diRet As DialogResult

        frmInput = New dlgCommImput
        frmInput.dlgMFile = ucMFile
        ' The account name and index come from the selector's current row, not from the AccountIDX
        ' argument.
        frmInput.dlgAccountName = ucAccountSelect.ucReadSelectRowValue("ainame")
        frmInput.dlgAccountIDX = ucAccountSelect.ucReadSelectRowValue("aiidx")
        frmInput.dlgAccountType = iAccountType
        frmInput.dlgAccountPart = iAccountPart
        frmInput.dlgDataRow = dRow
        diRet = frmInput.ShowDialog(Me)
        frmInput.Close()

        frmInput = Nothing
    End Sub

    Private Sub ucTCLists_ShowTListMultiEdit(ByVal AccountIDX As String, ByVal iAccountType As Integer, ByVal iAccountPart As Integer, iItemUpperIDX As Integer, ByRef dRows As System.Data.DataRow(), ByRef IsEdited As Boolean) Handles ucTCLists.ShowTListMultiEdit
        Dim frmBatch As dlgBatchEdit = New dlgBatchEdit
        Dim diRet As DialogResult

        frmBatch.dlgMFile = ucMFile
        frmBatch.dlgAccountName = ucAccountSelect.ucReadSelectRowValue("ainame")
        frmBatch.dlgAccountIDX = ucAccountSelect.ucReadSelectRowValue("aiidx")
        frmBatch.dlgAccountType = iAccountType
        frmBatch.dlgAccountPart = iAccountPart
        frmBatch.dlgDataRows = dRows
        frmBatch.dlgItemType = iItemUpperIDX
        diRet = frmBatch.ShowDialog(Me)
        ' IsEdited comes from the dialog's own saved flag, whatever button closed it.
        IsEdited = frmBatch.dlgIsDataSaved
        frmBatch.Close()
        frmBatch.Dispose()

        frmBatch = Nothing
    End Sub
    ''' <summary>
    ''' Rows added or edited in the modal dialog are passed straight into ucTCLists while the dialog
    ''' is still open.
    ''' </summary>
    Private Sub frmInput_DataAdd(ByRef OutDataRow As System.Data.DataRow) Handles frmInput.DataAdd
        ucTCLists.ucDataAdd(OutDataRow)
    End Sub
    Private Sub frmInput_DataEdit(ByRef OutDataRow As System.Data.DataRow) Handles frmInput.DataEdit
        ucTCLists.ucDataEdit(OutDataRow)
    End Sub

    '======================================================================================================================================================
    '계정이동시 계정과 날자를 읽기위한 procedure
    '======================================================================================================================================================
    Private Sub ucAccountSelect_AccountListChanged(iAccountIDX As String, iDisplayIDX As Integer) Handles ucAccountSelect.AccountListChanged
        If ucAccountSelect.ucSelectIDX = "" Then Exit Sub

        ' Account parts 9 and 11 use the insurance-type combo, which gets back the last chosen
        ' index; for every other part it is hidden.
        If CInt(Val(ucAccountSelect.ucReadSelectRowValue("atpart"))) = 9 Or CInt(Val(ucAccountSelect.ucReadSelectRowValue("atpart"))) = 11 Then
            cmbInsuType.Visible = True
            lblInsuType.Visible = True
            lblInsuType2.Visible = True
            cmbInsuType.SelectedIndex = ucInsuTypeIndex
        Else
            cmbInsuType.Visible = False
            lblInsuType.Visible = False
            lblInsuType2.Visible = False
        End If

        ucAccountIDX = iAccountIDX
        ' If the term index already matches, the data is reloaded here. Otherwise only the new
        ' term is assigned, and the reload is left to ucDateSelect_DateChanged if the selector
        ' raises it.
        If ucDateSelect.ucTermIndex = iDisplayIDX Then
            ShowFormData()
        Else
            ucDateSelect.ucTermIndex = iDisplayIDX
        End If
        RaiseEvent ChangedAccount(iAccountIDX)
    End Sub
    Private Sub cmbInsuType_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbInsuType.SelectedValueChanged
        If m_IsFirstLoad = True Then Exit Sub
        ucInsuTypeIndex = cmbInsuType.SelectedIndex
        ShowFormData()
        RaiseEvent ChangedInsuType(ucInsuTypeIndex)
    End Sub


    Private Sub ucDateSelect_DateChanged(iSelectIDX As Integer, strDate1 As String, strDate2 As String) Handles ucDateSelect.DateChanged
        If ucDateSelect.ucTermIndex = -1 Then Exit Sub
        ' The chosen term is saved as the account's aidisplayterm only after the first load, and
        ' only when it is not 26 and differs from the stored value. For example, stored 3 and
        ' picked 5 gives UPDATE account SET aidisplayterm=5 for that aiidx, with single quotes
        ' doubled, and the selector's copy is updated too.
        If m_IsFirstLoad = False AndAlso iSelectIDX <> 26 AndAlso CInt(Val(ucAccountSelect.ucReadSelectRowValue("aidisplayterm"))) <> iSelectIDX Then
            mdDB.ExecuteNonQuery(ucMFile.MBookCon, "UPDATE account SET aidisplayterm=" & iSelectIDX.ToString() & " WHERE aiidx='" & Replace(ucAccountSelect.ucSelectIDX, "'", "''") & "'", "표시기간 저장")

            ucAccountSelect.SetNewDisplayTerm(iSelectIDX)
        End If
        ShowFormData(True)
    End Sub

    ''' <summary>
    ''' Leaves dtDate as the selector passed it in.
    ''' </summary>
    Private Sub ucDateSelect_GetFirstTradeDate(ByRef dtDate As System.DateTime) Handles ucDateSelect.GetFirstTradeDate

    End Sub

    ''' <summary>
    ''' Returns True without loading when no account is selected, no term is set, or the insurance
    ''' combo is visible with nothing chosen. Otherwise it returns the ShowData result of the list
    ''' it shows.
    ''' </summary>
    Private Function ShowFormData(Optional IsDateChanged As Boolean = False) As Boolean
        Dim iAccountType As Integer
        Dim iAccountPart As Integer

        If ucAccountSelect.ucSelectIDX = "" Then Return True
        If ucDateSelect.ucTermIndex = -1 Then Return True

        If cmbInsuType.Visible = True AndAlso cmbInsuType.SelectedIndex = -1 Then Return True
        ' Val turns a missing or non-numeric value into 0, and type 0 counts as a common form.
        iAccountType = Val(ucAccountSelect.ucReadSelectRowValue("attype"))
        iAccountPart = Val(ucAccountSelect.ucReadSelectRowValue("atpart"))
        ' Mono lays out only visible anchored controls, so a hidden list keeps a stale size; both
        ' lists take their anchored bounds (3 px margins) before one is shown.
        ucTCLists.Bounds = New Rectangle(3, ucTCLists.Top, Width - 6, Height - ucTCLists.Top - 3) : ucTSLists.Bounds = ucTCLists.Bounds

        ' Only one list is visible at a time. ucTCLists also receives the date-change flag, and
        ' ucTSLists gets the insurance type from the combo's EditValue.
        If IsCommonFormType(iAccountType, iAccountPart) = True Then
            ucTCLists.ucAccountIDX = ucAccountSelect.ucSelectIDX
            ucTCLists.ucAccountType = iAccountType
            ucTCLists.ucAccountPart = iAccountPart
            ucTCLists.ucFocusIDX = ucSelectTradeIDX
            ucTCLists.ucDate1 = ucDateSelect.ucDate1
            ucTCLists.ucDate2 = ucDateSelect.ucDate2

            ucTCLists.Visible = True
            ucTSLists.Visible = False
            ucTCLists.gvLists.Focus()

            Return ucTCLists.ShowData(IsDateChanged)
        Else
            ucTSLists.ucAccountIDX = ucAccountSelect.ucSelectIDX
            ucTSLists.ucAccountType = iAccountType
            ucTSLists.ucAccountPart = iAccountPart
            ucTSLists.ucDate1 = ucDateSelect.ucDate1
            ucTSLists.ucDate2 = ucDateSelect.ucDate2
            ucTSLists.ucMedicareType = cmbInsuType.EditValue
            ucTSLists.ucFocusIDX = ucSelectTradeIDX

            ucTCLists.Visible = False
            ucTSLists.Visible = True
            ucTSLists.gvLists.Focus()

            Return ucTSLists.ShowData()
        End If
    End Function

    ''' <summary>
    ''' Only type 6 is split: parts 1, 2, 4 and 6 return True, and any other part returns False. For
    ''' example, type 6 with part 9 goes to ucTSLists, while type 2 with any part goes to ucTCLists.
    ''' </summary>
    Private Function IsCommonFormType(iAccountType As Integer, iAccountPart As Integer) As Boolean
        If iAccountType = 6 Then
            Select Case iAccountPart
                Case 1, 2
                    Return True
                Case 4, 6
                    Return True
                Case Else
                    Return False
            End Select
        Else
            Return True
        End If
    End Function
End Class
