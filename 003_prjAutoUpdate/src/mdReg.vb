' Registers COM DLLs by running regsvr32 silently, then finds the registered class ID under
' HKEY_CLASSES_ROOT and adds two GUID-named category subkeys beneath it. It also has helpers that
' read or write string values under HKEY_CLASSES_ROOT and one that changes the system short-date
' format. DllRegisterFunc drives the registration flow: it derives a ProgID-style name from the
' file name and calls DllClassID to resolve the CLSID. It then calls DllSafeID to test whether the
' first category key exists, and DllSafeReg to create both keys when it does not. All registry
' access uses ANSI advapi32 calls with raw Integer handles, and the helpers close the keys they
' open before returning.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Friend Module mdReg
    Private Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Integer

    Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal hKey As Integer) As Integer
    Private Declare Function RegOpenKey Lib "advapi32.dll" Alias "RegOpenKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
    Private Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hKey As IntPtr, ByVal lpSubKey As String, ByVal ulOptions As IntPtr, ByVal samDesired As IntPtr, ByRef phkResult As Integer) As IntPtr
    Private Declare Function RegCreateKey Lib "advapi32.dll" Alias "RegCreateKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
    Private Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer
    Private Declare Function RegQueryValue Lib "advapi32.dll" Alias "RegQueryValueA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal lpValue As String, ByRef lpcbValue As Integer) As Integer
    ''' <summary>
    ''' There are two overloads of RegQueryValueEx. The calls in this module pass a String buffer,
    ''' so they bind to the String overload below.
    ''' </summary>
    Private Declare Auto Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Object, ByRef lpcbData As Integer) As Integer

    Private Declare Auto Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As String, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal hKey As Integer, ByVal lpValueName As String) As Integer
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As String, ByVal cbData As Integer) As Integer
    Private Declare Function RegEnumKeyEx Lib "advapi32.dll" Alias "RegEnumKeyExA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpName As String, ByRef lpcbName As Integer, ByVal lpReserved As Integer, ByVal lpClass As String, ByRef lpcbClass As Integer, ByRef lpftLastWriteTime As basFunc.FILETIME) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer

    Private Const SYNCHRONIZE As Integer = &H100000
    Private Const STANDARD_RIGHTS_ALL As Integer = &H1F0000
    Private Const READ_CONTROL As Integer = &H20000
    Private Const STANDARD_RIGHTS_READ As Integer = READ_CONTROL
    Private Const STANDARD_RIGHTS_WRITE As Integer = READ_CONTROL
    Private Const KEY_CREATE_LINK As Integer = &H20
    Private Const KEY_CREATE_SUB_KEY As Integer = &H4
    Private Const KEY_ENUMERATE_SUB_KEYS As Integer = &H8
    Private Const KEY_NOTIFY As Integer = &H10
    Private Const KEY_QUERY_VALUE As Integer = &H1
    Private Const KEY_SET_VALUE As Integer = &H2
    ''' <summary>
    ''' Worked value: &amp;H20000 Or 1 Or 8 Or &amp;H10 = &amp;H20019. Clearing the SYNCHRONIZE bit
    ''' (&amp;H100000) leaves it unchanged because that bit is not set.
    ''' </summary>
    Private Const KEY_READ As Integer = ((STANDARD_RIGHTS_READ Or KEY_QUERY_VALUE Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY) And (Not SYNCHRONIZE))
    Private Const KEY_WRITE As Integer = ((STANDARD_RIGHTS_WRITE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY) And (Not SYNCHRONIZE))
    Private Const KEY_EXECUTE As Integer = KEY_READ
    ''' <summary>
    ''' Worked value: &amp;H1F0000 Or &amp;H3F = &amp;H1F003F. Clearing SYNCHRONIZE (&amp;H100000)
    ''' gives &amp;HF003F, which is the access DllSafeReg passes to RegCreateKeyEx.
    ''' </summary>
    Private Const KEY_ALL_ACCESS As Integer = ((STANDARD_RIGHTS_ALL Or KEY_QUERY_VALUE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY Or KEY_CREATE_LINK) And (Not SYNCHRONIZE))

    Private Const LOCALE_SSHORTDATE As Integer = &H1F
    Public Const SC_CLOSE As Integer = &HF060
    Public Const WM_SYSCOMMAND As Integer = &H112

    ''' <summary>
    ''' In VB, &amp;H80000000 is a negative Integer literal (-2147483648), so adding 3 stays in
    ''' range and gives the predefined handle value with no overflow.
    ''' </summary>
    Private Const HKEY_USERS As Integer = &H80000000 + 3 '사용자 설정 루트키
    Private Const HKEY_CLASSES_ROOT As Integer = &H80000000 '파일 매핌 루트키 
    Private Const ERROR_SUCCESS As Short = 0
    Private Const REG_SZ As Short = 1
    Private Const KEY_ALL_CLASSES As Integer = &HF0063
    Private Const REG_OPTION_NON_VOLATILE As Short = 0 '영구 키 사용표시 
    Private Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure

    ''' <summary>
    ''' Writes strData as a REG_SZ value named strName under an existing HKEY_CLASSES_ROOT subkey.
    ''' RegOpenKey only opens the key, so a missing path leaves the result at its default False and
    ''' creates nothing. The result becomes True only after RegSetValueEx succeeds.
    ''' </summary>
    Public Function SaveRegString(ByVal strPath As String, _
       ByVal strName As String, ByVal strData As String) As Boolean
        '개요 : 클래스 아이디 설정

        Dim lTempPrefKey As Integer
        Dim lTempResult As Integer

        lTempResult = RegOpenKey(HKEY_CLASSES_ROOT, strPath, lTempPrefKey)
        If lTempResult <> ERROR_SUCCESS Then
            '에러 경로 찾기 실패
        Else
            ' The data length comes from HanLen, so double-byte characters count as two bytes in
            ' the ANSI string the A-version API receives.
            lTempResult = RegSetValueEx(lTempPrefKey, strName, 0, REG_SZ, strData, HanLen(strData))
            If lTempResult = ERROR_SUCCESS Then
                SaveRegString = True
            Else
                '에러 레지스트리 값저장 실패
            End If
            ' The key is closed whether or not the write succeeded.
            lTempResult = RegCloseKey(lTempPrefKey)
        End If
    End Function

    ''' <summary>
    ''' Counts the ANSI byte length of a string. Under a double-byte code page, Asc returns a
    ''' negative value for a two-byte character, so such characters add 2 and all others add 1. For
    ''' example, "AB" followed by one Hangul syllable gives 1 + 1 + 2 = 4. The terminating null is
    ''' not counted.
    ''' </summary>
    Private Function HanLen(ByVal strInput As String) As Integer
        Dim nLoop As Short
        Dim lngTemp As Integer
        For nLoop = 1 To Len(strInput)
            If Asc(Mid$(strInput, nLoop, 1)) < 0 Then
                lngTemp = lngTemp + 2
            Else
                lngTemp = lngTemp + 1
            End If
        Next
        HanLen = lngTemp
    End Function

    ''' <summary>
    ''' Returns False only when an exception is raised inside the Try. The outcomes of regsvr32, the
    ''' CLSID lookup and the key creation do not change the result.
    ''' </summary>
    Public Function DllRegisterFunc(ByRef strFileName As String) As Boolean
        '개요 : 디엘엘 파일 등록 및 보안 변경
        '매개변수 :   strFileName - 등록대상 파일명 및 경로
        '리턴값 :     성공(True)  실패(False)

        Dim vtSplit As Object
        Dim nReturn As Integer
        Dim vtSplitTemp As Object
        Dim strTemp As String
        Dim strClsid As String
        Dim lngTimer As Single

        DllRegisterFunc = True
        Try
            vtSplit = Split(strFileName, "\")
            vtSplitTemp = Split(vtSplit(UBound(vtSplit, 1)), ".")
            ' Builds "<base>.<base from the 4th character>" from the file name. For
            ' C:\bin\abcWidget.dll, the last path part is abcWidget.dll, the text before its first
            ' dot is abcWidget, and the result is abcWidget.Widget, which DllClassID looks up
            ' under HKEY_CLASSES_ROOT. A base shorter than three characters gives Mid a negative
            ' length, which raises and ends in the Catch with False.
            strTemp = Trim(vtSplitTemp(0)) & "." & Mid(Trim(vtSplitTemp(0)), 4, Len(Trim(vtSplitTemp(0))) - 3)
            ' Shell starts regsvr32 hidden, with /s suppressing its message boxes, and returns
            ' without waiting for it to finish.
            nReturn = Shell("Regsvr32 /s """ & strFileName & """", vbHide)
            '0.2초 대기
            lngTimer = VB.Timer
            ' Waits about 0.2 seconds, pumping messages with DoEvents, to give regsvr32 time to
            ' write its keys before DllClassID reads them.
            Do While VB.Timer <= lngTimer + 0.2 '0.2초 대기
                Application.DoEvents()
            Loop

            strClsid = DllClassID(strTemp)

            Select Case strClsid
                ' An empty CLSID means the ProgID key was not found. Registration is run once more
                ' with the same short wait, and the lookup is repeated before the category keys
                ' are handled.
                Case ""
                    '디엘엘 파일 부재 및 등록 실패
                    nReturn = Shell("Regsvr32 /s """ & strFileName & """", vbHide)
                    '0.2초 대기
                    lngTimer = VB.Timer
                    Do While VB.Timer <= lngTimer + 0.2 '0.2초 대기
                        Application.DoEvents()
                    Loop
                    strClsid = DllClassID(strTemp)
                    strTemp = "CLSID\" & strClsid & "\Implemented Categories"
                    ' DllSafeID checks only the first category key. When that key is missing,
                    ' DllSafeReg creates both.
                    If DllSafeID(strTemp) = False Then
                        DllSafeReg(strTemp)
                    End If
                Case Else
                    '글로벌 클래스 아이디 존재
                    strTemp = "CLSID\" & strClsid & "\Implemented Categories"
                    If DllSafeID(strTemp) = False Then
                        DllSafeReg(strTemp)
                        DllSafeReg(strTemp)
                    End If
            End Select
        Catch objError As Exception
            DllRegisterFunc = False
        End Try
    End Function
    ''' <summary>
    ''' Runs regsvr32 silently on the file and waits about 0.2 seconds. It does no lookup or check
    ''' of the outcome afterwards.
    ''' </summary>
    Public Sub DllRegsvrLuncher(ByRef strFileName As String)
        '개요 : 디엘엘 파일 등록 및 보안 변경
        '매개변수 : strFileName - 등록대상 파일명 및 경로

        Dim nReturn As Integer
        Dim lngTimer As Single
        nReturn = Shell("Regsvr32 /s """ & strFileName & """", vbHide)
        '0.2초 대기
        lngTimer = VB.Timer
        Do While VB.Timer <= lngTimer + 0.2 '0.2초 대기
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Creates the two GUID-named subkeys under HKEY_CLASSES_ROOT\strSubPath. RegCreateKeyEx
    ''' creates any missing intermediate keys, such as Implemented Categories, and simply opens a
    ''' key that already exists. Returns True only if both creates succeed; the first failure exits
    ''' with False.
    ''' </summary>
    Private Function DllSafeReg(ByRef strSubPath As String) As Boolean
        '개요 : CLSID 하위의 권한변경
        '매개변수 : strSubPath - CLSID 하위의 레지스트리 경로
        '리턴값 : 성공 (TRUE)   실패(FALSE)

        Dim lngTempResult As Integer 'api 리턴값
        Dim strSubTemp As String 'API에 관련된 문자열
        Dim SecAttrib As SECURITY_ATTRIBUTES '내부에 초기화 값 변경후 메모리에 사용
        Dim SecAttribDefine As SECURITY_ATTRIBUTES '기본값 API에 사용
        Dim lngTempPrefKey As Integer
        Dim lngTempDisposition As Integer

        DllSafeReg = False
        On Error GoTo DllSafeReg_Err
        strSubTemp = strSubPath & _
                    "\" & "{7DD95801-9882-11CF-9FA9-00AA006C42C4}"
        lngTempResult = RegCreateKeyEx(HKEY_CLASSES_ROOT, strSubTemp, 0, "", 0, KEY_ALL_ACCESS, SecAttribDefine, lngTempPrefKey, lngTempDisposition)
        If lngTempResult <> ERROR_SUCCESS Then
            '에러 레지스트리 키 작성 실패
            Exit Function
        End If
        lngTempResult = RegCloseKey(lngTempPrefKey)

        strSubTemp = strSubPath & _
                   "\" & "{7DD95802-9882-11CF-9FA9-00AA006C42C4}"
        ' The output variables are cleared so values left from the first key are not carried into
        ' the second call.
        lngTempPrefKey = 0
        lngTempDisposition = 0
        lngTempResult = RegCreateKeyEx(HKEY_CLASSES_ROOT, strSubTemp, 0, "", 0, KEY_ALL_ACCESS, SecAttrib, lngTempPrefKey, lngTempDisposition)
        If lngTempResult <> ERROR_SUCCESS Then
            '에러 레지스트리 키 작성 실패
            Exit Function
        End If
        lngTempResult = RegCloseKey(lngTempPrefKey)
        DllSafeReg = True
' The error handler jumps back here, so any raised error leaves the function with the False set at
' its start.
L:      Exit Function
DllSafeReg_Err:
        GoTo L
    End Function

    ''' <summary>
    ''' Reports whether HKEY_CLASSES_ROOT\strSubPath exists and holds the first GUID-named subkey.
    ''' It opens the parent, then the child with KEY_ALL_CLASSES access, and returns True only when
    ''' both opens succeed.
    ''' </summary>
    Private Function DllSafeID(ByRef strSubPath As String) As Boolean
        '개요 : CLSID 권한변경 적용 테스트
        '매개변수 : strSubPath - CLSID 하위의 레지스트리 경로
        '리턴값 : 성공 (True)   실패(False)

        Dim lngTempPrefKey As Integer
        Dim lngTempPrefKey1 As Integer
        Dim lngTempResult As Integer
        Dim strSubTemp As String

        DllSafeID = False
        On Error GoTo DllSafeID_Err
        lngTempResult = RegOpenKey(HKEY_CLASSES_ROOT, strSubPath, lngTempPrefKey)
        If lngTempResult <> ERROR_SUCCESS Then
            '에러 경로 찾기 실패
        Else
            strSubTemp = "{7DD95801-9882-11CF-9FA9-00AA006C42C4}"
            lngTempResult = RegOpenKeyEx(lngTempPrefKey, strSubTemp, 0, KEY_ALL_CLASSES, lngTempPrefKey1)
            If lngTempResult = ERROR_SUCCESS Then
                DllSafeID = True
            End If
        End If
