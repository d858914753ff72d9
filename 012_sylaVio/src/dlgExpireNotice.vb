''' <summary>
''' Shows a notice of how many units remain, taken from iRemain, which defaults to 10. It also
''' offers a close button and a buy button. iRemain, dlgAppPath and dlgImagePath must be assigned
''' before Load. The icon is read from dlgAppPath's images folder, while every other image is read
''' from dlgImagePath/pop. Pressing the close button swaps in its "_dn" image and releasing it
''' restores "_up".
''' </summary>
Friend Class dlgExpireNotice

    Friend Property iRemain As Integer = 10
    Friend Property dlgAppPath As String = ""
    Friend Property dlgImagePath As String = ""

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = New System.Drawing.Icon(dlgAppPath & "\images\service.ico")

        pnBG.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & "img_pop_info_expiration.png")
        ' The count is copied into the label only once, at load, so changing iRemain after the
        ' form is shown leaves the text unchanged.
        lblRemain.Text = iRemain.ToString
        btClose.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & Me.btClose.Tag & "_up.png")
    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown
        sender.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & sender.tag & "_dn.png")
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp
        sender.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & sender.tag & "_up.png")
    End Sub

    Private Sub btBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBuy.Click
        ' Starts a separate browser process, and the notice stays open.
        Call System.Diagnostics.Process.Start("IExplore.exe", "http://www.vendor-shop.example/pages/taxbook_buy")
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub
End Class
