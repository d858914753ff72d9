' Shows a yearly medicare sales report in a banded DevExpress grid, with one row per category and
' amount kind, a column for each month and a yearly total. ucShowData fills the year combo and
' starts a timer. The timer tick selects the newest year, and that selection runs DisplayData,
' which builds an Access SQL query, loads it into a DataTable, appends a summary row and rebuilds
' the grid's bands, columns and row colours. ucMFile must be set before a year is selected,
' because the query reads its book id and connection.
Imports sylaVio
Imports DevExpress.XtraGrid.Views.BandedGrid

Public Class ucMedicare
    ''' <summary>
    ''' Supplies the book id that filters medicareinfo rows and the connection the query runs on.
    ''' </summary>
    Private _ucMFile As cMBFile

    Public Property ucMFile() As cMBFile
        Get
            Return _ucMFile
        End Get
        Set(ByVal value As cMBFile)
            _ucMFile = value
        End Set
    End Property
    ''' <summary>
    ''' The combo is left with no selection here, so the first query runs on the timer tick after
    ''' this method returns.
    ''' </summary>
    Public Sub ucShowData()
        Call InitCmbYear()
        tmrStart.Enabled = True
    End Sub

    Private Sub ucMedicare_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        If m_IsFirstLoad = True Then
            Exit Sub
        End If
        ' Columns are squeezed to fit only when the control is wider than 1514; otherwise they
        ' keep their fixed widths and the grid scrolls sideways.
        If Me.Width > 1514 Then
            gvMedi.OptionsView.ColumnAutoWidth = True
        Else
            gvMedi.OptionsView.ColumnAutoWidth = False
        End If
    End Sub
    ''' <summary>
    ''' Stays True until DisplayData completes; while it is True the Resize handler leaves gvMedi
    ''' alone, because its columns are not built yet.
    ''' </summary>
    Private m_IsFirstLoad As Boolean = True

    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        ' Disabled first so the tick fires only once. Selecting the last item raises
        ' SelectedIndexChanged, which loads that year.
        tmrStart.Enabled = False
        Me.cmbYear.SelectedIndex = Me.cmbYear.Properties.Items.Count - 1
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        ' InitCmbYear sets the index to -1 while it refills the list, and there is nothing to load
        ' then.
        If Me.cmbYear.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' Strips the year suffix added by InitCmbYear, so "2017년" becomes 2017.
        Dim icuryear As Integer = Val(Replace(Me.cmbYear.EditValue, "년", ""))
        ' DisplayData returns True when it completes, which clears the first-load flag.
        m_IsFirstLoad = (DisplayData(icuryear) = False)
    End Sub

    Private Function DisplayData(ByVal iYear As Integer) As Boolean
        Dim tblMedi As New DataTable("salecard")
        Dim strSQL As String
        ' Single quotes in the book id are doubled so the id stays inside the quoted uid literal.
        Dim strUid As String = Replace(Me.ucMFile.MBookID, "'", "''")
        strSQL = "SELECT rpt.rptidx, rpt.mtypename, rpt.saleidx, rpt.salename,"
        ' Each month column sums mimoney for rows whose midate falls in that month. Report rows
        ' with no match come from the left join with a null midate and add 0.
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=1,med.mimoney,0))) AS 01, SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=2,med.mimoney,0))) AS 02,"
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=3,med.mimoney,0))) AS 03, SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=4,med.mimoney,0))) AS 04," & vbCrLf
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=5,med.mimoney,0))) AS 05, SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=6,med.mimoney,0))) AS 06,"
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=7,med.mimoney,0))) AS 07, SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=8,med.mimoney,0))) AS 08,"
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=9,med.mimoney,0))) AS 09, SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=10,med.mimoney,0))) AS 10," & vbCrLf
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=11,med.mimoney,0))) AS 11, SUM(IIF(ISNULL(med.midate),0,IIF(MONTH(med.midate)=12,med.mimoney,0))) AS 12,"
        strSQL &= "SUM(IIF(ISNULL(med.midate),0,med.mimoney)) AS tsum" & vbCrLf
        ' Maps rptidx to a category and an amount kind in groups of three. For rptidx 1, (1+2)\3 =
        ' 1 picks the first name and ((1+2) MOD 3)+1 = 1 gives saleidx 1. rptidx 2 and 3 give
        ' saleidx 2 and 3, and rptidx 4 moves to the second name with saleidx 1. Eleven names
        ' times three kinds reach 33.
        strSQL &= "FROM (SELECT rptidx, CHOOSE((rptidx+2) \ 3,'요양급여매출','의료급여매출','희귀사전요양','결핵사전요양','재난적의료비','결핵입원명령','잠복결핵검진','잠복결핵치료','금연치료지원','간호간병','장애인의료비') AS mtypename, CHOOSE(((rptidx+2) MOD 3)+1,1,2,3) AS saleidx,"
        strSQL &= "CHOOSE(((rptidx+2) MOD 3)+1,'총진료비','본인부담금','공단부담금') AS salename FROM reporttemp WHERE rptidx<=33)  AS rpt" & vbCrLf
        ' Turns each medicareinfo record into three rows, tagging the total, self and treasury
        ' amounts with ord 1, 2 and 3. The join on saleidx = ord then gives each report row its
        ' matching amount.
        strSQL &= "LEFT JOIN (SELECT mitype,1 AS ord,midate,mitotalmoney AS mimoney FROM medicareinfo WHERE uid='" & strUid & "' AND (midate BETWEEN #" & iYear.ToString & "-01-01# AND #" & iYear.ToString & "-12-31#)" & vbCrLf
        strSQL &= "UNION ALL" & _
                  " SELECT mitype,2 AS ord,midate,miselfmoney AS mimoney FROM medicareinfo WHERE uid='" & strUid & "' AND (midate BETWEEN #" & iYear.ToString & "-01-01# AND #" & iYear.ToString & "-12-31#)" & vbCrLf
        strSQL &= "UNION ALL SELECT mitype,3 AS ord,midate,mitreasurymoney AS mimoney FROM medicareinfo WHERE uid='" & strUid & "' AND (midate BETWEEN #" & iYear.ToString & "-01-01# AND #" & iYear.ToString & "-12-31#)) AS med"

        ' mitype must equal the category text exactly; a type spelled differently matches no
        ' report row.
        strSQL &= " ON (rpt.mtypename=med.mitype) AND (rpt.saleidx=med.ord)" & vbCrLf
        strSQL &= "GROUP BY rpt.rptidx, rpt.mtypename, rpt.saleidx, rpt.salename"
        ' Bands and columns are cleared before rebinding, so PopulateColumns builds a fresh column
        ' set from the new table on each year change.
        Me.gvMedi.Bands.Clear()
        Me.gvMedi.Columns.Clear()
        Me.gcMedi.DataSource = Nothing
        Call mdGrid.GridDataBound(Me.ucMFile.MBookCon, tblMedi, strSQL)
        AddMediSum(tblMedi)
        Me.gcMedi.DataSource = tblMedi
        Me.gvMedi.PopulateColumns()
        DisplayData = setColumnHeader_Card(iYear)
    End Function

    ''' <summary>
    ''' Adds one summary row whose month and total cells sum the rows with saleidx 1. In query
    ''' order, columns 4 to 16 are the twelve months and tsum, so tSum needs the 13 slots that ReDim
    ''' tSum(12) gives as indexes 0 to 12.
    ''' </summary>
    Private Function AddMediSum(ByRef tbl As DataTable) As Boolean
        Dim rowOne As DataRow
        Dim i As Integer
        Dim j As Integer
        Dim tSum() As Double
        ReDim tSum(12)
        For i = 0 To tbl.Rows.Count - 1
            rowOne = tbl.Rows(i)
            If (rowOne("saleidx") = 1) Then
                For j = 4 To 16
                    tSum(j - 4) = tSum(j - 4) + rowOne(j)
                Next j
            End If
        Next i
        rowOne = tbl.NewRow
        rowOne("rptidx") = 30
        rowOne("mtypename") = "합계"
        ' saleidx 4 marks this row for the highlight rule in SetGridRowStyle.
        rowOne("saleidx") = 4
        rowOne("salename") = "   "
        For i = 4 To 16
            rowOne(i) = tSum(i - 4)
        Next i
        tbl.Rows.Add(rowOne)
        Return True
    End Function

    ''' <summary>
    ''' Arranges the populated columns into three bands: a left-fixed band of labels, a band of
    ''' months captioned with the year, and a right-fixed band for the total. It must run after
    ''' PopulateColumns, because it looks columns up by the query's aliases.
    ''' </summary>
    Private Function setColumnHeader_Card(ByVal iYear As Integer) As Boolean
        Dim curcolumn As BandedGridColumn
        Dim curMonth As Integer
        Me.gvMedi.OptionsView.ColumnAutoWidth = False
        Me.gvMedi.OptionsView.AllowCellMerge = True
        Me.gvMedi.OptionsView.ShowBands = False
        Dim curBand As GridBand = Me.gvMedi.Bands.AddBand("구분")
        curBand.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left

        Me.gvMedi.Columns("rptidx").Visible = False

        Me.gvMedi.Columns("saleidx").Visible = False
        ' Merging lets the three rows of one category share a single category cell.
        Me.gvMedi.Columns("mtypename").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True

        curBand.Columns.Add(Me.gvMedi.Columns("rptidx"))

        Me.gvMedi.Columns("mtypename").Visible = ColumnSize(Me.gvMedi.Columns("mtypename"), "매출", 100, 100, False)
        Me.gvMedi.Columns("salename").Visible = ColumnSize(Me.gvMedi.Columns("salename"), "구분", 80, 80, False)

        Me.gvMedi.Columns("salename").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.True
        curBand.Columns.Add(Me.gvMedi.Columns("mtypename"))
        curBand.Columns.Add(Me.gvMedi.Columns("saleidx"))
        curBand.Columns.Add(Me.gvMedi.Columns("salename"))
        curBand.MinWidth = 180
        curBand.Width = 180

        curBand = Me.gvMedi.Bands.AddBand(iYear.ToString & "년")
        For curMonth = 1 To 12
            ' Builds the two-digit alias: month 5 gives "005", then "05".
            curcolumn = Me.gvMedi.Columns(Microsoft.VisualBasic.Right("00" & curMonth.ToString, 2))
            curcolumn.Caption = curMonth.ToString & "월"
            curcolumn.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            curcolumn.DisplayFormat.FormatString = "n0"
            curcolumn.MinWidth = 100
            curcolumn.Width = 100
            curcolumn.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
            curcolumn.Visible = True
            curBand.Columns.Add(curcolumn)
        Next
        curBand = Me.gvMedi.Bands.AddBand("계")
        curBand.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.gvMedi.Columns("tsum").Visible = ColumnSize(Me.gvMedi.Columns("tsum"), "합계", 100, 100, False)

        Me.gvMedi.Columns("tsum").OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.False
        Me.gvMedi.Columns("tsum").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.gvMedi.Columns("tsum").DisplayFormat.FormatString = "n0"
        curBand.Columns.Add(Me.gvMedi.Columns("tsum"))
        curBand.MinWidth = 100
        curBand.Width = 100

        ' Applies the same width rule as the Resize handler, which skips the first load.
        If Me.gcMedi.Width > 1514 Then
            Me.gvMedi.OptionsView.ColumnAutoWidth = True
        Else
            Me.gvMedi.OptionsView.ColumnAutoWidth = False
        End If
        setColumnHeader_Card = SetGridRowStyle()
    End Function
    Private Function SetGridRowStyle() As Boolean
        Dim gfc As DevExpress.XtraGrid.StyleFormatCondition
        Try
            ' Cleared first so that repeated displays do not stack duplicate conditions.
            Me.gvMedi.FormatConditions.Clear()
            gfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvMedi.Columns("saleidx"), Nothing, 4, Nothing, True)
            gfc.Appearance.BackColor = System.Drawing.Color.FromArgb(239, 243, 251)
            Me.gvMedi.FormatConditions.Add(gfc)

            ' Shading the 2nd, 4th, 6th, 8th and 10th categories in the query's list stripes the
            ' grid by category.
            gfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvMedi.Columns("mtypename"), Nothing, "의료급여매출", Nothing, True)
            gfc.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            Me.gvMedi.FormatConditions.Add(gfc)

            gfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvMedi.Columns("mtypename"), Nothing, "결핵사전요양", Nothing, True)
            gfc.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            Me.gvMedi.FormatConditions.Add(gfc)

            gfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvMedi.Columns("mtypename"), Nothing, "결핵입원명령", Nothing, True)
            gfc.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            Me.gvMedi.FormatConditions.Add(gfc)

            gfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvMedi.Columns("mtypename"), Nothing, "잠복결핵치료", Nothing, True)
            gfc.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            Me.gvMedi.FormatConditions.Add(gfc)

            gfc = New DevExpress.XtraGrid.StyleFormatCondition(DevExpress.XtraGrid.FormatConditionEnum.Equal, Me.gvMedi.Columns("mtypename"), Nothing, "간호간병", Nothing, True)
            gfc.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 245, 245)
            Me.gvMedi.FormatConditions.Add(gfc)

            ' Removing the handler before adding it keeps a single subscription however many times
            ' a year is displayed.
            RemoveHandler Me.gvMedi.CustomDrawRowPreview, AddressOf gvMedi_CustomDrawRowPreview
            AddHandler Me.gvMedi.CustomDrawRowPreview, AddressOf gvMedi_CustomDrawRowPreview
        Catch ex As Exception

        End Try

        ' Any exception above is caught and ignored, so the result is True in every case.
        Return True
    End Function
    Private Sub gvMedi_CustomDrawRowPreview(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs)
        mdGrid.DrawRowPreviewBack(sender, e)
    End Sub

    Private Sub InitCmbYear()

        Me.cmbYear.Properties.Items.Clear()
        ' Items run from 2017 to the current year, so the last index always holds the current
        ' year, which the timer tick selects.
        For i As Integer = 0 To Year(Now()) - 2017
            Me.cmbYear.Properties.Items.Add((2017 + i).ToString & "년")
        Next i
        Me.cmbYear.SelectedIndex = -1
    End Sub


End Class
