''' <summary>
''' Intro popup with two side-by-side pictures and a Next button. The first click hides the button
''' and starts a timer that slides both pictures left. When the second picture reaches the left
''' edge, the button reappears, and the next click closes the form. Button images swap between up
''' and down versions named from the button's Tag.
''' </summary>
Friend Class dlgIntro1
    'IntroForm- doctorbook 최초 사용시 Show되는 팝업 Form

    Private m_Step As Int32 = 0

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        FormImage()
    End Sub

    Private Sub FormImage()
        Me.Icon = New Icon(gFile.MBookImagePath & "/service.ico")
        Me.Text = "닥터북"
        ' With a Tag of "next", this loads "/pop/next_up.png".
        btNext.BackgroundImage = Image.FromFile(gFile.MBookImagePath & "/pop/" & btNext.Tag & "_up.png")
        pic1.BackgroundImage = Image.FromFile(gFile.MBookImagePath & "/pop/pop-notice-before-starting.png")
        pic2.BackgroundImage = Image.FromFile(gFile.MBookImagePath & "/pop/pop-notice-first-things-todo.png")
    End Sub
    Private Sub bt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btNext.MouseDown
        ' The old image is kept so it can be disposed after replacement, releasing the file and
        ' graphics resources it holds.
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(gFile.MBookImagePath & "/pop/" & sender.tag & "_dn.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub bt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btNext.MouseUp
        Dim oldImage As Image = sender.BackgroundImage
        sender.BackgroundImage = Image.FromFile(gFile.MBookImagePath & "/pop/" & sender.tag & "_up.png")
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub btNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNext.Click
        ' The first click starts the slide and hides the button until the slide ends. A later
        ' click closes the form.
        If m_Step = 0 Then
            m_Step = 1
            btNext.Visible = False
            tmrSlide.Enabled = True
        Else
            Me.Close()
        End If
    End Sub

    Private Sub tmrSlide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSlide.Tick
        Dim p1 As Point = pic1.Location
        Dim p2 As Point = pic2.Location
        ' Both pictures move 60 pixels per tick, which keeps their spacing.
        p1.X -= 60
        p2.X -= 60

        ' The clamp applies only to pic2. From X 40, pic2 would reach -20 and is set to 0, while
        ' pic1 still moves the full 60.
        If p2.X <= 0 Then
            tmrSlide.Enabled = False
            p2.X = 0
            btNext.Visible = True
        End If
        pic1.Location = p1
        pic2.Location = p2
    End Sub


End Class
