' Dialog that shows one account's details and asks for the credentials that its refresh type
' requires. The caller sets dlgRef, dlgList and dlgAccountName before showing it. On load,
' EnableInputBox enables only the needed boxes, DisplayData fills them, and a one-shot timer
' focuses the first empty enabled box. Save checks and then writes the enabled boxes back into
' dlgList, sets dlgStep to 1 and closes. The caller reads dlgStep and the edited dlgList after the
' dialog returns.
Imports System.Windows.Forms

Imports velraTra
Imports braroVanOrganRefer

Public Class dlgInputData

    ''' <summary>
    ''' Stays 0 unless Save succeeds, so closing through btClose or the title bar both leave 0 and
    ''' read as a cancel.
    ''' </summary>
    Friend Property dlgStep As Integer = 0

    Friend Property dlgRef As cOrganRefer
    Friend Property dlgAccountName As String
    ''' <summary>
    ''' Edited in place by GetFormData. It and dlgRef must be set before Load, because DisplayData
    ''' and EnableInputBox dereference them.
    ''' </summary>
    Friend Property dlgList As ScrapSheet

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetFormImage()
        ' Runs before the timer starts, because the tick handler checks each box's Enabled state.
        Call EnableInputBox()
        Call DisplayData()
        tmrStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Fires once, since it disables itself at once. Focus is deferred here because a control on a
    ''' form not yet shown cannot take focus from within Load.
    ''' </summary>
    Private Sub tmrStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False

        ' The checks run in the same order as InvalidData, so focus lands on the first enabled box
        ' that is still empty.
        If txtSiteID.Enabled = True Then
            If txtSiteID.Text = "" Then
                txtSiteID.Focus()
                Exit Sub
            End If
        End If

        If txtSitePWD.Enabled = True Then
            If txtSitePWD.Text = "" Then
                txtSitePWD.Focus()
                Exit Sub
            End If
        End If

        If txtAccountNumber.Enabled = True Then
            If txtAccountNumber.Text = "" Then
                txtAccountNumber.Focus()
                Exit Sub
            End If
        End If

        If txtAccountPWD.Enabled = True Then
            If txtAccountPWD.Text = "" Then
                txtAccountPWD.Focus()
                Exit Sub
            End If
        End If

    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click

        txtFocus.Focus()
        ' InvalidData returns True when every enabled box passes InvalidText. A False result keeps
        ' the dialog open with dlgStep unchanged.
        If Not InvalidData() Then
            Exit Sub
        End If

        If GetFormData() = False Then
            Exit Sub
        End If

        dlgStep = 1
        ' Close ends ShowDialog but leaves the modal form undisposed, so the caller can still read dlgStep
        ' and dlgList.
        Me.Close()
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Explicit cancel. The caller should leave dlgList as it was.
        dlgStep = 0
        Me.Close()
    End Sub

    Private Sub SetFormImage()

        Me.Icon = New System.Drawing.Icon(gFile.MBookImagePath & "/" & "service.ico")
        Me.Text = "닥터북"

        btSave.BackgroundImage = Drawing.Image.FromFile(gFile.MBookImagePath & "/btn/" & btSave.Tag & "_up.png")
        btClose.BackgroundImage = Drawing.Image.FromFile(gFile.MBookImagePath & "/btn/" & btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                                                                                                 btSave.MouseDown, btClose.MouseDown
        Dim oldImage As Drawing.Image = sender.BackgroundImage
        ' Builds the pressed image path from the button's Tag. MouseUp swaps back to the matching
        ' _up image.
        sender.BackgroundImage = Drawing.Image.FromFile(gFile.MBookImagePath & "/btn/" & sender.tag & "_dn.png")
        ' Image.FromFile keeps its source file open until disposed, so each replaced image is
        ' released here.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                                                                                             btSave.MouseUp, btClose.MouseUp
        Dim oldImage As Drawing.Image = sender.BackgroundImage
        sender.BackgroundImage = Drawing.Image.FromFile(gFile.MBookImagePath & "/btn/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Function DisplayData() As Boolean

        ' The two leading spaces only pad the displayed text. These three boxes are never read
        ' back in GetFormData.
        txtOrganname.Text = "  " & dlgList.Account5
        txtOwnerName.Text = "  " & dlgList.Owner4

        txtAccountName.Text = "  " & dlgAccountName

        ' Only the whole placeholder "temp" (an empty credential, set in mdRefresh.MakeLists) shows
        ' as empty: "mytemp1" stays "mytemp1".
        txtSiteID.Text = IIf(dlgList.Owner2 = "temp", "", dlgList.Owner2)
        txtSitePWD.Text = IIf(dlgList.Owner3 = "temp", "", dlgList.Owner3)
        txtAccountNumber.Text = IIf(dlgList.Account1 = "temp", "", dlgList.Account1)
        txtAccountPWD.Text = IIf(dlgList.Account2 = "temp", "", dlgList.Account2)

        Return True
    End Function

    Private Function GetFormData() As Boolean

        ' Disabled boxes are skipped, so fields the refresh type does not need keep their existing
        ' values, including any "temp" placeholder.
        If txtSiteID.Enabled = True Then dlgList.Owner2 = txtSiteID.Text.Trim
        If txtSitePWD.Enabled = True Then dlgList.Owner3 = txtSitePWD.Text.Trim
        If txtAccountNumber.Enabled = True Then dlgList.Account1 = txtAccountNumber.Text.Trim
        If txtAccountPWD.Enabled = True Then dlgList.Account2 = txtAccountPWD.Text.Trim

        If txtAccountNumber.Enabled = True Then dlgList.Account1 = txtAccountNumber.Text.Trim

        Return True
    End Function

    ''' <summary>
    ''' Stops at the first enabled box that InvalidText rejects, so at most one box is reported per
    ''' Save.
    ''' </summary>
    Private Function InvalidData() As Boolean

        If txtSiteID.Enabled = True Then
            If InvalidText(txtSiteID, "접속 아이디", "접속 아이디를 입력하세요.") = False Then
                Return False
            End If
        End If

        If txtSitePWD.Enabled = True Then
            If InvalidText(txtSitePWD, "접속 비밀번호", "접속 비밀번호를 입력하세요.") = False Then
                Return False
            End If
        End If

        If txtAccountNumber.Enabled = True Then
            If InvalidText(txtAccountNumber, "계좌번호", "계좌번호를 입력하세요.") = False Then
                Return False
            End If
        End If

        If txtAccountPWD.Enabled = True Then
            If InvalidText(txtAccountPWD, "계좌 비밀번호", "계좌 비밀번호를 입력하세요.") = False Then
                Return False
            End If
        End If

        Return True
    End Function

    Private Function EnableInputBox() As Boolean

        With Me.dlgRef
            ' Any RefreshType2 other than "cert" or "id", an empty one included, falls to the
            ' quick flags. Only that branch can enable the account number box.
            Select Case Me.dlgList.RefreshType2

                Case "cert"
                    txtSiteID.Enabled = .IsRequireCertID
                    txtSitePWD.Enabled = .IsRequireCertPWD
                    txtAccountNumber.Enabled = False
                    txtAccountPWD.Enabled = .IsRequireCertAccPWD

                Case "id"
                    txtSiteID.Enabled = .IsRequireID
                    txtSitePWD.Enabled = .IsRequireIDPWD
                    txtAccountNumber.Enabled = False
                    txtAccountPWD.Enabled = .IsRequireIDAccPWD

                Case Else
                    txtSiteID.Enabled = .IsRequireQuickID
                    txtSitePWD.Enabled = .IsRequireQuickPWD
                    txtAccountNumber.Enabled = .IsRequireQuickAccNumber
                    txtAccountPWD.Enabled = .IsRequireQuickAccPWD

            End Select

        End With

        Return True
    End Function

End Class
