' Part of a dialog for entering or editing one trade record: it loads a row from the tradeinfo
' table or from a DataRow into editors, collects the editors back into a DataRow, and writes that
' row to the database through an ADODB recordset. InitItems must run before values are shown or
' read, because the item lookup's data table supplies both the selectable keys and the names that
' getFormData copies into the row. SaveData drives a save: getFormData fills the row, a new trade
' key is issued when the row has none, and UpdateTradeLists writes it. The dialog's DataAdd or
' DataEdit event is raised only after that write succeeds.
Imports System.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports brarovanAccount
Imports sylaVio
Imports telviVo
Imports MyTaxBookCashBill
Imports DevExpress.XtraEditors
Imports MyTaxBookBizNumber
Imports ADODB


Partial Public Class dlgCommImput
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefixing text fields with "" turns a DBNull cell into an empty string before it reaches a
    ''' text editor. Date and money cells are assigned as they are, and txtAddFile.Tag holds the
    ''' attachment flag rather than showing it. Returns True in every case.
    ''' </summary>
    Private Function DisplayDataFromRow(ByRef dRow As DataRow) As Boolean


        txtDate.EditValue = dRow.Item("tidate")
        txtTime.EditValue = "" & dRow.Item("titime")
        glueItem.EditValue = "" & dRow.Item("ilidx")
        txtRemark.EditValue = "" & dRow.Item("tiremark")
        txtCardName.EditValue = "" & dRow.Item("ticardname")
        txtCardNumber.EditValue = "" & dRow.Item("ticardnumber")
        txtBizNumber.EditValue = "" & dRow.Item("tibiznumber")
        txtTaxType.EditValue = "" & dRow.Item("titaxtype")
        txtBizType.EditValue = "" & dRow.Item("tibiztype")
        txtBizTypeName.EditValue = "" & dRow.Item("tibiztypename")
        txtDeduct.EditValue = "" & dRow.Item("tideduct")
        txtAddFile.EditValue = "" & dRow.Item("titagvalue")
        txtAddFile.Tag = dRow.Item("tiisaddfile")

        txtLMoney.EditValue = dRow.Item("tilmoney")
        txtRMoney.EditValue = dRow.Item("tirmoney")
        txtTaxMoney.EditValue = dRow.Item("titaxmoney")
        txtTotalMoney.EditValue = dRow.Item("titotalmoney")

        txtMemo.EditValue = "" & dRow.Item("timemo")
        txtDate1.EditValue = "" & dRow.Item("tidate1")
        Return True
    End Function


    Private Function LoadTradeData(ByVal idx As String) As Boolean
        Dim oRS As ADODB.Recordset = Nothing
        Dim sQuery As String

        ' Doubling each single quote keeps a quote inside idx within the SQL literal.
        sQuery = "SELECT * FROM tradeinfo WHERE tiidx='" & Replace(idx, "'", "''") & "'"

        If OpenReadOnlyRecord(dlgMFile.MBookCon, oRS, sQuery) = False Then Return False

        ' EOF and BOF together mean the query matched no row. The form is then reset to defaults
        ' and saving is disabled, so a missing record cannot be saved over.
        If oRS.EOF And oRS.BOF Then

            oRS.Close()
            oRS = Nothing

            InitFormData()

            btSave.Enabled = False
            Return False
        End If


        ' Copies the same columns, in the same way, as DisplayDataFromRow, but from the first
        ' recordset row.
        oRS.MoveFirst()

        txtDate.EditValue = oRS.Fields("tidate").Value
        txtTime.EditValue = "" & oRS.Fields("titime").Value
        glueItem.EditValue = "" & oRS.Fields("ilidx").Value
        txtRemark.EditValue = "" & oRS.Fields("tiremark").Value
        txtCardName.EditValue = "" & oRS.Fields("ticardname").Value
        txtCardNumber.EditValue = "" & oRS.Fields("ticardnumber").Value
        txtBizNumber.EditValue = "" & oRS.Fields("tibiznumber").Value
        txtTaxType.EditValue = "" & oRS.Fields("titaxtype").Value
        txtBizType.EditValue = "" & oRS.Fields("tibiztype").Value
        txtBizTypeName.EditValue = "" & oRS.Fields("tibiztypename").Value
        txtDeduct.EditValue = "" & oRS.Fields("tideduct").Value
        txtAddFile.EditValue = "" & oRS.Fields("titagvalue").Value
        txtAddFile.Tag = oRS.Fields("tiisaddfile").Value


        txtLMoney.EditValue = oRS.Fields("tilmoney").Value
        txtRMoney.EditValue = oRS.Fields("tirmoney").Value
        txtTaxMoney.EditValue = oRS.Fields("titaxmoney").Value
        txtTotalMoney.EditValue = oRS.Fields("titotalmoney").Value

        txtMemo.EditValue = "" & oRS.Fields("timemo").Value
        txtDate1.EditValue = "" & oRS.Fields("tidate1").Value

        oRS.Close()

        oRS = Nothing

        Return True
    End Function


    Private Function LoadAddFileLists(ByVal idx As String) As Boolean

        Return True
    End Function


    Private Function InitFormData() As Boolean
        ' Defaults to the current date and a 24-hour time, e.g. 14:05. The four amounts start at
        ' zero instead of empty.
        txtDate.EditValue = Now().ToShortDateString()
        txtTime.EditValue = Format(Now(), "HH:mm")
        glueItem.EditValue = ""
        txtRemark.EditValue = ""


        txtCardName.EditValue = ""
        txtCardNumber.EditValue = ""
        txtBizNumber.EditValue = ""
        txtTaxType.EditValue = ""
        txtBizType.EditValue = ""
        txtBizTypeName.EditValue = ""
        txtDeduct.EditValue = ""
        txtDate1.EditValue = ""
        txtAddFile.EditValue = ""

        txtLMoney.EditValue = 0
        txtRMoney.EditValue = 0
        txtTaxMoney.EditValue = 0
        txtTotalMoney.EditValue = 0

        Return True
    End Function

    Private Function InitItems() As Boolean
        ' Fills riLueUpper, which setProfitItemHeader later uses to show group headings.
        Call InitProfitItemLists(dlgMFile.MBookCon, riLueUpper, dlgMFile.MBookID, dlgAccountType)

        Dim oTable As New DataTable("profititem")
        Dim sQuery As String

        ' Reads the lower items of the current book in display order. When dlgAccountType is 6 or
        ' 3, the upper group keyed by the book ID plus "_1" is left out, e.g. book "B01" drops
        ' iuidx "B01_1". Every other type keeps all groups.
        sQuery = "SELECT iuidx,ilidx,ilname FROM itemlower WHERE uid='" & Replace(dlgMFile.MBookID, "'", "''") & "' " &
            IIf(dlgAccountType = 6, "AND iuidx<>'" & Replace(dlgMFile.MBookID, "'", "''") & "_1'", IIf(dlgAccountType = 3, "AND iuidx<>'" & Replace(dlgMFile.MBookID, "'", "''") & "_1'", "")) &
                 " ORDER BY ilorder"
        GridDataBound(dlgMFile.MBookCon, oTable, sQuery)

        glueItem.Properties.DataSource = oTable

        Dim oRow As DataRow

        ' Adds a row with empty keys after binding, so choosing it sets the lookup value to "",
        ' which getFormData treats as no item.
        oRow = oTable.NewRow()
        oRow("iuidx") = ""
        oRow("ilidx") = ""
        oRow("ilname") = "지정안함"
        oTable.Rows.Add(oRow)


        glueItem.Properties.DisplayMember = "ilname"
        glueItem.Properties.ValueMember = "ilidx"

        ' Columns are created from the table here; setProfitItemHeader looks them up by name, so
        ' it must run afterwards.
        glueItemView.PopulateColumns()
        glueItemView.OptionsBehavior.AutoExpandAllGroups = True

        Return setProfitItemHeader()

    End Function

    Private Function setProfitItemHeader()
        Dim gCol As GridColumn

        ' Groups the lookup by upper item with all groups expanded. riLueUpper renders the group
        ' key as its name. The key column itself is hidden because the grouping already shows it.
        gCol = glueItemView.Columns("iuidx")
        With gCol
            .ColumnEdit = riLueUpper

            .Caption = "구분"
            .GroupIndex = 0
            .SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
            .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
            .Visible = False
        End With

        'set caption
        glueItemView.Columns("ilname").Caption = "계정과목"
        glueItemView.Columns("ilidx").Visible = False

        Return True

    End Function


    ''' <summary>
    ''' Returns -1 after a new trade is added, 0 after an edit is saved or when the form type does
    ''' not allow editing, and 1 when the database write fails.
    ''' </summary>
    Private Function SaveData() As Integer
        Dim bNew As Boolean = False

        If "" & dlgDataRow("tiidx") = "" Then


            bNew = True
            ' Runs while tiidx is still empty, so getFormData also resets the attachment columns
            ' for the new row.
            getFormData(dlgDataRow)

            ' Builds the key from the book ID and the incremented counter, padded to 15 digits.
            ' With book "B01" and counter 42, the key is "B01_000000000000042". The counter is
            ' stored through UpdateUserKeyData before the write, so a failed save still uses up
            ' that number.
            dlgMFile.UserKeyTrade += 1
            dlgDataRow("tiidx") = dlgMFile.MBookID & "_" & Strings.Right("000000000000000" & dlgMFile.UserKeyTrade.ToString(), 15)

            dlgDataRow("aiidx") = dlgAccountIDX
            dlgDataRow("tiorder") = dlgMFile.UserKeyTrade
            dlgDataRow("uid") = dlgMFile.MBookID
            dlgMFile.UpdateUserKeyData(cMBFile.enumKEYUPDATETYPE.enum_KEY_TRADE)
        Else

            If dlgFormType = 0 Then
                getFormData(dlgDataRow)
            Else
                Return 0
            End If

        End If


        If UpdateTradeLists(dlgDataRow, bNew) Then
            If bNew Then
                RaiseEvent DataAdd(dlgDataRow)
                ' Resets the time editor to the current time after an add, ready for the next
                ' entry.
                txtTime.EditValue = Format(Now(), "HH:mm")
                Return -1
            Else
                RaiseEvent DataEdit(dlgDataRow)
                Return 0
            End If

        Else
            ' Clearing the key makes the next save attempt treat the row as new again and issue a
            ' fresh key.
            If bNew Then dlgDataRow("tiidx") = ""
            Return 1
        End If
    End Function

    Private Function UpdateTradeLists(ByRef dRow As DataRow, ByVal IsAdd As Boolean) As Boolean
        Dim oRS As New ADODB.Recordset
        ' Opens the record matching the row's key with a dynamic cursor and pessimistic locking.
        ' For an add, the key is new, so the recordset is empty and AddNew appends to it.
        If OpenQueryRecord(dlgMFile.MBookCon, oRS, "SELECT * FROM tradeinfo WHERE tiidx='" & Replace("" & dRow("tiidx"), "'", "''") & "'", CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic) = False Then
            oRS = Nothing
            Return False
        End If
        Try

            If IsAdd Then

                oRS.AddNew()
                oRS.Fields("tiidx").Value = dRow("tiidx")
                oRS.Fields("aiidx").Value = dRow("aiidx")
                oRS.Fields("tiorder").Value = dRow("tiorder")
                ' New records start with status 0 and are tied to the current book.
                oRS.Fields("tistatus").Value = 0
                oRS.Fields("uid").Value = dlgMFile.MBookID
            Else
                ' On an edit, any error here or below, such as no record matching the key, is
                ' caught and makes the function return False.
                oRS.MoveFirst()
            End If

            oRS.Fields("tidate").Value = dRow("tidate")
            oRS.Fields("titime").Value = dRow("titime")
            oRS.Fields("ilidx").Value = dRow("ilidx")
            oRS.Fields("tilmoney").Value = dRow("tilmoney")
            oRS.Fields("tirmoney").Value = dRow("tirmoney")
            oRS.Fields("tiremark").Value = dRow("tiremark")
            oRS.Fields("ticardname").Value = dRow("ticardname")
            oRS.Fields("ticardnumber").Value = dRow("ticardnumber")
            oRS.Fields("tibiznumber").Value = dRow("tibiznumber")
            oRS.Fields("titaxtype").Value = dRow("titaxtype")
            oRS.Fields("tibiztype").Value = dRow("tibiztype")
            oRS.Fields("tibiztypename").Value = dRow("tibiztypename")
            oRS.Fields("titaxmoney").Value = dRow("titaxmoney")
            oRS.Fields("titotalmoney").Value = dRow("titotalmoney")
            oRS.Fields("tideduct").Value = dRow("tideduct")
            oRS.Fields("tidate1").Value = dRow("tidate1")

            oRS.Fields("timemo").Value = dRow("timemo")
            ' On add, the row column tiaddfile is written to the table field titagvalue. An edit
            ' leaves the stored attachment as it is.
            If IsAdd Then
                oRS.Fields("titagvalue").Value = dRow("tiaddfile")
                oRS.Fields("tiisaddfile").Value = dRow("tiisaddfile")
            End If


            oRS.Update()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "닥터북")

            ' A pending AddNew or a pending edit is dropped with CancelUpdate, before the recordset
            ' is closed.
            oRS.CancelUpdate()

            oRS.Close()
            oRS = Nothing
            Return False
        End Try

        oRS.Close()

        oRS = Nothing
        Return True
    End Function

    Private Function getFormData(ByRef dRow As DataRow) As Boolean
        ' The date is stored as a short date string, and the row's day name comes from
        ' ReadHolidayName for that same date.
        dRow("tidate") = CDate(txtDate.EditValue).ToShortDateString()
        dRow("titime") = txtTime.EditValue
        dRow("dayname") = ReadHolidayName(dlgMFile.MBookCon, CDate(txtDate.EditValue))


        ' An empty selection, including the placeholder row, clears both the item key and its
        ' name. Otherwise the name is looked up in the lookup's bound table.
        If glueItem.EditValue = "" Then
            dRow("ilidx") = ""
            dRow("ilname") = ""
        Else
            dRow("ilidx") = glueItem.EditValue
            dRow("ilname") = getGridLookUpValue(glueItem.Properties.DataSource, "ilidx", glueItem.EditValue, "ilname")
        End If

        dRow("tiremark") = "" & txtRemark.EditValue
        dRow("ticardname") = "" & txtCardName.EditValue
        dRow("ticardnumber") = "" & txtCardNumber.EditValue
        dRow("tibiznumber") = "" & txtBizNumber.EditValue
        dRow("titaxtype") = "" & txtTaxType.EditValue
        dRow("tibiztype") = "" & txtBizType.EditValue
        dRow("tibiztypename") = "" & txtBizTypeName.EditValue
        dRow("tideduct") = "" & txtDeduct.EditValue
        dRow("tidate1") = "" & txtDate1.EditValue
        ' Only a row without a key gets empty attachment values. An existing row keeps what it
        ' already holds.
        If "" & dRow("tiidx") = "" Then
            dRow("tiaddfile") = ""
            dRow("tiisaddfile") = False
        End If

        dRow("tilmoney") = txtLMoney.EditValue
        dRow("tirmoney") = txtRMoney.EditValue
        dRow("titaxmoney") = txtTaxMoney.EditValue
        dRow("titotalmoney") = txtTotalMoney.EditValue

        dRow("timemo") = "" & txtMemo.EditValue
        Return True
    End Function


    ''' <summary>
    ''' Scans the lookup's bound table from the start and returns the name of the first row whose
    ''' ilidx matches. An empty strIDX matches the placeholder row added in InitItems and returns
    ''' its text, and a key that matches no row returns "".
    ''' </summary>
    Private Function FindItemNameByIDX(ByVal strIDX As String) As String
        Dim oTable As DataTable
        Dim oRow As DataRow
        Dim I As Integer

        oTable = glueItem.Properties.DataSource

        For I = 0 To oTable.Rows.Count - 1
            oRow = oTable.Rows.Item(I)

            If strIDX = oRow.Item("ilidx") Then
                Return oRow.Item("ilname")
            End If
        Next
        Return ""
    End Function

End Class
