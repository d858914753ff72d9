''' <summary>
''' Shows a modal confirmation dialog with a skinned background and two image buttons, then reports
''' the user's choice through DialogResult. Every image comes from the "pop" folder under
''' dlgImagePath, so that property must be set before the form loads. Each button's Tag gives the
''' stem of its image file name. Pressing a button swaps in the "_dn" image and releasing it
''' restores "_up", and the replaced bitmap is disposed each time. btInit closes the dialog with Yes
''' and btCancel closes it with Cancel, so the ShowDialog caller can branch on the result.
''' </summary>
Friend Class dlgConfirm    

    Friend Property dlgAppPath As String = ""
    Friend Property dlgImagePath As String = ""

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        
        Me.Icon = New System.Drawing.Icon(dlgImagePath & "\service.ico")

        Me.pnBG.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & "pop_newly_restart.png")

        ' A button whose Tag is "<tag>" loads dlgImagePath/pop/<tag>_up.png, so one naming scheme
        ' serves both buttons.
        Me.btInit.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & Me.btInit.Tag & "_up.png")
        Me.btCancel.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & Me.btCancel.Tag & "_up.png")
    End Sub

    ''' <summary>
    ''' sender is typed as Object, so BackgroundImage and Tag are resolved late at run time, which
    ''' lets one handler serve both buttons.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseDown, btInit.MouseDown
        ' The current bitmap is kept so it can be disposed after the swap, because Image.FromFile
        ' holds the file open until the image is disposed.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCancel.MouseUp, btInit.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(dlgImagePath & "/" & "pop" & "/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub btStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInit.Click
        ' Set before Close so the ShowDialog caller reads Yes.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Cancel is the same result WinForms gives when the modal form is closed from its title
        ' bar, so the caller sees both exits alike.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
