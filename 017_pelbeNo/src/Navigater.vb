' Runs one scripted scraping job whose steps come from an XML script file named by
' ScrapLst.ScriptName. WorkStart loads the script into m_Dom, reads the initxml settings, sets up
' sign modules from the encmodule nodes, and raises OnNavigateTotal with the number of navigate
' calls. It then executes the children of startscrap and endscrap through _RunNodeType. Errors are
' recorded in m_ErrorNumber and m_ErrorMessage, copied onto ScrapLst and raised through OnError.
' WorkEnd runs at the end of WorkStart and again from Dispose. ScrapLst must be assigned before
' WorkStart, because nearly every step reads or writes it.
Imports velraTra
Imports TalbeRix
Imports tordaBex
Imports System.Xml

Partial Public Class Navigater
    Implements IDisposable

    Public Event OnJobCompleted As OnJobCompletedEventHandler
    Public Event OnError As OnErrorEventHandler
    Public Event OnStart As OnStartEventHandler
    Public Event OnScriptMsg As OnScriptMsgEventHandler
    Public Event OnDebugMSG As OnDebugMSGEventHandler
    Public Event OnEnd As OnEndEventHandler
    Public Event OnCurrentNaivate As OnCurrentNaivateEventHandler
    Public Event OnNavigateTotal As OnNavigateTotalEventHandler
    Public Event getParentWnd As getParentWndEventHandler
    Public Event getParentName As getParentNameEventHandler
    '------------------------------------------------------------
    'JOB
    '-------------------------------------------------------
    Public Property ScrapLst() As ScrapSheet
    Public Property IsAdmin() As Boolean = False
    ''' <summary>
    ''' Checked by _tagStrartScrap before each startscrap child; when it is set, code 900 is
    ''' reported through OnErrorHandle.
    ''' </summary>
    Public Property IsWorkStop() As Boolean = False
    ''' <summary>
    ''' When it is set, every text node run by _RunNodeType also raises OnDebugMSG with that node's
    ''' raw XML.
    ''' </summary>
    Public Property IsDebug() As Boolean = False


    '-------------------------------------------------------
    'common local var
    '-------------------------------------------------------
    Private m_ResultSet As smDataSet
    Private m_Dom As System.Xml.XmlDocument
    ''' <summary>
    ''' Set by InitXML and falls back to XML whenever initxml is missing, unreadable or names an
    ''' unknown type.
    ''' </summary>
    Private m_NavigateType As HttpInfo.enmConnectType
    ''' <summary>
    ''' Filled by InitEncryptModule from encmodule node 0 and also copied to parSignModule; m_sSign
    ''' receives each later node, so the last used node wins.
    ''' </summary>
    Private m_fSign As Object
    Private m_sSign As Object
    Private m_EncModuleName As String
    Private m_CurrentStep As String
    Private m_CVT As cConvertString
    Private m_Par As cTxtParser
    Private m_PC As cNetInfo
    ''' <summary>
    ''' WorkStart's handler fills these only while m_ErrorNumber is still 0, so a code recorded
    ''' earlier is kept over a generic exception.
    ''' </summary>
    Private m_ErrorMessage As String = ""
    Private m_ErrorNumber As Integer = 0
    Private m_CallCount As Integer = 0
    Private m_IsNotCount As Boolean = False
    Private m_isExitFor As Boolean = False
    Private m_IsExitLoop As Boolean = False
    Private m_IsExitModule As Boolean = False
    Private WithEvents m_Connect As tordaBex.smConnector
    Private m_ConInfo As tordaBex.HttpInfo
    Private m_smDataSet As smDataSet
    Private m_IsLogined As Boolean = False
    Private WithEvents nSignALogin As norvevoSignALogin.cnSingALogin
    Private dlgRSA As frmRSA
    Private m_KBDArrays As Dictionary(Of String, KEYPADPACK)
    Private m_ArrayLists As ArrayList
    Private m_VarLists As Dictionary(Of String, mdCommon.VARLIST)
    Private FLists As Dictionary(Of String, FuncList)
    Private WithEvents frmDelWin As cDelfino

    '======================================================================================
    ' Dispose
    '======================================================================================
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' WorkEnd runs whether or not disposing is True, but only on the first call; the flag set
        ' below makes later calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Call WorkEnd()
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "-------------------------------- Work != 1.4 ->ver 1.3 ---------------------"
    '======================================================================================
    ' Public Work
    '======================================================================================
    Public Sub WorkStart()
        Dim mIsDynamic As Boolean = False

        ' Processes pending window messages before the job starts.
        Application.DoEvents()
        Try
            Call WorkInit()
            ' Each stage signals failure by its return value; WorkStart stops at the first one
            ' that fails.
            If LoadXML() = False Then
                Exit Sub
            End If
            ' InitXML always returns True; the dynamic setting it reads is stored on
            ' ScrapLst.IsDynamic.
            mIsDynamic = InitXML()

            If InitEncryptModule() <> 0 Then
                Exit Sub
            End If
            ' The count is raised before any node runs, so listeners know the total number of
            ' navigate steps up front.
            RaiseEvent OnNavigateTotal(getTotalCallCount)
            If _tagStrartScrap() <> 0 Then
                Exit Sub
            End If
            ' Exceptions from the endscrap phase are swallowed, so a job that got through
            ' startscrap still reaches OnSuccessHandle.
            Try
                Call _EndScrapRun()
            Catch ex As Exception

            End Try
            '-----------------------------------------------------------------------------
            ' End Function
            '-----------------------------------------------------------------------------
            Call OnSuccessHandle()

        Catch ex As Exception
            If m_ErrorNumber = 0 Then
                ' Err.Number carries the number VB assigns to the caught exception.
                m_ErrorNumber = Err.Number
                m_ErrorMessage = ex.Message
            End If
            ScrapLst.OnErrorNumber = m_ErrorNumber
            ScrapLst.OnStatusMessage = m_ErrorMessage
            RaiseEvent OnError(ScrapLst.AccountIDX, m_ErrorNumber, m_ErrorMessage)
        End Try

        '-----------------------------------------------------------------------------------------
        ' Function End
        '-----------------------------------------------------------------------------------------
        Call WorkEnd()
    End Sub

    '======================================================================================
    ' Load XML
    '======================================================================================
    Private Function LoadXML() As Boolean
        Try
            m_Dom.Load(ScrapLst.ScriptName)
            Return True
        Catch ex As Exception
            ' On failure, the Boolean that OnErrorHandle returns becomes LoadXML's result.
            Return OnErrorHandle(404, ex.Message, "LoadXML")
        End Try
    End Function
    '======================================================================================
    ' public read init xml
    ' --------------------
    ' default on load xml 
    '======================================================================================
    Private Function InitXML() As Boolean
        Dim xNodes As XmlNodeList
        Dim xNode As XmlNode

        Dim mValue As String = ""
        Try
            ' Only the first initxml node is read; any others are ignored.
            xNodes = m_Dom.SelectNodes("//initxml")
            If xNodes.Count > 0 Then
                xNode = xNodes.Item(0)
                mValue = ReadNodeTypedValue(xNode, "navigate_type")
                ' Matching is case-insensitive, so "WinINet" selects WININET, while an empty or
                ' unknown value such as "ftp" selects XML.
                Select Case LCase(mValue)
                    Case "http"
                        m_NavigateType = HttpInfo.enmConnectType.HTTP
                    Case "wininet"
                        m_NavigateType = HttpInfo.enmConnectType.WININET
                    Case "xml"
                        m_NavigateType = HttpInfo.enmConnectType.XML
                    Case Else
                        m_NavigateType = HttpInfo.enmConnectType.XML
                End Select

                '----------------------------------------------------
                ' LOAD XML DOC IS DYNAMIC PAGE
                '----------------------------------------------------
                mValue = ReadNodeTypedValue(xNode, "isdynamic")
                If mValue = "" Then
                    ScrapLst.IsDynamic = False
                Else
                    ' CBool accepts "True"/"False" or numeric text; other text throws, and the
                    ' handler below then resets both settings. For example, isdynamic "yes" with
                    ' navigate_type "http" ends with the type set to XML.
                    ScrapLst.IsDynamic = CBool(mValue)
                End If
            Else
                '----------------------------------------------------
                ' LOAD XML DOC IS DYNAMIC PAGE
                '----------------------------------------------------
                m_NavigateType = HttpInfo.enmConnectType.XML
                ScrapLst.IsDynamic = False
            End If
        Catch ex As Exception
            m_NavigateType = HttpInfo.enmConnectType.XML
            ScrapLst.IsDynamic = False
        End Try
        Return True
    End Function
    Private Function InitEncryptModule() As Integer
        Dim xNodes As XmlNodeList
        Dim xNode As XmlNode
        Dim xRet As Long
        Dim i As Integer
        Dim j As Integer
        Dim xValue As String = ""
        Dim xName As String
        Dim xUseType As String = ""
        Dim xMsg As String
        Dim xObj As Object
        Dim xCode As String = ""

        ' Any runtime error in this function jumps to ModuleError, including errors raised inside
        ' SetSignModule or SignInit.
        On Error GoTo ModuleError
        xNodes = m_Dom.SelectNodes("//encmodule")
        If xNodes Is Nothing Then Exit Function
        m_fSign = Nothing
        m_sSign = Nothing

        For i = 0 To xNodes.Count - 1
            xName = ReadNodeAttrNameValue(xNodes.Item(i), "name", VariantType.String).ToString
            xUseType = ReadNodeAttrNameValue(xNodes.Item(i), "usetype", VariantType.String).ToString
            ' An empty usetype means the module applies to every refresh type.
            If xUseType = "" Then xUseType = "all"
            ' A module is skipped unless RefreshType2 occurs inside usetype. For example, with
            ' usetype "a,b" and RefreshType2 "b", InStr returns 3 and the module is used.
            If (xUseType <> "all" AndAlso InStr(1, xUseType, ScrapLst.RefreshType2) <= 0) Then
                Continue For
            End If
            ' Kept so ModuleError can report the module's own message instead of m_ErrorMessage.
            xCode = TagInScriptValue(ReadNodeTypedValue(xNodes.Item(i), "errormessage"))
            ' Tests the node index, not the count of modules used. If node 0 is skipped by
            ' usetype, every later module goes to m_sSign and m_fSign stays Nothing.
            If i = 0 Then
                m_EncModuleName = xName
                m_fSign = SetSignModule(LCase(xName), "")
                parSignModule = m_fSign
                xObj = m_fSign
            Else
                m_sSign = SetSignModule(LCase(xName), "")
                xObj = m_sSign
            End If
            For j = 0 To xNodes.Item(i).ChildNodes.Count - 1
                xNode = xNodes.Item(i).ChildNodes(j)
                xMsg = xNode.Name
                ' Each child element of the module is passed to SignInit by element name, with its
                ' text expanded by TagInScriptValue.
                xRet = SignInit(xObj, xName, xNode.Name, TagInScriptValue(xNode.InnerText), m_ErrorMessage)
                If xRet <> 0 Then
                    ' A non-zero SignInit result is reported, but the loop continues and the
                    ' function still returns 0 below.
                    OnErrorHandle(xRet, m_ErrorMessage, "initEncryptModule")
                End If
            Next
        Next
        Return 0

