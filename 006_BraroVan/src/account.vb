' Hosts the account control and connects it to the rest of the program. On load it gives the
' control the shared gFile and type 0, then shows the accounts. Its SelectedAccount and
' ShowTradeLits events are raised again as this form's own events. An account-list request opens
' dlgAccountLists modally, answers that dialog's duplicate checks from the control, and hands the
' dialog's result back through the ByRef arguments.
Imports braroVanAccount

Imports zenvoDor
Public Class account

    Private Sub account_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both properties are set before ShowAccount so that the control draws with this file and
        ' type.
        ucAccountMain.ucMFile = gFile
        ucAccountMain.ucType = 0

        ucAccountMain.ShowAccount()
    End Sub
    Friend Event ShowTradeLists(ByVal idx As String)
    Private Sub ucAccountMain_SelectedAccount(ByVal idx As String) Handles ucAccountMain.SelectedAccount
        RaiseEvent SelectedAccount(idx)
    End Sub
    Friend Event SelectedAccount(ByVal idx As String)
    Private Sub ucAccountMain_ShowTradeLits(ByVal idx As String) Handles ucAccountMain.ShowTradeLits
        RaiseEvent ShowTradeLists(idx)
    End Sub
    ''' <summary>
    ''' WithEvents lets the DuplicateName and DuplicateNumber handlers below attach to the dialog.
    ''' The field only holds a dialog while one is open.
    ''' </summary>
    Private WithEvents frmRefresh As dlgAccountLists
    Private Sub ucAccountMain_RequestAccountLists(ByVal strInput As String, ByRef IsSuccess As Boolean, ByRef strOutPut As String) Handles ucAccountMain.RequestAccountLists
        ' strInput is tab-separated and needs at least three fields. For "a\tb\tT\tName\tx\ty",
        ' index 2 gives type "T", and Length 6 minus 3 gives index 3, the name "Name".
        Dim strInfo() As String = Split(strInput, vbTab)

        frmRefresh = New dlgAccountLists
        frmRefresh.dlgAccountType = strInfo(2)
        frmRefresh.dlgAccountTypeName = strInfo(strInfo.Length - 3)
        frmRefresh.dlgAccountRowNumber = gFile.UserKeyAccount
        frmRefresh.dlgImagePath = gFile.MBookImagePath
        frmRefresh.dlgWorkString = strInput
        frmRefresh.dlgUserID = gFile.MBookID
        frmRefresh.dlgCon = gFile.MBookCon
        frmRefresh.ShowDialog(Me)
        ' Starts as failure, so a cancelled dialog reports False and leaves strOutPut untouched.
        IsSuccess = False
        ' Output is passed back only when the dialog both advanced past step 0 and reports
        ' success.
        If frmRefresh.dlgStep <> 0 AndAlso frmRefresh.IsSuccess Then
            IsSuccess = True
            strOutPut = frmRefresh.dlgAccountLists
        End If
        frmRefresh.Close()
        frmRefresh.Dispose()
        frmRefresh = Nothing
    End Sub


    Private Sub ucAccountMain_RequestTradeLists(ByVal strIDXs As System.Collections.Generic.Dictionary(Of String, braroVanAccount.ucAccountMain.ACCOUNTREFRESHIDXS), ByVal IsReg As Boolean, ByRef IsRedraw As Boolean) Handles ucAccountMain.RequestTradeLists
        ' IsRedraw takes whatever GetTradeLists returns, with this form passed as its owner
        ' argument.
        IsRedraw = GetTradeLists(strIDXs, Me, IsReg)
    End Sub

    Private Sub frmRefresh_DuplicateName(ByVal strName As String, ByRef isDup As Boolean) Handles frmRefresh.DuplicateName
        ' The ByRef isDup carries the control's answer back to the dialog that raised the event.
        isDup = ucAccountMain.IsDuplicateName("", strName)
    End Sub

    Private Sub frmRefresh_DuplicateNumber(ByVal strNumber As String, ByRef isDup As Boolean) Handles frmRefresh.DuplicateNumber
        isDup = ucAccountMain.IsDuplicateNumber("", strNumber)
    End Sub

End Class
