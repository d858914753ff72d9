''' <summary>
''' Hides the form on the first timer tick after load, then stops the timer so the hide runs only
''' once.
''' </summary>
Public Class frmDummy

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.tmrStart.Enabled = True
    End Sub

    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick

        Me.tmrStart.Enabled = False
        Me.Hide()

    End Sub
End Class
