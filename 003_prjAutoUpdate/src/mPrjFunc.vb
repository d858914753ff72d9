Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Friend Module mPrjFunc
    Private Declare Function SHBrowseForFolder Lib "shell32.dll" Alias "SHBrowseForFolderA" (ByRef lpBrowseInfo As BrowseInfo) As Integer
    Private Declare Function SHGetPathFromIDList Lib "shell32.dll" Alias "SHGetPathFromIDListA" (ByVal pidl As Integer, ByVal pszPath As String) As Integer

    Public Declare Function WritePrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Const BIF_RETURNONLYFSDIRS As Integer = 1
    Const BIF_DONTGOBELOWDOMAIN As Integer = 2
    Const BIF_STATUSTEXT As Integer = 4
    Const BIF_RETURNFSANCESTORS As Integer = 8
    Const BIF_BROWSEFORCOMPUTER As Integer = &H1000 ' 컴퓨터 선택 대화 상자를 구한다.
    Const BIF_BROWSEFORPRINTER As Integer = &H2000 ' 프린터 선택 대화 상자를 구한다.

    '공급 되어진 폴더 또는 컴퓨터 선택 대화상자를 설정한다. 
    Const MAX_PATH As Short = 260

    Private Structure BrowseInfo
        Dim hOwner As Integer ' 서서히 대화 상자가 홈되는 윈도우
        Dim pIDLRoot As Integer ' 서서히 연 어떤 디렉토리의 ID 리스트  '-128을 나타냄     
        Dim pszDisplayName As String ' 유지된 디렉토리의 이름을 위한 변수에 가리키는 포인터
        Dim lpszTitle As String ' 대화 상자를 온 것을 설명하는 문자열
        Dim ulFlags As Integer ' LPITEMIDLIST로 리턴할 타입이다.
        Dim lpfn As Integer ' lpfn: 콜백함수일 경우 사용한다. 사용할 필요는 없다.
        Dim lParam As Integer ' lpfn: 콜백함수에 가리키는 값을 정의할 때 사용한다. 사용할 필요는 없다.
        Dim iImage As Integer ' iImage가 어떤 이름의 타입을 정했던 간에 이미지는 특정한 icon size를 ListView ImageList로 묘사한다.
    End Structure
    ''' <summary>
    ''' Returns the chosen folder with a trailing backslash, or "" on cancel. Cancelling gives a
    ''' pIDL of 0, so the path lookup fails. frm is the owner window handle, and 0 means no owner.
    ''' </summary>
    Public Function GetBrowseDirectory(ByRef frm As Integer, ByRef Msg As String) As String
        '개요 : 찾기 대화상자 실행
        '매개변수 : frm   - 소유 매개변수 0=소유지정안함. 창매개변수는 el.havle로 함msg  - 브라우즈 폴더 창의 제목
        '      msg  - 브라우즈 폴더 창의 제목
        '리턴값 : 폴더 경로

        Dim annFolderDlg As BrowseInfo
        Dim strPath As String
        Dim nPos As Short
        Dim nReturn As Integer

        annFolderDlg.hOwner = frm
        annFolderDlg.pIDLRoot = 0
        annFolderDlg.lpszTitle = Msg
        ' Only file system folders can be picked.
        annFolderDlg.ulFlags = BIF_RETURNONLYFSDIRS

        'SHBrowseForFolder 함수 호출 및 리턴값은 pIDL로
        Dim pIDL As Integer = SHBrowseForFolder(annFolderDlg)

        '버퍼를 생성
        strPath = Space(512)
        nReturn = SHGetPathFromIDList(pIDL, strPath)
        Marshal.FreeCoTaskMem(New IntPtr(pIDL))

        If nReturn Then
            ' The API writes a null-terminated path into the space-filled buffer, so the text is
            ' cut at the first Chr(0). For example, "C:\Data" becomes "C:\Data\" after
            ' ValidateDir.
            nPos = InStr(strPath, Chr(0))
            strPath = Left(strPath, nPos - 1)
            GetBrowseDirectory = ValidateDir(strPath)
        Else
            GetBrowseDirectory = ""
        End If
    End Function

    ''' <summary>
    ''' Adds a backslash only when one is missing, so "C:\" stays as it is and "" stays empty.
    ''' </summary>
    Private Function ValidateDir(ByVal tmpPath As String) As String
        If Right(tmpPath, 1) = "\" Then
            ValidateDir = tmpPath
        ElseIf tmpPath <> "" Then
            ValidateDir = tmpPath & "\"
        Else
            ValidateDir = ""
        End If
    End Function

    Public Function DirPathExists(ByRef strPath As String) As Boolean
        Dim strFolder As String

        ' Dir returns the first matching entry, and the Directory attribute still lets matching
        ' files through. A file with this name therefore also gives True.
        strFolder = Dir(strPath, FileAttribute.Directory)
        If Trim(strFolder) <> "" Then
            DirPathExists = True
        Else
            DirPathExists = False
        End If
    End Function

    <StructLayout(LayoutKind.Sequential)> Structure OFSTRUCT
        Dim cBytes As Byte
        Dim fFixedDisk As Byte
        Dim nErrCode As Short
        Dim Reserved1 As Short
        Dim Reserved2 As Short
        Public szPathName As String
    End Structure

    Public Sub Sub_IniFileDataSerch(ByVal strPathFile As String, _
       ByVal sIAName As String, ByVal sIKName As String, _
       ByRef sStrData As String)
        '개요 : Ini 필드값 찾기
        '매개변수 :   sPathFile - 파일 경로명
        '        sIAName   - Section 명
        '        sIKName   - Key 명
        '        sStrData  - 리턴값(문자열)

        Dim Temp_len As Integer
        Dim sReFileName As String       'ini 파일명
        Dim sRetu As String
        Dim sTemRetu As String

        sReFileName = strPathFile
        sRetu = Space(100)
        ' The default argument 0 converts to "0", so a missing key yields "0". The value is
        ' truncated to 99 characters.
        Temp_len = GetPrivateProfileString(sIAName, sIKName, 0, sRetu, _
            Len(sRetu), sReFileName)
        sTemRetu = Trim(sRetu)
        ' The API leaves the value, a null, then spaces. Trim removes the spaces, and dropping the
        ' last character removes the null. For example, "abc" comes back as "abc". Leading spaces
        ' in the value are trimmed as well.
        sStrData = Mid(sTemRetu, 1, Len(sTemRetu) - 1)
    End Sub
 
End Module
