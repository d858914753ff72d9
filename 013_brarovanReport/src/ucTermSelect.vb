' Gives a form a start date and an end date for a reporting period, chosen from a preset list in
' cmbDateSelect or typed into Dat1 and Dat2. Choosing a preset fills both editors through
' DateSetting and then raises DateChanged. Editing a date by hand moves the combo to its last
' item, keeps the start no later than the end, and raises DateChanged with the combo index and
' both dates.
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils


Public Class ucTermSelect

    Public Event DateChanged(ByVal iSelectIDX As Integer, ByVal strDate1 As String, ByVal strDate2 As String)
    Public Event GetFirstTradeDate(ByRef dtDate As Date)

    Public ReadOnly Property ucDate1() As String
        Get
            Return Me.Dat1.EditValue
        End Get
    End Property

    Public ReadOnly Property ucDate2() As String
        Get
            Return Me.Dat2.EditValue
        End Get
    End Property

    Public Property ucTermIndex() As Integer
        Get
            Return cmbDateSelect.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cmbDateSelect.SelectedIndex = value
        End Set
    End Property

    Private Sub cmbDateSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDateSelect.SelectedIndexChanged
        ' An index of -1 means nothing is selected, so nothing is recomputed or raised.
        If cmbDateSelect.SelectedIndex = -1 Then Exit Sub
        Call DateSetting(cmbDateSelect.SelectedIndex)
        RaiseEvent DateChanged(cmbDateSelect.SelectedIndex, Dat1.EditValue, Dat2.EditValue)
    End Sub

    Private Sub Dat1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dat1.EditValueChanged
        ' Only runs while both editors are enabled. DateSetting disables them before it writes, so
        ' its own writes return here without raising a second DateChanged.
        If Dat1.Enabled And Dat2.Enabled Then
        Else
            Exit Sub
        End If

        ' Setting the index raises SelectedIndexChanged if the index really changes, and that runs
        ' DateSetting for the last item first.
        cmbDateSelect.SelectedIndex = cmbDateSelect.Properties.Items.Count - 1
        ' If the start passes the end, the end is moved up to match the start.
        If Dat1.EditValue > Dat2.EditValue Then Dat2.EditValue = Dat1.EditValue
        RaiseEvent DateChanged(cmbDateSelect.SelectedIndex, Dat1.EditValue, Dat2.EditValue)
    End Sub
    Private Sub Dat2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dat2.EditValueChanged
        If Dat1.Enabled And Dat2.Enabled Then
        Else
            Exit Sub
        End If
        cmbDateSelect.SelectedIndex = cmbDateSelect.Properties.Items.Count - 1
        ' If the end falls before the start, the start is moved back to match the end.
        If Dat1.EditValue > Dat2.EditValue Then Dat1.EditValue = Dat2.EditValue

        RaiseEvent DateChanged(cmbDateSelect.SelectedIndex, Dat1.EditValue, Dat2.EditValue)
    End Sub


    Private Function DateSetting(ByVal idx As Integer) As Boolean

        Dat1.Enabled = False
        Dat2.Enabled = False

        ' Index 0 is this year and 1 is last year. Indexes 2 to 13 are single months, 14 to 17 are
        ' quarters and 18 to 19 are half-years. Any other index blanks both dates.
        Select Case idx + 1
            Case 1
                Dat1.EditValue = DateSerial(Year(Now), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 12, 31).ToShortDateString
            Case 2
                Dat1.EditValue = DateSerial(Year(Now) - 1, 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now) - 1, 12, 31).ToShortDateString
            Case 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14
                ' Day 0 rolls back to the last day of the month before. For example, idx 2 gives
                ' January 1 to DateSerial(year, 2, 0), which is January 31, and idx 13 ends on
                ' December 31.
                Dat1.EditValue = DateSerial(Year(Now), idx - 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), idx, 0).ToShortDateString
            Case 15
                Dat1.EditValue = DateSerial(Year(Now), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 3 + 1, 0).ToShortDateString
            Case 16
                Dat1.EditValue = DateSerial(Year(Now), 4, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 6 + 1, 0).ToShortDateString
            Case 17
                Dat1.EditValue = DateSerial(Year(Now), 7, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 9 + 1, 0).ToShortDateString
            Case 18
                Dat1.EditValue = DateSerial(Year(Now), 10, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 12 + 1, 0).ToShortDateString
            Case 19
                Dat1.EditValue = DateSerial(Year(Now), 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 6 + 1, 0).ToShortDateString
            Case 20
                Dat1.EditValue = DateSerial(Year(Now), 6 + 1, 1).ToShortDateString
                Dat2.EditValue = DateSerial(Year(Now), 12 + 1, 0).ToShortDateString
            Case Else
                Dat1.EditValue = ""
                Dat2.EditValue = ""
        End Select

        DateSetting = True
    End Function

End Class
