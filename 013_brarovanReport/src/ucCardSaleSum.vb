''' <summary>
''' A user control that shows one selected year of card sales and cash receipt sales as two banded
''' grids with one column per month and a total column. ucShowData fills the year list and starts a
''' timer. The timer's tick selects the newest year, which fires the selection handler. That handler
''' calls DisplayData, which runs the card query and the cash query, binds each result and then
''' builds the bands and columns for it. m_IsFirstLoad is cleared by the tick, so resizes are
''' ignored until the first tick.
''' </summary>
Public Class ucCardSaleSum

    Public Property ucMFile As sylaVio.cMBFile
    Private m_IsFirstLoad As Boolean = True
    ''' <summary>
    ''' Entry point for the host. The year list must exist before the timer fires, because the tick
    ''' selects the last item of that list.
    ''' </summary>
    Public Sub ucShowData()

        Call InitCmbYear()
        Me.tmrStart.Enabled = True

    End Sub

    ''' <summary>
    ''' Column auto width is on only while the control is wider than 1514 pixels. Below that,
    ''' columns keep their fixed widths and the grids scroll sideways.
    ''' </summary>
    Private Sub ucCardSaleSum_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_IsFirstLoad Then Exit Sub
        If MyBase.Width > 1514 Then
            Me.gvCard.OptionsView.ColumnAutoWidth = True
            Me.gvCash.OptionsView.ColumnAutoWidth = True
        Else
            Me.gvCard.OptionsView.ColumnAutoWidth = False
            Me.gvCash.OptionsView.ColumnAutoWidth = False
        End If
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' The timer is disabled first so this runs once per ucShowData call. Setting SelectedIndex
        ' then raises cmbYear_SelectedIndexChanged, which loads the data.
        Me.tmrStart.Enabled = False
        m_IsFirstLoad = False
        Me.cmbYear.SelectedIndex = cmbYear.Properties.Items.Count - 1
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        ' InitCmbYear sets the index to -1, and that also raises this event, so the empty
        ' selection must be skipped.
        If Me.cmbYear.SelectedIndex = -1 Then Exit Sub
        Dim iYear As Integer
        ' Items carry a year suffix. Removing it and running Val turns an item such as "2017년"
        ' into 2017.
        iYear = Val(Replace(Me.cmbYear.EditValue, "년", ""))
        ' The flag ends up False because DisplayData returns True.
        m_IsFirstLoad = Not DisplayData(iYear)
    End Sub

    ''' <summary>
    ''' Runs the card grid first and the cash grid second. The same width rule as the Resize handler
    ''' is applied afterwards, because setColumnHeader_Card and setColumnHeader_Cash both switch
    ''' auto width off.
    ''' </summary>
    Private Function DisplayData(ByVal iYear As Integer) As Boolean
        Call DisplayData_Card(iYear)
        Call DisplayData_Cash(iYear)

        If Me.gcCard.Width > 1514 Then
            Me.gvCard.OptionsView.ColumnAutoWidth = True
            Me.gvCash.OptionsView.ColumnAutoWidth = True
        Else
            Me.gvCard.OptionsView.ColumnAutoWidth = False
            Me.gvCash.OptionsView.ColumnAutoWidth = False
        End If
        Return True
    End Function

    Private Function DisplayData_Card(ByVal iYear As Integer) As Boolean
        Dim dtbCard As New DataTable("salecard")
        Dim strSql As String
        ' rptorder ranks eight listed card names as 1 to 8 and every other name as 9. The GROUP BY
        ' and ORDER BY repeat the same expression so rows sort in that fixed order, then by card
        ' name and item name.
        strSql = "SELECT IIF(trd.ticardname='KB카드',1,IIF(trd.ticardname='농협NH카드',2,IIF(trd.ticardname='신한카드',3,IIF(trd.ticardname='비씨카드',4,IIF(trd.ticardname='하나카드',5,IIF(trd.ticardname='롯데카드',6, IIF(trd.ticardname='현대카드',7,IIF(trd.ticardname='삼성카드',8,9)))))))) AS rptorder," & vbCrLf
        strSql = strSql & "trd.ticardname, il.ilidx,il.ilname AS itemname," & vbCrLf
        ' Each month column adds titotalmoney only for trades in that month. A row from the left
        ' join with no trade has a null tidate and counts as 0. Column order is rptorder,
        ' ticardname, ilidx, itemname, 01 to 12, then tsum, so the months sit at ordinals 4 to 15
        ' and tsum at 16. AddCardSum relies on this order.
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=1,trd.titotalmoney,0))) AS 01,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=2,trd.titotalmoney,0))) AS 02, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=3,trd.titotalmoney,0))) AS 03,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=4,trd.titotalmoney,0))) AS 04, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=5,trd.titotalmoney,0))) AS 05,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=6,trd.titotalmoney,0))) AS 06, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=7,trd.titotalmoney,0))) AS 07," & vbCrLf
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=8,trd.titotalmoney,0))) AS 08, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=9,trd.titotalmoney,0))) AS 09,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=10,trd.titotalmoney,0))) AS 10, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=11,trd.titotalmoney,0))) AS 11,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=12,trd.titotalmoney,0))) AS 12, SUM(IIF(ISNULL(trd.tidate),0,trd.titotalmoney)) AS tsum" & vbCrLf
        ' Only accounts of atidx 27 and trades in the chosen calendar year that have a non-empty
        ' card name are used. Quotes in MBookID are doubled before they go into the literal.
        strSql = strSql & "FROM ((SELECT * FROM account WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND atidx=27)  AS acc LEFT JOIN (SELECT * FROM tradeinfo WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND ticardname<>'' AND (tidate BETWEEN #" & iYear.ToString & "-01-01# AND #" & iYear.ToString & "-12-31#))  AS trd"
        strSql = strSql & " ON acc.aiidx=trd.aiidx) LEFT JOIN (SELECT * FROM itemlower WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "')  AS il ON trd.ilidx=il.ilidx" & vbCrLf
        ' Accounts with no matching trade or item get a null ilidx and are dropped here.
        strSql = strSql & "WHERE ISNULL(il.ilidx)=FALSE" & vbCrLf
        strSql = strSql & "GROUP BY IIF(trd.ticardname='KB카드',1,IIF(trd.ticardname='농협NH카드',2,IIF(trd.ticardname='신한카드',3,IIF(trd.ticardname='비씨카드',4,IIF(trd.ticardname='하나카드',5,IIF(trd.ticardname='롯데카드',6, IIF(trd.ticardname='현대카드'"
        strSql = strSql & ",7,IIF(trd.ticardname='삼성카드',8,9)))))))), trd.ticardname, il.ilidx,il.ilname" & vbCrLf
        strSql = strSql & "ORDER BY IIF(trd.ticardname='KB카드',1,IIF(trd.ticardname='농협NH카드',2,IIF(trd.ticardname='신한카드',3,IIF(trd.ticardname='비씨카드',4,IIF(trd.ticardname='하나카드',5,IIF(trd.ticardname='롯데카드',6, IIF(trd.ticardname='현대카드'"
        strSql = strSql & ",7,IIF(trd.ticardname='삼성카드',8,9)))))))), trd.ticardname,il.ilname"

        ' Bands and columns are cleared before rebinding. PopulateColumns then builds columns only
        ' from the new table, and the header setup does not find bands left from the previous
        ' year.
        gvCard.Bands.Clear()
        Me.gvCard.Columns.Clear()
        gcCard.DataSource = Nothing
        Call mdGrid.GridDataBound(ucMFile.MBookCon, dtbCard, strSql)

        ' The two total rows are appended to the table before binding, so they show after the
        ' query rows.
        Call AddCardSum(dtbCard)

        Me.gcCard.DataSource = dtbCard
        gvCard.PopulateColumns()

        Return setColumnHeader_Card(iYear)
    End Function

    ''' <summary>
    ''' Three bands are built: a left-fixed label band, a band with twelve month columns and a
    ''' right-fixed total band. ShowBands is off, so band captions are hidden, but the bands still
    ''' pin the label and total columns during horizontal scrolling.
    ''' </summary>
    Private Function setColumnHeader_Card(ByVal iYear As Integer) As Boolean
        Dim gColumn As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim i As Integer

        gvCard.OptionsView.ColumnAutoWidth = False
        ' Cell merging is enabled for the whole view but allowed only on the card name column.
        ' Consecutive rows of the same card therefore share one name cell, while item and amount
        ' cells stay separate.
        gvCard.OptionsView.AllowCellMerge = True
        gvCard.OptionsView.ShowBands = False

        Dim gvBand As DevExpress.XtraGrid.Views.BandedGrid.GridBand
        'row header set
        gvBand = gvCard.Bands.AddBand("구분")
        gvBand.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        gvCard.Columns.Item("rptorder").Visible = False
        gvCard.Columns.Item("ilidx").Visible = False
        gvCard.Columns.Item("ticardname").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
        gvBand.Columns.Add(gvCard.Columns.Item("rptorder"))
        ' The Boolean that mdGrid.ColumnSize returns decides whether the column is visible.
        gvCard.Columns.Item("ticardname").Visible = mdGrid.ColumnSize(gvCard.Columns.Item("ticardname"), "카드사", 100, 100, False)
        gvCard.Columns.Item("itemname").Visible = mdGrid.ColumnSize(gvCard.Columns.Item("itemname"), "구분", 50, 50, False)
        gvCard.Columns.Item("itemname").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
        gvBand.Columns.Add(gvCard.Columns.Item("ticardname"))
        gvBand.Columns.Add(gvCard.Columns.Item("ilidx"))
        gvBand.Columns.Add(gvCard.Columns.Item("itemname"))
        gvBand.MinWidth = 150 * 1
        gvBand.Width = 150 * 1

        gvBand = gvCard.Bands.AddBand(iYear.ToString & "년")
        For i = 1 To 12
            ' Month columns are found by their two-digit names. For i = 3, "003" gives "03"; for i
            ' = 11, "0011" gives "11".
            gColumn = gvCard.Columns.Item(Strings.Right("00" & i.ToString, 2))
            gColumn.Caption = i.ToString & "월"
            gColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            gColumn.DisplayFormat.FormatString = "n0"
            gColumn.MinWidth = 100
            gColumn.Width = 100
            gColumn.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            gColumn.Visible = True
            gvBand.Columns.Add(gColumn)
        Next

        gvBand = gvCard.Bands.AddBand("계")
        gvBand.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right

        gvCard.Columns.Item("tsum").Visible = mdGrid.ColumnSize(gvCard.Columns.Item("tsum"), "합계", 100, 100, False)
        gvCard.Columns.Item("tsum").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
        gvCard.Columns.Item("tsum").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        gvCard.Columns.Item("tsum").DisplayFormat.FormatString = "n0"
        gvBand.Columns.Add(gvCard.Columns.Item("tsum"))
        gvBand.MinWidth = 100 * 1
        gvBand.Width = 100 * 1

        Return SetGridRowStyle()

    End Function

    ''' <summary>
    ''' Builds a single aggregate row with two constant label columns, using accounts of atidx 22
    ''' and all their trades in the year. Unlike the card query, it has no card name filter and no
    ''' item join.
    ''' </summary>
    Private Function DisplayData_Cash(ByVal iYear As Integer) As Boolean
        Dim dtbCard As New DataTable("salecash")
        Dim strSql As String
        strSql = "SELECT '국세청' AS orgname, '매출액' AS itemname,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=1,trd.titotalmoney,0))) AS 01, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=2,trd.titotalmoney,0))) AS 02,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=3,trd.titotalmoney,0))) AS 03, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=4,trd.titotalmoney,0))) AS 04," & vbCrLf
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=5,trd.titotalmoney,0))) AS 05, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=6,trd.titotalmoney,0))) AS 06,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=7,trd.titotalmoney,0))) AS 07, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=8,trd.titotalmoney,0))) AS 08," & vbCrLf
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=9,trd.titotalmoney,0))) AS 09, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=10,trd.titotalmoney,0))) AS 10,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=11,trd.titotalmoney,0))) AS 11, SUM(IIF(ISNULL(trd.tidate),0,IIF(MONTH(trd.tidate)=12,trd.titotalmoney,0))) AS 12,"
        strSql = strSql & "SUM(IIF(ISNULL(trd.tidate),0,trd.titotalmoney)) AS tsum" & vbCrLf
        strSql = strSql & "FROM (SELECT * FROM account WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND atidx=22)  AS acc LEFT JOIN (SELECT * FROM tradeinfo WHERE uid='" & Replace(ucMFile.MBookID, "'", "''") & "' AND (tidate BETWEEN #" & iYear.ToString & "-01-01# AND #" & iYear.ToString & "-12-31#))  AS trd ON acc.aiidx=trd.aiidx"

        gvCash.Bands.Clear()
        Me.gvCash.Columns.Clear()
        gcCash.DataSource = Nothing
        Call mdGrid.GridDataBound(ucMFile.MBookCon, dtbCard, strSql)

        Me.gcCash.DataSource = dtbCard
        gvCash.PopulateColumns()

        Return setColumnHeader_Cash(iYear)
    End Function

    ''' <summary>
    ''' Lays out the same three bands as setColumnHeader_Card. No cell merging is used because the
    ''' grid holds one row.
    ''' </summary>
    Private Function setColumnHeader_Cash(ByVal iYear As Integer) As Boolean
        Dim gColumn As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Dim i As Integer

        gvCash.OptionsView.ColumnAutoWidth = False
        gvCash.OptionsView.ShowBands = False

        Dim gvBand As DevExpress.XtraGrid.Views.BandedGrid.GridBand
        'row header set
        gvBand = gvCash.Bands.AddBand("구분")
        gvBand.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        gvCash.Columns.Item("orgname").Visible = mdGrid.ColumnSize(gvCash.Columns.Item("orgname"), "현금영수증", 100, 100, False)
        gvCash.Columns.Item("itemname").Visible = mdGrid.ColumnSize(gvCash.Columns.Item("itemname"), "구분", 50, 50, False)
        gvBand.Columns.Add(gvCash.Columns.Item("orgname"))
        gvBand.Columns.Add(gvCash.Columns.Item("itemname"))
        gvBand.MinWidth = 150 * 1
        gvBand.Width = 150 * 1

        gvBand = gvCash.Bands.AddBand(iYear.ToString & "년")
        For i = 1 To 12
            gColumn = gvCash.Columns.Item(Strings.Right("00" & i.ToString, 2))
            gColumn.Caption = i.ToString & "월"
            gColumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            gColumn.DisplayFormat.FormatString = "n0"
            gColumn.MinWidth = 100
            gColumn.Width = 100
            gColumn.Visible = True
            gvBand.Columns.Add(gColumn)
        Next

        gvBand = gvCash.Bands.AddBand("계")
        gvBand.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right

        gvCash.Columns.Item("tsum").Visible = mdGrid.ColumnSize(gvCash.Columns.Item("tsum"), "합계", 100, 100, False)
        gvCash.Columns.Item("tsum").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        gvCash.Columns.Item("tsum").DisplayFormat.FormatString = "n0"
        gvBand.Columns.Add(gvCash.Columns.Item("tsum"))
        gvBand.MinWidth = 100 * 1
        gvBand.Width = 100 * 1

        Return True

    End Function

    ''' <summary>
    ''' Sums the 13 numeric columns, ordinals 4 to 16, into two running totals and appends them as
    ''' two rows labelled as totals. After the label rewrite, a row whose item name equals the
    ''' sales-amount label goes to colData. Every other row goes to colDataC, which feeds the fee
    ''' total row.
    ''' </summary>
    Private Function AddCardSum(ByRef tbl As DataTable) As Boolean
        Dim dr As DataRow
        Dim i As Integer
        ' The arrays are declared with upper bound 12, so they have 13 slots. Index 0 to 11 hold
        ' the months and index 12 holds tsum. For example, column 16 goes into slot 12.
        Dim colData(12) As Double
        Dim colDataC(12) As Double

        For i = 0 To tbl.Rows.Count - 1
            dr = tbl.Rows(i)

            ' The name is rewritten in place, so the grid shows the shortened label. "신용카드매출"
            ' becomes "매출액" and is then counted as sales.
            dr("itemname") = Replace(Replace(dr("itemname"), "신용카드", ""), "매출", "매출액")
            Dim iColumn As Integer
            For iColumn = 4 To 16 Step 1
                If dr("itemname") = "매출액" Then
                    colData(iColumn - 4) += dr(iColumn)
                Else
                    colDataC(iColumn - 4) += dr(iColumn)
                End If
            Next
        Next

        dr = tbl.NewRow()
        ' A rank of 9 and an empty ilidx keep the total rows in the same shape as the query rows.
        dr("rptorder") = 9
        dr("ticardname") = "합계"
        dr("ilidx") = ""
        dr("itemname") = "매출액"
        For i = 4 To 16
            dr(i) = colData(i - 4)
        Next
        tbl.Rows.Add(dr)

        dr = tbl.NewRow()
        dr("rptorder") = 9
        dr("ticardname") = "합계"
        dr("ilidx") = ""
        dr("itemname") = "수수료"
        For i = 4 To 16
            dr(i) = colDataC(i - 4)
        Next
        tbl.Rows.Add(dr)

        Return True

    End Function

    ''' <summary>
    ''' Shades the whole row (last constructor argument True) light gray when itemname equals the
    ''' fee label. Clearing first keeps the conditions from piling up each time the year changes.
    ''' Any exception is discarded and True is returned.
    ''' </summary>
    Private Function SetGridRowStyle() As Boolean
        Try
            Dim sfc As DevExpress.XtraGrid.StyleFormatCondition
            sfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvCard.Columns("itemname"), Nothing, "수수료", Nothing, True)
            sfc.Appearance.BackColor = Color.FromArgb(245, 245, 245)
            Me.gvCard.FormatConditions.Clear()
            Me.gvCard.FormatConditions.Add(sfc)
            ' Removing the handler before adding it leaves exactly one subscription, however many
            ' times this runs.
            RemoveHandler Me.gvCard.CustomDrawRowPreview, AddressOf gvCard_CustomDrawRowPreview
            AddHandler Me.gvCard.CustomDrawRowPreview, AddressOf gvCard_CustomDrawRowPreview
        Catch ex As Exception

        End Try

        Return True
    End Function
    Private Sub gvCard_CustomDrawRowPreview(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs)
        mdGrid.DrawRowPreviewBack(sender, e)
    End Sub

    ''' <summary>
    ''' Adds one item per year from 2017 to the current year, Year(Now) - 2017 + 1 items in all. The
    ''' newest year is last, which is the item tmrStart_Tick selects.
    ''' </summary>
    Private Sub InitCmbYear()
        Dim i As Integer
        cmbYear.Properties.Items.Clear()

        For i = 0 To Year(Now) - 2017
            cmbYear.Properties.Items.Add((2017 + i).ToString & "년")
        Next
        Me.cmbYear.SelectedIndex = -1

    End Sub
End Class
