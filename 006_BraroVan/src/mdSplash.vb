' Shows a splash dialog on its own STA thread, with its own message loop, and closes it from any
' thread. ShowSplash builds the form on the caller's thread, starts the thread that runs it, and
' waits until the form has a handle. CloseSplash hops onto the splash thread through Invoke, then
' closes the form, ends that thread's loop and clears the shared field. So each CloseSplash needs
' a ShowSplash before it.
Imports System.Windows.Forms

Module mdSplash

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Long, ByVal hWndInsertAfter As Long, ByVal x As Long, ByVal y As Long, ByVal cx As Long, ByVal cy As Long, ByVal wFlags As Long) As Long
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Long

    Private Const HWND_TOP As Integer = 0
    Private Const HWND_TOPMOST As Integer = -1
    Private Const HWND_NOTOPMOST As Integer = -2
    Private Const SWP_NOSIZE As Integer = 1
    Private Const SWP_NOMOVE As Integer = 2
    Private Const SWP_NOACTIVATE As Integer = 16
    Private Const SWP_SHOWWINDOW As Integer = 64


    Private Delegate Function CB_SplashShow() As Boolean
    Private Delegate Function CB_SplashClose() As Boolean
    Private WithEvents frmSp As dlgSplash

    Friend Function ShowSplash() As Boolean

        Dim newThread As System.Threading.Thread

        frmSp = New dlgSplash

        newThread = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf ShowSpForm))
        ' Windows Forms needs a single-threaded apartment on any thread that runs a message loop.
        newThread.SetApartmentState(Threading.ApartmentState.STA)
        newThread.Start()
        ' CloseSplash can only reach the form through Invoke once the splash thread has made its handle.
        Do Until frmSp.IsHandleCreated : System.Threading.Thread.Sleep(10) : Loop
        Return True
    End Function

    Friend Function CloseSplash() As Boolean
        If frmSp.InvokeRequired = True Then
            ' From another thread, CloseSplash calls itself again on the splash thread and returns
            ' that call's result, which is False.
            Dim d As New CB_SplashClose(AddressOf CloseSplash)
            Return CType(frmSp.Invoke(d), Boolean)
        Else
            frmSp.Close()
            ' Under Mono the splash loop does not end by itself while the main thread runs a dialog.
            Application.ExitThread()
            frmSp = Nothing
            Return False
        End If

    End Function

    Private Sub ShowSpForm()
        ' Application.Run blocks this thread and pumps messages for the splash alone until the
        ' form closes or ExitThread runs.
        Application.Run(frmSp)
    End Sub

    Private Sub CloseSpForm()
        frmSp.Close()
        frmSp.Dispose()
        frmSp = Nothing
    End Sub

    ''' <summary>
    ''' Brings the splash in front of other windows each time the dialog raises OnSplash.
    ''' </summary>
    Private Sub frmSp_OnSplash() Handles frmSp.OnSplash
        Dim result As Long
        result = SetForegroundWindow(frmSp.Handle)
    End Sub

End Module
