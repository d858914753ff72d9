' Shows the accounts queued for online refresh and the transactions fetched for each one, inside a
' dialog built on DevExpress grids. CreateListTable must run before DisplayLists, because
' DisplayLists adds rows to the table that gcLists is bound to. For one account, DisplayTradeData
' checks the refresh status, queries the stored rows for the fetch period, binds them to gvTrade,
' and lets ReformTradeLists choose the column layout. DisplayMoney and ComputeMoney then total the
' checked rows into the balance labels. ListViewUpdate and MakeSheetsLists share the "isrefresh"
' column, which marks the accounts to fetch again.
Imports ADODB
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu

Imports velraTra
Imports sylaVio

Partial Public Class dlgTradeLists
    Inherits System.Windows.Forms.Form

#Region "변수선언"

#End Region

    ''' <summary>
    ''' Adds one row to the account grid for each REFRESHINFO in dlgRWorkLists, copying the display
    ''' fields from the entry and its work list.
    ''' </summary>
    Private Sub DisplayLists()

        Dim pTable As DataTable = gcLists.DataSource
        Dim pRow As DataRow

        With dlgRWorkLists.Values
            For ii As Integer = 0 To .Count - 1
                Dim pItem As REFRESHINFO = .ElementAtOrDefault(ii)
                pRow = pTable.NewRow()
                pRow("accountidx") = pItem.riWorkList.AccountIDX
                ' Keeps the entry's position in the enumeration of dlgRWorkLists.Values, not its
                ' account index.
                pRow("infoidx") = ii
                ' An account still being fetched gets -1 and any other gets 1. MakeSheetsLists
                ' collects only rows equal to 1, so running work is never queued again.
                pRow("isrefresh") = IIf(Not pItem.riWorkList.RefreshStatus = ScrapSheet.enmStatus.enm_Working, 1, -1)
                pRow("accounttype") = pItem.riAccountTypeName
                pRow("accountpart") = pItem.riAccountPartName
                pRow("organname") = pItem.riWorkList.Account5
                pRow("accountname") = pItem.riAccountName
                pRow("ownername") = pItem.riWorkList.Owner4
                pRow("lastdate") = pItem.riWorkList.RefreshDate
                pRow("currentmoney") = pItem.riWorkList.Account6
                pRow("status") = ""
                pRow("newcount") = 0
                ' Only bank and business accounts get a balance view flag of 1.
                pRow("viewbalance") = IIf(pItem.riAccountType = enmAccountType.ecBank Or pItem.riAccountType = enmAccountType.ecBusiness, 1, 0)

                pTable.Rows.Add(pRow)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Fills the trade grid for the entry stored under RINFOKEY plus iIDX. It returns False when
    ''' the fetch failed, the query yields no table, or the column layout step fails. Otherwise the
    ''' result comes from ReformTradeLists.
    ''' </summary>
    Private Function DisplayTradeData(ByVal iIDX As Integer) As Boolean

        Dim pWorkList As velraTra.ScrapSheet
        Dim pTable As New DataTable("tlists")
        Dim sSQL As String
        Dim sKey As String

        sKey = RINFOKEY & iIDX.ToString

        ' Unbinds the grid and drops its columns first, so a failed lookup leaves an empty grid
        ' instead of the previous account's rows.
        gcTrade.DataSource = Nothing
        gvTrade.Columns.Clear()

        Dim rInfo As REFRESHINFO = dlgRWorkLists.Item(sKey)
        pWorkList = rInfo.riWorkList
        ' For the Error and Working statuses, only a negative numeric status shows the error. Any
        ' other status value falls through and displays whatever rows are already stored.
        If pWorkList.RefreshStatus = ScrapSheet.enmStatus.enm_Error Or pWorkList.RefreshStatus = ScrapSheet.enmStatus.enm_Working Then
            If 0 > pWorkList.RefreshStatus Then
                Display_Error(pWorkList)
                Return False
            End If
        ElseIf pWorkList.RefreshStatus = ScrapSheet.enmStatus.enm_End And Not pWorkList.IsSuccess Then
            Display_Error(pWorkList)
            Return False
        End If

        ' Date1 and Date2 bound the label here and every BETWEEN range below, so the label and the
        ' rows always show the same period.
        lblRefreshTerm.Text = "※ 조회기간 : " & CDate2(pWorkList.Date1) & " ~ " & CDate2(pWorkList.Date2)

        ' The fetch type picks the source table. The two medical-expense types read medicareinfo,
        ' the KB print type reads medicineinfo, and all others read the trade tables.
        Select Case CInt(pWorkList.RefreshType1)
            Case velreZa.enmScrapType.ecMonthFromMoneyAss102_AWoori_Exp, velreZa.enmScrapType.ecMOnthFromMoneyAss_Aus_Exp

                sSQL = "SELECT "
                sSQL &= MakeSelectClause(dlgMFile.ServiceName, rInfo.riAccountType, rInfo.riAccountPart)
                sSQL &= ",'medicareinfo' AS tblname" & vbCrLf

                ' The aiidx key is InETC1, with single quotes doubled for the SQL literal, then
                ' "_" and the account index. For example, "O'K" and 7 give 'O''K_7'. The #
                ' delimiters are the Jet/Access date literal form.
                sSQL &= "FROM medicareinfo " _
                    & "WHERE aiidx='" & Replace(pWorkList.InETC1, "'", "''") & "_" & pWorkList.AccountIDX.ToString _
                    & "' AND (mipaydate BETWEEN #" & CDate2(pWorkList.Date1) & "# AND #" & CDate2(pWorkList.Date2) & "#)" & vbCrLf
                sSQL &= "ORDER BY mipaydate,mitype,midoedate"
            Case velreZa.enmScrapType.ecMonthFromMBPrint_KB_Exp
                sSQL = "SELECT "
                sSQL &= MakeSelectClause(dlgMFile.ServiceName, rInfo.riAccountType, rInfo.riAccountPart)
                sSQL &= ",'medicineinfo' AS tblname" & vbCrLf
                sSQL &= "FROM medicineinfo " _
                    & "WHERE aiidx='" & Replace(pWorkList.InETC1, "'", "''") & "_" & pWorkList.AccountIDX.ToString _
                    & "' AND (mcenterdate BETWEEN #" & CDate2(pWorkList.Date1) & "# AND #" & CDate2(pWorkList.Date2) & "#)"
            Case Else
                sSQL = "SELECT "
                sSQL &= MakeSelectClause(dlgMFile.ServiceName, rInfo.riAccountType, rInfo.riAccountPart)
                sSQL &= ",'tradeinfoon' AS tblname" & vbCrLf

                ' Rows come from both tradeinfoon and tradeinfotmp through UNION ALL, so
                ' duplicates across the two tables are kept. The literal tblname column records
                ' which table each row came from.
                sSQL &= "FROM tradeinfoon " _
                    & "WHERE aiidx='" & Replace(pWorkList.InETC1, "'", "''") & "_" & pWorkList.AccountIDX.ToString _
                    & "' AND (tidate BETWEEN #" & CDate2(pWorkList.Date1) & "# AND #" & CDate2(pWorkList.Date2) & "#)" & vbCrLf

                ''20100107
                sSQL &= "UNION ALL "

                sSQL &= "SELECT "
                sSQL &= MakeSelectClause(dlgMFile.ServiceName, rInfo.riAccountType, rInfo.riAccountPart)
                sSQL &= ",'tradeinfotmp' AS tblname" & vbCrLf

                sSQL &= "FROM tradeinfotmp " _
                    & "WHERE aiidx='" & Replace(pWorkList.InETC1, "'", "''") & "_" & pWorkList.AccountIDX.ToString _
                    & "' AND (tidate BETWEEN #" & CDate2(pWorkList.Date1) & "# AND #" & CDate2(pWorkList.Date2) & "#)" & vbCrLf

                ' The ORDER BY applies to the whole union, and its columns depend on the account
                ' type and part.
                sSQL &= "ORDER BY " & MakeQueryOrderBy(rInfo.riAccountType, rInfo.riAccountPart)

        End Select

        ' A table left without columns means the query failed. The grid then stays empty.
        If GridDataBound(dlgMFile.MBookCon, pTable, sSQL) = 0 AndAlso pTable.Columns.Count = 0 Then
            Return False
        End If


        ' PopulateColumns builds grid columns from the result table. The ReformTradeLists call at
        ' the end then sets their headers.
        gcTrade.DataSource = pTable
        gvTrade.PopulateColumns()


        ' Account6 and Account7 are shown with thousands separators and no decimals.
        lblCurMoney.Text = Format(pWorkList.Account6, "###,###,###,##0")
        lblOnLineMoney.Text = Format(pWorkList.Account7, "###,###,###,##0")
        ' BalancePosition is used directly as the radio group index, so it must be a valid item
        ' position.
        rgBalancePos.SelectedIndex = pWorkList.BalancePosition

        Return ReformTradeLists(rInfo.riAccountType, rInfo.riAccountPart)

    End Function

    '20100107
    Private Function ReformTradeLists(ByVal iAcctype As Integer, ByVal iAccPart As Integer) As Boolean

        ' Balance is visible by default. Cash, medicare and unrecognised account types hide it,
        ' and cash and unknown types also reset the balance position to 0.
        gbBalance.Visible = True

        Select Case iAcctype
            Case enmAccountType.ecCash
                gbBalance.Visible = False
                ' Cash accounts use the bank column layout.
                rgBalancePos.EditValue = 0
                Return SetColumnHeader_Bank()
            Case enmAccountType.ecMedicare
                gbBalance.Visible = False
                ' Each medicare sub-type maps to a numbered header layout, and several sub-types
                ' share one. Unlisted sub-types fall back to the business layout.
                Select Case iAccPart
                    Case enMedicareType.ecHealthCare_Su
                        Return SetColumnHeader_63()
                    Case enMedicareType.ecHITA
                        Return SetColumnHeader_62()
                    Case enMedicareType.ecNEIS
                        Return SetColumnHeader_63()
                    Case enMedicareType.ecCategory
                        Return SetColumnHeader_64()
                    Case enMedicareType.ecWonho
                        Return SetColumnHeader_65()
                    Case enMedicareType.ecHealthCare_Bucheong
                        Return SetColumnHeader_64()
                    Case enMedicareType.ecHealthCare_Gae
                        Return SetColumnHeader_65()
                    Case enMedicareType.ecAUSBank
                        Return SetColumnHeader_68()
                    Case enMedicareType.ecKBExpense
                        Return SetColumnHeader_69()
                    Case enMedicareType.ecKBClinic
                        Return SetColumnHeader_610()
                    Case enMedicareType.ecKBCard_Exp
                        Return SetColumnHeader_69()
                    Case enMedicareType.ecAUSCard
                        Return SetColumnHeader_68()
                    Case Else
                        Return SetColumnHeader_Biz()
                End Select
            Case enmAccountType.ecCard
                Return SetColumnHeader_Card()
            Case enmAccountType.ecBank
                Return SetColumnHeader_Bank()
            Case enmAccountType.ecBusiness
                Return SetColumnHeader_Bank()
            Case Else
                gbBalance.Visible = False
                rgBalancePos.EditValue = 0
                Return SetColumnHeader_Bank()
        End Select

    End Function

    ''' <summary>
    ''' Scrolls the trade grid to its end and focuses and selects the last row. It always returns
    ''' True.
    ''' </summary>
    Private Function setFocusedIDXRow() As Boolean

        gvTrade.FocusedRowHandle = -1
        gvTrade.ClearSelection()

        ' The top row is the row count minus the rows that fit in the grid, minus 3. For example,
        ' 100 rows in a 400-pixel grid with 20-pixel rows gives 100 - 20 - 3 = 77.
        gvTrade.TopRowIndex = gvTrade.RowCount - (gcTrade.Height \ gvTrade.RowHeight) - 3
        ' With no rows this becomes -1, the same "no focused row" value set above.
        gvTrade.FocusedRowHandle = gvTrade.RowCount - 1
        gvTrade.SelectRow(gvTrade.FocusedRowHandle)
        gvTrade.Focus()
        Return True

    End Function

    ''' <summary>
    ''' Fills the four money labels for the given entry. Each label's Tag holds the unformatted
    ''' number, because Val stops reading at the first comma in the formatted Text.
    ''' </summary>
    Private Function DisplayMoney(ByVal iIDX As Integer) As Boolean

        Dim sKey As String = RINFOKEY & iIDX.ToString
        Select Case dlgRWorkLists(sKey).riAccountType

            Case enmAccountType.ecCard

                ' For cards, the new amount is the negated sum of tirmoney over the checked rows.
                ' Online and balance are shown as 0.
                lblNewMoney.Tag = ComputeMoney(enmComputeMoney.ecReTotalMoney).ToString
                lblNewMoney.Text = Format(Val(lblNewMoney.Tag), "###,###,###,##0")

                lblCurMoney.Text = Format(Me.dlgRWorkLists(sKey).riWorkList.Account6, "###,###,###,##0")

                lblCurMoney.Tag = Me.dlgRWorkLists(sKey).riWorkList.Account6.ToString

                lblOnLineMoney.Text = "0"
                lblOnLineMoney.Tag = "0"


                lblBalanceMoney.Text = "0"
                lblBalanceMoney.Tag = "0"

            Case enmAccountType.ecMedicare

                ' Medicare entries show zero everywhere. The Tags get the number 0 rather than the
                ' string "0".
                lblNewMoney.Text = "0"
                lblNewMoney.Tag = 0

                lblCurMoney.Text = "0"
                lblCurMoney.Tag = 0

                lblOnLineMoney.Text = "0"
                lblOnLineMoney.Tag = 0

                lblBalanceMoney.Text = "0"
                lblBalanceMoney.Tag = 0

            Case Else

                ' For other types, the new amount is tilmoney minus tirmoney, summed over the
                ' checked rows.
                lblNewMoney.Tag = ComputeMoney(enmComputeMoney.ecTotalMoney).ToString
                lblNewMoney.Text = Format(Val(lblNewMoney.Tag), "###,###,###,##0")

                lblCurMoney.Text = Format(Me.dlgRWorkLists(sKey).riWorkList.Account6, "###,###,###,##0")
                lblCurMoney.Tag = Me.dlgRWorkLists(sKey).riWorkList.Account6.ToString


                lblOnLineMoney.Text = Format(Me.dlgRWorkLists(sKey).riWorkList.Account7, "###,###,###,##0")
                lblOnLineMoney.Tag = Me.dlgRWorkLists(sKey).riWorkList.Account7.ToString


                ' Balance = online - current - new. For example, 1,000 online, 700 current and 200
                ' new give a balance of 100.
                lblBalanceMoney.Text = Format(Val(lblOnLineMoney.Tag) - Val(lblCurMoney.Tag) - Val(lblNewMoney.Tag), "###,###,###,##0")
                lblBalanceMoney.Tag = Val(lblOnLineMoney.Tag) - Val(lblCurMoney.Tag) - Val(lblNewMoney.Tag)

        End Select


        Return True

    End Function

    ''' <summary>
    ''' Totals the rows of the bound trade table whose "ischeck" is true. The ecReTotalMoney mode
    ''' subtracts tirmoney, and any other mode adds tilmoney minus tirmoney.
    ''' </summary>
    Private Function ComputeMoney(ByVal iType As Integer) As Double

        Dim pTable As DataTable = gcTrade.DataSource
        Dim pRow As DataRow
        Dim dTotalMoney As Double = 0

        Select Case iType
            Case enmComputeMoney.ecReTotalMoney
                For ii As Integer = 0 To pTable.Rows.Count - 1
                    pRow = pTable.Rows(ii)
                    ' Rows left unchecked are skipped in both modes, so an all-unchecked or empty
                    ' table returns 0.
                    If Not pRow("ischeck") Then
                        Continue For
                    End If
                    dTotalMoney -= pRow("tirmoney")
                Next
            Case Else
                For ii As Integer = 0 To pTable.Rows.Count - 1
                    pRow = pTable.Rows(ii)
                    If Not pRow("ischeck") Then
                        Continue For
                    End If
                    dTotalMoney += pRow("tilmoney") - pRow("tirmoney")
                Next
        End Select

        Return dTotalMoney
    End Function

    ''' <summary>
    ''' Updates one account row after its fetch finishes. A call from a worker thread is re-sent to
    ''' the UI thread through Invoke, which waits for it to complete.
    ''' </summary>
    Private Sub ListViewUpdate(ByRef pList As velraTra.ScrapSheet)

        If Me.InvokeRequired Then
            Dim d As New CB_ListViewUpdate(AddressOf ListViewUpdate)
            Me.Invoke(d, New Object() {pList})
        Else
            Dim iRow As Integer
            Dim pRow As DataRow

            ' The row is matched on accountidx. An account that is not in the list is ignored.
            iRow = FindRowNumberByIDX(gcLists.DataSource, "accountidx", pList.AccountIDX)
            If 0 > iRow Then Exit Sub
            pRow = gvLists.GetDataRow(iRow)

            ' On success, the balance comes from Account7 and the new-row count from OutData1.
            ' "isrefresh" becomes 0 so the account is not fetched again.
            If pList.IsSuccess Then
                pRow("currentmoney") = pList.Account7
                pRow("isrefresh") = 0
                pRow("status") = "성공"
                pRow("lastdate") = pList.RefreshDate
                pRow("newcount") = pList.OutData1
            Else
                ' On failure, "isrefresh" becomes 1, so the next MakeSheetsLists call queues this
                ' account again.
                pRow("isrefresh") = 1
                pRow("status") = "실패"
            End If

            gvLists.UpdateCurrentRow()
        End If
    End Sub

    ''' <summary>
    ''' Builds the batch of work lists to fetch from the entries whose grid row has "isrefresh" = 1.
    ''' Each work list is keyed by its account index.
    ''' </summary>
    Private Function MakeSheetsLists(ByRef pRInfos As Dictionary(Of String, REFRESHINFO)) As ScrapSheets
        Dim pResult As New ScrapSheets
        Dim pList As velraTra.ScrapSheet
        Dim iRow As Integer
        Dim pRow As DataRow

        With pRInfos.Values
            For ii As Integer = 0 To .Count - 1
                pList = .ElementAtOrDefault(ii).riWorkList
                iRow = FindRowNumberByIDX(gcLists.DataSource, "accountidx", pList.AccountIDX)
                If 0 > iRow Then Continue For
                pRow = gvLists.GetDataRow(iRow)
                If pRow("isrefresh") = 1 Then
                    ' For a list that had already finished, its stored temporary trades are
                    ' cleared before the fetch is repeated.
                    If pList.RefreshStatus = ScrapSheet.enmStatus.enm_End Then
                        ClearTradeTemp(pList.AccountIDX)
                    End If
                    ' Clearing the store and setting Ready resets the sheet, so it runs as a new
                    ' fetch.
                    pList.ScrapDataStore.Clear()
                    pList.RefreshStatus = ScrapSheet.enmStatus.enm_Ready
                    pResult.Add(pList, CInt(pList.AccountIDX))
                End If
            Next
        End With
        Return pResult

    End Function


    ''' <summary>
    ''' Loads the icon, title banner and button images from the image folder. Each button's Tag
    ''' names its image base, and "_up" is the resting state.
    ''' </summary>
    Private Sub SetFormImage()
        Me.Icon = New System.Drawing.Icon(dlgMFile.MBookImagePath & "/service.ico")

        Me.Text = "온라인 내역 조회"
        pnTitle.BackgroundImage = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/img_title.png")

        btRefresh.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & btRefresh.Tag & "_up.png")
        btSave.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & btSave.Tag & "_up.png")
        btClose.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & btClose.Tag & "_up.png")

    End Sub

    ''20090807
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseDown, btClose.MouseDown, btRefresh.MouseDown
        ' The mouse handlers below swap in the "_dn", "_up" or "_in" image named by the button's
        ' Tag. The members are reached through late binding on sender.
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & sender.tag & "_dn.png")
        ' Disposing the replaced image releases its GDI handle and the file lock that
        ' Image.FromFile holds.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btSave.MouseUp, btClose.MouseUp, btRefresh.MouseUp
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseIn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.MouseEnter, btClose.MouseEnter, btRefresh.MouseEnter
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & sender.tag & "_in.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseOut(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.MouseLeave, btClose.MouseLeave, btRefresh.MouseLeave
        Dim oldImage As System.Drawing.Image = sender.Appearance.Image
        sender.Appearance.Image = System.Drawing.Image.FromFile(dlgMFile.MBookImagePath & "/refresh/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Creates the 13-column table behind the account grid, binds it, and lets
    ''' SetColumnHeader_Lists set the headers. The column names must match the ones written by
    ''' DisplayLists, ListViewUpdate and MakeSheetsLists.
    ''' </summary>
    Private Function CreateListTable() As Boolean

        Dim pTable As New DataTable("accountlists")
        Dim pColumns(13 - 1) As DataColumn
        pColumns(0) = NewDataColumn("accountidx", "idx", "System.Int32")
        pColumns(1) = NewDataColumn("isrefresh", "조회", "System.Int16")
        pColumns(2) = NewDataColumn("accountpart", "분류", "System.String")
        pColumns(3) = NewDataColumn("accounttype", "장부구분", "System.String")

        pColumns(4) = NewDataColumn("organname", "기관명", "System.String")
        pColumns(5) = NewDataColumn("accountname", "장부이름", "System.String")
        pColumns(6) = NewDataColumn("ownername", "소유자", "System.String")
        pColumns(7) = NewDataColumn("lastdate", "최종조회일", "System.String")

        pColumns(8) = NewDataColumn("currentmoney", "잔액", "System.Double")

        pColumns(9) = NewDataColumn("status", "상태", "System.String")
        pColumns(10) = NewDataColumn("newcount", "신규", "System.Int32")

        pColumns(11) = NewDataColumn("viewbalance", "보기", "System.Int16")
        pColumns(12) = NewDataColumn("infoidx", "info", "System.Int16")

        ' BeginInit and EndInit wrap the column setup so the table is initialised as one unit.
        pTable.BeginInit()
        pTable.Columns.AddRange(pColumns)
        pTable.EndInit()

        Me.gcLists.DataSource = pTable
        Me.gvLists.PopulateColumns()

        Return SetColumnHeader_Lists()

    End Function

    ''' <summary>
    ''' Returns the ORDER BY column list for the trade tables. Every case sorts by date and then
    ''' tiorder, and titime sits between them except for the HITA, category and Bucheong medicare
    ''' sub-types.
    ''' </summary>
    Private Function MakeQueryOrderBy(ByVal iAccountType As Integer, ByVal iAccountPart As Integer) As String

        Select Case iAccountType
            Case enmAccountType.ecMedicare
                Select Case iAccountPart
                    Case enMedicareType.ecHITA
                        Return "tidate,tiorder"
                    Case enMedicareType.ecCategory
                        Return "tidate,tiorder"
                    Case enMedicareType.ecHealthCare_Bucheong
                        Return "tidate,tiorder"
                    Case Else
                        Return "tidate,titime,tiorder"
                End Select
        End Select

        Return "tidate,titime,tiorder"

    End Function

End Class
