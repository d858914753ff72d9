''' <summary>
''' Splash form that loads its icon and images from the application path. A left-button drag
''' anywhere on the form moves the window like a title bar.
''' </summary>
Public Class dlgSplash
    Friend Event OnSplash()
    Private Const HWND_TOP = 0

    Private Const HWND_TOPMOST = -1

    Private Const HWND_NOTOPMOST = -2

    Private Const SWP_NOSIZE = &H1

    Private Const SWP_NOMOVE = &H2

    Private Const SWP_NOACTIVATE = &H10

    Private Const SWP_SHOWWINDOW = &H40

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Long, ByVal hWndInsertAfter As Long, ByVal x As Long, ByVal y As Long, ByVal cx As Long, ByVal cy As Long, ByVal _
    wFlags As Long) As Long

    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("user32.dll")> _
    Private Shared Function ReleaseCapture() As Boolean
    End Function
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HT_CAPTION As Integer = &H2

    Private Sub dlgSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = New Icon(gFile.MBookAppPath & "/dbimages/service.ico")
        ' The background file name comes from the form's Tag plus ".png", while lblProg's Tag must
        ' already include its extension.
        Me.BackgroundImage = Image.FromFile(gFile.MBookAppPath & "/dbimages/pop/" & Me.Tag & ".png")
        lblProg.Appearance.Image = Image.FromFile(gFile.MBookAppPath & "/dbimages/pop/" & lblProg.Tag)
    End Sub
    Private Sub dlgSplash_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Releasing capture and then sending a caption-area button press makes Windows start
            ' its own window-move loop.
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub
End Class