' This label is reached both on an error and by normal fall-through, so the handles opened above
' are closed on either path. A handle variable still at 0 means that key was never opened.
DllSafeID_Err:
        If lngTempPrefKey1 Then
            lngTempResult = RegCloseKey(lngTempPrefKey1)
        End If
        If lngTempPrefKey Then
            lngTempResult = RegCloseKey(lngTempPrefKey)
        End If
    End Function

    ''' <summary>
    ''' Resolves a ProgID-style name to its class ID by reading the unnamed default value of
    ''' HKEY_CLASSES_ROOT\strSubPath\CLSID. Returns "" when the key is missing, the read fails or
    ''' the value is not REG_SZ.
    ''' </summary>
    Public Function DllClassID(ByRef strSubPath As String) As String
        '개요 : CLSID 찾기
        '매개변수 : strSubPath - CLSID 직전의 레지스트리 경로
        '리턴값 : dll 파일에 대한 글로벌 클래스 아이디 문자열

        Dim lngTempResult As Integer 'api 리턴값
        Dim strSubTemp As String 'api에 관련된 문자열
        Dim lngTempPrefKey As Integer
        Dim lngTempSize As Integer
        Dim lngTempType As Integer 'api에 대한 형식비교값

        On Error GoTo ClassID_Err
        strSubTemp = strSubPath & "\" & "CLSID" '클래스 아이디 데이터를 거쳐가는 문자열
        lngTempResult = RegOpenKey(HKEY_CLASSES_ROOT, strSubTemp, lngTempPrefKey)
        If lngTempResult <> ERROR_SUCCESS Then
            '경로 찾기 실패
        Else
            ' lngTempSize is in/out. It holds the 255 bytes available going in and the bytes
            ' written, including the terminating null, coming out.
            lngTempSize = 255
            strSubTemp = New String(Chr(0), 255)
            ' A 38-character braced class ID comes back with a size of 39, and taking size - 1
            ' characters drops the trailing null.
            lngTempResult = RegQueryValueEx(lngTempPrefKey, "", 0, lngTempType, strSubTemp, lngTempSize)
            'lngTempResult값 확인(찾기 실패). lngTempType값(클래스 아이디 문자열임을 구별). lngTempSize 문자열 길이
            If lngTempResult = 0 And lngTempType = 1 Then
                '문자열 취득
                DllClassID = Microsoft.VisualBasic.Left(strSubTemp, lngTempSize - 1)
            Else
                DllClassID = ""
            End If
            If lngTempPrefKey Then
                lngTempResult = RegCloseKey(lngTempPrefKey)
            End If
            Exit Function
        End If
' When RegOpenKey fails, control falls through to this label, so a missing key and a raised error
' both return "".
ClassID_Err:
        DllClassID = ""
    End Function

    ''' <summary>
    ''' Uses the same read as DllClassID, but on HKEY_CLASSES_ROOT\strSubPath\strSection. It returns
    ''' that key's default value when it is a REG_SZ, and "" otherwise.
    ''' </summary>
    Public Function FindClassIDSectionValue(ByVal strSubPath As String, ByVal strSection As String, Optional ByVal strName As String = "(기본값)") As String
        Dim lngTempResult As Integer
        Dim strSubTemp As String
        Dim lngTempPrefKey As Integer
        Dim lngTempSize As Integer
        Dim lngTempType As Integer

        On Error GoTo Section_Err
        strSubTemp = "\" & strSubPath & "\" & strSection
        lngTempResult = RegOpenKey(HKEY_CLASSES_ROOT, strSubTemp, lngTempPrefKey)
        If lngTempResult <> ERROR_SUCCESS Then
            '경로 찾기 실패
        Else
            lngTempSize = 255
            strSubTemp = New String(Chr(0), 255)
            lngTempResult = RegQueryValueEx(lngTempPrefKey, "", 0, lngTempType, strSubTemp, lngTempSize)
            If lngTempResult = ERROR_SUCCESS And lngTempType = REG_SZ Then
                FindClassIDSectionValue = Microsoft.VisualBasic.Left(strSubTemp, lngTempSize - 1)
            Else
                FindClassIDSectionValue = ""
            End If
            If lngTempPrefKey Then '하위 레지스트리 키 입력 있음.
                lngTempResult = RegCloseKey(lngTempPrefKey)
            End If
            Exit Function
        End If
' A failed open also falls through to this label and returns "".
Section_Err:
        FindClassIDSectionValue = ""
    End Function

    ''' <summary>
    ''' Sets the system default locale's short-date format to yyyy-MM-dd unless it is already
    ''' yyyy-MM-dd or yyyy/MM/dd. This changes a system-wide setting, not one for this process only.
    ''' </summary>
    Public Sub SetDateTimeFormat()
        Dim lngLocale As Integer
        Dim lngRet As Integer
        Dim strTempShortDate As String


        lngLocale = GetSystemDefaultLCID() '로케일 설정확인

        ' The string is still Nothing here, so the buffer length is 0. With a zero buffer length,
        ' GetLocaleInfo returns the needed size in characters, including the terminating null.
        lngRet = GetLocaleInfo(lngLocale, LOCALE_SSHORTDATE, strTempShortDate, Len(strTempShortDate))
        If lngRet Then
            strTempShortDate = Space(lngRet)
            lngRet = GetLocaleInfo(lngLocale, LOCALE_SSHORTDATE, strTempShortDate, Len(strTempShortDate))
            If lngRet Then
                ' The second call returns the characters written, including the null. For
                ' yyyy-MM-dd that is 11, and Left with 10 compares the text without the null.
                If Microsoft.VisualBasic.Left(strTempShortDate, lngRet - 1) <> "yyyy-MM-dd" And Microsoft.VisualBasic.Left(strTempShortDate, lngRet - 1) <> "yyyy/MM/dd" Then
                    Call SetLocaleInfo(lngLocale, LOCALE_SSHORTDATE, "yyyy-MM-dd")
                End If
            End If
        End If

    End Sub

End Module
