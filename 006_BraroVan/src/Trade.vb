''' <summary>
''' Hosts the trade control ucTMain and keeps its selection in the shared gTradeForm state. Load
''' copies gFile and the stored account, insurance type and trade index into the control before
''' ShowData, and the control's change events write each new value back, so the next load restores
''' it.
''' </summary>
Public Class Trade

    Private Sub Trade_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ucTMain.ucMFile = gFile
        ucTMain.ucAccountIDX = gTradeForm.iAccountIDX
        ucTMain.ucInsuTypeIndex = gTradeForm.iInsuType
        ucTMain.ucSelectTradeIDX = gTradeForm.iTradeIDX

        ucTMain.ShowData()
    End Sub

    Private Sub ucTMain_ChangedAccount(ByVal idx As String) Handles ucTMain.ChangedAccount
        gTradeForm.iAccountIDX = idx
    End Sub

    Private Sub ucTMain_ChangedInsuType(ByVal idx As Integer) Handles ucTMain.ChangedInsuType
        gTradeForm.iInsuType = idx
    End Sub

    Private Sub ucTMain_ChangedTradeIDX(ByVal idx As String) Handles ucTMain.ChangedTradeIDX
        gTradeForm.iTradeIDX = idx
    End Sub
End Class
