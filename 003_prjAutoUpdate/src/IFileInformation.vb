' Keeps one file's version, byte size and three dates in private fields and writes the dates back
' to disk. Assigning FileName drives the load: GetFileVersion builds the version text through
' FileVersionInfo, then GetFileInfo fills the size and the creation, last-access and last-write
' dates. The three date properties share FileTimeSet, which converts every stored date string back
' to a Date and writes all three in a fixed order. FileName must therefore be set before any date
' is assigned.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.IO
''#######################################################################################################
''' <summary>
''' Wraps one file. Setting FileName loads its version, size and day-only dates. The date setters
''' then write all three file times back to that file.
''' </summary>
Friend Class IFileInformation
	
	'API 사용부분 선언
	'생성일/접근일/변경일 정보 처리 관련 'API declare
	Private Declare Function CreateFile Lib "kernel32"  Alias "CreateFileA"(ByVal lpFileName As String, ByVal dwDesiredAccess As Long, ByVal dwShareMode As Long, ByVal lpSecurityAttributes As Long, ByVal dwCreationDistribution As Long, ByVal dwFlagsAndAttributes As Long, ByVal hTemplateFile As Long) As IntPtr
	Private Declare Function GetTempPath Lib "kernel32"  Alias "GetTempPathA"(ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
	Private Declare Function GetTempFileName Lib "kernel32"  Alias "GetTempFileNameA"(ByVal lpszPath As String, ByVal lpPrefixString As String, ByVal wUnique As Integer, ByVal lpTempFileName As String) As Integer
	Private Declare Function DeleteFile Lib "kernel32"  Alias "DeleteFileA"(ByVal lpFileName As String) As Integer
	Private Declare Function WriteFile Lib "kernel32" (ByVal hFile As Integer, ByVal lpBuffer As Integer, ByVal nNumberOfBytesToWrite As Integer, ByVal lpNumberOfBytesWritten As Integer, ByVal lpOverlapped As Integer) As Integer
	
	'파일버전 관련 'API declare
	Private Declare Function GetFileVersionInfoSize Lib "Version.dll"  Alias "GetFileVersionInfoSizeA"(ByVal lptstrFilename As String, ByRef lpdwHandle As Integer) As Integer
	Private Declare Function GetFileVersionInfo Lib "version.dll"  Alias "GetFileVersionInfoA"(ByVal sFile As String, ByVal lpIgnored As Long, ByVal lpSize As Long, ByVal lpBuf As Long) As Long
	Private Declare Sub CopyMemory Lib "kernel32"  Alias "RtlMoveMemory"(ByVal hpvDest As Long, ByVal hpvSource As Long, ByVal cbCopy As Long)
	Private Declare Function VerQueryValue Lib "version.dll"  Alias "VerQueryValueA"(ByVal lpBuf As Long, ByVal szReceive As String, ByVal lpBufPtr As Long, ByVal lLen As Long) As Long
	Private Declare Function GetFileSize Lib "kernel32" (ByVal hFile As Integer, ByRef lpFileSizeHigh As Integer) As Integer
	'생성일/접근일/변경일 정보 처리 관련
	Private Declare Function GetFileTime Lib "kernel32"  (ByVal hFile As Integer, ByRef lpCreationTime As FILETIME, ByRef lpLastAccessTime As FILETIME, ByRef lpLastWriteTime As FILETIME) As Integer
	Private Declare Function SetFileTime Lib "kernel32"  (ByVal hFile As Integer, ByRef lpCreationTime As FILETIME, ByRef lpLastAccessTime As FILETIME, ByRef lpLastWriteTime As FILETIME) As Integer
	Private Declare Function CloseHandle Lib "kernel32"  (ByVal hObject As Integer) As Integer
	Private Declare Function FileTimeToSystemTime Lib "kernel32"  (ByRef lpFileTime As FILETIME, ByRef lpSystemTime As SYSTEMTIME) As Integer
	Private Declare Function FileTimeToLocalFileTime Lib "kernel32"  (ByRef lpFileTime As FILETIME, ByRef lpLocalFileTime As FILETIME) As Integer
	Private Declare Function SystemTimeToFileTime Lib "kernel32"  (ByRef lpSystemTime As SYSTEMTIME, ByRef lpFileTime As FILETIME) As Integer
	Private Declare Function LocalFileTimeToFileTime Lib "kernel32"  (ByRef lpLocalFileTime As FILETIME, ByRef lpFileTime As FILETIME) As Integer
	'
	'파일 쓰기 관련
	Private Const GENERIC_READ As Integer = &H80000000
	Private Const GENERIC_WRITE As Integer = 1073741824
	Private Const OPEN_EXISTING As Short = 3
	Private Const FILE_SHARE_READ As Integer = &H1
	Private Const FILE_SHARE_WRITE As Integer = &H2
	'less than 32 and not equal to these constants for a successful return
	Private Declare Function ShellExecute Lib "shell32.dll"  Alias "ShellExecuteA"(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
	Private Const FO_DELETE As Integer = &H3
	Private Const CREATE_ALWAYS As Short = 2
	Private Const FILE_ATTRIBUTE_TEMPORARY As Integer = &H100
'#############################################################################################################################
	
	Private Structure VS_FIXEDFILEINFO
		Dim dwSignature As Integer 					' 0xFEEF04BD
		Dim dwStrucVersion As Integer 				'  e.g. = 0x00000042 = "0.42"
		Dim dwFileVersionMS As Integer            '  e.g. = 0x00030075 = "3.75"
		Dim dwFileVersionLS As Integer            '  e.g. = 0x00000031 = "0.31"
		Dim dwProductVersionMS As Integer         '  e.g. = 0x00030010 = "3.10"
		Dim dwProductVersionLS As Integer         '  e.g. = 0x00000031 = "0.31"
		Dim dwFileFlagsMask As Integer            '  = 0x3F for version "0.42"
		Dim dwFileFlags As Integer                '  e.g. VFF_DEBUG Or VFF_PRERELEASE
		Dim dwFileOS As Integer                   '  e.g. VOS_DOS_WINDOWS16
		Dim dwFileType As Integer                 '  e.g. VFT_DRIVER
		Dim dwFileSubtype As Integer              '  e.g. VFT2_DRV_KEYBOARD
		Dim dwFileDateMS As Integer               '  e.g. 0
		Dim dwFileDateLS As Integer               '  e.g. 0
	End Structure
	
	Private m_strFileName As String
	Private m_strFileVersion As String
	''' <summary>
	''' Byte count of the whole file as read by GetFileInfo; 0 until a load succeeds.
	''' </summary>
	Private m_dFileSize As Double
	''' <summary>
	''' Each date field holds a "yyyy-MM-dd" string, or an empty string before loading or after a
	''' failed load.
	''' </summary>
	Private m_strCreateDate As String
	''' <summary>
	''' Holds the last-access date, read with GetLastAccessTime and written with SetLastAccessTime.
	''' </summary>
	Private m_strAppendDate As String
	Private m_strLastUpDate As String
	
	''' <summary>
	''' Assigning any one date also rewrites the other two times from their stored strings, so all
	''' three land on midnight of their stored days. The Boolean from FileTimeSet is dropped, so a
	''' failed write goes unreported.
	''' </summary>
	Public Property AppendDate() As String
		Get
			AppendDate = m_strAppendDate
		End Get
		Set(ByVal Value As String)
			m_strAppendDate = Value
			FileTimeSet()
		End Set
	End Property
	
	Public Property CreateDate() As String
		Get
			CreateDate = m_strCreateDate
		End Get
		Set(ByVal Value As String)
			m_strCreateDate = Value
			FileTimeSet()
		End Set
	End Property
	
	Public Property LastUpdate() As String
		Get
			LastUpdate = m_strLastUpDate
		End Get
		Set(ByVal Value As String)
			m_strLastUpDate = Value
			FileTimeSet()
		End Set
	End Property
	
	Public Property FileSize() As Double
		Get
			FileSize = m_dFileSize
		End Get
		Set(ByVal Value As Double)
			
		End Set
	End Property
	
	' FileName property 속성 set'get 처리
	' *********************************************************
	Public Property FileName() As String
		Get
			FileName = m_strFileName
		End Get
		Set(ByVal Value As String)
			Dim dummy As Integer
			' Both helpers read m_strFileName, so it has to be stored before they run.
			m_strFileName = Value
			' 파일 버전 얻기
			m_strFileVersion = GetFileVersion
			
			' The error number is discarded. On failure, size and dates are cleared.
			dummy = GetFileInfo
			
		End Set
	End Property
	
	Public Property FileVersion() As String
		Get
			FileVersion = m_strFileVersion
		End Get
		Set(ByVal Value As String)
			
		End Set
	End Property
	
	''' <summary>
	''' Converts each stored string to a Date with VB's culture-dependent conversion and writes
	''' creation, then last access, then last write. An empty or unparsable string throws and stops
	''' the sequence, while earlier steps stay applied. For example, a bad LastUpdate leaves the new
	''' creation and access times in place and returns False.
	''' </summary>
	Private Function FileTimeSet() As Boolean
		Dim n_AppendTime As Date
		Dim n_CreateTime As Date
		Dim n_LastWriteTime As Date 'last 변경일
		
        Try
            FileTimeSet = False
			n_CreateTime = m_strCreateDate
            File.SetCreationTime(m_strFileName, n_CreateTime) 'set create time
			n_AppendTime = m_strAppendDate
            File.SetLastAccessTime(m_strFileName, n_AppendTime)
			n_LastWriteTime = m_strLastUpDate
            File.SetLastWriteTime(m_strFileName, n_LastWriteTime)
			FileTimeSet = True
        Catch ex As Exception
            FileTimeSet = False
        End Try
	End Function
	
	' 파일 버전 반환
	Private Function GetFileVersion() As String
        Dim MajorPart, MinorPart, BuildPart, PrivatePart As Integer
		Dim tmpVer As String
        Dim aa As String

        Try
            GetFileVersion = "0.0.0.0"

			With FileVersionInfo.GetVersionInfo(m_strFileName)
				MajorPart = .FileMajorPart
				MinorPart = .FileMinorPart
				BuildPart = .FileBuildPart
				PrivatePart = .FilePrivatePart
			End With
			aa = CStr(MajorPart) & "." & CStr(MinorPart) & "." & CStr(BuildPart) & "." & CStr(PrivatePart)
			tmpVer = aa
            GetFileVersion = tmpVer
        Catch ex As Exception
            GetFileVersion = "0.0.0.0"
        End Try
	End Function
	
	''' <summary>
	''' Returns 0 on success, or the VB Err number set for the caught exception, after resetting
	''' size and dates. The size comes from reading the entire file into memory, so the file must be
	''' readable, not only present.
	''' </summary>
	Private Function GetFileInfo() As Integer
        Dim aRay() As Byte

		Try
			aRay = File.ReadAllBytes(m_strFileName)
            m_dFileSize = aRay.Length
            
			' Only the local day is kept, and Replace turns any slash the formatting yields into a
			' dash.
			m_strCreateDate = Replace(Format(IO.File.GetCreationTime(m_strFileName), "yyyy-MM-dd"), "/", "-")
			m_strAppendDate = Replace(Format(IO.File.GetLastAccessTime(m_strFileName), "yyyy-MM-dd"), "/", "-")
			m_strLastUpDate = Replace(Format(IO.File.GetLastWriteTime(m_strFileName), "yyyy-MM-dd"), "/", "-")
			
			GetFileInfo = 0
		Catch ex As Exception
			GetFileInfo = Err.Number
			m_dFileSize = 0
			m_strCreateDate = ""
			m_strAppendDate = ""
			m_strLastUpDate = ""
		End Try
	End Function
	
	''' <summary>
	''' Integer-divides by &amp;HFFFF (65535) and subtracts 1 when the sign bit is set; e.g. dw =
	''' &amp;H00030075 (196725) gives 196725 \ 65535 = 3.
	''' </summary>
	Private Function HiWord(ByRef dw As Integer) As Integer
		If dw And &H80000000 Then
			HiWord = (dw \ &HFFFF) - 1
		Else
			HiWord = dw \ &HFFFF
		End If
	End Function
	
	''' <summary>
	''' With bit 15 set it rebuilds &amp;H8000 plus the lower 15 bits, otherwise it masks with
	''' &amp;HFFFF, giving a value from 0 to 65535; e.g. &amp;H00030075 gives &amp;H75 = 117.
	''' </summary>
	Private Function LoWord(ByRef dw As Integer) As Integer
		If dw And &H8000 Then
			LoWord = &H8000 Or (dw And &H7FFF)
		Else
			LoWord = dw And &HFFFF
		End If
	End Function
	
	Private Sub Class_Initialize_Renamed()
		m_strFileName = ""
		m_strCreateDate = ""
		m_strAppendDate = ""
		m_strLastUpDate = ""
		m_dFileSize = 0
		m_strFileVersion = ""
	End Sub
	''' <summary>
	''' Every field starts empty or zero, so the getters return "" and 0 until FileName is assigned.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
End Class
