''' <summary>
''' Tells the user that a use limit has been reached and offers only a close button. At load it
''' takes its icon, background and button image from dlgImagePath, so that property must be set
''' before the form is shown. The button's Tag names the stem of its image file. Pressing swaps in
''' the "_dn" image and releasing restores "_up".
''' </summary>
Friend Class dlgExpired

    Public Property dlgAppPath As String = ""
    Public Property dlgImagePath As String = ""

    Private Sub dlgExpired_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        
        ' This path uses a backslash while the image paths below use forward slashes, and Windows
        ' accepts both separators.
        Me.Icon = New System.Drawing.Icon(dlgImagePath & "\service.ico")

        pnBG.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & "pop_use_limit.png")
        btClose.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & Me.btClose.Tag & "_up.png")

    End Sub

    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseDown
        sender.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & sender.tag & "_dn.png")
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btClose.MouseUp
        sender.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & sender.tag & "_up.png")
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Close leaves the modal form undisposed, so the caller can show it again.
        Me.Close()
    End Sub    
End Class
