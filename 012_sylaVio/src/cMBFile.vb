Imports System.Environment
Imports MyTaxBookTelmevik

Public Class cMBFile
    ''' <summary>
    ''' Selects which userkey column UpdateUserKeyData writes. Members step by 16, and enum_KEY_ALL
    ''' (0) writes all eleven counter columns at once. Any other integer cast to this type makes
    ''' UpdateUserKeyData return False without touching the database.
    ''' </summary>
    Public Enum enumKEYUPDATETYPE As Integer
        enum_KEY_OWNER = 16
        enum_KEY_ORGAN = 32
        enum_KEY_ACCOUNT = 48
        enum_KEY_SIGN = 64
        enum_KEY_TRADE = 80
        enum_KEY_ITEM = 96
        enum_KEY_ITEMTAG = 112
        enum_KEY_CUSTOM = 128
        enum_KEY_MEDICARE = 144
        enum_KEY_MEDICINE = 160
        enum_KEY_AUTOKEY = 176
        enum_KEY_ALL = 0
    End Enum
    ''' <summary>
    ''' Set from the first tab field of the login response in SetLoginValue. It names the data file
    ''' (&lt;MBookID&gt;.&lt;ServiceExtName&gt;) and is the uid key for the userinfo and userkey
    ''' rows, so it must be filled before any file or key method runs.
    ''' </summary>
    Private _MBookID As String = ""
    Public Property MBookID() As String
        Get
            Return _MBookID
        End Get
        Set(ByVal Value As String)
            _MBookID = Value
        End Set
    End Property
    ''' <summary>
    ''' Within this class it is only reset to empty after each failed login attempt.
    ''' </summary>
    Private _MBookPWD As String = ""
    Public Property MBookPWD() As String
        Get
            Return _MBookPWD
        End Get
        Set(ByVal Value As String)
            _MBookPWD = Value
        End Set
    End Property
    ''' <summary>
    ''' Login ID as typed, returned from member join, or restored from saved settings; SaveUserInfo
    ''' uses it to find or create the userinfo row.
    ''' </summary>
    Private _MBookLoginID As String = ""
    Public Property MBookLoginID() As String
        Get
            Return _MBookLoginID
        End Get
        Set(ByVal Value As String)
            _MBookLoginID = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept here in plain form; it is encrypted only when written to the saved settings or to the
    ''' userinfo table.
    ''' </summary>
    Private _MBookLoginPWD As String = ""
    Public Property MBookLoginPWD() As String
        Get
            Return _MBookLoginPWD
        End Get
        Set(ByVal Value As String)
            _MBookLoginPWD = Value
        End Set
    End Property
    ''' <summary>
    ''' Remaining day count parsed with Val from the login response; ShowExpiredNotice does not use
    ''' it and computes its own count from MBookExpiredDate.
    ''' </summary>
    Private _MBookRemainDay As Integer = 0
    Public Property MBookRemainDay() As Integer
        Get
            Return _MBookRemainDay
        End Get
        Set(ByVal Value As Integer)
            _MBookRemainDay = Value
        End Set
    End Property
    ''' <summary>
    ''' SetLoginValue sets it True only when the fourth response field is exactly "Y"; any other
    ''' text gives False.
    ''' </summary>
    Private _MBookIsPermission As Boolean = True
    Public Property MBookIsPermission() As Boolean
        Get
            Return _MBookIsPermission
        End Get
        Set(ByVal Value As Boolean)
            _MBookIsPermission = Value
        End Set
    End Property
    Private _MBookUserName As String = ""
    Public Property MBookUserName() As String
        Get
            Return _MBookUserName
        End Get
        Set(ByVal Value As String)
            _MBookUserName = Value
        End Set
    End Property
    Private _MBookCompanyName As String = ""
    Public Property MBookCompanyName() As String
        Get
            Return _MBookCompanyName
        End Get
        Set(ByVal Value As String)
            _MBookCompanyName = Value
        End Set
    End Property
    Private _MBookUserLevel As Integer = 0
    Public Property MBookUserLevel() As Integer
        Get
            Return _MBookUserLevel
        End Get
        Set(ByVal Value As Integer)
            _MBookUserLevel = Value
        End Set
    End Property
    Private _MBookSID As String = ""
    Public Property MBookSID() As String
        Get
            Return _MBookSID
        End Get
        Set(ByVal Value As String)
            _MBookSID = Value
        End Set
    End Property
    ''' <summary>
    ''' Set by SetLoginValue from the response status line and by ShowExpiredNotice when the day
    ''' count goes negative; IsServiceExpired shows the expiry dialog whenever it is True.
    ''' </summary>
    Private _MBookIsExpired As Boolean = False
    Public Property MBookIsExpired() As Boolean
        Get
            Return _MBookIsExpired
        End Get
        Set(ByVal Value As Boolean)
            _MBookIsExpired = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text and converted implicitly to Date in ShowExpiredNotice, so it must hold a date
    ''' the current culture can parse or that call throws.
    ''' </summary>
    Private _MBookExpiredDate As String = ""
    Public Property MBookExpiredDate() As String
        Get
            Return _MBookExpiredDate
        End Get
        Set(ByVal Value As String)
            _MBookExpiredDate = Value
        End Set
    End Property
    Private _MBookIsOnLine As Boolean = True
    Public Property MBookIsOnLine() As Boolean
        Get
            Return _MBookIsOnLine
        End Get
        Set(ByVal Value As Boolean)
            _MBookIsOnLine = Value
        End Set
    End Property
    ''' <summary>
    ''' Main connection to the user's data file. MBookFileOpen creates it, and CreateNewData and
    ''' UserDataLoad close and reopen it around overwriting that file.
    ''' </summary>
    Private _MBookCon As ADODB.Connection
    Public Property MBookCon() As ADODB.Connection
        Get
            Return _MBookCon
        End Get
        Set(ByVal Value As ADODB.Connection)
            _MBookCon = Value
        End Set
    End Property
    '서비스명 : braroVan, MoneyBook, TaxBook, AssetBook, doctorqloo, HTMS
    
    Private _MBookAppPath As String = ""
    ''' <summary>
    ''' This and the path properties below are filled by RunInit from the working directory and the
    ''' user's Documents folder, so values set before ShowLogin are overwritten when it calls
    ''' RunInit.
    ''' </summary>
    Public Property MBookAppPath() As String
        Get
            Return _MBookAppPath
        End Get
        Set(ByVal Value As String)
            _MBookAppPath = Value
        End Set
    End Property
    Private _MBookImagePath As String = ""
    Public Property MBookImagePath() As String
        Get
            Return _MBookImagePath
        End Get
        Set(ByVal Value As String)
            _MBookImagePath = Value
        End Set
    End Property
    Private _MBookMyToolsPath As String = ""
    Public Property MBookMyToolsPath() As String
        Get
            Return _MBookMyToolsPath
        End Get
        Set(ByVal Value As String)
            _MBookMyToolsPath = Value
        End Set
    End Property
    Private _MBookMyServicePath As String = ""
    Public Property MBookMyServicePath() As String
        Get
            Return _MBookMyServicePath
        End Get
        Set(ByVal Value As String)
            _MBookMyServicePath = Value
        End Set
    End Property
    Private _MBookMyDataPath As String = ""
    Public Property MBookMyDataPath() As String
        Get
            Return _MBookMyDataPath
        End Get
        Set(ByVal Value As String)
            _MBookMyDataPath = Value
        End Set
    End Property
    Private _MBookMyXLSPath As String = ""
    Public Property MBookMyXLSPath() As String
        Get
            Return _MBookMyXLSPath
        End Get
        Set(ByVal Value As String)
            _MBookMyXLSPath = Value
        End Set
    End Property
    Private _MBookMyAddFile As String = ""
    Public Property MBookMyAddFile() As String
        Get
            Return _MBookMyAddFile
        End Get
        Set(ByVal Value As String)
            _MBookMyAddFile = Value
        End Set
    End Property
    Private _MBookMyBackPath As String = ""
    Public Property MBookMyBackPath() As String
        Get
            Return _MBookMyBackPath
        End Get
        Set(ByVal Value As String)
            _MBookMyBackPath = Value
        End Set
    End Property
    ''' <summary>
    ''' Service code that drives the folder name, file extension, image folder and settings key.
    ''' getServicePathName and getExtName compare it case-insensitively.
    ''' </summary>
    Private _ServiceName As String = ""
    Public Property ServiceName() As String
        Get
            Return _ServiceName
        End Get
        Set(ByVal Value As String)
            _ServiceName = Value
        End Set
    End Property
    ''' <summary>
    ''' Data file extension without the dot, chosen by getExtName in RunInit and used in every data,
    ''' staging and export path.
    ''' </summary>
    Private _ServiceExtName As String = ""
    Public Property ServiceExtName() As String
        Get
            Return _ServiceExtName
        End Get
        Set(ByVal Value As String)
            _ServiceExtName = Value
        End Set
    End Property
    ''' <summary>
    ''' Counters mirrored from the single userkey row for MBookID. InitUserKey either seeds a new
    ''' row from these defaults (200 here, 20 for the item tag, 200 for the auto item, 0 for the
    ''' rest) or overwrites them from an existing row, and UpdateUserKeyData writes them back.
    ''' </summary>
    Private _UserKeyItemLower As Double = 200
    Public Property UserKeyItemLower() As Double
        Get
            Return _UserKeyItemLower
        End Get
        Set(ByVal Value As Double)
            _UserKeyItemLower = Value
        End Set
    End Property
    Private _UserKeyOwner As Double = 0
    Public Property UserKeyOwner() As Double
        Get
            Return _UserKeyOwner
        End Get
        Set(ByVal Value As Double)
            _UserKeyOwner = Value
        End Set
    End Property
    Private _UserKeyOrgan As Double = 0
    Public Property UserKeyOrgan() As Double
        Get
            Return _UserKeyOrgan
        End Get
        Set(ByVal Value As Double)
            _UserKeyOrgan = Value
        End Set
    End Property
    Private _UserKeyAccount As Double = 0
    Public Property UserKeyAccount() As Double
        Get
            Return _UserKeyAccount
        End Get
        Set(ByVal Value As Double)
            _UserKeyAccount = Value
        End Set
    End Property
    Private _UserKeyTrade As Double = 0
    Public Property UserKeyTrade() As Double
        Get
            Return _UserKeyTrade
        End Get
        Set(ByVal Value As Double)
            _UserKeyTrade = Value
        End Set
    End Property
    Private _UserKeyItemTag As Double = 20
    Public Property UserKeyItemTag() As Double
        Get
            Return _UserKeyItemTag
        End Get
        Set(ByVal Value As Double)
            _UserKeyItemTag = Value
        End Set
    End Property
    Private _UserKeyMedicare As Double = 0
    Public Property UserKeyMedicare() As Double
        Get
            Return _UserKeyMedicare
        End Get
        Set(ByVal Value As Double)
            _UserKeyMedicare = Value
        End Set
    End Property
    Private _UserKeyMedicine As Double = 0
    Public Property UserKeyMedicine() As Double
        Get
            Return _UserKeyMedicine
        End Get
        Set(ByVal Value As Double)
            _UserKeyMedicine = Value
        End Set
    End Property
    Private _UserKeyAutoItem As Double = 200
    Public Property UserKeyAutoItem() As Double
        Get
            Return _UserKeyAutoItem
        End Get
        Set(ByVal Value As Double)
            _UserKeyAutoItem = Value
        End Set
    End Property
    Private _UserKeySign As Double = 0
    Public Property UserKeySign() As Double
        Get
            Return _UserKeySign
        End Get
        Set(ByVal Value As Double)
            _UserKeySign = Value
        End Set
    End Property
    Private _UserKeyCustom As Double = 0
    Public Property UserKeyCustom() As Double
        Get
            Return _UserKeyCustom
        End Get
        Set(ByVal Value As Double)
            _UserKeyCustom = Value
        End Set
    End Property
    Public Function ShowSetBackPath(ByRef pOwner As System.Windows.Forms.IWin32Window) As Boolean
        ShowSetBackPath = False
    End Function
    ''' <summary>
    ''' Runs the whole login: builds folders, pre-fills the dialog from saved settings, loops until
    ''' an online login succeeds or the user cancels, then saves the remember choices. Returns True
    ''' only after a successful login, at which point MBookID and the profile fields are set.
    ''' </summary>
    Public Function ShowLogin() As Boolean
        ' Paths, extension and folders must exist before the dialog receives its paths; a folder
        ' creation failure ends the login with False before any dialog is shown.
        If Not RunInit() Then
            Return False
        End If
        Dim bReturn As Boolean = False
        Dim objDLG As New dlgLogin
        Dim iErr As Integer = 0
        Dim strErr As String = ""
        Dim strData As String = ""
        objDLG.dlgAppPath = Me.MBookAppPath
        objDLG.dlgDataPath = Me.MBookMyDataPath
        objDLG.dlgServiceName = ServiceName
        ' Saved choices are read per service code; a stored password is decrypted with a fixed
        ' string key before being placed in the dialog, so the dialog always holds plain text.
        If GetUserIDCheck(ServiceName) Then
            objDLG.dlgIsSaveID = True
            Me.MBookLoginID = GetUserID(ServiceName)
        Else
            objDLG.dlgIsSaveID = False
        End If
        If GetUserPWDCheck(ServiceName) Then
            objDLG.dlgIsSavePWD = True
            Me.MBookLoginPWD = getDecryptData("ENCRYPTION_KEY_PLACEHOLDER", GetUserPWD(ServiceName))
        Else
            objDLG.dlgIsSavePWD = False
        End If
        Do While True
            With objDLG
                ' Preset to canceled each round, so the loop ends unless the dialog clears the
                ' flag on submit.
                .dlgIsCanceled = True
                .dlgInputID = Me.MBookLoginID
                .dlgInputPWD = Me.MBookLoginPWD
                .ShowDialog()
                If .dlgIsCanceled = True Then
                    Exit Do
                End If
                ' On the member-join path the new ID and password come back through
                ' ShowMemberJoin's ByRef parameters; VB writes ByRef property arguments back on
                ' return, so MBookLoginID and MBookLoginPWD are updated. A canceled join
                ' redisplays the login dialog without contacting the server.
                If .dlgIsMeberJoin Then
                    If ShowMemberJoin(Me.MBookLoginID, Me.MBookLoginPWD) = False Then
                        Continue Do
                    End If
                Else
                    Me.MBookLoginID = .dlgInputID
                    Me.MBookLoginPWD = .dlgInputPWD
                End If
                ' A result of zero or below is success, and then strErr carries the response text
                ' that SetLoginValue parses; a positive result is an error code passed to the
                ' failure dialog together with strData.
                iErr = LoginOnLine(ServiceName, Me.MBookLoginID, Me.MBookLoginPWD, strErr, strData)
                If iErr <= 0 Then
                    SetLoginValue(strErr)
                    bReturn = True
                    Exit Do
                Else
                    ' ShowLoginErr returns the failure dialog's cancel flag: True stops retrying
                    ' and leaves bReturn False, while False redisplays the login dialog with the
                    ' last ID and password.
                    If ShowLoginErr(iErr, strData) = True Then
                        Exit Do
                    End If
                End If

                Me.MBookPWD = ""
            End With
        Loop
        If bReturn Then
            ' The flag is stored as the text of CInt(Boolean): True becomes "-1" and False "0".
            ' GetSetting later converts these back, since "-1" reads as True and "0" as False.
            SaveUserIDCheck(ServiceName, Format(CInt(objDLG.dlgIsSaveID), ""))
            If objDLG.dlgIsSaveID Then
                SaveUserID(ServiceName, Me.MBookLoginID)
            Else
                SaveUserID(ServiceName, "")
            End If
            SaveUserPWDCheck(ServiceName, Format(CInt(objDLG.dlgIsSavePWD), ""))
            If objDLG.dlgIsSavePWD Then
                ' Only the encrypted password is stored; unchecking the option overwrites any
                ' earlier saved value with an empty string.
                SaveUserPWD(ServiceName, getEncryptData("ENCRYPTION_KEY_PLACEHOLDER", Me.MBookLoginPWD))
            Else
                SaveUserPWD(ServiceName, "")
            End If
        End If
        ' The dialog is closed and disposed on every exit from the loop, whether login succeeded
        ' or was abandoned.
        objDLG.Close()
        objDLG.Dispose()
        Return bReturn
    End Function
    ''' <summary>
    ''' Shows the member join dialog and, unless it is canceled, copies the new ID and password into
    ''' the ByRef arguments; returns True when not canceled.
    ''' </summary>
    Private Function ShowMemberJoin(ByRef strID As String, ByRef strPWD As String) As Boolean
        Dim objDLG As New dlgMemberJoin()
        ShowMemberJoin = False
        With objDLG
            .dlgAppPath = Me.MBookImagePath
            .ShowDialog()
            If .dlgIsCancel = False Then
                strID = .dlgMemID
                strPWD = .dlgMemPWD
            End If
        End With
        ShowMemberJoin = Not objDLG.dlgIsCancel
        objDLG.Close()
        objDLG.Dispose()
    End Function
    ''' <summary>
    ''' Shows the expiry dialog only when the expired flag is set, then reports that flag, so a
    ''' caller can block further work on True.
    ''' </summary>
    Public Function IsServiceExpired(ByRef obj As System.Windows.Forms.IWin32Window) As Boolean
        If Me.MBookIsExpired Then
            Dim objDLG As New dlgExpired
            objDLG.dlgAppPath = MBookAppPath
            objDLG.dlgImagePath = MBookImagePath
            objDLG.ShowDialog(obj)
            objDLG.Close()
            objDLG.Dispose()
        End If
        Return Me.MBookIsExpired
    End Function
    ''' <summary>
    ''' Decides whether to warn about expiry using the server time from GetServerTime rather than
    ''' the local clock.
    ''' </summary>
    Public Function ShowExpiredNotice(ByRef obj As System.Windows.Forms.IWin32Window) As Boolean
        Dim bReturn As Boolean = False
        ' An already expired service skips the date check and goes straight to the expiry dialog.
        If Me.MBookIsExpired Then Return IsServiceExpired(obj)
        Dim dBegin As Date = CDate2(GetServerTime)
        Dim dEnd As Date = Me.MBookExpiredDate
        ' Counts whole days from server time to expiry. Seven days ahead gives 7 and shows a
        ' notice with that number, and 0 (the same day) also shows it. Eleven or more returns True
        ' silently, and a negative count marks the service expired and shows the expiry dialog
        ' instead.
        Dim iRemain As Integer = DateDiff(DateInterval.Day, dBegin, dEnd)
        Dim objDLG As dlgExpireNotice
        Select Case iRemain
            Case 0 To 10
                objDLG = New dlgExpireNotice
                objDLG.iRemain = iRemain
                objDLG.dlgAppPath = MBookAppPath
                objDLG.dlgImagePath = Me.MBookImagePath
                objDLG.ShowDialog(obj)
                objDLG.Close()
                objDLG.Dispose()
                bReturn = True
            Case Is < 0
                Me.MBookIsExpired = True
                bReturn = IsServiceExpired(obj)
            Case Else
                bReturn = True
        End Select
        Return bReturn
    End Function

    ''' <summary>
    ''' After confirmation, replaces the user's data file with a fresh one built from the master
    ''' template. It backs up the data file, stages a template copy under the app's resource folder
    ''' and writes user info and keys there. It then swaps the staged copy in for the data file and
    ''' reopens the main connection.
    ''' </summary>
    Public Function CreateNewData(ByVal obj As System.Windows.Forms.IWin32Window) As Boolean
        Dim objDLG As New dlgConfirm
        objDLG.dlgAppPath = MBookAppPath
        objDLG.dlgImagePath = Me.MBookImagePath
        objDLG.ShowDialog(obj)
        ' Cancel leaves the files and the main connection untouched.
        If objDLG.DialogResult = Windows.Forms.DialogResult.Cancel Then
            objDLG.Close()
            objDLG.Dispose()
            Return False
        End If
        objDLG.Close()
        objDLG.Dispose()
        ' The backup is tagged "new", so only the first reset of a day creates a backup file under
        ' that tag.
        If Not UserDataBackUp("new") Then Return False
        ' CreateUserDataFile copies the template only when no staging file of that name is already
        ' present in the resource folder.
        If Not CreateUserDataFile(MBookAppPath & "\resource") Then Return False 'dtb파일 생성
        Dim clsDB As New ADODB.Connection
        If Not OpenDB(clsDB, MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName, ServiceName) Then
            clsDB = Nothing
            Return False
        End If
        ' SaveUserInfo checks the file owner, writes the userinfo row, then seeds or loads the
        ' userkey counters of this object from the staged file.
        If Not SaveUserInfo(clsDB) Then
            clsDB.Close()
            clsDB = Nothing
            Return False
        End If
        Try
            ' The main connection is closed before the staged file is copied over the data file it
            ' points at; if closing throws, the new data is not applied.
            CloseDB(Me.MBookCon)
        Catch objerr As System.Exception
            MsgBox(objerr.Message, MsgBoxStyle.Information, "닥터북")
            clsDB.Close()
            clsDB = Nothing
            Return False
        End Try
        ' The copy result becomes the return value, but the main connection is reopened on the
        ' data file whether or not the copy worked.
        Dim bCopied As Boolean = Me.UserFileCopy(MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName, Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName)
        clsDB.Close()
        clsDB = Nothing
        If Not OpenDB(Me.MBookCon, Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName, ServiceName) Then
            clsDB = Nothing
            Return False
        End If
        Try
            ' The staged file is removed last; a failed delete is ignored and leaves the file in
            ' the resource folder.
            My.Computer.FileSystem.DeleteFile(MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName)
        Catch objErr As System.Exception

        End Try
        Return bCopied
    End Function
    ''' <summary>
    ''' Exports the current data file to strFileName, asking before overwriting an existing file;
    ''' answering No returns False without copying.
    ''' </summary>
    Public Function UserDataSave(ByVal strFileName As String) As Boolean
        If My.Computer.FileSystem.FileExists(strFileName) Then
            If MsgBox("기존 파일이 존재합니다. 덮어쓸까요?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "닥터북") = MsgBoxResult.No Then Return False
        End If
        Return Me.UserFileCopy(Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName, strFileName)
    End Function
    ''' <summary>
    ''' Imports a data file chosen by the user. The file is staged in the resource folder and
    ''' rejected unless IsUserIDCheck accepts it for MBookID; otherwise it is refreshed with the
    ''' current user info and copied over the data file. Returns True only if that copy and the
    ''' reopening of the main connection both succeed.
    ''' </summary>
    Public Function UserDataLoad(ByVal strFile As String) As Boolean
        Dim bReturn As Boolean = False
        Dim clsDB As ADODB.Connection

        ' The backup is tagged "Load", so the first import of a day keeps the pre-import data
        ' file.
        If Not UserDataBackUp("Load") Then Return False
        If Not Me.UserFileCopy(strFile, MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName) Then Return False
        clsDB = New ADODB.Connection
        If Not OpenDB(clsDB, MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName, ServiceName) Then
            clsDB = Nothing
            Return False
        End If
        ' A file belonging to another ID shows a message and skips straight to cleanup with the
        ' result False.
        If Not IsUserIDCheck(clsDB, Me.MBookID) Then
            MsgBox("사용자 파일이 아닙니다. 본인의 파일 외의 파일은 열수 없습니다.", MsgBoxStyle.Information, "닥터북")
        Else
            If SaveUserInfo(clsDB) Then
                Try
                    CloseDB(Me.MBookCon)
                    If Me.UserFileCopy(MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName, Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName) Then
                        bReturn = OpenDB(Me.MBookCon, Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName, ServiceName)
                    Else
                        ' When the copy fails, the main connection is still reopened on the
                        ' untouched data file so the session keeps working, but the result stays
                        ' False.
                        OpenDB(Me.MBookCon, Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName, ServiceName)
                    End If
                Catch objerr As System.Exception
                    MsgBox(objerr.Message, MsgBoxStyle.Critical, "닥터북")
                End Try
            End If
        End If
        ' Past a successful open, the staging connection is closed and the staged file removed on
        ' every path.
        clsDB.Close()
        clsDB = Nothing
        Try
            My.Computer.FileSystem.DeleteFile(MBookAppPath & "\resource\" & Me.MBookID & "." & ServiceExtName)
        Catch objerr As System.Exception
        End Try
        Return bReturn
    End Function
    ''' <summary>
    ''' Creates the user's data file from the template mdb.dtb under the app's resource folder, in
    ''' strPath or, when strPath is empty, in the data folder. An existing file is kept as is and
    ''' counts as success; only a failed copy returns False.
    ''' </summary>
    Public Function CreateUserDataFile(Optional ByVal strPath As String = "") As Boolean
        Dim strUserData As String = IIf(strPath = "", MBookMyDataPath, strPath) & "\" & Me.MBookID & "." & ServiceExtName
        If Not System.IO.File.Exists(strUserData) Then
            Dim strMaster As String = MBookAppPath & "\resource\mdb.dtb"
            Try
                My.Computer.FileSystem.CopyFile(strMaster, strUserData, False)
            Catch objErr As System.Exception
                MsgBox(objErr.Message, MsgBoxStyle.Critical, "파일생성(" & ServiceName & ")")
                Return False
            End Try
        End If

        Return True
    End Function
    ''' <summary>
    ''' Opens the main connection on the user's data file; RunInit and login must have set the paths
    ''' and MBookID first.
    ''' </summary>
    Public Function MBookFileOpen() As Boolean
        MBookCon = New ADODB.Connection()
        Return OpenDB(Me.MBookCon, Me.MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName, ServiceName)
    End Function
    ''' <summary>
    ''' Writes the current login and profile into userinfo on the given connection, then syncs
    ''' userkey. The result is InitUserKey's, so a file owned by another ID or an exception during
    ''' the write returns False. A userinfo query that fails to open does not by itself change the
    ''' result.
    ''' </summary>
    Public Function SaveUserInfo(ByRef con As ADODB.Connection) As Boolean
        If Not UserDataFileCheck(con) Then Return False
        Dim bReturn As Boolean = False
        Dim rsUserInfo As New ADODB.Recordset
        ' The login ID is quoted by doubling single quotes, so an ID like a'b becomes 'a''b' in
        ' the WHERE clause.
        If OpenQueryRecord(con, rsUserInfo, "SELECT * FROM userinfo WHERE uloginid='" & Replace(Me.MBookLoginID, "'", "''") & "'") Then
            With rsUserInfo
                Try
                    ' With no row for this login a new one is added with uid and uloginid;
                    ' otherwise the first matching row is updated.
                    If .RecordCount = 0 Then
                        .AddNew()
                        .Fields("uid").Value = Me.MBookID
                        .Fields("uloginid").Value = Me.MBookLoginID
                    Else
                        .MoveFirst()
                    End If
                    ' The stored password is encrypted with MBookID as the key, unlike the saved
                    ' login setting, which uses a fixed string key.
                    .Fields("uloginpwd").Value = getEncryptData(Me.MBookID, Me.MBookLoginPWD)
                    .Fields("userid").Value = Me.MBookLoginID
                    .Fields("uname").Value = "" & Me.MBookUserName
                    .Fields("ulevel").Value = Me.MBookUserLevel
                    .Fields("ulastdate").Value = GetServerTime()
                    .Fields("ucompanyname").Value = "" & Me.MBookCompanyName
                    .Update()
                Catch objerr As System.Exception
                    MsgBox(objerr.Message, MsgBoxStyle.Critical, "닥터북")
                    ' A pending AddNew or edit is cancelled before closing, so the half-written
                    ' row is discarded.
                    If .EditMode <> ADODB.EditModeEnum.adEditNone Then .CancelUpdate()
                    .Close()
                    rsUserInfo = Nothing
                    Return False
                End Try
                .Close()
                bReturn = True
            End With
        End If
        rsUserInfo = Nothing
        Return InitUserKey(con) 'userkey에 기초개체 건수 'item구분, 첫번째 계정과목, 계좌번호 진행키 등
    End Function
    ''' <summary>
    ''' Writes one counter, or all of them for enum_KEY_ALL, from the UserKey properties to the
    ''' userkey row of MBookID through the main connection. For example, enum_KEY_ITEM with
    ''' UserKeyItemLower 200 runs UPDATE userkey SET unbritem=200 WHERE uid='&lt;MBookID&gt;'.
    ''' </summary>
    Public Function UpdateUserKeyData(ByVal iUpdateType As enumKEYUPDATETYPE) As Boolean
        Dim strDef As String
        Dim strNew As String = ""

        strDef = "UPDATE userkey SET "
        Select Case iUpdateType
            ' ALL writes eleven columns; unbrtradetag is not part of this update and keeps
            ' whatever value the row holds.
            Case enumKEYUPDATETYPE.enum_KEY_ALL
                strNew = "unbraccount=" & Me.UserKeyAccount.ToString
                strNew &= ",unbrautokey=" & Me.UserKeyAutoItem.ToString
                strNew &= ",unbrcustom=" & Me.UserKeyCustom.ToString
                strNew &= ",unbritem=" & Me.UserKeyItemLower.ToString
                strNew &= ",unbritemtag=" & Me.UserKeyItemTag.ToString
                strNew &= ",unbrmedicare=" & Me.UserKeyMedicare.ToString
                strNew &= ",unbrmedicine=" & Me.UserKeyMedicine.ToString
                strNew &= ",unbrorgan=" & Me.UserKeyOrgan.ToString
                strNew &= ",unbrowner=" & Me.UserKeyOwner.ToString
                strNew &= ",unbrsign=" & Me.UserKeySign.ToString
                strNew &= ",unbrtrade=" & Me.UserKeyTrade.ToString
            Case enumKEYUPDATETYPE.enum_KEY_ACCOUNT
                strNew = "unbraccount=" & Me.UserKeyAccount.ToString
            Case enumKEYUPDATETYPE.enum_KEY_AUTOKEY
                strNew = "unbrautokey=" & Me.UserKeyAutoItem.ToString
            Case enumKEYUPDATETYPE.enum_KEY_CUSTOM
                strNew = "unbrcustom=" & Me.UserKeyCustom.ToString
            Case enumKEYUPDATETYPE.enum_KEY_ITEM
                strNew = "unbritem=" & Me.UserKeyItemLower.ToString
            Case enumKEYUPDATETYPE.enum_KEY_ITEMTAG
                strNew = "unbritemtag=" & Me.UserKeyItemTag.ToString
            Case enumKEYUPDATETYPE.enum_KEY_MEDICARE
                strNew = "unbrmedicare=" & Me.UserKeyMedicare.ToString
            Case enumKEYUPDATETYPE.enum_KEY_MEDICINE
                strNew = "unbrmedicine=" & Me.UserKeyMedicine.ToString
            Case enumKEYUPDATETYPE.enum_KEY_ORGAN
                strNew = "unbrorgan=" & Me.UserKeyOrgan.ToString
            Case enumKEYUPDATETYPE.enum_KEY_OWNER
                strNew = "unbrowner=" & Me.UserKeyOwner.ToString
            Case enumKEYUPDATETYPE.enum_KEY_SIGN
                strNew = "unbrsign=" & Me.UserKeySign.ToString
            Case enumKEYUPDATETYPE.enum_KEY_TRADE
                strNew = "unbrtrade=" & Me.UserKeyTrade.ToString
            Case Else
                Return False
        End Select
        ' MBookID gets the same quote doubling as the login ID in SaveUserInfo; the result and any
        ' error reporting come from ExecuteNonQuery.
        Return ExecuteNonQuery(Me.MBookCon, strDef & strNew & " WHERE uid='" & Replace(Me.MBookID, "'", "''") & "'", "사용자키 업데이트")
    End Function
    ''' <summary>
    ''' Keeps the userkey row and the UserKey properties in step. With no row for MBookID (EOF and
    ''' BOF both true) it inserts one from the current property values; otherwise it copies the
    ''' first row's values into the properties. Returns False when the query cannot be opened.
    ''' </summary>
    Private Function InitUserKey(ByRef con As ADODB.Connection) As Boolean
        Dim rs As New ADODB.Recordset()
        InitUserKey = False
        Dim strQuery As String = "SELECT * FROM userkey WHERE uid='" & Replace(Me.MBookID, "'", "''") & "'"
        If OpenQueryRecord(con, rs, strQuery) Then
            With rs
                If .EOF And .BOF Then
                    .AddNew()
                    .Fields("uid").Value = Me.MBookID
                    .Fields("unbrowner").Value = Me.UserKeyOwner
                    .Fields("unbrorgan").Value = Me.UserKeyOrgan
                    .Fields("unbritem").Value = Me.UserKeyItemLower
                    .Fields("unbritemtag").Value = Me.UserKeyItemTag
                    .Fields("unbrtrade").Value = Me.UserKeyTrade
                    ' The trade tag column has no matching property and always starts at 0 in a
                    ' new row.
                    .Fields("unbrtradetag").Value = 0
                    .Fields("unbrcustom").Value = Me.UserKeyCustom
                    .Fields("unbraccount").Value = Me.UserKeyAccount
                    .Fields("unbrmedicine").Value = Me.UserKeyMedicine
                    .Fields("unbrmedicare").Value = Me.UserKeyMedicare
                    .Fields("unbrsign").Value = Me.UserKeySign
                    .Fields("unbrautokey").Value = Me.UserKeyAutoItem
                    .Update()
                Else
                    .MoveFirst()
                    ' Each column must be non-null here, since DBNull cannot be implicitly
                    ' converted to Double.
                    Me.UserKeyOwner = .Fields("unbrowner").Value
                    Me.UserKeyOrgan = .Fields("unbrorgan").Value
                    Me.UserKeyItemLower = .Fields("unbritem").Value
                    Me.UserKeyItemTag = .Fields("unbritemtag").Value
                    Me.UserKeyTrade = .Fields("unbrtrade").Value
                    Me.UserKeyCustom = .Fields("unbrcustom").Value
                    Me.UserKeyAccount = .Fields("unbraccount").Value
                    Me.UserKeyMedicine = .Fields("unbrmedicine").Value
                    Me.UserKeyMedicare = .Fields("unbrmedicare").Value
                    Me.UserKeySign = .Fields("unbrsign").Value
                    Me.UserKeyAutoItem = .Fields("unbrautokey").Value
                End If
                .Close()
                InitUserKey = True
            End With
        End If
        rs = Nothing
    End Function
    ''' <summary>
    ''' Accepts a file whose userinfo has no row with a non-empty uid, as in a fresh template, or
    ''' whose first such row has uid equal to MBookID. Any other file shows a message and returns
    ''' False, and a query that fails to open also gives False.
    ''' </summary>
    Private Function UserDataFileCheck(ByRef con As ADODB.Connection) As Boolean
        Dim bReturn As Boolean = False
        Dim rsUserInfo As New ADODB.Recordset
        If OpenQueryRecord(con, rsUserInfo, "SELECT * FROM userinfo WHERE uid<>''") Then
            With rsUserInfo
                If .RecordCount = 0 Then bReturn = True
                If Not bReturn Then
                    .MoveFirst()
                    If .Fields("uid").Value <> Me.MBookID Then
                        MsgBox("사용자 파일이 아닙니다. 사용자 아이디를 확인하세요.", MsgBoxStyle.Critical, "파일 확인")
                    Else
                        bReturn = True
                    End If
                End If
                .Close()
            End With
        End If
        rsUserInfo = Nothing
        Return bReturn
    End Function
    ''' <summary>
    ''' Copies the data file to the backup folder as &lt;MBookID&gt;_&lt;short date&gt;[_tag].dbk.
    ''' With IsFirst, an existing file of that name means the day's backup for that tag is already
    ''' made, so nothing is copied. A failed copy shows the message yet still returns True, so
    ''' callers go on with their change.
    ''' </summary>
    Public Function UserDataBackUp(Optional ByVal tag As String = "", Optional ByVal IsFirst As Boolean = True) As Boolean
        Dim strBK As String = ""
        If IsFirst Then
            strBK = Me.MBookMyBackPath & "\" & Me.MBookID & "_" & Now.ToShortDateString & IIf(tag = "", "", "_" & tag) & ".dbk"
            If My.Computer.FileSystem.FileExists(strBK) Then Return True
        End If
        Try
            My.Computer.FileSystem.CopyFile(MBookMyDataPath & "\" & Me.MBookID & "." & ServiceExtName, strBK, True)
        Catch objerr As System.Exception
            MsgBox(objerr.Message, MsgBoxStyle.Critical, "파일백업(" & ServiceName & ")")
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows the failure dialog with the error code, message and paths, and returns its cancel flag
    ''' so ShowLogin knows whether to stop retrying.
    ''' </summary>
    Private Function ShowLoginErr(ByVal iErr As Integer, ByVal strErr As String) As Boolean
        Dim bReturn As Boolean = False
        Dim objDLG As New dlgFail
        With objDLG
            .dlgInputID = Me.MBookLoginID
            .dlgExtName = Me.ServiceExtName
            .dlgServiceName = Me.ServiceName
            .dlgErrNumber = iErr
            .dlgErrMsg = strErr
            .dlgDataPath = Me.MBookMyDataPath
            .dlgAppPath = Me.MBookImagePath
            .dlgBKPath = Me.MBookMyBackPath
            .ShowDialog()
            bReturn = .dlgIsCancel
        End With
        objDLG.Close()
        objDLG.Dispose()
        Return bReturn
    End Function
    ''' <summary>
    ''' Parses the login response. The first line is a status: "EPERR" marks the service expired,
    ''' "OK" clears that flag, and any other status leaves the flag as it was. The second line holds
    ''' tab-separated fields: 0 is the ID, 2 the remaining days, 3 the permission flag, 4 the user
    ''' level, 5 the user name and 6 the company name; field 1 is not read.
    ''' </summary>
    Private Sub SetLoginValue(ByVal strLogin As String)
        Dim sLog() As String
        sLog = Split(strLogin, vbLf)
        Select Case sLog(0)
            Case "EPERR"
                Me.MBookIsExpired = True
            Case "OK"
                Me.MBookIsExpired = False
        End Select
        sLog = Split(sLog(1), vbTab)
        Me.MBookID = sLog(0)
        ' Val reads the leading number, so "15" gives 15 and non-numeric text gives 0.
        Me.MBookRemainDay = Val(sLog(2))
        Me.MBookIsPermission = IIf(sLog(3) = "Y", True, False)
        Me.MBookUserName = sLog(5)
        Me.MBookCompanyName = sLog(6)
        Me.MBookUserLevel = Val(sLog(4))
    End Sub
    ''' <summary>
    ''' Derives every path from the current working directory, the user's Documents folder and
    ''' ServiceName. It then creates, as needed, the folder tree Documents\&lt;service folder&gt;
    ''' with the subfolders data, backup, File and addfile. Existing folders are left alone; any
    ''' creation error shows a message and returns False.
    ''' </summary>
    Private Function RunInit() As Boolean
        Me.MBookAppPath = My.Computer.FileSystem.CurrentDirectory
        ' The image folder comes from getServiceImagePath and is joined with a forward slash,
        ' which Windows file APIs accept as a separator.
        Me.MBookImagePath = Me.MBookAppPath & "/" & getServiceImagePath(ServiceName)
        Me.MBookMyToolsPath = GetFolderPath(SpecialFolder.MyDocuments) & ""
        Me.MBookMyServicePath = Me.MBookMyToolsPath & "\" & getServicePathName(ServiceName)
        Me.MBookMyDataPath = Me.MBookMyServicePath & "\" & "data"
        Me.MBookMyBackPath = Me.MBookMyServicePath & "\" & "backup"
        Me.MBookMyXLSPath = Me.MBookMyServicePath & "\" & "File"
        Me.MBookMyAddFile = Me.MBookMyServicePath & "\" & "addfile"
        Me.ServiceExtName = getExtName(ServiceName)
        Try
            If Not My.Computer.FileSystem.DirectoryExists(Me.MBookMyToolsPath) Then My.Computer.FileSystem.CreateDirectory(MBookMyToolsPath)
            If Not My.Computer.FileSystem.DirectoryExists(Me.MBookMyServicePath) Then My.Computer.FileSystem.CreateDirectory(Me.MBookMyServicePath)
            If Not My.Computer.FileSystem.DirectoryExists(Me.MBookMyDataPath) Then My.Computer.FileSystem.CreateDirectory(Me.MBookMyDataPath)
            If Not My.Computer.FileSystem.DirectoryExists(Me.MBookMyBackPath) Then My.Computer.FileSystem.CreateDirectory(Me.MBookMyBackPath)
            If Not My.Computer.FileSystem.DirectoryExists(Me.MBookMyXLSPath) Then My.Computer.FileSystem.CreateDirectory(Me.MBookMyXLSPath)
            If Not My.Computer.FileSystem.DirectoryExists(Me.MBookMyAddFile) Then My.Computer.FileSystem.CreateDirectory(Me.MBookMyAddFile)
        Catch objErr As System.Exception
            MsgBox(objErr.Message, MsgBoxStyle.Critical, "내 컴퓨터 경로생성")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Maps a service code, compared in lower case, to its folder name under Documents; unknown
    ''' codes get the same folder as the default branch, which two listed codes also return.
    ''' </summary>
    Private Function getServicePathName(ByVal strServiceName As String) As String
        Select Case LCase(strServiceName)
            Case "assetbook"
                Return "AssetBook"
            Case "doctorqloo"
                Return "닥터클루"
            Case "brarovan"
                Return "닥터북"
            Case "htms"
                Return "HTMS"
            Case "moneybook"
                Return "MoneyBook"
            Case "moneyplan"
                Return "MoneyBook"
            Case "taxbook"
                Return "TaxBook"
            Case "1intax"
                Return "1인TAX"
            Case "boounge"
                Return "부엉이"
            Case Else
                Return "MoneyBook"
        End Select
    End Function
    ''' <summary>
    ''' Maps a service code to the data file extension; two pairs of codes share an extension each,
    ''' and unknown codes fall back to the extension of the first pair.
    ''' </summary>
    Private Function getExtName(ByVal strServiceName As String) As String
        Select Case LCase(strServiceName)
            Case "assetbook"
                Return "abd"
            Case "doctorqloo"
                Return "dql"
            Case "brarovan"
                Return "dtb"
            Case "htms"
                Return "htms"
            Case "moneybook"
                Return "mbd"
            Case "moneyplan"
                Return "mbd"
            Case "taxbook"
                Return "mtb"
            Case "1intax"
                Return "itb"
            Case "boounge"
                Return "itb"
            Case Else
                Return "mbd"
        End Select
    End Function
    ''' <summary>
    ''' Copies with overwrite; on failure it shows the error, titled with the service name, and
    ''' returns False instead of throwing.
    ''' </summary>
    Private Function UserFileCopy(ByVal strSrc As String, ByVal strDest As String) As Boolean
        Try
            My.Computer.FileSystem.CopyFile(strSrc, strDest, True)
        Catch objErr As System.Exception
            MsgBox(objErr.Message, MsgBoxStyle.Critical, "파일복사(" & Me.ServiceName & ")")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads the remember-ID flag from VB's per-user settings store, keyed by service code and
    ''' section "config"; the default "0" converts to False and a stored "-1" to True.
    ''' </summary>
    Private Function GetUserIDCheck(ByVal strServiceCode As String) As Boolean
        Return GetSetting(strServiceCode, "config", "saveidcheck", "0")
    End Function
    Private Sub SaveUserIDCheck(ByVal strServiceCode As String, ByVal strCheckValue As String)
        SaveSetting(strServiceCode, "config", "saveidcheck", strCheckValue)
    End Sub
    Private Sub SaveUserID(ByVal strServiceCode As String, ByVal strID As String)
        SaveSetting(strServiceCode, "config", "userid", strID)
    End Sub
    Private Function GetUserID(ByVal strServiceCode As String) As String
        Return GetSetting(strServiceCode, "config", "userid", "")
    End Function
    ''' <summary>
    ''' Same store and conversion as the remember-ID flag, under the key savepwdcheck.
    ''' </summary>
    Private Function GetUserPWDCheck(ByVal strServiceCode As String) As Boolean
        Return GetSetting(strServiceCode, "config", "savepwdcheck", "0")
    End Function
    Private Sub SaveUserPWDCheck(ByVal strServiceCode As String, ByVal strCheckValue As String)
        SaveSetting(strServiceCode, "config", "savepwdcheck", strCheckValue)
    End Sub
    Private Sub SaveUserPWD(ByVal strServiceCode As String, ByVal strPWD As String)
        SaveSetting(strServiceCode, "config", "userpwd", strPWD)
    End Sub
    ''' <summary>
    ''' Returns the encrypted form that ShowLogin saved, or an empty string when nothing is stored;
    ''' ShowLogin decrypts it before use.
    ''' </summary>
    Private Function GetUserPWD(ByVal strServiceCode As String) As String
        Return GetSetting(strServiceCode, "config", "userpwd", "")
    End Function
End Class
