' Part of the Navigater class: it declares the event delegate shapes the class exposes, maps
' variable keys to fields of ScrapLst, builds log file names from the script name and an XPath,
' and forwards output from the nSignALogin component as debug events. ReadVariable_New serves
' named fields first and passes any other key to ReadScriptVariable. MakeLogFileName relies on
' ExtractTagID to reduce an XPath to the text inside its first quoted pair. Both nSignALogin
' handlers tag their output with the current ScrapLst.AccountIDX.
Imports System.Windows.Forms
Imports TalbeRix
Imports norvevoSignALogin
Imports tordaBex
Imports velraTra

Partial Public Class Navigater : Implements IDisposable

    ''' <summary>
    ''' Event signatures for the class; of these, only OnDebugMSG is raised in this part.
    ''' </summary>
    Public Delegate Sub OnCurrentNaivateEventHandler(ByVal iStep As Integer)
    Public Delegate Sub OnDebugMSGEventHandler(ByVal idx As Integer, ByVal MSG As String)
    Public Delegate Sub OnEndEventHandler(ByVal idx As Long, ByVal Msg As String)
    Public Delegate Sub OnErrorEventHandler(ByVal locationID As Long, ByVal ErrorCode As Long, ByVal Msg As String)
    Public Delegate Sub OnJobCompletedEventHandler(ByVal iCurrentIDX As Long)
    Public Delegate Sub OnNavigateTotalEventHandler(ByVal iCount As Integer)
    Public Delegate Sub OnScriptMsgEventHandler(ByVal idx As Long, ByVal Msg As String)
    Public Delegate Sub OnStartEventHandler(ByVal idx As Long, ByVal Msg As String)
    ''' <summary>
    ''' ByRef lets a handler write the requested name or window back to the raiser.
    ''' </summary>
    Public Delegate Sub getParentNameEventHandler(ByRef strFName As String)
    Public Delegate Sub getParentWndEventHandler(ByRef pWnd As IWin32Window)

    Private Delegate Sub CBShowRSADialog(ByRef pOwn As Form)

    ''' <summary>
    ''' Pairs a key string with a value string.
    ''' </summary>
    Private Structure KEYPADPACK
        Dim sKey As String
        Dim sValue As String
    End Structure
    Private Structure FuncList
        Dim FuncName As String
        Dim FuncCode As String
        Dim FuncValue As String
    End Structure

    ''' <summary>
    ''' Returns the current ScrapLst value for a fixed set of key names. Any key not listed here,
    ''' including "account8" to "account10", falls through to ReadScriptVariable.
    ''' </summary>
    Private Function ReadVariable_New(ByVal strKey As String) As String
        Dim strValue As String
        Select Case strKey
            Case "account1"
                strValue = ScrapLst.Account1
            Case "account2"
                strValue = ScrapLst.Account2
            Case "account3"
                strValue = ScrapLst.Account3
            Case "account4"
                strValue = ScrapLst.Account4
            Case "account5"
                strValue = ScrapLst.Account5
            Case "account6"
                ' Account6, Account7, AccountIDX and CertIsAutoLogin are converted to text, so
                ' every branch returns a String.
                strValue = CStr(ScrapLst.Account6)
            Case "account7"
                strValue = CStr(ScrapLst.Account7)
            Case "account11"
                strValue = ScrapLst.Account11
            Case "account12"
                strValue = ScrapLst.Account12
            Case "account13"
                strValue = ScrapLst.Account13
            Case "account14"
                strValue = ScrapLst.Account14
            Case "account15"
                strValue = ScrapLst.Account15
            Case "account16"
                strValue = ScrapLst.Account16
            Case "account17"
                strValue = ScrapLst.Account17
            Case "account18"
                strValue = ScrapLst.Account18
            Case "account19"
                strValue = ScrapLst.Account19
            Case "account20"
                strValue = ScrapLst.Account20
            Case "accountidx"
                strValue = ScrapLst.AccountIDX.ToString()
            Case "certautologin"
                strValue = CStr(ScrapLst.CertIsAutoLogin)
            Case "certexpireddate"
                strValue = ScrapLst.CertExpiredDate
            Case "certname"
                strValue = ScrapLst.CertName
            Case "certpass"
                strValue = ScrapLst.CertPass
            Case "certpublish"
                strValue = ScrapLst.CertPublish
            Case "certtype"
                strValue = ScrapLst.CertType
            Case "date1"
                strValue = ScrapLst.Date1
            Case "date2"
                strValue = ScrapLst.Date2
            Case "date3"
                strValue = ScrapLst.Date3
            Case "date4"
                strValue = ScrapLst.Date4
            Case "date5"
                strValue = ScrapLst.Date5
            Case "inetc1"
                strValue = ScrapLst.InETC1
            Case "inetc2"
                strValue = ScrapLst.InETC2
            Case "inetc3"
                strValue = ScrapLst.InETC3
            Case "inetc4"
                strValue = ScrapLst.InETC4
            Case "inetc5"
                strValue = ScrapLst.InETC5
            Case "owner1"
                strValue = ScrapLst.Owner1
            Case "owner2"
                strValue = ScrapLst.Owner2
            Case "owner3"
                strValue = ScrapLst.Owner3
            Case "owner4"
                strValue = ScrapLst.Owner4
            Case "owner5"
                strValue = ScrapLst.Owner5
            Case "refreshtype1"
                strValue = ScrapLst.RefreshType1
            Case "refreshtype2"
                strValue = ScrapLst.RefreshType2
            Case "refreshtype3"
                strValue = ScrapLst.RefreshType3
            Case "refreshtype4"
                strValue = ScrapLst.RefreshType4
            Case "refreshtype5"
                strValue = ScrapLst.RefreshType5
            Case "servicename"
                strValue = ScrapLst.ServiceName
            Case Else
                ' The True argument is passed on unchanged, and CStr turns whatever comes back
                ' into a String.
                strValue = CStr(ReadScriptVariable(strKey, True))
        End Select
        Return strValue
    End Function

    Private Function MakeLogFileName(ByVal xPath As String) As String
        Dim strResult As String
        Dim strScriptName As String
        ' With no "/" in the name, Split yields one element, so UBound picks the whole name.
        Dim arrName As Object = Split(ScrapLst.ScriptName, "/")
        strScriptName = CStr(arrName(UBound(arrName)))
        strResult = strScriptName & "_" & ExtractTagID(xPath)
        Return strResult
    End Function

    ''' <summary>
    ''' Returns the text between the first two quote characters of an XPath, treating double and
    ''' single quotes alike. Input with fewer than two quotes is returned unchanged, and adjacent
    ''' quotes yield an empty string.
    ''' </summary>
    Private Function ExtractTagID(ByVal strXPath As String) As String
        Dim strResult As String
        Dim iEnd As Integer
        Dim iStart As Integer
        ' Only this copy is searched. The swap is one character for one, so positions found here
        ' also index the original string that Mid reads from.
        Dim strTemp As String = Replace(strXPath, """", "'")
        iStart = InStr(1, strTemp, "'")
        If iStart <= 0 Then
            strResult = strXPath
        Else
            iEnd = InStr(iStart + 1, strTemp, "'")
            If iEnd <= 0 Then
                strResult = strXPath
            Else
                ' For a[@id="x1"], iStart is 7 and iEnd is 10, so Mid takes 2 characters from
                ' position 8, giving "x1".
                strResult = Mid(strXPath, iStart + 1, iEnd - iStart - 1)
            End If
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' Raw data from the login component goes out through OnDebugMSG, tagged with the current
    ''' account index. CInt throws if that index is outside the Integer range.
    ''' </summary>
    Private Sub nSignALogin_ReceiveData(ByVal strData As String) Handles nSignALogin.ReceiveData
        RaiseEvent OnDebugMSG(CInt(ScrapLst.AccountIDX.ToString()), strData)
    End Sub

    ''' <summary>
    ''' Status messages follow the same path as received data, so listeners receive both through one
    ''' debug event.
    ''' </summary>
    Private Sub nSignALogin_ReceiveMSG(ByVal strMsg As String) Handles nSignALogin.ReceiveMSG
        RaiseEvent OnDebugMSG(CInt(ScrapLst.AccountIDX.ToString()), strMsg)
    End Sub

End Class