ModuleError:
        Err.Clear()
        ' Prefers the module's errormessage text when one was read.
        If xCode = "" Then
            OnErrorHandle(104, m_ErrorMessage, "initEncryptModule")
        Else
            OnErrorHandle(104, xCode, "initEncryptModule")
        End If
        ' Returns the last SignInit result, which is 0 if the error happened before any SignInit
        ' call.
        Return xRet
    End Function
    '======================================================================================
    ' Private Tag Start Scrap
    '======================================================================================
    Private Function _tagStrartScrap() As Integer
        Dim xNodeList As XmlNodeList
        Dim xNode As XmlNode
        Dim i As Integer
        xNodeList = m_Dom.SelectNodes("//startscrap")
        ' Code 100 reports a script with no startscrap section.
        If xNodeList.Count = 0 Then
            OnErrorHandle(100, "", "")
        End If
        ' Only the first startscrap section is run. Its children execute in document order and
        ' their return values are discarded.
        xNodeList = xNodeList.Item(0).ChildNodes

        For i = 0 To xNodeList.Count - 1
            ' The stop flag is only checked between nodes, so a node that is already running is
            ' not interrupted.
            If IsWorkStop = True Then
                OnErrorHandle(900, "", "")
            End If
            xNode = xNodeList.Item(i)

            '------------------------------------------------------------------------------------------------
            ' Summary: run xml node 
            ' Date   : 2010/07/21
            ' Note   : 執行所有在指令在start 與end 階段中的xml node
            '------------------------------------------------------------------------------------------------
            Call _RunNodeType(xNode)
        Next
        Return 0
    End Function
    '======================================================================================
    ' Private EndScrapRun Class
    '======================================================================================
    Private Function _EndScrapRun() As Boolean
        Dim xNodeList As XmlNodeList
        Dim xNode As XmlNode
        Dim i As Integer
        xNodeList = m_Dom.SelectNodes("//endscrap")
        ' A missing endscrap section is reported with code 100 and returns False, a value
        ' WorkStart does not read.
        If xNodeList.Count = 0 Then
            OnErrorHandle(100, "", "")
            Return False
        End If
        xNodeList = xNodeList.Item(0).ChildNodes
        For i = 0 To xNodeList.Count - 1
            xNode = xNodeList.Item(i)
            Call _RunNodeType(xNode)
        Next
        Return True
    End Function
    ''' <summary>
    ''' Counts call elements anywhere in the script whose text contains "//navigate". For example,
    ''' three call nodes where two mention //navigate give 2.
    ''' </summary>
    Private Function getTotalCallCount() As Integer
        Dim nCount As Integer = 0
        Dim i As Integer
        Dim xNodeList As XmlNodeList
        Dim x As String = ""
        xNodeList = m_Dom.SelectNodes("//call")
        For i = 0 To xNodeList.Count - 1
            x = xNodeList.Item(i).InnerText
            If InStr(1, x, "//navigate") > 0 Then
                nCount += 1
            End If
        Next
        xNodeList = Nothing
        Return nCount
    End Function
    '======================================================================================
    ' Summary: 依據node type自動執行指令
    ' Date   : 2010/07/21
    ' Note   : 
    '======================================================================================
    Private Function _RunNodeType(ByVal pNode As System.Xml.XmlNode) As String

        ' Dispatches on node kind. Comments yield "", elements run through _RunXMLNode with the
        ' result as a string, text nodes are expanded by TagInScriptValue, and any other kind
        ' (such as CDATA) returns its raw InnerText.
        Select Case pNode.NodeType
            Case Xml.XmlNodeType.Comment : Return ""
            Case Xml.XmlNodeType.Element : Return CStr(_RunXMLNode(pNode))
            Case Xml.XmlNodeType.Text
                If IsDebug = True Then
                    RaiseEvent OnDebugMSG(ScrapLst.AccountIDX, pNode.OuterXml)
                End If
                Return TagInScriptValue(pNode.InnerText)
            Case Else : Return pNode.InnerText
        End Select

    End Function

#End Region


End Class
