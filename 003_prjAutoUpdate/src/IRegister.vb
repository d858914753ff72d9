' Reads and writes the SetupPath string value through ANSI advapi32 calls that take key handles as
' Integer, and starts COM self-registration by launching processes. GetString opens a key for
' reading and hands the open handle to RegQueryStringValue, which sizes, fetches and trims the
' value. SetString opens the key for writing and falls back to creating it when the open yields no
' handle. The launchers do not wait for the started process, so their result shows only that a
' process began, not that registration succeeded.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
''#############################################################################################################################
''' <summary>
''' Reads and writes only the value named SetupPath under a given key, and starts component
''' registration tools.
''' </summary>
Friend Class IRegister
	
	Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
	Private Declare Function RegDeleteKey Lib "advapi32.dll"  Alias "RegDeleteKeyA"(ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
	Private Declare Function RegDeleteValue Lib "advapi32.dll"  Alias "RegDeleteValueA"(ByVal hKey As Integer, ByVal lpValueName As String) As Integer
	Private Declare Function RegCreateKey Lib "advapi32.dll"  Alias "RegCreateKeyA"(ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
	Private Declare Function RegCreateKeyEx Lib "advapi32.dll"  Alias "RegCreateKeyExA"(ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByVal lpSecurityAttributes As Integer, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
	Private Declare Function RegOpenKey Lib "advapi32.dll"  Alias "RegOpenKeyA"(ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
	Private Declare Function RegOpenKeyEx Lib "advapi32.dll"  Alias "RegOpenKeyExA"(ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
	Private Declare Function RegQueryValueEx Lib "advapi32.dll"  Alias "RegQueryValueExA"(ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As String, ByRef lpcbData As Integer) As Integer
	Private Declare Function RegSetValueEx Lib "advapi32.dll"  Alias "RegSetValueExA"(ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As String, ByVal cbData As Integer) As Integer
	' Registry constants desired security access mask
	'*****************************************************************************************************************************
	Private Const REG_OPTION_BACKUP_RESTORE As Short = 4
	Private Const REG_OPTION_VOLATILE As Short = 1
	Private Const REG_OPTION_NON_VOLATILE As Short = 0
	Private Const STANDARD_RIGHTS_ALL As Integer = &H1F0000
	Private Const SYNCHRONIZE As Integer = &H100000
	Private Const READ_CONTROL As Integer = &H20000
	
	Private Const STANDARD_RIGHTS_READ As Integer = (READ_CONTROL)
	Private Const STANDARD_RIGHTS_WRITE As Integer = (READ_CONTROL)
	
	' Registry Access Rights to be assigned via RegOpenKeyEx, but they are not
	' incorporated into the API declarations list.
	Private Const KEY_CREATE_LINK As Integer = &H20
	Private Const KEY_CREATE_SUB_KEY As Integer = &H4
	Private Const KEY_ENUMERATE_SUB_KEYS As Integer = &H8
	Private Const KEY_NOTIFY As Integer = &H10
	Private Const KEY_QUERY_VALUE As Integer = &H1
	Private Const KEY_SET_VALUE As Integer = &H2
	
	''' <summary>
	''' Evaluates to &amp;H20019: READ_CONTROL &amp;H20000 Or &amp;H1 Or &amp;H8 Or &amp;H10. The
	''' And Not SYNCHRONIZE clears bit &amp;H100000, which none of these set. KEY_WRITE likewise
	''' comes to &amp;H20006.
	''' </summary>
	Private Const KEY_READ As Integer = ((STANDARD_RIGHTS_READ Or KEY_QUERY_VALUE Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY) And (Not SYNCHRONIZE))
	Private Const KEY_WRITE As Integer = ((STANDARD_RIGHTS_WRITE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY) And (Not SYNCHRONIZE))
	Private Const KEY_EXECUTE As Integer = KEY_READ
	Private Const KEY_ALL_ACCESS As Integer = ((STANDARD_RIGHTS_ALL Or KEY_QUERY_VALUE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY Or KEY_CREATE_LINK) And (Not SYNCHRONIZE))
	Private Const ERROR_MORE_DATA As Integer = 234
	' Reg Data Types
	Private Const REG_SZ As Short = 1 ' Unicode nul terminated string
	Private Const REG_BINARY As Short = 3 ' Binary data in any form
	
	' ActiveX Sage
	Private Const REG_SAFE_CLASSID_1 As String = "{7DD95801-9882-11CF-9FA9-00AA006C42C4}" ' Unregistered File Safe classid
	Private Const REG_SAFE_CLASSID_2 As String = "{7DD95802-9882-11CF-9FA9-00AA006C42C4}" ' Registered File Safe classid
	
	''' <summary>
	''' A zero handle after RegOpenKeyEx means the key was not opened, so RegCreateKeyEx is tried on
	''' the same path. The value written is always named SetupPath. The returned number is the key
	''' handle variable, not the result of RegSetValueEx.
	''' </summary>
	Public Function SetString(ByVal lRoot As Integer, ByVal strKey As String, ByVal strValue As String) As Integer
		Dim ret As Integer
		Dim lRetVal, lKeyExist As Integer
		
        RegOpenKeyEx(lRoot, strKey, 0, KEY_WRITE, ret) 'Create/Open Registry Key
		If ret = 0 Then
            RegCreateKeyEx(lRoot, strKey, 0, REG_SZ, REG_OPTION_NON_VOLATILE, KEY_ALL_ACCESS, 0, ret, lKeyExist)
		End If
		lRetVal = RegSetValueEx(ret, "SetupPath", 0, REG_SZ, strValue, Len(strValue))
		'Close Registry key (very important)
		RegCloseKey(ret)
		
		SetString = ret
	End Function
	
	''' <summary>
	''' Yields an empty string when the open leaves the handle at 0; otherwise it returns the
	''' SetupPath value under that key. strSubKey names the key to open, not the value.
	''' </summary>
	Public Function GetString(ByVal lRoot As Integer, ByVal strSubKey As String) As String
		Dim lRetVal As Integer
		Dim RetStr As String
		RetStr = ""
		
		'Open registry key
		RegOpenKeyEx(lRoot, strSubKey, 0, KEY_READ, lRetVal)
		
		If lRetVal = 0 Then
		Else
			RetStr = RegQueryStringValue(lRetVal, strSubKey)
		End If
		
		'Close Registry Key
		RegCloseKey(lRetVal)
		
		GetString = RetStr
		Exit Function
	End Function
	
	
	''' <summary>
	''' Files ending in .EXE, ignoring case and surrounding spaces, are run with /regserver.
	''' Anything else is passed quoted to regsvr32 /s under szWindowSystemPath, e.g. a.ocx becomes
	''' regsvr32.exe /s "a.ocx". Shell returns a process ID, so the result is CInt(True) = -1 when a
	''' process started and 0 when the file was not found.
	''' </summary>
	Public Function RegsvrLuncher(ByVal strFileName As String) As Integer
		Dim iReturnValue As Integer

		If FileExists(strFileName) = True Then
			If UCase(Right(Trim(strFileName), 4)) = ".EXE" Then
				iReturnValue = Shell("""" & strFileName & """ /regserver", AppWinStyle.MinimizedFocus)
			Else
				iReturnValue = Shell(szWindowSystemPath & "\regsvr32.exe /s """ & strFileName & """", AppWinStyle.MinimizedFocus)
			End If
		End If
		
		RegsvrLuncher = CInt(iReturnValue <> 0)
	End Function
	''' <summary>
	''' Mirrors RegsvrLuncher with /unregserver or regsvr32 /u /s, returning -1 when a process was
	''' started and 0 otherwise, including when the file is absent.
	''' </summary>
	Public Function UnRegsvrLuncher(ByVal strFileName As String) As Integer
		Dim bReturnValue As Boolean
		
		If FileExists(strFileName) = True Then
			If UCase(Right(Trim(strFileName), 4)) = ".EXE" Then
				bReturnValue = (Shell("""" & strFileName & """ /unregserver", AppWinStyle.MinimizedFocus) <> 0)
			Else
				bReturnValue = (Shell(szWindowSystemPath & "\regsvr32.exe /u /s """ & strFileName & """", AppWinStyle.MinimizedFocus) <> 0)
			End If
		End If
		
		UnRegsvrLuncher = CInt(bReturnValue)
	End Function
	''' <summary>
	''' Reads SetupPath in two passes. The first call only learns the data type and byte length; the
	''' second fills a buffer of that many null characters, which is then cut at the first null.
	''' Non-string types, REG_BINARY among them, and failed queries leave strData unassigned, so the
	''' result is Nothing, which VB string functions treat as empty.
	''' </summary>
	Private Function RegQueryStringValue(ByVal hKey As Integer, ByVal strSubKey As String) As String
		Dim lResult As Integer
		Dim lDataTypeValue As Integer
		Dim lValueLength As Integer
		Dim strBuf As String
		Dim strData As String
		lResult = RegQueryValueEx(hKey, "SetupPath", 0, lDataTypeValue, 0, lValueLength)
		If lResult = 0 Or lResult = ERROR_MORE_DATA Then
			If lDataTypeValue = REG_SZ Then
				strBuf = New String(vbNullChar, lValueLength)
				lResult = RegQueryValueEx(hKey, "SetupPath", 0, 0, strBuf, lValueLength)
				If lResult = 0 Then
					If Len(strBuf) > 1 Then
						strData = Left(strBuf, InStr(1, strBuf, vbNullChar) - 1)
					End If
				End If
				
			ElseIf lDataTypeValue = REG_BINARY Then
				
			End If
		End If
		RegQueryStringValue = strData
	End Function
	
End Class
