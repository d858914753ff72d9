Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Win32
Imports System.io
Imports System.Runtime.InteropServices

Friend Class frmTest
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Color values declared for the form; the code in this class does not read them.
    ''' </summary>
    Const lTotColor As Integer = &HCBA100
    Const lCurColor As Integer = &H57FF7

    ''' <summary>
    ''' One downloader is shared across phases. SetFormInit creates it and leaves it open for
    ''' GetDefaultFileDown. ServerFileDown and DownBasicSetupFile each replace it with a new
    ''' instance and set it to Nothing before returning.
    ''' </summary>
    Private pFileDown As IFileDown
    Private pFileInfo As IFileInformation
    Private pRegister As IRegister
    Private pFileList As IFileList
    Private pFileLists As IFileLists
    ''' <summary>
    ''' Raw text of the server's update list, taken from LoadList after the list download and parsed
    ''' by SetFileInfo.
    ''' </summary>
    Private m_ListText As String
    ''' <summary>
    ''' Events raised while ServerFileDown fetches update files; its handlers drive the current-file
    ''' bar and the status and file labels.
    ''' </summary>
    Private WithEvents pEvents As IEvents
    ''' <summary>
    ''' Events raised during the basic setup downloads; its handlers drive the settings-panel bar
    ''' and file label.
    ''' </summary>
    Private WithEvents pSettingEvents As IEvents
    '--기초데이타
    Const COMPANYID As String = "company.id"
    Const COMPANYIMG As String = "company.gif"
    Const CONNLIST As String = "conn.lst"
    Const BANNERIMG As String = "banner.gif"
    Const LBANNERIMG As String = "login_banner.gif"
    Const RESULTIMG As String = "result.gif"
    Const POPUPIMG As String = "popup_telnolor.gif"
    Const POPUPTXT As String = "popup_telnolor.txt"

    Private bFirstLoad As Boolean
    ''' <summary>
    ''' Denominator for the per-file progress bars. ServerFileDown sets it to the total pending
    ''' size, and each evtDownInfo then overwrites it with the announced file size.
    ''' </summary>
    Private dTotalDownSize As Double
    ''' <summary>
    ''' When True, FileCompare writes a compatibility flag for two specific executables through
    ''' sub_compatible_complete.
    ''' </summary>
    Public bVistaOS As Boolean
    ''' <summary>
    ''' Set by FileCompare when any version check fails; StartDownLoad then calls Notepad_Save after
    ''' a successful download.
    ''' </summary>
    Public bupgrade As Boolean

    '용량많아지는파일 바꿔주기
    Const TOBEFILE As String = "CyScraperMon.dll"
    Const TOBECLASSNAME As String = "CyScraperMon.CyScrapMon.1"
    Const SUBSECTIONNAMe As String = "InprocServer32"
    Const TOBEFILEPATH As String = "AppData\LocalLow\TOBESOFT\MiDAS_ePOST\"

    Private m_UserName As String
    Private m_ClassID As String
    Private m_TypeLibID As String
    Private m_RegistryRegPath As String
    Private m_WindowDrive As String

    Private m_IsEnd As Boolean
    ''' <summary>
    ''' ANSI entry point of the Win32 copy call; a nonzero bFailIfExists makes the copy fail when
    ''' the target already exists.
    ''' </summary>
    Private Declare Function CopyFile Lib "kernel32"  Alias "CopyFileA"(ByVal lpExistingFileName As String, ByVal lpNewFileName As String, ByVal bFailIfExists As Integer) As Integer

    ''' <summary>
    ''' Cached user hive name under HKEY_USERS. Once sub_compatible_complete has filled it, later
    ''' calls skip the hive discovery.
    ''' </summary>
    Private m_VistaUserName As String
    Private m_VistaUSERS As String
    '
    Private m_RunAppName As String

    ''' <summary>
    ''' The work is deferred to tmrStart so that Load can return and the form can appear before the
    ''' blocking downloads begin.
    ''' </summary>
    Private Sub frmTest_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        bupgrade = False
        bFirstLoad = True
        tmrStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Disabling the timer first stops another tick from starting the sequence again while the
    ''' DoEvents calls below pump messages.
    ''' </summary>
    Private Sub tmrStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStart.Tick
        tmrStart.Enabled = False
        ' Without the server address and path from company.id nothing can be updated or launched,
        ' so the form only hides.
        If GetSetupInfo = False Then
            Me.Hide()
            Exit Sub
        End If

        ' A fallback command line is built before any download, so the installed program can still
        ' start if the update fails; StartDownLoad replaces it on success.
        m_RunAppName = My.Application.Info.DirectoryPath & "/" & GetRunFilename(szServerBasicDownPath)
        m_RunAppName &= " " & m_AppName & " " & m_UserID & " " & m_UserPWD

        ' Each failing stage asks the user; Yes launches the currently installed program anyway,
        ' and No only hides the form.
        If SetFormInit = False Then
            If InternetConnectMSG(0) = MsgBoxResult.Yes Then
                RunApplication()
            End If
            Me.Hide()
            Exit Sub
        End If
        If GetDefaultFileDown = False Then
            If InternetConnectMSG(0) = MsgBoxResult.Yes Then
                RunApplication()
            End If
            Me.Hide()
            Exit Sub
        End If
        If StartDownLoad() = True Then
            RunApplication()
        Else
            If InternetConnectMSG(0) = MsgBoxResult.Yes Then
                RunApplication()
            End If
        End If
        Me.Hide()
    End Sub

    Private Sub RunApplication()
        ' Shell runs on a worker thread, but Join blocks the caller until that thread ends.
        ' Because Shell is called without waiting, this happens once the process has started, not
        ' when it exits.
        Dim thUpThread As New Threading.Thread(AddressOf RunAppThread)
        thUpThread.Start()
        thUpThread.Join()
    End Sub

    Friend Sub RunAppThread()
        ' Wait is False, so Shell returns right after starting the process; the -1 timeout only
        ' matters when waiting.
        Shell(m_RunAppName, AppWinStyle.NormalFocus, False, -1)
    End Sub

    ''' <summary>
    ''' Shows a Yes/No dialog saying the upgrade failed and that the program can run through offline
    ''' login; callers launch the program only on Yes.
    ''' </summary>
    Private Function InternetConnectMSG(ByVal iStyle As Integer) As MsgBoxResult
        Dim sMsg As String
        Dim sTitle As String

        sMsg = "방화벽 또는 인터넷 연결 등의 문제로" & vbCrLf
        sMsg += "프로그램 업그레이드가 정상적으로 되지 않았습니다." & vbCrLf
        sMsg += "로그인 화면에서 [인터넷 없이 로그인]을 체크(v)하시면," & vbCrLf
        sMsg += "인터넷 로그인 과정 없이 프로그램을 실행할 수 있습니다." & vbCrLf
        sMsg += "[예(yes)]를 클릭하면 다음으로 진행됩니다." & vbCrLf
        sTitle = "패치 실패"

        InternetConnectMSG = MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, sTitle)

    End Function

    ''' <summary>
    ''' Downloads company.gif, conn.lst and default.lst, in that order, into the temp folder. The
    ''' result stays False at the first failure. conn.lst is later read by GetDownListInfo, and
    ''' default.lst by GetDefaultFileDown through the still-open pFileDown.
    ''' </summary>
    Private Function SetFormInit() As Boolean
        Dim iCnt As Short
        Dim strArc_file As String
        Dim strSetupPath As String

        pFileDown = New IFileDown
        pSettingEvents = New IEvents
        '기초 설정 파일 다운
        lblDownFile.Text = "기초 설정 파일 다운로드중입니다."
        lblDownFile.Refresh()
        pFileDown.ServiceType = IFileDown.ENUM_NETSERVICE.INTERNET_SERVICE_HTTP
        pFileDown.ServerAddr = szServerAddr
        pFileDown.DownLoadPath = szTargetTempPath
        pFileDown.SetEvents = pSettingEvents
        ' Exit Function here leaves the result at its default False.
        If pFileDown.HTTPOpen = False Then Exit Function
        If pFileDown.HTTPConnect = False Then Exit Function

        strSetupPath = szServerBasicDownPath & "/"
        strArc_file = COMPANYIMG

        shpCurrSettingProgress.Width = 0
        If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = False Then
            Exit Function
        Else
            Me.BackgroundImageLayout = ImageLayout.Stretch
            ' Image.FromFile keeps company.gif locked for as long as the form holds the image.
            Me.BackgroundImage = Image.FromFile(szTargetTempPath & "/" & "company.gif")
        End If

        strArc_file = CONNLIST
        If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = False Then
            Exit Function
        End If


        ' default.lst lists extra files, one per CRLF line, that GetDefaultFileDown fetches from
        ' the same basic folder.
        strArc_file = "default.lst"
        If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = False Then
            Exit Function
        End If

        SetFormInit = True

    End Function


    ''' <summary>
    ''' A missing or blank default.lst counts as success. Otherwise each non-blank line is
    ''' downloaded with the pFileDown left open by SetFormInit, stopping at the first failure.
    ''' </summary>
    Private Function GetDefaultFileDown() As Boolean
        Dim strFileDown As String
        Dim iCnt As Integer
        Dim t_bol As Boolean = False

        lblStatus.Text = "실행을 위한 작업중입니다. 잠시만 기다려주세요."
        System.Windows.Forms.Application.DoEvents()

        If My.Computer.FileSystem.FileExists(szTargetTempPath & "\default.lst") = False Then
            GetDefaultFileDown = True
            Exit Function
        End If

        strFileDown = My.Computer.FileSystem.ReadAllText(szTargetTempPath & "\default.lst")

        If Trim("" & strFileDown) = "" Then
            GetDefaultFileDown = True
            Exit Function
        End If

        '해당 디렉토리 파일 리스트 구하기
        Dim strlist_file() As String
        strlist_file = Split(strFileDown, vbCrLf)
        If strlist_file.Length <= 0 Then
            GetDefaultFileDown = True
            Exit Function
        End If


        ' Example: "a.dll" CRLF CRLF "b.ocx" splits into three entries; the blank one is skipped
        ' and two downloads run. If every line is blank, t_bol keeps its False start and failure
        ' is reported.
        For iCnt = 0 To strlist_file.Length - 1
            If Trim(strlist_file(iCnt)) = "" Then Continue For
            t_bol = pFileDown.FileDownLoad(szServerBasicDownPath & "/", strlist_file(iCnt), True)
            If t_bol = False Then
                Exit For
            End If
        Next

        GetDefaultFileDown = t_bol
    End Function

#Region "공용모듈"
    ''' <summary>
    ''' Reads the server address and the download folder from the first two lines of company.id. It
    ''' also fixes the target paths and the dn temp folder. A missing line makes LineInput throw at
    ''' end of file, which lands in the Catch and returns False.
    ''' </summary>
    Private Function GetSetupInfo() As Boolean
        Dim iFile As Short
        Dim strLine As String
        GetSetupInfo = False

        Try
            GetWindowPathInfo()

            szTargetPath = My.Application.Info.DirectoryPath
            ' Every download in this form lands in this dn folder under the application directory.
            szTargetTempPath = My.Application.Info.DirectoryPath & "/dn"


            bVistaOS = GetVistaOS()
            If Sub_DirExists(szTargetTempPath, True) = False Then
                Exit Function
            End If

            'company.id 파일 읽기
            If FileExists(My.Application.Info.DirectoryPath & "\" & COMPANYID, True) = False Then
                MsgBox("company.id 파일을 찾을수 없습니다. 프로그램을 재설치해 주세요.", MsgBoxStyle.Information)
                Exit Function
            End If

            iFile = FreeFile()
            FileOpen(iFile, My.Application.Info.DirectoryPath & "\" & COMPANYID, OpenMode.Input, OpenAccess.Read)

            '서버이름
            strLine = LineInput(iFile)
            szServerAddr = Trim(strLine)
            ' Replaces one host name with another in the address, so a company.id naming the first
            ' host is sent to the second.
            szServerAddr = Replace(szServerAddr, "www.oldupdate.example", "www.update.example")
            '서버 다운로드 폴더
            strLine = LineInput(iFile)
            szServerAddrDownPath = Trim(strLine)
            ' The same second line fills both download path globals.
            szServerBasicDownPath = Trim(strLine)
            FileClose(iFile)

            GetSetupInfo = True
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, "GetSetupInfo")
            ' iFile is still 0 when the failure happens before FreeFile, so only an opened handle
            ' is closed.
            If iFile <> 0 Then FileClose(iFile)
        End Try
    End Function


    ''' <summary>
    ''' Writes a RUNASADMIN value, named by the given file path, into a user hive's
    ''' AppCompatFlags\Layers key, which makes Windows start that executable elevated. It finds the
    ''' hive from subkey names under HKCU and otherwise scans HKEY_USERS. All exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub sub_compatible_complete(ByVal get_file_path As String)
        Dim strParam As String                  'VISTA 버그 해결 힘들지만 추가
        Dim strUSERS() As String
        Dim bol_HKK As Boolean
        Dim keys() As String
        Dim strUserSID As String
        Dim strKey As String
        Dim i As Integer
        Dim HkeyCurrentUserKey As RegistryKey
        Try

            ' bol_HKK records that a hive was found or written, which skips the HKEY_USERS scan
            ' below.
            bol_HKK = False
            If m_VistaUserName = "" Then
                strParam = "Software\Microsoft\Protected Storage System Provider"
                HkeyCurrentUserKey = Registry.CurrentUser.OpenSubKey(strParam)
                If Not HkeyCurrentUserKey Is Nothing Then
                    keys = HkeyCurrentUserKey.GetSubKeyNames()
                    ' The first subkey name is taken as the user hive name.
                    If keys.Length > 0 Then m_VistaUserName = Trim(keys(0))
                    HkeyCurrentUserKey.Close()
                End If

                If m_VistaUserName = "" Then
                    strParam = "Software\Microsoft\Internet Explorer\InternetRegistry\REGISTRY\USER"
                    HkeyCurrentUserKey = Registry.CurrentUser.OpenSubKey(strParam)
                    If Not HkeyCurrentUserKey Is Nothing Then
                        keys = HkeyCurrentUserKey.GetSubKeyNames()
                        HkeyCurrentUserKey.Close()
                        If keys.Length > 0 Then
                            m_VistaUserName = Trim(keys(0))
                            bol_HKK = True
                        End If
                    End If
                End If
            End If

            If m_VistaUserName <> "" Then
                strParam = m_VistaUserName & "\Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers"
                ' If this Layers key is missing, OpenSubKey returns Nothing and SetValue throws
                ' into the Catch, which ends the method without the scan below.
                HkeyCurrentUserKey = Registry.Users.OpenSubKey(strParam, True)
                HkeyCurrentUserKey.SetValue(get_file_path, "RUNASADMIN")
                HkeyCurrentUserKey.Close()
                bol_HKK = True
            End If


            ' Fallback: every HKEY_USERS entry containing "classes" gives a SID to write to.
            If bol_HKK = False Then
                HkeyCurrentUserKey = Registry.Users.OpenSubKey("\")
                strUSERS = HkeyCurrentUserKey.GetSubKeyNames()
                HkeyCurrentUserKey.Close()

                For i = 0 To strUSERS.Length - 1
                    ' Example: an entry "X_Classes" yields SID "X", and the value is written under
                    ' X's Layers key if that key exists. The match ignores case, but Replace only
                    ' strips "_Classes" written in exactly that case.
                    If InStr(1, LCase(strUSERS(i)), "classes") >= 1 Then
                        strUserSID = Trim(Replace(strUSERS(i), "_Classes", ""))
                        strKey = strUserSID & "\Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers"
                        If strUserSID <> "" Then
                            HkeyCurrentUserKey = Registry.Users.OpenSubKey(strKey, True)
                            If Not HkeyCurrentUserKey Is Nothing Then
                                HkeyCurrentUserKey.SetValue(get_file_path, "RUNASADMIN")
                                HkeyCurrentUserKey.Close()
                                ' When several hives match, the last one written stays cached.
                                m_VistaUserName = strUserSID
                            End If
                        End If
                    End If
                Next
            End If

            HkeyCurrentUserKey = Nothing
        Catch ex As Exception
            HkeyCurrentUserKey = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Reads conn.lst, then downloads and installs the updates. On success it switches m_RunAppName
    ''' to the program named in conn.lst. Each failure shows a message and returns False, so the
    ''' caller falls back to asking the user.
    ''' </summary>
    Private Function StartDownLoad() As Boolean
        Dim bReturn As Boolean

        lblStatus.Text = "실행을 위한 작업중입니다. 잠시만 기다려주세요."
        lblStatus.Refresh()

        If GetDownListInfo() = True Then
            lblStatus.Text = "실행을 위한 작업중입니다. 잠시만 기다려주세요."
            lblStatus.Refresh()
            If ServerFileDown() = True Then
                If bupgrade = True Then
                    Notepad_Save()
                End If

                lblStatus.Text = "실행을 위한 작업중입니다. 잠시만 기다려주세요."
                lblStatus.Refresh()
                ' Trim("" & x) turns a Nothing value into an empty string before trimming.
                m_RunAppName = szTargetPath & "/" & szRunProgramFile & " " & m_AppName & " " & Trim("" & m_UserID) & " " & Trim("" & m_UserPWD)
                StartDownLoad = True
                Exit Function
            Else
                MsgBox("업데이트 자료를 다운 받는중 오류가 발생하여 종료합니다.", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("업데이트 사이트를 찾지 못하였습니다.", MsgBoxStyle.Information)
        End If
        StartDownLoad = False
    End Function


    ''' <summary>
    ''' Fetches the company image, the banners, the popup files and conn.lst in a fixed order. Each
    ''' download runs only if the previous one succeeded, and True is returned only when all of them
    ''' succeed. The downloader and its events are released at the end whatever the outcome.
    ''' </summary>
    Private Function DownBasicSetupFile() As Boolean
        Dim iCnt As Short
        Dim strArc_file As String
        Dim strSetupPath As String

        DownBasicSetupFile = False
        picSetting.Visible = True
        System.Windows.Forms.Application.DoEvents()

        pFileDown = New IFileDown
        pSettingEvents = New IEvents
        '기초 설정 파일 다운
        lblDownFile.Text = "기초 설정 파일 다운로드중입니다."
        lblDownFile.Refresh()
        pFileDown.ServiceType = IFileDown.ENUM_NETSERVICE.INTERNET_SERVICE_HTTP
        pFileDown.ServerAddr = szServerAddr
        pFileDown.DownLoadPath = szTargetTempPath
        pFileDown.SetEvents = pSettingEvents
        ' AndAlso makes HTTPConnect run only after HTTPOpen succeeds.
        If pFileDown.HTTPOpen AndAlso pFileDown.HTTPConnect Then
            strSetupPath = szServerBasicDownPath & "/"
            strArc_file = COMPANYIMG

            ' Resetting the width before each file restarts the settings bar, which
            ' pSettingEvents_evtDownLoad grows during the download.
            shpCurrSettingProgress.Width = 0
            If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then
                Me.BackgroundImageLayout = ImageLayout.None
                Me.BackgroundImage = Image.FromFile(szTargetTempPath & "\" & "company.gif")
                System.Windows.Forms.Application.DoEvents()

                strArc_file = BANNERIMG
                shpCurrSettingProgress.Width = 0
                If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then

                    strArc_file = LBANNERIMG
                    shpCurrSettingProgress.Width = 0
                    System.Windows.Forms.Application.DoEvents()
                    If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then

                        strArc_file = RESULTIMG
                        shpCurrSettingProgress.Width = 0
                        System.Windows.Forms.Application.DoEvents()
                        If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then

                            strArc_file = POPUPIMG
                            shpCurrSettingProgress.Width = 0
                            System.Windows.Forms.Application.DoEvents()
                            If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then

                                strArc_file = POPUPTXT
                                shpCurrSettingProgress.Width = 0
                                System.Windows.Forms.Application.DoEvents()
                                If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then

                                    If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then

                                        strArc_file = CONNLIST
                                        shpCurrSettingProgress.Width = 0
                                        If pFileDown.FileDownLoad(strSetupPath, strArc_file, True) = True Then
                                            lblStatus.Text = "실행을 위한 작업중입니다. 잠시만 기다려주세요."
                                            lblStatus.Refresh()
                                            DownBasicSetupFile = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        '
        pSettingEvents = Nothing
        ' Setting the WithEvents field to Nothing unhooks its handlers, so later downloads need a
        ' fresh downloader and events object.
        pFileDown = Nothing

    End Function

    ''' <summary>
    ''' Downloads the update list, parses it and drops entries that are already current. It then
    ''' fetches the rest into the temp folder and copies them into place through FileSetting.
    ''' Individual download failures are counted and reported but still return True; only
    ''' connection, list or parse failures return False.
    ''' </summary>
    Private Function ServerFileDown() As Boolean
        Dim dTotalSize As Double
        Dim iCnt As Short
        Dim iCnt_F As Boolean
        Dim szCnt As Short
        Dim strFile As String
        Dim strPath As String
        Dim strFullPath As String
        ServerFileDown = False

        lblDownFile.Text = "파일 다운로드 중 입니다."
        lblDownFile.Refresh()

        pFileDown = New IFileDown
        pEvents = New IEvents
        pFileDown.ServiceType = IFileDown.ENUM_NETSERVICE.INTERNET_SERVICE_HTTP
        pFileDown.ServerAddr = szServerAddr
        pFileDown.DownLoadPath = szTargetTempPath
        pFileDown.SetEvents = pEvents

        ' The full URL is split back on "/" by Separator into a folder part and a file name part
        ' for FileDownLoad.
        strFullPath = szServerAddr & szServerBasicDownPath & "/" & szListFile

        szCnt = 0
        If pFileDown.HTTPOpen Then
            If pFileDown.HTTPConnect Then
                strPath = Separator(strFullPath, PATH_GUBUN.PATH_FILEPATH, "/")
                strFile = Separator(strFullPath, PATH_GUBUN.PATH_FILENAME, "/")
                If pFileDown.FileDownLoad(strPath, strFile, False) = True Then
                    m_ListText = pFileDown.LoadList
                    If m_ListText <> "" Then
                        pFileLists = New IFileLists
                        ' Rows are CRLF-separated and fields are comma-separated.
                        SetFileInfo(pFileLists, m_ListText, ",")
                        ' FileCompare removes up-to-date entries, so pFileLists.Count afterwards
                        ' is the number of files to fetch.
                        dTotalSize = FileCompare(My.Application.Info.DirectoryPath, pFileLists)

                        ' Zero means nothing to install. A negative total is also treated as
                        ' success without downloading.
                        Select Case dTotalSize
                            Case 0  '--설치할 파일이 없다.
                                ServerFileDown = True
                            Case Is > 0
                                picSetting.Visible = False
                                System.Windows.Forms.Application.DoEvents()
                                lblTotalPercent.Text = "(0/" & VB6.Format(pFileLists.Count, "") & ")"
                                ' 15 twips is one pixel at 96 DPI, so the bars restart as a
                                ' sliver.
                                shpTotalProgress.Width = VB6.TwipsToPixelsX(15)
                                shpCurrProgress.Width = VB6.TwipsToPixelsX(15)
                                dTotalDownSize = dTotalSize
                                '파일 다운로드

                                For iCnt = 1 To pFileLists.Count
                                    ' Example: with 4 files and shpTotal 200 px (3000 twips), iCnt
                                    ' 1 gives 750 twips. That is over 30, so the width is 720
                                    ' twips, or 48 px. The 30-twip margin is only taken when it
                                    ' fits.
                                    If ((iCnt / pFileLists.Count) * VB6.PixelsToTwipsX(shpTotal.Width)) > 30 Then
                                        shpTotalProgress.Width = VB6.TwipsToPixelsX(((iCnt / pFileLists.Count) * VB6.PixelsToTwipsX(shpTotal.Width)) - 30)
                                    Else
                                        shpTotalProgress.Width = VB6.TwipsToPixelsX((iCnt / pFileLists.Count) * VB6.PixelsToTwipsX(shpTotal.Width))
                                    End If

                                    lblTotalPercent.Text = "(" & VB6.Format(iCnt, "") & "/" & VB6.Format(pFileLists.Count, "") & ")"
                                    ' Items are indexed from 1. Each file is fetched by its
                                    ' lower-cased AddFileName from the list's server folder.
                                    iCnt_F = pFileDown.FileDownLoad(strPath, pFileLists.Item(iCnt).AddFileName, True)
                                    If iCnt_F = False Then
                                        szCnt = szCnt + 1
                                    End If
                                    shpCurrProgress.Width = VB6.TwipsToPixelsX(15)
                                    System.Windows.Forms.Application.DoEvents()
                                Next
                                If szCnt > 0 Then
                                    MsgBox(VB6.Format(szCnt, "") & "개의 파일 다운로드 실패", MsgBoxStyle.Information)
                                End If

                                ServerFileDown = True
                                ' FileSetting reports its own errors; its result does not change
                                ' the True already returned.
                                If FileSetting(pFileLists, szTargetTempPath, szTargetPath, pEvents) = True Then
                                End If
                            Case Is < 0
                                ServerFileDown = True
                        End Select

                        pFileLists = Nothing
                    Else
                        MsgBox("목록 데이타 정보 오류", MsgBoxStyle.Information)
                    End If
                Else
                    MsgBox("업데이트 목록 읽어오기 실패", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("서버연결실패:CODE(" & VB6.Format(pFileDown.GetErrorNumber, "") & ")" & vbCrLf & pFileDown.GetErrorMsg)
            End If
        Else
            MsgBox("서버연결실패:CODE(" & VB6.Format(pFileDown.GetErrorNumber, "") & ")" & vbCrLf & pFileDown.GetErrorMsg)
        End If

        pEvents = Nothing
        pFileDown = Nothing
    End Function

    ''' <summary>
    ''' Reads five lines of conn.lst: run message, program file, server address, basic download
    ''' folder and list file name. These overwrite the server globals taken from company.id. A file
    ''' with fewer lines makes LineInput throw, which lands in the Catch and returns False.
    ''' </summary>
    Private Function GetDownListInfo() As Boolean
        Dim iFile As Short
        Dim strLine As String
        GetDownListInfo = False

        Try
            szTargetPath = My.Application.Info.DirectoryPath
            szTargetTempPath = My.Application.Info.DirectoryPath & "\dn"
            'conn.lst 파일 읽기
            If FileExists(szTargetTempPath & "\" & CONNLIST) = False Then
                MsgBox("conn.lst 파일을 찾는데 실패 하였습니다.", MsgBoxStyle.Information)
                Exit Function
            End If

            iFile = FreeFile()
            FileOpen(iFile, szTargetTempPath & "\" & CONNLIST, OpenMode.Input, OpenAccess.Read)
            '실행메세지
            strLine = LineInput(iFile)
            szRunMessage = Trim(strLine)
            '실행파일
            strLine = LineInput(iFile)
            szRunProgramFile = Trim(strLine)
            '서버이름
            strLine = LineInput(iFile)
            szServerAddr = Trim(strLine)
            szServerAddr = Replace(szServerAddr, "www.oldupdate.example", "www.update.example")
            '서버 다운로드 폴더
            strLine = LineInput(iFile)
            szServerBasicDownPath = Trim(strLine)
            '리스트파일이름
            strLine = LineInput(iFile)
            szListFile = Trim(strLine)
            FileClose(iFile)

            GetDownListInfo = True
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, "GetDownListInfo")
            If iFile <> 0 Then FileClose(iFile)
        End Try
    End Function

    ''' <summary>
    ''' Each CRLF row is split by ParserString, which is "," from ServerFileDown. Only rows with
    ''' exactly 11 fields (UBound 10) become entries. A blank trailing row yields one field and is
    ''' dropped silently, as is any malformed row.
    ''' </summary>
    Private Sub SetFileInfo(ByRef pFiles As IFileLists, ByVal strList As String, Optional ByRef ParserString As String = vbCrLf)
        Dim strArry As Object
        Dim tmpPath As Object
        Dim tmpStr As Object
        Dim iCnt As Short
        Dim pFile As IFileList

        strArry = Split(strList, vbCrLf)

        For iCnt = 0 To UBound(strArry)
            tmpStr = Split(strArry(iCnt), ParserString)
            If UBound(tmpStr) = 10 Then
                pFile = New IFileList
                pFile.FileName = tmpStr(0)
                pFile.DefaultPath = tmpStr(1)
                pFile.Path = tmpStr(2)
                pFile.AddFileName = LCase(tmpStr(3))
                pFile.AddSize = tmpStr(4)
                pFile.bADDFlag = tmpStr(5)
                pFile.DownCheck = tmpStr(6)
                pFile.Version = tmpStr(7)
                pFile.Size = tmpStr(8)
                pFile.CreateDate = tmpStr(9)
                pFile.bRegister = tmpStr(10)

                pFiles.Add(pFile, "")
                pFile = Nothing
            End If
        Next
    End Sub

    '업데이트할 파일을 고른다.
    Private Function FileCompare(ByVal strInstallPath As String, ByRef pFiles As IFileLists) As Double
        Dim pFileInf As IFileInformation
        Dim strSetup As String
        Dim strAddFile As String
        Dim bBol As Boolean
        Dim dTotalSize As Double
        Dim iCnt As Short
        Dim iCnt1 As Short
        Dim iCnt2 As Short
        Dim strTemp As String
        Dim strDate As String

        pFileInfo = New IFileInformation
        dTotalSize = 0

        '체크
        For iCnt = pFiles.Count To 1 Step -1
            strSetup = GetSetupPath(pFiles.Item(iCnt).DefaultPath, strInstallPath)
            ' Example: strSetup "C:\App\" with Path "bin" and FileName "x.dll" gives
            ' "C:\App\bin\x.dll"; an empty Path gives "C:\App\x.dll".
            strAddFile = strSetup & IIf(pFiles.Item(iCnt).Path = "", "", pFiles.Item(iCnt).Path & "\") & pFiles.Item(iCnt).FileName
            If FileExists(strAddFile) Then
                strTemp = strAddFile
                pFileInfo.FileName = strAddFile
                bBol = True
                ' Checks run left to right and stop at the first failure. Letters other than V, D
                ' and S are ignored, so an empty DownCheck makes any existing file count as
                ' current.
                For iCnt1 = 1 To Len(pFiles.Item(iCnt).DownCheck)
                    Select Case Mid(pFiles.Item(iCnt).DownCheck, iCnt1, 1)
                        Case "V"
                            ' The check passes when the listed version is not above the installed
                            ' one; the first failure also sets bupgrade.
                            bBol = bBol And (pFiles.Item(iCnt).Version <= pFileInfo.FileVersion)
                            If bBol = False And bupgrade = False Then
                                bupgrade = True
                            End If
                            If bBol = False Then
                                Exit For
                            End If
                        Case "D"
                            bBol = bBol And pFiles.Item(iCnt).CreateDate = pFileInfo.LastUpdate

                            If bBol = False Then Exit For
                        Case "S"
                            bBol = bBol And pFiles.Item(iCnt).Size = pFileInfo.FileSize
                            If bBol = False Then Exit For
                    End Select
                Next iCnt1

                If bBol = True Then
                    pFiles.Remove(iCnt)
                Else
                    dTotalSize = dTotalSize + pFiles.Item(iCnt).AddSize
                End If
            Else
                dTotalSize = dTotalSize + pFiles.Item(iCnt).AddSize
            End If

            ' The compatibility flag is written for these two executables on every pass, whether
            ' or not they need an update.
            If bVistaOS = True Then
                If InStr(1, LCase(strAddFile), "prpactiveconnect.exe") >= 1 Or InStr(1, LCase(strAddFile), "prprefreshwork.exe") >= 1 Then
                    sub_compatible_complete(strAddFile)
                End If
            End If

        Next iCnt

        pFileInfo = Nothing
        FileCompare = dTotalSize
    End Function
    '파일을 설정한다.
    Private Function FileSetting(ByRef pFiles As IFileLists, ByVal strArcPath As String, ByVal strSetupPath As String, ByRef pEvents As IEvents) As Boolean
        Dim bBol As Boolean
        Dim bCheck As Boolean
        Dim iCnt As Short
        Dim iCount As Short
        Dim strAddFile As String
        Dim strSetupFile As String
        Dim strSetupPath1 As String
        Dim pFile1 As IFileInformation
        Dim pRegister As IRegister

        FileSetting = False
        pRegister = New IRegister
        pFileInfo = New IFileInformation
        On Error GoTo Error_
        iCount = pFiles.Count
        shpCurrSettingProgress.Width = VB6.TwipsToPixelsX(15)
        lblCurrSettingFile.Text = ""
        picSetting.Visible = True

        For iCnt = iCount To 1 Step -1
            bCheck = False
            shpCurrSettingProgress.Width = VB6.TwipsToPixelsX(15)
            ' Progress counts up while iCnt counts down. Example: with iCount 4, the first pass
            ' (iCnt 4) is 1/4 of shpCurrSetting's width.
            If ((iCount - iCnt + 1) / iCount) * VB6.PixelsToTwipsX(shpCurrSetting.Width) > 30 Then
                shpCurrSettingProgress.Width = VB6.TwipsToPixelsX((((iCount - iCnt + 1) / iCount) * VB6.PixelsToTwipsX(shpCurrSetting.Width)) - 30)
            Else
                shpCurrSettingProgress.Width = VB6.TwipsToPixelsX(((iCount - iCnt + 1) / iCount) * VB6.PixelsToTwipsX(shpCurrSetting.Width))
            End If

            System.Windows.Forms.Application.DoEvents()

            strAddFile = strArcPath & "\" & pFiles.Item(iCnt).AddFileName
            strSetupPath1 = GetSetupPath(pFiles.Item(iCnt).DefaultPath, strSetupPath)
            Dim strSetupBase As String = strSetupPath1
            strSetupPath1 = strSetupPath1 & IIf(pFiles.Item(iCnt).Path = "", "", pFiles.Item(iCnt).Path & "\")
            strSetupFile = strSetupPath1 & pFiles.Item(iCnt).FileName

            ' Entries whose temp file or target resolve outside their base folders, for example
            ' through "..\" segments, are skipped without a message.
            If IsInsideFolder(strArcPath, strAddFile) = False Or IsInsideFolder(strSetupBase, strSetupFile) = False Then
                Continue For
            End If

            bBol = True
            If DirExists(strSetupPath1) = False Then
                ' A failed CreatePath goes to Error_, which abandons the remaining files.
                bBol = CreatePath(strSetupPath1)
            End If

            If bBol = False Then GoTo Error_
            '파일 복사
            My.Computer.FileSystem.CopyFile(strAddFile, strSetupFile, True)

            '파일정보 설정
            If bCheck = False Then
                lblCurrFile.Text = ""
                lblCurrFile.Refresh()

                lblCurrSettingFile.Text = Trim(pFiles.Item(iCnt).FileName) & " 파일의 정보를 설정하고 있습니다."
                lblCurrSettingFile.Refresh()
                If pFiles.Item(iCnt).bRegister = True Then
                    pRegister.RegsvrLuncher(strSetupFile)
                End If

                ' Stamping the list's CreateDate onto the installed file makes the next
                ' FileCompare D check against LastUpdate match, so the file is not fetched again.
                If InStr(1, UCase(pFiles.Item(iCnt).DownCheck), "D") > 0 Then
                    pFileInfo.FileName = strSetupFile
                    pFileInfo.AppendDate = pFiles.Item(iCnt).CreateDate
                    pFileInfo.CreateDate = pFiles.Item(iCnt).CreateDate
                    pFileInfo.LastUpdate = pFiles.Item(iCnt).CreateDate
                End If
                System.Windows.Forms.Application.DoEvents()
            End If
        Next

        pFileInfo = Nothing
        pRegister = Nothing
        FileSetting = True
        On Error GoTo 0
        Exit Function
' Reached on any runtime error after On Error was set, and also when CreatePath fails.
Error_:
        pFileInfo = Nothing
        pRegister = Nothing
        MsgBox("파일 정보를 설정하는 중에 오류가 발생하였습니다.", MsgBoxStyle.Critical, "renvaTix")
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Resolves both paths to absolute form and compares prefixes without regard to case. The added
    ''' separator keeps base "C:\App" from matching "C:\AppOld\x.dll". A blank base resolves to the
    ''' current directory.
    ''' </summary>
    Private Function IsInsideFolder(ByVal strBase As String, ByVal strFile As String) As Boolean
        Dim strFullBase As String = System.IO.Path.GetFullPath(If(Trim("" & strBase) = "", ".", strBase))
        If Not strFullBase.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            strFullBase &= System.IO.Path.DirectorySeparatorChar
        End If
        Return System.IO.Path.GetFullPath(strFile).StartsWith(strFullBase, StringComparison.OrdinalIgnoreCase)
    End Function
#End Region

    ''' <summary>
    ''' End terminates the process at once, abandoning any download in progress.
    ''' </summary>
    Private Sub imgCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgCancel.Click
        End
    End Sub

    Private Sub pEvents_evtDownComplete(ByVal strMSG As String) Handles pEvents.evtDownComplete
        lblStatus.Text = strMSG
        lblStatus.Refresh()
    End Sub

    Private Sub pEvents_evtDownInfo(ByVal szFileName As String, ByVal dSize As Double, ByVal iCnt As Short, ByVal iTotalCnt As Short) Handles pEvents.evtDownInfo
        lblCurrFile.Text = szFileName
        lblCurrFile.Refresh()
        ' The announced file size becomes the denominator for the next evtDownLoad bar update.
        dTotalDownSize = dSize
    End Sub

    ''' <summary>
    ''' The bar follows the event's dTotalSize over dTotalDownSize. Example: 500 over 1000 with
    ''' shpCurr 300 px (4500 twips) gives 2250 twips, or 150 px. A ratio above 1 is capped at full
    ''' width minus 30 twips.
    ''' </summary>
    Private Sub pEvents_evtDownLoad(ByVal dCurrentSize As Double, ByVal dTotalSize As Double) Handles pEvents.evtDownLoad
        lblCurrPercent.Text = "(" & VB6.Format(dCurrentSize, "") & "/" & VB6.Format(dTotalSize, "") & ")"

        lblCurrPercent.Refresh()
        ' Both sizes must be positive, which keeps the division below from dividing by zero.
        If dTotalSize > 0 And dTotalDownSize > 0 Then
            If VB6.PixelsToTwipsX(shpCurr.Width) >= (dTotalSize / dTotalDownSize) * VB6.PixelsToTwipsX(shpCurr.Width) Then
                shpCurrProgress.Width = VB6.TwipsToPixelsX((dTotalSize / dTotalDownSize) * VB6.PixelsToTwipsX(shpCurr.Width))
            Else
                shpCurrProgress.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(shpCurr.Width) - 30)
            End If
        End If
    End Sub

    Private Sub pEvents_evtStatus(ByVal iCnt As Short, ByVal szFileName As String, ByVal szMsg As String) Handles pEvents.evtStatus
        lblStatus.Text = Trim(szFileName) & szMsg
        lblStatus.Refresh()
    End Sub

    Private Sub pSettingEvents_evtDownComplete(ByVal strMSG As String) Handles pSettingEvents.evtDownComplete
        lblStatus.Text = strMSG
        lblStatus.Refresh()
    End Sub

    Private Sub pSettingEvents_evtDownInfo(ByVal szFileName As String, ByVal dSize As Double, ByVal iCnt As Short, ByVal iTotalCnt As Short) Handles pSettingEvents.evtDownInfo
        lblCurrSettingFile.Text = szFileName
        lblCurrSettingFile.Refresh()
        ' Shares dTotalDownSize with the main download handlers; whichever evtDownInfo fired last
        ' sets the bar's denominator.
        dTotalDownSize = dSize
    End Sub

    ''' <summary>
    ''' Same width rule as pEvents_evtDownLoad, applied to the settings-panel bar and without a byte
    ''' label.
    ''' </summary>
    Private Sub pSettingEvents_evtDownLoad(ByVal dCurrentSize As Double, ByVal dTotalSize As Double) Handles pSettingEvents.evtDownLoad
        If dTotalSize > 0 And dTotalDownSize > 0 Then
            If VB6.PixelsToTwipsX(shpCurrSetting.Width) >= (dTotalSize / dTotalDownSize) * VB6.PixelsToTwipsX(shpCurrSetting.Width) Then
                shpCurrSettingProgress.Width = VB6.TwipsToPixelsX((dTotalSize / dTotalDownSize) * VB6.PixelsToTwipsX(shpCurrSetting.Width))
            Else
                shpCurrSettingProgress.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(shpCurrSetting.Width) - 30)
            End If
        End If
    End Sub

    Private Sub pSettingEvents_evtStatus(ByVal iCnt As Short, ByVal szFileName As String, ByVal szMsg As String) Handles pSettingEvents.evtStatus
        lblStatus.Text = Trim(szFileName) & szMsg
        lblStatus.Refresh()
    End Sub

End Class
