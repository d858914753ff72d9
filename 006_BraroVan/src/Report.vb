''' <summary>
''' Shows one of three report controls, chosen by rptFormName, once the form has loaded. Load only
''' starts a timer, and its first tick stops the timer and calls ShowReport. ShowReport gives the
''' shared gFile to the chosen control, loads its data and makes it visible.
''' </summary>
Public Class Report
    Public Property rptType As Integer = 0
    Public Property rptFormName As String = ""
    Private Sub Report_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        tmrStart.Enabled = True
    End Sub
    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False
        ShowReport()
    End Sub

    Private Sub ShowReport()
        ' Any other name shows no control.
        Select Case rptFormName
            Case "m3s1"
                UcReport_m3s1.ucMFile = gFile
                UcReport_m3s1.ucShowData()
                UcReport_m3s1.Visible = True
            Case "m3s2"
                Me.ucSaleSum.ucMFile = gFile
                ucSaleSum.ucShowData()
                ucSaleSum.Visible = True
            Case "m3s3"
                Me.ucMedSum.ucMFile = gFile
                ucMedSum.ucShowData()
                ucMedSum.Visible = True
        End Select
    End Sub
End Class
