' Shows accounts in one grid and the focused account's trades in another, then refreshes and saves
' them through a modal progress dialog. Loading starts a timer so the grids are filled after the
' form appears. While it is shown, the progress dialog held in frmProg raises RefreshStart,
' CurrentWorkEnd and DataSave back into this form. Per-account settings live in dlgRWorkLists,
' keyed by RINFOKEY plus the account index. dlgIsSaved tells the caller whether the whole save
' sequence finished.
Imports velraTra
Imports velreZa
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository

Imports sylaVio

Partial Public Class dlgTradeLists
    Inherits System.Windows.Forms.Form

    Public Property dlgRWorkLists As Dictionary(Of String, REFRESHINFO)
    Public Property dlgMFile As cMBFile
    Public Property dlgIsAutoRun As Boolean
    Public Property dlgIsSaved As Boolean

    Private Sub dlgTradeLists_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        SetFormImage()
        Me.tmrStart.Enabled = True
    End Sub

    ''' <summary>
    ''' The timer is disabled first so this setup runs once. Until m_IsNotRedraw is cleared below, a
    ''' True value makes rgBalancePos_EditValueChanged ignore value changes raised while the first
    ''' row is being shown.
    ''' </summary>
    Private Sub tmrStart_Tick(sender As Object, e As System.EventArgs) Handles tmrStart.Tick
        Me.tmrStart.Enabled = False

        CreateListTable()
        DisplayLists()

        If Me.gvLists.RowCount > 0 Then
            Me.gvLists.FocusedRowHandle = 0
            Me.gvLists.IsRowSelected(0)

            If DisplayTradeData(Me.gvLists.GetFocusedRowCellValue("accountidx")) = True Then
                ' Scrolls so the newest trades are visible: row count minus the number of rows
                ' that fit in the grid, plus 2. For example, with 50 rows, a height of 200 and a
                ' row height of 20, this gives 50 - 10 + 2 = 42.
                Me.gvTrade.TopRowIndex = Me.gvTrade.RowCount - (Me.gcTrade.Height \ Me.gvTrade.RowHeight) + 2
                DisplayMoney(Me.gvLists.GetFocusedRowCellValue("accountidx"))
            End If
            setFocusedIDXRow()
        End If

        m_IsNotRedraw = False

        ' With a single account, or in auto-run mode, the refresh starts at once, as if the button
        ' were clicked; the handler does not use its sender.
        If Me.gvLists.RowCount = 1 Or dlgIsAutoRun Then
            btRefresh_Click(btSave, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub btCancel_Click(sender As System.Object, e As System.EventArgs) Handles btClose.Click
        dlgIsSaved = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the progress dialog ends, and the frmProg event handlers below run
    ''' during that time. frmProg is reset to Nothing afterwards, so a new dialog is created for
    ''' each run.
    ''' </summary>
    Private Sub btRefresh_Click(sender As Object, e As EventArgs) Handles btRefresh.Click
        frmProg = New dlgProg
        frmProg.ProgMethod = 1
        frmProg.dlgUserID = Me.dlgMFile.MBookID
        frmProg.dlgWLists = MakeSheetsLists(dlgRWorkLists)
        frmProg.dlgAppPath = Me.dlgMFile.MBookImagePath
        frmProg.ShowDialog(Me)
        frmProg.Close()
        frmProg.Dispose()
        frmProg = Nothing
        DisplayFocusedRowData()
    End Sub

    Private Sub frmProg_RefreshStart(idx As Long) Handles frmProg.RefreshStart
        ' The event can arrive off the UI thread, so the call is re-posted through Invoke before
        ' touching the grid.
        If Me.InvokeRequired = True Then
            Dim d As New CB_RefreshStart(AddressOf frmProg_RefreshStart)
            Me.Invoke(d, idx)
            Exit Sub
        End If

        Dim ctr As Int32 = FindRowNumberByIDX(Me.gcLists.DataSource, "accountidx", idx)
        If ctr >= 0 Then
            Me.gvLists.FocusedRowHandle = ctr
            Me.gvLists.IsRowSelected(ctr)
            ' Keeps the account being refreshed three rows below the top; for example, for ctr =
            ' 10 the top row becomes 7.
            Me.gvLists.TopRowIndex = ctr - 3

        End If
    End Sub

    Private Sub frmProg_CurrentWorkEnd(idx As Long) Handles frmProg.CurrentWorkEnd
        Dim myWork As ScrapSheet
        myWork = frmProg.dlgWLists(idx, True)

        If frmProg.dlgWLists(idx, True).AccountIDX <> dlgRWorkLists(RINFOKEY & idx.ToString).riWorkList.AccountIDX Then
            MsgBox("?????")
        End If

        myWork = frmProg.dlgWLists(idx, True)
        ' A successful item gets a timestamp, is saved, and enables btSave. An exception while
        ' saving turns the item into a failure with error number -999 and the exception text.
        ' ListViewUpdate shows the item in either case.
        If myWork.IsSuccess = True Then
            Try
                myWork.RefreshDate = Format(Now, "yyyy-MM-dd HH:mm:ss")
                SaveNewData(myWork, frmProg)

                Me.btSave.Enabled = True
            Catch ex As Exception
                myWork.IsSuccess = False
                myWork.OnStatusMessage = ex.Message
                myWork.OnErrorNumber = -999
            Finally

            End Try
        End If

        ListViewUpdate(myWork)
    End Sub

    Private Sub rgBalancePos_EditValueChanged(sender As Object, e As System.EventArgs) Handles rgBalancePos.EditValueChanged
        If m_IsNotRedraw = True Then Exit Sub

        Dim key As Int32 = Me.gvLists.GetFocusedRowCellValue("accountidx")

        ' Uses the Dictionary indexer, so an account index with no matching RINFOKEY entry throws
        ' KeyNotFoundException.
        dlgRWorkLists(RINFOKEY + key.ToString).riWorkList.BalancePosition = Me.rgBalancePos.EditValue
    End Sub

    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            frmProg = New dlgProg
            ' Method 5 makes the progress dialog raise DataSave. The form then closes whether or
            ' not the save succeeded, and dlgIsSaved carries the outcome.
            frmProg.ProgMethod = 5
            frmProg.dlgAppPath = Me.dlgMFile.MBookImagePath
            frmProg.ShowDialog()
            frmProg.Close()
            frmProg.Dispose()
            frmProg = Nothing
        Catch ex As Exception
            frmProg.Close()
            frmProg.Dispose()
            frmProg = Nothing
        End Try

        ' A modal form is not disposed by Close, so the caller can still read dlgIsSaved.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs four steps in order, and any step returning False stops the sequence. As a result,
    ''' dlgIsSaved becomes True only when all four succeed. The progress dialog is hidden here after
    ''' a failure of the first or third step, and also on success.
    ''' </summary>
    Private Sub frmProg_DataSave() Handles frmProg.DataSave
        frmProg.ProgMSG = "신규 내역을 원장에 저장하는 중입니다."
        frmProg.ProgCurrentStep = 0
        If AddNewTradeON() = False Then
            frmProg.Hide()
            Exit Sub
        End If

        If MoveTradeLists(frmProg) = False Then
            Exit Sub
        End If

        If InsertBalanceMoney() = False Then
            frmProg.Hide()
            Exit Sub
        End If

        If ChangeSourceStatus(LCase(dlgMFile.ServiceName)) = False Then
            Exit Sub
        End If

        Me.dlgIsSaved = True
        frmProg.Hide()
    End Sub

    Private Sub gvLists_Click(sender As Object, e As System.EventArgs) Handles gvLists.Click
        Dim colname As String = mdGrid.GetClickColumnFldName(Me.gvLists, e)
        Dim rowHandle As Int32 = mdGrid.GetClickRowHandle(Me.gvLists, e)
        Dim rData As DataRow

        ' Row handles below -900 end the click with no effect. A click at handle -1 on the
        ' isrefresh column is also ignored.
        If rowHandle < -900 Then
            Exit Sub

        ElseIf rowHandle = -1 Then
            If colname = "isrefresh" Then
                Exit Sub
            End If
        End If
        rData = Me.gvLists.GetFocusedDataRow()

        If rData Is Nothing Then
            Exit Sub
        End If

        If colname = "isrefresh" Then
            Dim tmpC As Object
            tmpC = rData.Item("isrefresh")

            ' Toggles isrefresh between 0 and 1 through (x + 1) Mod 2, so 0 becomes 1 and 1
            ' becomes 0. A row holding -1 is never toggled.
            If tmpC = -1 Then
            Else
                rData.Item("isrefresh") = (rData.Item("isrefresh") + 1) Mod 2
                Me.gvLists.UpdateCurrentRow()
            End If
        End If

        If DisplayTradeData(rData.Item("accountidx")) = False Then

        Else
            Me.gvTrade.TopRowIndex = Me.gvTrade.RowCount - (Me.gcTrade.Height \ Me.gvTrade.RowHeight) + 2
            DisplayMoney(rData.Item("accountidx"))
        End If
        setFocusedIDXRow()
    End Sub

    Private Sub gvLists_CustomDrawCell(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles gvLists.CustomDrawCell
        Dim colName = e.Column.FieldName

        Select Case colName
            Case "status"
                e.Appearance.ForeColor = SetStatusColor(e, CStr(Me.gvLists.GetRowCellValue(e.RowHandle, "status")))
            Case "currentmoney"
                e.Appearance.ForeColor = GetCellColorMoney(e)
        End Select
    End Sub

    Private Sub gvTrade_Click(sender As Object, e As EventArgs) Handles gvTrade.Click
        Dim colname As String = mdGrid.GetClickColumnFldName(Me.gvTrade, e)
        Dim rowHandle As Int32 = mdGrid.GetClickRowHandle(Me.gvTrade, e)
        Dim rData As DataRow

        ' putIDX is static, so it keeps its value across clicks. It flips between 0 and 1 on each
        ' ischeck click at a negative row handle and is passed to UpdateInputDataRow. A click on a
        ' data row flips that row's ischeck and passes the row to UpdateInputList instead.
        Static putIDX As Integer = 0

        If rowHandle < -900 Then
            Exit Sub
        End If

        Select Case colname
            Case "ischeck"
                If rowHandle < 0 Then
                    putIDX = (putIDX + 1) Mod 2
                    UpdateInputDataRow(putIDX)
                Else
                    rData = Me.gvTrade.GetFocusedDataRow()
                    If rData Is Nothing Then
                        Exit Sub
                    End If
                    rData("ischeck") = (rData("ischeck") + 1) Mod 2
                    Me.gvTrade.UpdateCurrentRow()
                    UpdateInputList(rData)
                End If

                ' The balance is redisplayed for the focused account after either kind of ischeck
                ' change.
                DisplayMoney(Me.gvLists.GetFocusedRowCellValue("accountidx"))
            Case Else
        End Select
    End Sub
End Class
