''' <summary>
''' Holds the shared application name and login fields, and starts the program from Main by showing
''' frmTest modally. Win32 helpers return the drive of the temp path, the logged-in account name,
''' and whether the Windows major version is 6 or higher.
''' </summary>
Friend Module mdStartup
    Public m_AppName As String
    Public m_UserID As String
    Public m_UserPWD As String

    Public Sub Main()
        frmTest.ShowDialog()
    End Sub

    Private Declare Function GetVersion Lib "kernel32" () As Integer
    Private Declare Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer


    Public Function GetWindowDrive() As String
        Dim strTempDrive As String
        Dim nReturn As Integer

        strTempDrive = New String(Chr(0), 255)
        nReturn = GetTempPath(Len(strTempDrive), strTempDrive)
        ' Only the first two characters are kept, so a temp path of C:\Temp\ yields "C:".
        GetWindowDrive = Left$(strTempDrive, 2)
    End Function


    Public Function GetLoginAccountName() As String
        Dim strTempAccount As String
        Dim nReturn As Integer
        strTempAccount = New String(Chr(0), 100)
        nReturn = GetUserName(strTempAccount, Len(strTempAccount))
        GetLoginAccountName = Replace(strTempAccount, Chr(0), "")
    End Function


    Public Function IsVista() As Boolean
        Dim WinVer As Integer
        WinVer = GetVersion()
        WinVer = WinVer And &HFFFF    ' 로우 워드 
        ' The major version is the low byte of GetVersion's low word. A value of 6 returns True;
        ' anything lower falls off the end and returns False.
        WinVer = WinVer Mod 256    ' 로우 바이트 (메이저 버전) 
        If WinVer >= 6 Then
            Return True
        End If
    End Function
End Module
