' Runs the nodes of an XML script and carries out the HTTP navigation steps that a script
' describes. _RunXMLNode chooses a handler by the element name. Names it does not match fall
' through to _RunXMLTag, which takes the node's inner text as its single argument and returns that
' text unchanged when the name is unknown. tagNavigate finds a navigation node in m_Dom by XPath
' and fills m_ConInfo from it, using the helpers below for headers, cookies and parameters. It
' then hands m_ConInfo to m_Connect, may decrypt or convert the response, and turns a failed
' connection into an error code. Each dispatcher, and the code around the connection, first checks
' IsWorkStop and reports code 900 when it is set.
Imports System.Xml
Imports tordaBex
Imports TalbeRix

Partial Public Class Navigater : Implements IDisposable

    ''' <summary>
    ''' Runs one script element and returns its handler's result. Select Case matches the exact
    ''' element name. objRetValue starts at 0, so the branches that assign nothing ("error",
    ''' "pagecheck", "trustgeneratehs") return 0.
    ''' </summary>
    Private Function _RunXMLNode(ByRef pNode As XmlNode) As Object
        Dim RetErrorCode As Long = 0
        Dim objRetValue As Object = 0
        ' The stop flag is checked before dispatch, so a stopped run reports code 900 before any
        ' tag is run.
        If IsWorkStop Then OnErrorHandle(900, "", "")
        If IsDebug = True Then
            ' In debug mode the node's full markup is raised together with the current account
            ' index.
            RaiseEvent OnDebugMSG(ScrapLst.AccountIDX, pNode.OuterXml)
        End If
        Select Case pNode.Name
            Case Is = "addaccountbalance" : objRetValue = tagAddAccountBalance(pNode)
            Case Is = "addaccountlists" : objRetValue = tagAddAccountLists(pNode)
            Case Is = "addapprovelists" : objRetValue = tagAddApproveLists(pNode)
            Case Is = "adddemandbase" : objRetValue = tagAddDemandBase(pNode)
            Case Is = "adddatarow" : objRetValue = tagAddDataRow(pNode)
            Case Is = "adddemandlists" : objRetValue = tagAddDemandLists(pNode)
            Case Is = "addlimit" : objRetValue = tagAddLimit(pNode)
            Case Is = "addpoint" : objRetValue = tagAddPoint(pNode)
            Case Is = "addtradelists" : objRetValue = tagAddTradeLists(pNode)
            Case Is = "alert"
                ' The text is resolved through TagInScriptValue before it is shown. MsgBox blocks
                ' until the user closes it.
                MsgBox(TagInScriptValue(pNode.InnerText))
                objRetValue = True
            Case Is = "appendsetname" : objRetValue = tagAppendDataSet(pNode)
            Case Is = "autologin" : objRetValue = tagAutoLogin(False)
            Case Is = "autologinrelease" : objRetValue = tagAutoLoginRelease()
            Case Is = "decipherkey"
                ' The names "decipherkey", "setxgateaddr", "xgateaddr" and "trustgeneratehs" all
                ' call SignInit and pass the tag name as the operation. They differ only in the
                ' argument: resolved text, resolved text, raw inner text and an empty string. A
                ' non-zero code is reported with the context "initEncryptModule".
                RetErrorCode = SignInit(m_fSign, m_EncModuleName, pNode.Name, TagInScriptValue(pNode.InnerText), m_ErrorMessage)
                If RetErrorCode <> 0 Then OnErrorHandle(RetErrorCode, m_ErrorMessage, "initEncryptModule")
                objRetValue = 0
            ' The inner text is lowercased before the check, so "ABC" and "abc" are treated the
            ' same.
            Case Is = "duplicatecheck" : objRetValue = tagDuplicateCheck(LCase(pNode.InnerText))
            ' The inner text is a 1-based position and is made zero-based here. For example "3"
            ' gives index 2. Val of non-numeric text returns 0, which gives -1.
            Case Is = "duplicateremove" : objRetValue = tagDuplicateRemove(ReadNodeAttrNameValue(pNode, "setname", VariantType.String), Val(pNode.InnerText) - 1)
            Case Is = "encparam" : objRetValue = tagEncParam(pNode)
            Case Is = "encryptrsa" : objRetValue = tagEncryptRSA(pNode)
            ' The inner text is passed as the error code through implicit conversion.
            Case Is = "error" : OnErrorHandle(pNode.InnerText, "", "")
            Case Is = "errornumber"
                ' CInt raises an exception for text that is not numeric.
                m_ErrorNumber = CInt(pNode.InnerText)
                objRetValue = True
            Case Is = "errormessage"
                m_ErrorMessage = pNode.InnerText
                objRetValue = True
            Case Is = "exitfor"
                ' The "exitfor" and "exitloop" tags only set member flags and return True. Nothing
                ' in this method clears those flags.
                m_isExitFor = True
                objRetValue = True
            Case Is = "exitloop"
                m_IsExitLoop = True
                objRetValue = True
            Case Is = "for" : objRetValue = tagFor(pNode)
            Case Is = "if" : objRetValue = tagIF(pNode)
            Case Is = "gete2ekeypad" : objRetValue = tagGetE2EKeyPad(pNode)
            Case Is = "loadsystem" : objRetValue = tagLoadSystem(pNode)
            Case Is = "loop" : objRetValue = tagLoop(pNode)
            Case Is = "naviparam" : objRetValue = tagNaviParam(pNode)
            Case Is = "pagecheck"
                ' Only a positive code is reported. A code of zero or below is ignored, and the
                ' tag returns 0.
                RetErrorCode = tagPageCheck(pNode)
                If RetErrorCode > 0 Then OnErrorHandle(RetErrorCode, "", "")
            Case Is = "return" : objRetValue = tagReturn(pNode)
            Case Is = "reversedatarow" : objRetValue = tagReverseDataRow(pNode)
            ' The reverse tags act directly on the ScrapLst collections and ignore the node's
            ' content.
            Case Is = "reversetradelists" : objRetValue = ReverseLists(ScrapLst.TradeLists)
            Case Is = "reverseapprovelists" : objRetValue = ReverseLists(ScrapLst.ApproveLists)
            Case Is = "seterror" : objRetValue = tagSetError(pNode)
            Case Is = "setstring" : objRetValue = tagSetString(pNode)
            Case Is = "setxgateaddr"
                RetErrorCode = SignInit(m_fSign, m_EncModuleName, pNode.Name, TagInScriptValue(pNode.InnerText), m_ErrorMessage)
                If RetErrorCode <> 0 Then OnErrorHandle(RetErrorCode, m_ErrorMessage, "initEncryptModule")
                objRetValue = 0
            Case Is = "signchangebalance" : objRetValue = tagSignChangeBalance(pNode)
            Case Is = "signdatab64" : objRetValue = tagSignKSignDataB64(m_sSign, pNode)
            Case Is = "signdataneb64" : objRetValue = tagSignKSignDataNEB64(m_sSign, pNode)
            Case Is = "signtoken" : objRetValue = tagSignKSignToken(m_sSign, pNode)
            Case Is = "stringcheck" : objRetValue = tagStringCheck(pNode)
            Case Is = "switch" : objRetValue = tagSwitch(pNode)
            Case Is = "trustgeneratehs"
                RetErrorCode = SignInit(m_fSign, m_EncModuleName, pNode.Name, "", m_ErrorMessage)
                If RetErrorCode <> 0 Then OnErrorHandle(RetErrorCode, m_ErrorMessage, "initEncryptModule")
            Case Is = "var"
                tagVar(pNode)
                objRetValue = True
            Case Is = "verifydatab64" : objRetValue = tagSignKVerifyDataB64(m_sSign, pNode)
            Case Is = "writelog" : objRetValue = tagWriteLog(pNode)
            Case Is = "xgateaddr"
                ' Unlike "setxgateaddr", this passes the raw inner text without TagInScriptValue.
                RetErrorCode = SignInit(m_fSign, m_EncModuleName, pNode.Name, pNode.InnerText, m_ErrorMessage)
                If RetErrorCode <> 0 Then OnErrorHandle(RetErrorCode, m_ErrorMessage, "initEncryptModule")
                objRetValue = 0
            ' Any other name is passed on together with the node's inner text.
            Case Else : objRetValue = _RunXMLTag(pNode.Name, pNode.InnerText)
        End Select
        Return objRetValue
    End Function


    ''' <summary>
    ''' Second-level dispatch for tags whose argument is one string, usually an XPath. An unmatched
    ''' name returns that string itself, so a plain tag acts as a literal value.
    ''' </summary>
    Private Function _RunXMLTag(ByVal strTagName As String, ByVal xPath As String) As Object
        Dim Ret_Value As Object
        Dim strValue As String = ""
        Dim bvalue As Boolean
        If IsWorkStop Then OnErrorHandle(900, "", "")
        Select Case strTagName
            ' The tag name to run is taken from the path by GetBaseTagName, so the path decides
            ' which handler runs.
            Case Is = "call" : Ret_Value = _RunXMLTag(GetBaseTagName(xPath), xPath)
            Case Is = "callfunc" : Ret_Value = tagCallFunc(xPath)
            Case Is = "callfunction" : Ret_Value = tagFunction(xPath)
            Case Is = "callnavi" : Ret_Value = tagNavigate(xPath)
            ' The parser result passes through a Boolean before it is boxed into the Object
            ' result.
            Case Is = "callparser" : bvalue = tagParser(xPath) : Ret_Value = bvalue
            Case Is = "createdataset" : Ret_Value = tagCreateDataSet(xPath)
            Case Is = "enccall" : Ret_Value = tagEncCall(xPath)
            Case Is = "function" : Ret_Value = tagFunction(xPath)
            Case Is = "getaesvalue" : Ret_Value = tagGetAESValue(xPath)
            Case Is = "gete2evalue" : Ret_Value = tagGetE2EValue(xPath)
            Case Is = "loadarrayvalue" : Ret_Value = tagLoadArrayValue(xPath)
            Case Is = "loadkeypadimage" : Ret_Value = tagLoadKeypadImage(xPath)
            Case Is = "onstatusmessage"
                strValue = TagInScriptValue(xPath)
                ' Every "true" and "false" is removed from the lowercased text, and the status is
                ' raised only if something is left. For example "TrueFalse" becomes "" and simply
                ' returns True, while "Loading" is shown.
                If Len(Replace(Replace(LCase(strValue), "true", ""), "false", "")) > 0 Then
                    Ret_Value = OnStatusHandle("", strValue)
                Else
                    Ret_Value = True
                End If

            Case Is = "readvalue" : Ret_Value = tagReadValue(xPath)
            Case Is = "signkdata" : Ret_Value = tagSignKData(xPath)
            Case Else : Ret_Value = xPath
        End Select
        Return Ret_Value
    End Function

    ''' <summary>
    ''' Returns True after a successful connection and page check. On failure it reports an error
    ''' and returns False.
    ''' </summary>
    Private Function tagNavigate(ByVal xPath As String) As Boolean
        Dim strConnectMessage As String = ""
        Dim RetValue As Boolean
        Dim RetErrorCode As Long
        Dim isEncrypt As Boolean
        Dim ItemList As XmlNodeList
        Dim pItem As XmlNode
        Dim strContype As String
        Dim strEncryptMod As String
        Dim strEncType As String
        Dim strStatusMessage As String
        Dim strPBName As String
        Dim strLoopKey As String
        Dim strIsNew As String
        Dim I As Integer
        Dim strConnectString As String
        If IsWorkStop Then OnErrorHandle(900, "", "")
        ' Unless m_IsNotCount is set, each navigation adds one to m_CallCount and raises the new
        ' count.
        If m_IsNotCount = False Then
            m_CallCount = m_CallCount + 1
            RaiseEvent OnCurrentNaivate(m_CallCount)
        End If
        ItemList = m_Dom.SelectNodes(xPath)
        ' An XPath that matches nothing is reported with code 1002. When there are several
        ' matches, only the first one is used.
        If ItemList.Count <= 0 Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        pItem = ItemList.Item(0)
        ' The status message follows the same true/false stripping rule as the "onstatusmessage"
        ' tag.
        strStatusMessage = TagInScriptValue(ReadNodeTypedValue(pItem, "onstatusmessage"))
        If Len(Replace(Replace(LCase(strStatusMessage), "true", ""), "false", "")) > 0 Then OnStatusHandle("", strStatusMessage)
        isEncrypt = ReadNodeAttrNameValue(pItem, "isencrypt", VariantType.Boolean)
        strEncType = ReadNodeAttrNameValue(pItem, "enctype", VariantType.String)
        strEncryptMod = ReadNodeAttrNameValue(pItem, "decryptmodnum", VariantType.String)
        strIsNew = ReadNodeAttrNameValue(pItem, "isnew", VariantType.String)
        strContype = ReadNodeAttrNameValue(pItem, "contype", VariantType.String)
        With m_ConInfo
            .isByteOut = ReadNodeAttrNameValue(pItem, "isbyteout", VariantType.Boolean)
            .host = TagInScriptValue(ReadNodeTypedValue(pItem, "host"))
            .path = TagInScriptValue(ReadNodeTypedValue(pItem, "path"))
            .method = ReadNodeTypedValue(pItem, "method")
            ' The typed value text is assigned to isAsynch through implicit conversion.
            .isAsynch = ReadNodeTypedValue(pItem, "isasync")
            .headers = setHeaderTagValue(pItem)
            .cookies = setCookiesTagVaue(pItem.SelectNodes("cookies"))
            ' The get parameters are joined with "&" and are not resolved by TagInScriptValue,
            ' unlike the post data below.
            .getData = ReadNavigateParam(pItem, "getdata/naviparam")
            ' strLoopKey is reused here as a temporary. A non-empty encodetype attribute on the
            ' getdata element re-encodes the whole joined string through EncodingString.
            strLoopKey = ReadNodeAttrNameValue(pItem.SelectSingleNode("getdata"), "encodetype", VariantType.String)
            If strLoopKey <> "" Then
                .getData = EncodingString(m_fSign, m_EncModuleName, strLoopKey, .getData)
            End If

            ' The post data is resolved by TagInScriptValue after the parameters are joined, then
            ' re-encoded if its encodetype attribute is set.
            .postData = TagInScriptValue(ReadNavigateParam(pItem, "postdata/naviparam"))
            strLoopKey = ReadNodeAttrNameValue(pItem.SelectSingleNode("postdata"), "encodetype", VariantType.String)
            If strLoopKey <> "" Then
                .postData = EncodingString(m_fSign, m_EncModuleName, strLoopKey, .postData)
            End If


            ' The connection type comes from the member m_NavigateType and not from the node.
            .connectType = m_NavigateType
            .WindowName = ReadNodeTypedValue(pItem, "windowname")
            .WindowClassName = ReadNodeTypedValue(pItem, "windowclassname")

        End With
        If IsAdmin = True Then
            ' In admin mode the full request, including headers and body, is written to the script
            ' log.
            WriteScriptLog("script", "Navigate  : " & m_ConInfo.host & m_ConInfo.path & ", Method : " & m_ConInfo.method & vbCrLf)
            WriteScriptLog("script", "Navigate Header : " & m_ConInfo.headers & vbCrLf)
            WriteScriptLog("script", "Navigate getData : " & m_ConInfo.getData & vbCrLf)
            WriteScriptLog("script", "Navigate postData : " & m_ConInfo.postData & vbCrLf)
        End If
        ' The response encoding is set only for requests that are not encrypted, and the value
        ' must match exactly. "utf-8" and "euc-kr" map to their own types, and anything else means
        ' no encoding. For encrypted requests ResponseDataKOREncType keeps whatever m_ConInfo
        ' already held.
        If isEncrypt = False Then
            Select Case strEncType
                Case Is = "utf-8" : m_ConInfo.ResponseDataKOREncType = HttpInfo.enmEncType.UTF_8
                Case Is = "euc-kr" : m_ConInfo.ResponseDataKOREncType = HttpInfo.enmEncType.EucKR
                Case Else : m_ConInfo.ResponseDataKOREncType = HttpInfo.enmEncType.NoEnc
            End Select
        End If
        With m_Connect
            ' The stop flag is checked on both sides of Connect, so a stop during the request is
            ' reported before the response is used.
            If IsWorkStop Then OnErrorHandle(900, "", "")
            .HttpInfo = m_ConInfo
            RetValue = .Connect()
            If IsWorkStop Then OnErrorHandle(900, "", "")
            If RetValue = True Then
                strPBName = TagInScriptValue(ReadNodeTypedValue(pItem, "pbname"))
                ' In admin mode the raw response is written under c:\pblog, in a file named from
                ' the XPath and the pbname value.
                If IsAdmin Then m_CVT.WriteLog("c:\pblog", MakeLogFileName(xPath) & "_" & strPBName, m_Connect.ResponseString)
                If isEncrypt = True Then
                    ' "_as_" converts the response before decryption, and this check is
                    ' case-sensitive. The later Select lowercases first: "", "false" and "true"
                    ' convert nothing, and any other value converts after decryption. For example
                    ' "_AS_" skips this step, then reaches Case Else and is converted afterwards.
                    If strIsNew = "_as_" Then
                        Call ConvertUniCode2EucKr(m_CVT, m_Connect.ResponseString, LCase(strIsNew))
                        If IsAdmin Then m_CVT.WriteLog("c:\pblog", MakeLogFileName(xPath) & "_" & strPBName, m_Connect.ResponseString)
                    End If
                    ' Decryption uses ScrapLst.Account5, the lowercased enctype and the
                    ' decryptmodnum attribute. The log line after it writes
                    ' m_Connect.ResponseString with a "_dec" suffix.
                    RetErrorCode = SignDecrypt(m_fSign, m_Connect.ResponseString, m_EncModuleName, ScrapLst.Account5, LCase(strEncType), strEncryptMod, m_ErrorMessage)
                    Select Case LCase(strIsNew)
                        Case Is = "", "_as_"
                        Case Is = "false"
                        Case Is = "true"
                        Case Else
                            Call ConvertUniCode2EucKr(m_CVT, m_Connect.ResponseString, LCase(strIsNew))
                    End Select

                    ' The decrypt error code is reported only after any conversion has run.
                    If RetErrorCode <> 0 Then OnErrorHandle(RetErrorCode, m_ErrorMessage, "")
                    If IsAdmin Then m_CVT.WriteLog("c:\pblog", MakeLogFileName(xPath) & "_" & strPBName & "_dec", m_Connect.ResponseString)
                End If
                ' The page check result goes to OnErrorHandle whatever its value, and the function
                ' then returns True.
                OnErrorHandle(tagNaiPageCheck(pItem), "", "")
                Return True
            End If
            ' This is the failure path. An empty errornumber becomes -1, meaning "use the
            ' connection's own error".
            strConnectMessage = ReadNodeTypedValue(pItem, "errornumber").Trim
            If strConnectMessage = "" Then
                I = -1
            Else
                I = Val(strConnectMessage)
            End If
            strConnectMessage = ReadNodeTypedValue(pItem, "errormessage").Trim
            If strConnectMessage = "" Then
                ' When there is no script message, 0 fails silently, -1 reports m_Connect's error
                ' number and text, and any other number is reported as it stands.
                Select Case I
                    Case Is = 0
                    Case Is = -1 : OnErrorHandle(m_Connect.ErrorNumber(), m_Connect.ErrorString, xPath)
                    Case Else : OnErrorHandle(I, "", xPath)
                End Select
            Else
                ' A script message with errornumber 0 or -1 is reported under -900. For example an
                ' empty errornumber with errormessage "timeout" gives (-900, "timeout").
                If (I = 0 Or I = -1) Then
                    OnErrorHandle(-900, strConnectMessage, xPath)
                Else
                    OnErrorHandle(I, strConnectMessage, xPath)
                End If
            End If
            Return False
        End With

    End Function


    ''' <summary>
    ''' 쿠키스 태그의 값을 추출한다
    ''' </summary>
    ''' <param name="pLists">cookies tag</param>
    ''' <returns>tag값</returns>
    ''' <remarks></remarks>
    Private Function setCookiesTagVaue(ByRef pLists As XmlNodeList) As String
        ' Each cookies node has "@!@" turned into a comma and is then resolved. Non-empty results
        ' are normalized by RemakeCookiesData and joined with CRLF.
        Dim I As Integer
        Dim strTemp As String = ""
        Dim strBuffer As String = ""
        For I = 0 To pLists.Count - 1
            strBuffer = TagInScriptValue(pLists(I).InnerText.Replace("@!@", ","))
            If strBuffer <> "" Then
                strBuffer = RemakeCookiesData(strBuffer)
                strTemp = strTemp & strBuffer & vbCrLf
            End If
        Next
        ' Removes the final two characters, the CRLF that the loop appends, once the text has at
        ' least three characters.
        If strTemp.Length >= 3 Then strTemp = strTemp.Substring(0, strTemp.Length - 2)
        Return strTemp
    End Function
    ''' <summary>
    ''' Accepts three forms: a ";;"-separated list of key=value pairs, a single key=value, or text
    ''' already holding ":=:", which is returned unchanged. The first two are rewritten as
    ''' "key:=:value" lines ending in CRLF.
    ''' </summary>
    Private Function RemakeCookiesData(ByVal strValue As String) As String
        Dim iPos As Integer
        Dim RetValue As String
        Dim strKey As String
        Dim strValue2 As String
        Dim strTemp As String = ""
        iPos = 0
        ' The ";;" test comes first, so text containing both ";;" and ":=:" takes the split path.
        If InStr(1, strValue, ";;") > 0 Then
            Dim arSource() As String = Split(strValue, ";;")
            For I = 0 To arSource.Length - 1
                ' Each piece is split at its first "=", so values may contain "=". For example
                ' "a=1;;b=x=y" gives "a:=:1" and "b:=:x=y". Pieces with no "=" are dropped.
                iPos = InStr(1, arSource(I), "=")
                If iPos > 0 Then
                    strKey = Left(arSource(I), iPos - 1)
                    strValue2 = Mid(arSource(I), iPos + 1)
                    strTemp = strTemp & strKey & ":=:" & strValue2 & vbCrLf
                End If
            Next
        ElseIf InStr(1, strValue, ":=:") <= 0 Then
            ' A single pair with no "=" results in an empty string.
            iPos = InStr(1, strValue, "=")
            If iPos > 0 Then
                strKey = Left(strValue, iPos - 1)
                strValue2 = Mid(strValue, iPos + 1)
                strTemp = strKey & ":=:" & strValue2 & vbCrLf
            End If
        Else
            strTemp = strValue
        End If
        RetValue = strTemp
        Return RetValue
    End Function

    ''' <summary>
    ''' navigate 수행에 필요한 header tag를 조합한다
    ''' </summary>
    ''' <param name="pNode">header tag</param>
    ''' <returns>navigate에서 사용될 header tag의 문자열</returns>
    ''' <remarks></remarks>
    Private Function setHeaderTagValue(ByRef pNode As XmlNode) As String
        ' Builds the header block in a fixed order: accept, content-type, referer,
        ' x-requested-with, secure-request, connection, then the generic header children. Accept
        ' is taken without an emptiness test, so if it is empty and a later header exists, the
        ' block begins with a CRLF.
        Dim RetValue As String
        Dim strValueTemp As String = ""
        Dim strHeaderTemp As String
        strHeaderTemp = ReadNodeHeaderValue(pNode, "accept")
        strValueTemp = strHeaderTemp
        strHeaderTemp = ReadNodeHeaderValue(pNode, "content-type")
        If strHeaderTemp <> "" Then strValueTemp = strValueTemp & vbCrLf & strHeaderTemp
        strHeaderTemp = ReadNodeHeaderValue(pNode, "referer")
        If strHeaderTemp <> "" Then strValueTemp = strValueTemp & vbCrLf & strHeaderTemp
        strHeaderTemp = ReadNodeHeaderValue(pNode, "x-requested-with")
        If strHeaderTemp <> "" Then strValueTemp = strValueTemp & vbCrLf & strHeaderTemp
        strHeaderTemp = ReadNodeHeaderValue(pNode, "secure-request")
        If strHeaderTemp <> "" Then strValueTemp = strValueTemp & vbCrLf & strHeaderTemp
        strHeaderTemp = ReadNodeHeaderValue(pNode, "connection")
        If strHeaderTemp <> "" Then strValueTemp = strValueTemp & vbCrLf & strHeaderTemp

        ' This calls the XmlNodeList overload below, which handles the named <header> children.
        strHeaderTemp = setHeaderTagValue(pNode.SelectNodes("header"))
        If strHeaderTemp <> "" Then strValueTemp = strValueTemp & vbCrLf & strHeaderTemp
        RetValue = strValueTemp
        Return RetValue
    End Function
    ''' <summary>
    ''' header tag를 조합한다.
    ''' </summary>
    ''' <param name="pItems">header tag list</param>
    ''' <returns>navigate에 사용될 header 문자열</returns>
    ''' <remarks></remarks>
    Private Function setHeaderTagValue(ByRef pItems As XmlNodeList) As String
        ' Turns each named header node into a "name:=:value" line and joins the lines with CRLF.
        Dim I As Integer
        Dim strHeaderName As String
        Dim strHeaderValue As String
        Dim strTemp As String = ""
        Dim pNode As XmlNode
        ' A missing or empty list yields an empty string.
        If pItems Is Nothing Then
            Return ("")
        ElseIf pItems.Count = 0 Then
            Return ("")
        End If

        For I = 0 To pItems.Count - 1
            pNode = pItems.Item(I)
            strHeaderName = ReadNodeAttrNameValue(pNode, "name", VariantType.String)
            ' Nodes without a name are skipped before Substring runs, so the one-character read
            ' below always has a character to read.
            If strHeaderName = "" Then Continue For
            ' A leading "+" is removed from the name. For example "+Cookie" becomes "Cookie", and
            ' a name of just "+" becomes empty.
            If strHeaderName.Substring(0, 1) = "+" Then strHeaderName = strHeaderName.Substring(1)
            strHeaderValue = TagInScriptValue(pNode.InnerText.Replace("@!@", ","))
            ' A line is written unless both the name and the value are empty.
            If strHeaderName = "" And strHeaderValue = "" Then
                strTemp = strTemp & ""
            Else
                strTemp = strTemp & strHeaderName & ":=:" & strHeaderValue & vbCrLf
            End If
        Next
        ' Removes the trailing CRLF left by the last line written.
        If strTemp.Length >= 2 Then strTemp = strTemp.Substring(0, strTemp.Length - 2)
        Return strTemp
    End Function
    ''' <summary>
    ''' Runs tagNaviParam on every node matched by the relative path and joins the results with
    ''' "&amp;". Empty results still add a separator, so "a=1", "" and "b=2" give
    ''' "a=1&amp;&amp;b=2". No matches give "".
    ''' </summary>
    Private Function ReadNavigateParam(ByRef pnode As XmlNode, ByVal strReadTagParam As String) As String
        Dim I As Integer
        Dim ItemList As XmlNodeList
        Dim RetValue As String = ""
        ItemList = pnode.SelectNodes(strReadTagParam)
        For I = 0 To ItemList.Count - 1
            RetValue = RetValue & tagNaviParam(ItemList.Item(I)) & "&"
        Next
        If Len(RetValue) >= 1 Then
            RetValue = Left(RetValue, Len(RetValue) - 1)
        End If

        Return RetValue
    End Function
End Class
