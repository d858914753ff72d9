' Collects Win32 declarations, shared folder-path fields and helper routines for an updater. The
' helpers resolve setup placeholders into real folders, split and extend paths, test for and
' create directories, and fetch a server text file to show in Notepad. GetWindowPathInfo fills the
' public folder fields that GetSetupPath reads, so it has to run first. The server-address fields
' are only read here, so they must hold values before Notepad_Save runs. CreatePath and
' Sub_DirExists build missing folders one level at a time, using the same Dir-based checks as
' DirExists.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Module basFunc

    Public Const MAX_PATH As Short = 260
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const INVALID_HANDLE_VALUE As Short = -1

    Private Const HWND_TOPMOST As Short = -1
    Private Const SWP_NOSIZE As Integer = &H1
    Private Const SWP_NOMOVE As Integer = &H2
    Private Const SWP_NOACTIVATE As Integer = &H10
    Private Const SWP_SHOWWINDOW As Integer = &H40

    'SHBrowseForFolder API Call Constants
    Private Const BIF_RETURNONLYFSDIRS As Integer = &H1
    Private Const BIF_DONTGOBELOWDOMAIN As Integer = &H2
    Private Const BIF_STATUSTEXT As Integer = &H4
    Private Const BIF_RETURNFSANCESTORS As Integer = &H8
    Private Const BIF_EDITBOX As Integer = &H10
    Private Const BIF_VALIDATE As Integer = &H20

    Private Const BIF_BROWSEFORCOMPUTER As Integer = &H1000            '4096 = 0x1000
    Private Const BIF_BROWSEFORPRINTER As Integer = &H2000            '8192 = 0x2000
    Private Const BIF_BROWSEINCLUDEFILES As Integer = &H4000

    ''' <summary>
    ''' Shell folder IDs for GetSpecialfolder: GetWindowPathInfo passes CSIDL_COMMON_PROGRAMS and
    ''' LongVistaFileName passes CSIDL_PERSONAL.
    ''' </summary>
    Private Const CSIDL_PROGRAMS As Integer = &H2
    Private Const CSIDL_COMMON_PROGRAMS As Integer = &H17   '추가
    Private Const CSIDL_PROGRAM_FILES As Integer = &H22
    Private Const CSIDL_PERSONAL As Integer = &H5 '내문서

    Private Const GWL_WNDPROC As Short = (-4)
    Private PrevProc As Integer
    Private Const BFFM_INITIALIZED As Short = 1
    Private Const BFFM_SELCHANGED As Short = 2
    Private Const BFFM_VALIDATEFAILEDA As Short = 3
    Private Const BFFM_VALIDATEFAILEDW As Short = 4

    Private Const WM_USER As Integer = &H400
    ''' <summary>
    ''' These message IDs are offsets from WM_USER but are typed Decimal, so they need converting to
    ''' Integer before they can go into SendMessage's wMsg argument.
    ''' </summary>
    Private Const BFFM_SETSTATUSTEXTA As Decimal = (WM_USER + 100)
    Private Const BFFM_ENABLEOK As Decimal = (WM_USER + 101)
    Private Const BFFM_SETSELECTIONA As Decimal = (WM_USER + 102)
    Private Const BFFM_SETSELECTIONW As Decimal = (WM_USER + 103)
    Private Const BFFM_SETSTATUSTEXTW As Decimal = (WM_USER + 104)
    Private Const WM_SETTEXT As Integer = &HC

    Private Const INFINITE As Integer = &HFFFF
    Private Const STARTF_USESHOWWINDOW As Integer = &H1
    Private Const NOERROR As Short = 0

    ''' <summary>
    ''' Filled by GetWindowPathInfo; GetSetupPath appends a backslash to each, so they are kept
    ''' without a trailing one.
    ''' </summary>
    Public szWindowPath As String
    Public szWindowSystemPath As String
    Public szVisatWindowSystemPath As String
    Public szCommonPath As String

    Public szTargetPath As String
    Public szTargetTempPath As String
    ''' <summary>
    ''' Notepad_Save joins szServerAddr and szServerAddrDownPath directly in front of
    ''' "/upgrade.txt", so together they must form a URL folder with no trailing slash.
    ''' </summary>
    Public szServerAddr As String
    Public szServerAddrDownPath As String
    Public szServerBasicDownPath As String

    Public szRunProgramFile As String
    Public szRunMessage As String
    Public szListFile As String

    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function TerminateProcess Lib "kernel32" (ByVal hProcess As Integer, ByVal uExitCode As Integer) As Integer
    Private Declare Function GetGUIThreadInfo Lib "user32" (ByVal dwThreadId As Integer, ByRef lpguithreadinfo As GUITHREADINFO) As Integer
    Private Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal hMem As Integer)
    Private Declare Function lstrcat Lib "kernel32" Alias "lstrcatA" (ByVal lpString1 As String, ByVal lpString2 As String) As Integer

    Private Declare Function SHBrowseForFolder Lib "shell32" (ByRef lpbi As BrowseInfo) As Integer
    Private Declare Function SHGetPathFromIDList Lib "shell32" (ByVal pidList As Integer, ByVal lpBuffer As String) As Integer
    Private Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer
    Private Declare Function IsWindowEnabled Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Private Declare Function SHGetSpecialFolderLocation Lib "shell32.dll" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef pidl As ITEMIDLIST) As Integer
    Private Declare Function GetFullPathName Lib "kernel32" Alias "GetFullPathNameA" (ByVal lpFileName As String, ByVal nBufferLength As Integer, ByVal lpBuffer As String, ByVal lpFilePart As String) As Integer
    Private Declare Function FindFirstFile Lib "kernel32" Alias "FindFirstFileA" (ByVal lpFileName As String, ByVal lpFindFileData As WIN32_FIND_DATA) As Long
    Private Declare Function FindClose Lib "kernel32" (ByVal hFindFile As Integer) As Integer
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    Private Declare Function MoveWindow Lib "user32" (ByVal hwnd As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Integer) As Integer
    Private Declare Function CopyFile Lib "kernel32" Alias "CopyFileA" (ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer
    Public Declare Function DeleteFile Lib "kernel32" Alias "DeleteFileA" (ByVal lpFileName As String) As Integer

    ' OS 파일 경로
    Private Declare Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer
    Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Integer

    Private Declare Function GetUserNameEx Lib "secur32.dll" Alias "GetUserNameExA" (ByVal NameFormat As EXTENDED_NAME_FORMAT, ByVal lpNameBuffer As String, ByRef nSize As Integer) As Integer

    Private Enum enPriority_Class
        NORMAL_PRIORITY_CLASS = &H20
        IDLE_PRIORITY_CLASS = &H40
        HIGH_PRIORITY_CLASS = &H80
    End Enum

    Private Enum enSW
        SW_HIDE = 0
        SW_NORMAL = 1
        SW_MAXIMIZE = 3
        SW_MINIMIZE = 6
    End Enum

    Private Structure GUITHREADINFO
        Dim cbSize As Integer
        Dim flags As Integer
        Dim hwndactive As Integer
        Dim hwndFocus As Integer
        Dim hwndCapture As Integer
        Dim hwndMenuOwner As Integer
        Dim hwndMoveSize As Integer
        Dim hwndcaret As Integer
        Dim rcCaret As RECT
    End Structure

    ''' <summary>
    ''' Mirrors the shell's folder-browse structure field by field; field order and sizes must stay
    ''' as they are for SHBrowseForFolder to read it.
    ''' </summary>
    Private Structure BrowseInfo
        Dim hwndOwner As Integer
        Dim pIDLRoot As Integer
        Dim pszDisplayName As Integer
        Dim lpszTitle As String
        Dim ulFlags As Integer
        Dim lpfnCallback As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    ''' <summary>
    ''' SHGetSpecialFolderLocation writes the item-ID-list pointer into the first Integer of this
    ''' ByRef structure, which is why GetSpecialfolder passes mkid.cb on as that pointer.
    ''' </summary>
    Private Structure ITEMIDLIST
        Dim mkid As SHITEMID
    End Structure

    Private Structure SHITEMID
        Dim cb As Integer
        Dim abID As Byte
    End Structure

    Public Structure PROCESS_INFORMATION
        Dim hProcess As Long
        Dim hThread As Long
        Dim dwProcessId As Long
        Dim dwThreadID As Long
    End Structure

    Public Structure STARTUPINFO
        Dim cb As Long
        Dim lpReserved As String
        Dim lpDesktop As String
        Dim lpTitle As String
        Dim dwX As Long
        Dim dwY As Long
        Dim dwXSize As Long
        Dim dwYSize As Long
        Dim dwXCountChars As Long
        Dim dwYCountChars As Long
        Dim dwFillAttribute As Long
        Dim dwFlags As Long
        Dim wShowWindow As Long
        Dim cbReserved2 As Long
        Dim lpReserved2 As Long
        Dim hStdInput As Long
        Dim hStdOutput As Long
        Dim hStdError As Long
    End Structure

    Private Structure RECT
        Dim Left_Renamed As Integer
        Dim Top As Integer
        Dim Right_Renamed As Integer
        Dim Bottom As Integer
    End Structure

    Private Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure

    Private Structure SETUP_INFO
        Dim szListFile As String
        Dim szSetupPath As String
    End Structure

    Public Structure SYSTEMTIME
        Dim wYear As Short
        Dim wMonth As Short
        Dim wDayOfWeek As Short
        Dim wDay As Short
        Dim wHour As Short
        Dim wMinute As Short
        Dim wSecond As Short
        Dim wMilliseconds As Short
    End Structure

    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    Private Structure WIN32_FIND_DATA
        Dim dwFileAttributes As Long
        Dim ftCreationTime As FILETIME
        Dim ftLastAccessTime As FILETIME
        Dim ftLastWriteTime As FILETIME
        Dim nFileSizeHigh As Long
        Dim nFileSizeLow As Long
        Dim dwReserved0 As Long
        Dim dwReserved1 As Long
        Dim cFileName As String
        Dim cAlternate As String
    End Structure
    ' 파일 경로
    Public Enum PATH_GUBUN
        PATH_ROOT = 1      '경로 앞부분
        PATH_FILEPATH = 2    '파일이 위치한 경로
        PATH_FILENAME = 3    '파일명
    End Enum

    Private Structure OSVERSIONINFO '2000부터 적용
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer
        Dim dwMinorVersion As Integer
        Dim dwBuildNumber As Integer
        Dim dwPlatformId As Integer
        Dim szCSDVersion As String '버전
    End Structure

    Private Enum EXTENDED_NAME_FORMAT
        NameUnknown = 0
        NameFullyQualifiedDN = 1
        NameSamCompatible = 2 '계정명(도메인비포함)
        NameDisplay = 3
        NameUniqueId = 6        'GUID
        NameCanonical = 7       '계정도메인명
        NameUserPrincipal = 8   'Login명(도메인비포함)
        NameCanonicalEx = 9
        NameServicePrincipal = 10
    End Enum

    ''' <summary>
    ''' Besides returning the executable name, this sets mdStartup.m_AppName as a side effect.
    ''' Unknown names fall back to MoneyBook.exe.
    ''' </summary>
    Friend Function GetRunFilename(ByVal strPath As String) As String

        '파일을 실행시키기위한 목록파일이름을 반환한다.

        Dim strDefName As String, strTitle As String

        strDefName = LCase(Mid(strPath, InStrRev(strPath, "/", -1, CompareMethod.Binary) + 1))

        ' Every branch sets both mdStartup.m_AppName and the return value; any other segment,
        ' including the empty one left by a trailing slash, takes the Case Else defaults.
        Select Case strDefName
            Case "myzone", "qook_mbook"
                'At 2005.08.28
                mdStartup.m_AppName = "쿡가계부"
                GetRunFilename = "쿡가계부.exe"
            Case "qook"
                'At 2005.09.01 쿡으로만 접속시 쿡가계부설치화면 나오게
                mdStartup.m_AppName = "쿡가계부"
                GetRunFilename = "쿡가계부.exe"
            Case "fabook"
                'At 2005.09.28
                mdStartup.m_AppName = "fabook"
                GetRunFilename = "faBook.exe"
            Case "brarovan"
                mdStartup.m_AppName = "brarovan"
                GetRunFilename = "BraroVan.exe"
            Case Else
                mdStartup.m_AppName = "머니북"
                GetRunFilename = "MoneyBook.exe"
        End Select

    End Function

    ''' <summary>
    ''' Maps a setup-list placeholder, compared case-insensitively through UCase, to a folder ending
    ''' in a backslash: "{win path}" with szWindowPath "C:\Windows" gives "C:\Windows\". Unknown
    ''' tokens return InstallPath unchanged, without the backslash that {APP PATH} adds.
    ''' </summary>
    Public Function GetSetupPath(ByVal strDefPath As String, ByVal InstallPath As String) As String

        Select Case UCase(strDefPath)
            Case "{WIN PATH}"
                GetSetupPath = szWindowPath & "\"
            Case "{APP PATH}"
                GetSetupPath = InstallPath & "\"
            Case "{WINSYS PATH}"
                GetSetupPath = szWindowSystemPath & "\"
            ' When frmTest.bVistaOS is true this resolves to the per-user folder that
            ' LongVistaFileName builds; otherwise it resolves to the system folder.
            Case "{MIDAS PATH}"
                If frmTest.bVistaOS Then
                    GetSetupPath = szVisatWindowSystemPath & "\"
                Else
                    GetSetupPath = szWindowSystemPath & "\"
                End If
            Case "{COMM PATH}"
                GetSetupPath = szCommonPath & "\"
            Case Else
                GetSetupPath = InstallPath
        End Select
    End Function

    Public Sub DelFilebyPath(ByVal strFilePath As String)

        Dim strFile As String

        ' The argument serves both as the Dir pattern and as the prefix for each returned name, so
        ' it must be a folder path ending in a backslash: "C:\tmp\" lists and deletes
        ' "C:\tmp\a.log".
        strFile = Dir(strFilePath, vbNormal)
        Do While strFile <> ""
            If (strFile <> ".") And (strFile <> "..") AndAlso (GetAttr(strFilePath & strFile) And CType(-1, FileAttribute)) <> 0 Then
                DeleteFile(strFilePath & strFile)
            End If
            ' Dir with no argument continues the same enumeration and returns an empty string when
            ' it is finished, which ends the loop.
            strFile = Dir()
        Loop

    End Sub

    Public Sub DialogMove(ByVal strWindowName As String, ByVal x As Integer, ByVal Y As Integer)

        Dim iRet As Integer
        Dim iRes As Integer

        ' Pumps messages with DoEvents until a top-level window with exactly this caption exists;
        ' if that caption never appears, the loop does not end.
        Do While iRet = 0
            'OLE 사용시 주석처리
            System.Windows.Forms.Application.DoEvents()
            iRet = FindWindow(vbNullString, strWindowName)
        Loop

        ' Moves the found window to (x, Y) and resizes it to 5000 by 2500 pixels, with repaint.
        iRes = MoveWindow(iRet, x, Y, 5000, 2500, 1)

        iRes = FindWindowEx(iRet, 0, "Edit", vbNullString)

    End Sub

    Public Sub GetWindowPathInfo()
        Dim sBuffer As String
        ' The Windows folder comes from the machine-level windir variable and the system folder
        ' from the runtime; neither ends in a backslash.
        szWindowPath = System.Environment.GetEnvironmentVariable("windir", EnvironmentVariableTarget.Machine) '환경변수 적용 윈도우경로 획득
        szWindowSystemPath = System.Environment.SystemDirectory '환경변수 적용 시스템폴더 획득
        ' LongVistaFileName builds its result from the Documents folder and does not read the
        ' string passed to it.
        szVisatWindowSystemPath = LongVistaFileName(Replace(sBuffer, Chr(0), ""))
        szCommonPath = LongFileName(GetSpecialfolder(CSIDL_COMMON_PROGRAMS)) '공용파일경로
    End Sub

    '------------------------------------------------------------------

  'At 2005.05.25(Wed)
  Sub Notepad_Save()

    Dim PathFile As String
    Dim NewPath As String
    Dim s As System.IO.StreamWriter
    Dim fs As System.IO.FileStream
    Dim objAutoFileDown23 As IFileDown

    Dim strValue As String

    Try
      objAutoFileDown23 = New IFileDown
      ' Downloads upgrade.txt from the server folder: the full URL goes first to http_add and then
      ' to ReadResponseWithMem, after which the text is read from strValue.
      Dim strUrl As String = szServerAddr & szServerAddrDownPath & "/upgrade.txt"
      objAutoFileDown23.http_add(strUrl)
      objAutoFileDown23.ReadResponseWithMem(strUrl, strValue)

      ' Only non-blank text gets written and shown. A blank reply leaves the local file alone, and
      ' a Nothing reply makes Trim throw into the Catch.
      strValue = strValue.Trim
      If strValue <> "" Then
        ' C:\path\
        NewPath = My.Application.Info.DirectoryPath
        ' C:\path\upgrade.txt
        PathFile = NewPath & "/upgrade.txt"

        ' Creates the file C:\path\upgrade.txt
        If My.Computer.FileSystem.FileExists(PathFile) Then
          ' The old copy is deleted and an empty file is recreated because the writer below opens
          ' in append mode; without this step the new text would be appended after the previous
          ' contents.
          My.Computer.FileSystem.DeleteFile(PathFile)
          Sleep(200)
        End If
        fs = System.IO.File.Create(PathFile)
        fs.Close()
        fs = Nothing

        Sleep(200)

        'Open the file C:\path\upgrade.txt
        s = My.Computer.FileSystem.OpenTextFileWriter(PathFile, True)

        ' Write the data
        s.Write(strValue)
        ' Closing the writer flushes the text to disk before Notepad opens the file.
        s.Close()
        s = Nothing
        Sleep(200)

        ' Open program Notepad with file C:\path\upgrade.txt
        VB.Shell("Notepad " & PathFile, VB.AppWinStyle.NormalFocus)

        If fs IsNot Nothing Then
          fs = Nothing
        End If

        If s IsNot Nothing Then
          s = Nothing
        End If

        If objAutoFileDown23 IsNot Nothing Then
          objAutoFileDown23 = Nothing
        End If

      End If
    Catch ex As Exception
      ' Any failure, in the download or in the file I/O, is swallowed without a message; only the
      ' local references are cleared.
      If fs IsNot Nothing Then
        fs = Nothing
      End If

      If s IsNot Nothing Then
        s = Nothing
      End If

      If objAutoFileDown23 IsNot Nothing Then
        objAutoFileDown23 = Nothing
      End If

    End Try


  End Sub

  ''' <summary>
  ''' Passes the name through GetFullPathName into a 255-character buffer of NULs and strips every
  ''' NUL, so a relative name comes back resolved against the current directory.
  ''' </summary>
  Public Function LongFileName(ByVal strFilename As String) As String
    Dim lBuffer As Integer
    'Create a buffer
    Dim sBuffer As String = New String(Chr(0), 255)
    Dim lBufferLen As Integer = VB.Len(sBuffer)
    'Call the function
    lBuffer = GetFullPathName(strFilename, lBufferLen, sBuffer, "")
    'Remove the unwanted chr$(0)'s
    sBuffer = Replace(sBuffer, Chr(0), "")
    'Show the results
    LongFileName = sBuffer
  End Function

  Public Function LongVistaFileName(ByVal strFilename As String) As String
    Dim sTemp As String
    Dim strPath As String
    Dim intI As Short
    Dim strCommonPath As String
    Dim arrMyDocument() As String
    Try
      sTemp = ""
      strCommonPath = GetSpecialfolder(CSIDL_PERSONAL) ' 내문서 경로

      arrMyDocument = Split(strCommonPath, "\", Compare:=CompareMethod.Text)


      ' With no backslash in the Documents path, UBound is 0, sTemp stays empty and the result is
      ' only the relative subfolder.
      If UBound(arrMyDocument) > 0 Then
        For intI = 0 To UBound(arrMyDocument) - 1
          If sTemp = "" Then
            sTemp = arrMyDocument(intI) & "\"
          Else
            sTemp = sTemp & arrMyDocument(intI) & "\"
          End If
        Next
      End If

      ' A backslash is added only when the Documents lookup returned something, so an empty lookup
      ' does not produce a leading "\".
      If strCommonPath <> "" Then
        If Right(sTemp, 1) <> "\" Then
          sTemp = sTemp & "\"
        End If
      End If
      strPath = sTemp & "AppData\LocalLow\TOBESOFT\MiDAS_ePOST"

      Return strPath
    Catch ex As Exception
      ' On an exception no Return runs, so the function yields Nothing.
      Err.Clear()
    End Try
  End Function

  Public Function GetVistaOS() As Boolean

    Dim OpSys As System.OperatingSystem
    Dim bVistaOS As Boolean
    OpSys = Environment.OSVersion
    bVistaOS = False

    Try
      ' True for any major version 6 or above (see the table below); if reading the version
      ' throws, the False default stands.
      bVistaOS = OpSys.Version.Major >= 6
      OpSys = Nothing
    Catch ex As Exception

    End Try

    Return bVistaOS
  End Function
  '6.0-최신 OS(Windows Vista, Windows XP Professional x64 Edition)
  '5.2 - 운영 체제 서버(Windows Server 2003, Windows Server 2003 R2, Windows Server 2003 with SP1 Windows XP x64 Edition)
  '5.1 - Windows XP(Windows XP, Windows XP Service Pack 2)
  '5.0 - Windows 2000(Windows 2000, Windows 2000 Service Pack 4)

  Public Function GetSpecialfolder(ByRef CSIDL As Integer) As String
    Dim r As Integer
    Dim path As String
    Dim itemIDL As ITEMIDLIST

    r = SHGetSpecialFolderLocation(100, CSIDL, itemIDL)
    ' On success the ID list is turned into a path in a 512-space buffer and then freed with
    ' CoTaskMemFree. A nonzero result from the lookup gives an empty string.
    If (r = NOERROR) Then
      path = Space(512)
      r = SHGetPathFromIDList(itemIDL.mkid.cb, path)
      CoTaskMemFree(itemIDL.mkid.cb)
      ' Cuts the buffer at the first NUL the API wrote, dropping the terminator and the padding
      ' spaces after it.
      GetSpecialfolder = Left(path, InStr(path, Chr(0)) - 1)
    Else
      GetSpecialfolder = ""
    End If

  End Function

  'OLE 사용시 아래쪽처럼
  Private Function GetTextHandle() As Integer
    Dim lpFindWindows As Integer
    ' Looks for the folder-browse dialog by its fixed localized caption, then returns the first
    ' Edit-class child window found under that handle.
    lpFindWindows = FindWindow(vbNullString, "폴더 찾아보기")
    Dim lpFindWindowsEx As Integer
    lpFindWindowsEx = FindWindowEx(lpFindWindows, 0, "Edit", vbNullString)
    GetTextHandle = lpFindWindowsEx
  End Function

  Public Function Separator(ByVal strPath As String, ByRef iPath As PATH_GUBUN, Optional ByRef strPathGubun As String = "\") As String

        '경로 또는 파일 구분
        '1. InStr() : 문자열 검색
        '2. InStrRev() : 우측부터 문자열 검색
        '3. Replace(문자열, 변경전문자열, 변경후문자열 [[, start] [, count] [, compare]]) : 문자열 변환

        ' 경로의 문자열배열번호 1,2번째 '/'문자는 제외한다. : http:// or ftp://

        Dim strDefChar As Short
        Dim n1 As Integer, n2 As Short

        If Not InStr(1, strPath, "http://") <= 0 Then
            strDefChar = InStr(Len("http://"), strPath, strPathGubun) '/첫번째 문자 위치
            strDefChar = InStr(strDefChar + 1, strPath, strPathGubun) '/두번째 문자 위치
        Else
            strDefChar = InStr(1, strPath, strPathGubun)
        End If

        ' Scans from the end for the last separator; n2 stays 0 when there is none.
        For n1 = VB.Len(strPath) To 1 Step -1
            If Mid(strPath, n1, 1) = strPathGubun Then
                n2 = n1
                GoTo CHECK_POINT
            End If
        Next

CHECK_POINT:

        Select Case iPath
            Case PATH_GUBUN.PATH_ROOT
                Separator = Left(strPath, strDefChar - 1)
            Case PATH_GUBUN.PATH_FILEPATH
                Separator = Mid(strPath, strDefChar, n2 - strDefChar + 1)
            Case PATH_GUBUN.PATH_FILENAME
                Separator = Right(strPath, VB.Len(strPath) - n2)
        End Select

    End Function

    '사용법 : t = ExtractFileOrPath("C:\Program Files\RdsProject\onepay\shopping.mdb")
    '결과값 : shopping.mdb
    '사용법 : t = ExtractFileOrPath("C:\Program Files\RdsProject\onepay\shopping.mdb", , False)
    '결과값 : C:\Program Files\RdsProject\onepay
    Public Function ExtractFileOrPath(ByVal strPath As String, Optional ByRef strGubun As String = "\", Optional ByRef isFile As Boolean = True) As String
        Dim strReturnValue As String
        Dim n1 As Integer
        Dim pos_img_start As Short : pos_img_start = 1
        Dim pos_img_end As Short

        ' 뒤에서 '\' 문자열이 출현하는 위치를 구한다.
        For n1 = VB.Len(strPath) To 1 Step -1
            ' pos_img_end keeps the position of the last separator, or 0 when the string has none.
            If Mid(strPath, n1, 1) = strGubun Then
                pos_img_end = n1
                GoTo CHECK_POINT
            End If
        Next

        ' 파일명이나, 경로를 얻어낸다.
CHECK_POINT:
        ' For "C:\a\b.txt" (length 10, last "\" at 5), the file case gives start 6 and length 5,
        ' so "b.txt". The path case gives length 4, so "C:\a". With no separator, the file case
        ' returns the whole string.
        If isFile Then
            ' 파일명을 리턴한다.
            pos_img_start = pos_img_end + 1
            pos_img_end = VB.Len(strPath) - pos_img_start + 1
        Else
            ' 경로를 리턴한다.
            pos_img_end = pos_img_end - 1
        End If
        ' -1 comes only from a path request on a string with no separator; strReturnValue then
        ' stays unassigned and the function returns Nothing.
        If Not pos_img_end = -1 Then
            strReturnValue = Mid(strPath, pos_img_start, pos_img_end)
        End If
        ExtractFileOrPath = strReturnValue
    End Function

  Public Function FileExists(ByVal strFilename As String, ByVal IsBool As Boolean) As Boolean
    Dim bReturn As Boolean 'File존재유무반환제어
    Dim lngFileLength As Long 'File크기
    bReturn = False
    Try
      ' FileLen raises for a missing file, which leaves the result False; a zero-byte file still
      ' counts as present.
      lngFileLength = FileLen(strFilename)
      bReturn = (lngFileLength >= 0)
    Catch ex As Exception

    End Try
    FileExists = bReturn
  End Function

  Public Function FileExists(ByVal strFilename As String) As Boolean
    Return My.Computer.FileSystem.FileExists(strFilename)
  End Function

  Public Function CreatePath(ByVal strPath As String) As Boolean
    Dim iCnt As Short, sRealPath As String, buffer As Object
    CreatePath = False
    sRealPath = ""

    '추가
    If 1 <= InStr(1, strPath, "MiDAS_ePOST") Then
      CreatePath = True
      Exit Function
    End If

    Try
      ' The trailing backslash is trimmed so that Split does not produce an empty final element.
      If Len(strPath) > 0 And Right(strPath, 1) = "\" Then
        strPath = Left(strPath, Len(strPath) - 1)
      End If

      buffer = Split(strPath, "\")
      ' Rebuilds the path one level at a time and skips index 0, the drive. For "C:\a\b", it
      ' checks "C:\a" and then "C:\a\b", creating each one that DirExists reports missing.
      For iCnt = 0 To UBound(buffer)
        sRealPath = sRealPath & buffer(iCnt) & "\"
        If iCnt <> 0 And Not DirExists(Left(sRealPath, Len(sRealPath) - 1)) Then
          MkDir(sRealPath)
        End If
      Next
      CreatePath = True
    Catch ex As Exception
      ' Shows the error number and description in a message box and returns False.
      Call MsgBox(VB6.Format(Err.Number) & " : " & Err.Description)
    End Try
  End Function

  Public Function DirExists(ByVal strPath As String) As Boolean
        '경로=C:\Window\System32

        Dim strDir As String
        Dim bOK As Boolean
        bOK = False
        ' Dir with vbDirectory also returns names of plain files, so GetAttr confirms the
        ' directory bit; "." and ".." results are rejected.
        strDir = Dir(strPath, vbDirectory)
        If strDir <> "" Then
            If (strDir <> ".") And (strDir <> "..") Then
                If (GetAttr(strPath) And vbDirectory) = vbDirectory Then bOK = True
            End If
        End If
        DirExists = bOK
    End Function

    Public Function Sub_DirExists(ByVal strPath As String, ByVal get_make As Boolean) As Boolean
        Dim nCnt As Short, nCnt1 As Short
        Dim strDir As String
        Dim szTemp() As String, strLast As String

        ' The result reports only whether an error occurred, not whether the folder exists; it
        ' stays True when the folder is missing and get_make is False.
        Sub_DirExists = True

        Try

            strDir = Dir(strPath, vbDirectory)

            If strDir = "" Then
                If get_make = True Then
                    szTemp = Split(strPath, "\", -1, CompareMethod.Text)
                    If UBound(szTemp) > 0 Then
                        strLast = szTemp(UBound(szTemp))
                        nCnt = UBound(szTemp)
                        ' A last segment containing a dot is treated as a file name and not
                        ' created: "C:\x\y\f.txt" creates only "C:\x" and "C:\x\y".
                        If InStr(1, strLast, ".", CompareMethod.Text) > 0 Then
                            nCnt = nCnt - 1
                        End If
                        For nCnt1 = 0 To nCnt
                            If nCnt1 = 0 Then
                                strDir = szTemp(nCnt1)
                            Else
                                strDir = strDir & "\" & szTemp(nCnt1)
                            End If
                            ' Index 0 is the drive and is never created; each deeper level is made
                            ' only if Dir finds nothing there.
                            If nCnt1 > 0 Then
                                strLast = Dir(strDir, vbDirectory)
                                If strLast = "" Then
                                    MkDir(strDir)
                                End If
                            End If
                        Next
                    End If
                End If
            End If

        Catch
            ' Any error, for example from MkDir, turns the result False and stops creating further
            ' levels.
            Sub_DirExists = False
        End Try


    End Function
End Module
