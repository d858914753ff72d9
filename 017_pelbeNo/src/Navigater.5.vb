' Runs the element nodes of an XML script against the page response, a variable list and a cSignK
' signing object. tagParser takes the first node that matches an XPath and passes each non-comment
' child to _RunNodeType. It stops at the first child whose result is not empty, "0" or "true", or
' when m_IsExitModule is set. Parameterised tags read their element children through
' ReadTagParamsValue, where index 0 is unused, so UBound equals the parameter count. tagSignKData
' sends each child by lowercase name through RunSignKTag to a cSignK wrapper, and treats any
' return code above 1 as failure. The methods share m_ErrorMessage, m_ErrorNumber, m_IsExitModule
' and m_Connect.ResponseString.
Imports TalbeRix
Imports velraTra
Imports norvevoSignALogin
Imports tordaBex

Imports System.Xml
Partial Public Class Navigater
    Implements IDisposable

#Region " 2.정의부 "

#End Region
    ' -------------------------------------------------------------------------
#Region " 5-7.사인. (서명암호화) "
    ''' <summary>
    ''' An empty type returns the value unchanged. Other types are matched case-insensitively, and
    ''' any unmatched type goes to SignEncodingString together with the sign object and its name.
    ''' The result is an Object because each branch returns whatever its converter returns.
    ''' </summary>
    Private Function EncodingString(ByRef pSign As Object, ByVal strSingName As String, ByVal strType As String, ByVal strValue As String) As Object
        If strType = "" Then
            Return strValue
        End If
        Select Case LCase(strType)
            Case "binaryencode"
                ' Line feeds are removed before conversion, so text split over several lines in
                ' the script gives one continuous value.
                Return m_CVT.String2Binary(Replace(strValue, vbLf, ""))
            Case "escapeurl"
                ' The script name "escapeurl" maps to the converter mode "escapeurl1"; the other
                ' URL modes pass their own names through.
                Return m_CVT.EncodeString(strValue, "escapeurl1")
            Case "urlencode"
                Return m_CVT.EncodeString(strValue, "urlencode")
            Case "escapeurl2"
                Return m_CVT.EncodeString(strValue, "escapeurl2")
            Case "encodeuricomponent"
                Return m_CVT.EncodeString(strValue, "encodeuricomponent")
            Case "replace_junbook"
                ' Each "&" becomes a line feed, so the parameters of a query string come out one
                ' per line.
                Return Replace(strValue, "&", vbLf)
            Case Else
                Return SignEncodingString(pSign, strSingName, strType, strValue)
        End Select
    End Function

#End Region
    '---------------------------------------------------------------------------
#Region "5-4.HTML 관련데이터 파싱처리 "

    ''' <summary>
    ''' Text, comment and other non-element children are skipped. Each element is evaluated with
    ''' tagParam and stored from index 1 up, and slot 0 stays unset. For example, three param
    ''' elements give an array of length 4 with UBound 3, and no elements give UBound 0.
    ''' </summary>
    Private Function ReadTagParamsValue(ByVal pList As XmlNodeList) As String()
        '
        Dim iLoop As Integer, strReturn(0) As String, aiCount As Long
        aiCount = 0
        For iLoop = 0 To pList.Count - 1
            If pList.Item(iLoop).NodeType = XmlNodeType.Element Then
                aiCount = aiCount + 1
                ' ReDim Preserve grows the array by one slot and keeps the values already stored.
                ReDim Preserve strReturn(aiCount)
                strReturn(aiCount) = tagParam(pList.Item(iLoop))
            End If
        Next
        Return strReturn
    End Function

    ''' <summary>
    ''' Returns the "result" attribute when the evaluated text of the node occurs in the last
    ''' response, and "notresult" otherwise. A return of -1 sets m_IsExitModule, which makes
    ''' tagParser end its loop and count the block as a success.
    ''' </summary>
    Private Function tagPageCheck(ByRef pnode As XmlNode) As Integer
        Dim iReturn As Integer
        If IsWorkStop = True Then
            OnErrorHandle(900, "", "")
        End If
        ' InStr returns 0 when the text is absent. By VB rules an empty search string counts as
        ' found at position 1, so an empty node takes the "result" branch.
        If InStr(1, m_Connect.ResponseString, TagInScriptValue(pnode.InnerText)) >= 1 Then
            iReturn = ReadNodeAttrNameValue(pnode, "result", VariantType.Long)
        Else
            iReturn = ReadNodeAttrNameValue(pnode, "notresult", VariantType.Long)
        End If
        If iReturn = -1 Then
            m_IsExitModule = True
        End If
        Return iReturn
    End Function

    ''' <summary>
    ''' Only the first node matching xPath is used, and its children run in document order. When no
    ''' node matches, or every child is a comment, bReturn keeps its default of False and
    ''' OnErrorHandle is called with the current m_ErrorNumber.
    ''' </summary>
    Private Function tagParser(ByVal xPath As String) As Boolean
        Dim bReturn As Boolean
        Dim sReturn As Integer, i As Object, xNL As XmlNodeList
        Dim xn As XmlNode
        xNL = m_Dom.SelectNodes(xPath)
        ' Clears any early exit left over from an earlier block so that it cannot end this one.
        m_IsExitModule = False
        If xNL.Count > 0 Then
            xNL = xNL.Item(0).ChildNodes
            For sReturn = 0 To xNL.Count - 1
                If Me.IsWorkStop = True Then
                    OnErrorHandle(900, "", "")
                End If
                xn = xNL.Item(sReturn)
                If xn.NodeType <> XmlNodeType.Comment Then
                    i = _RunNodeType(xn)
                    ' A result counts as success when it is empty, "0" or "true" in any case. For
                    ' example, Boolean True gives "True", which passes, and 5 gives "5", which
                    ' stops the loop and reports an error.
                    bReturn = (i.ToString = "") Or (i.ToString = "0") Or (LCase(i.ToString) = "true")
                    If bReturn = False Then
                        Exit For
                    End If
                End If
                ' This check also runs after comment children. An early exit requested by a child
                ' such as tagPageCheck is turned into a success.
                If m_IsExitModule = True Then
                    bReturn = True
                    Exit For
                Else
                    ' After the first child has run, m_IsNotCount stays True for the rest of the
                    ' loop and is reset to False once the loop ends.
                    m_IsNotCount = True
                End If
            Next
            m_IsNotCount = False
        End If
        ' On success the stored error number and message are cleared, so later checks do not see a
        ' stale failure.
        If bReturn = True Then
            m_ErrorNumber = 0
            m_ErrorMessage = ""
        Else
            OnErrorHandle(Me.m_ErrorNumber, m_ErrorMessage, xPath)
        End If
        xNL = Nothing
        xn = Nothing
        tagParser = bReturn
    End Function

    ''' <summary>
    ''' Returns the first child result that is non-empty after trimming, with the script's bracket
    ''' markers restored. If no child gives text, the last child's untrimmed result is returned, or
    ''' "" when there are no children.
    ''' </summary>
    Private Function tagParam(ByRef pnode As XmlNode) As String
        Dim sReturn As String, xn As XmlNode
        Dim i As Integer, xNL As XmlNodeList
        sReturn = ""
        Dim s As String

        ' Param태그 자체는 읽을 필요가 없다
        ' 그냥 Param 태그이하에 있는 텍스트를 구해주면 된다.
        xNL = pnode.ChildNodes
        For i = 0 To xNL.Count - 1
            If Me.IsWorkStop = True Then
                OnErrorHandle(900, "", "")
            End If
            xn = xNL.Item(i)
            sReturn = _RunNodeType(xn)
            s = Trim("" & sReturn)
            If s <> "" Then
                ' 여기서 Param내용을 대체해준다.
                sReturn = Replace(sReturn, "#/", "<")
                sReturn = Replace(sReturn, "/#", ">")
                sReturn = Replace(sReturn, "&amp;", "&")
                Exit For
            End If
        Next
        xn = Nothing
        xNL = Nothing
        tagParam = sReturn
    End Function

    ''' <summary>
    ''' Every child of the first matching node is run for its side effects. After that, the variable
    ''' named by that node's id attribute is read, so the children are expected to set it. Returns
    ''' "" when nothing matches.
    ''' </summary>
    Private Function tagReadValue(ByVal xPath As String) As String
        Dim sTemp As String
        Dim xNL As XmlNodeList, sReturn As String, xn As XmlNode
        Dim i As Integer
        xNL = m_Dom.SelectNodes(xPath)
        If xNL.Count > 0 Then
            ' The id is read before the children run, because xn and xNL are then reused for the
            ' children.
            sTemp = ReadNodeAttrNameValue(xNL.Item(0), "id", VariantType.String)
            xn = xNL.Item(0)
            xNL = xn.ChildNodes
            For i = 0 To xNL.Count - 1
                If Me.IsWorkStop = True Then
                    OnErrorHandle(900, "", "")
                End If
                _RunNodeType(xNL.Item(i))
            Next
            sReturn = ReadVariable(sTemp)
        Else
            sReturn = ""
        End If
        Return sReturn
    End Function

    ''' <summary>
    ''' Unlike tagParam, every child runs and the last result is kept. That result is always written
    ''' to the variable list under the name attribute, even when it is empty.
    ''' </summary>
    Private Function tagReturn(ByVal pnode As XmlNode) As String
        Dim sReturn As String, sName As String
        Dim i As Integer, xNL As XmlNodeList
        sReturn = ""
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)

        ' 리턴도 Param이랑 같다.
        ' 다른건 반드시 변수리스트에 셋팅을 해줘야 한다는 것
        xNL = pnode.ChildNodes
        For i = 0 To xNL.Count - 1
            If Me.IsWorkStop = True Then
                OnErrorHandle(900, "", "")
            End If
            sReturn = _RunNodeType(xNL.Item(i))
        Next
        ' A result made only of spaces is stored as "", so a later empty check on the variable
        ' succeeds.
        If Trim("" & sReturn) = "" Then
            sReturn = ""
        End If
        SetVarLists(sName, sReturn, VariantType.String)
        tagReturn = sReturn
    End Function

    ''' <summary>
    ''' Reverses the row order of the stored data set named by "setname". An empty name, or any
    ''' exception while looking it up or reversing it, gives False.
    ''' </summary>
    Private Function tagReverseDataRow(ByVal pnode As XmlNode) As Boolean
        Dim sName As String
        Try
            sName = ReadNodeAttrNameValue(pnode, "setname", VariantType.Boolean)
            If sName = "" Then
                Return False
            End If
            Return ReverseDataRow(Me.ScrapLst.ScrapDataStore(sName))
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' A number attribute of 0 turns the tag into a no-op. Any other value is passed to
    ''' OnErrorHandle with the node's evaluated text as the message. Always returns True.
    ''' </summary>
    Private Function tagSetError(ByVal pnode As XmlNode) As Boolean
        Dim lErrnumber As Long
        Dim sMessage As String
        lErrnumber = ReadNodeAttrNameValue(pnode, "number", VariantType.Long)
        ' CR-LF pairs and tabs are removed before trimming. For example, a CR-LF, a tab, "abc" and
        ' a final CR-LF give "abc".
        sMessage = Trim(Replace(Replace(TagInScriptValue(pnode.InnerText), vbCrLf, ""), vbTab, ""))
        If lErrnumber <> 0 Then
            OnErrorHandle(CInt(lErrnumber), sMessage, "")
        End If
        tagSetError = True
    End Function

    ''' <summary>
    ''' Replaces the response text that later tags such as tagPageCheck search. Empty evaluated text
    ''' leaves the response unchanged.
    ''' </summary>
    Private Function tagSetString(ByVal pnode As XmlNode) As Boolean
        Dim sValue As String
        sValue = TagInScriptValue(pnode.InnerText)
        If sValue <> "" Then
            m_Connect.ResponseString = sValue
        End If
        tagSetString = True
    End Function

    ''' <summary>
    ''' Stores the negated value, rounded to a whole number, in Account7. For example, "1234.6"
    ''' gives -1234.6, Format "###" turns it into "-1235", and Val returns -1235. A value of 0
    ''' formats to "" and Val gives 0. Non-numeric text also gives 0.
    ''' </summary>
    Private Function tagSignChangeBalance(ByVal pnode As XmlNode) As Boolean
        Dim sValue As String, dVal As Double
        sValue = TagInScriptValue(pnode.InnerText)
        dVal = (-1 * Val(sValue))
        Me.ScrapLst.Account7 = Val(Format(dVal, "###"))
        tagSignChangeBalance = True
    End Function

    '@ SignK함수
    Private Function tagSignKSignDataB64(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Long
        ' Needs exactly three parameters: two strings and an integer, which Val reduces to 0 when
        ' it is not numeric. Any other count sets the message and returns 1005. On success the
        ' signature is stored under the name attribute, and SetVarLists's result is returned.
        Dim asReturn() As String, sReturn As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 3
                sReturn = pSign.SignKSignDataB64(asReturn(1), asReturn(2), CInt(Val(asReturn(3))))
            Case Else
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1005
        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKSignDataB64 = SetVarLists(sName, sReturn, VariantType.String)
    End Function

    ''' <summary>
    ''' Works like tagSignKSignDataB64 but calls the NE variant of the signing method, with the same
    ''' three parameters and the same error code.
    ''' </summary>
    Private Function tagSignKSignDataNEB64(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Long
        Dim asReturn() As String, sReturn As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 3
                sReturn = pSign.SignKSignDataNEB64(asReturn(1), asReturn(2), CInt(Val(asReturn(3))))
            Case Else
                Me.m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1005
        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKSignDataNEB64 = SetVarLists(sName, sReturn, VariantType.String)
    End Function

    ''' <summary>
    ''' Runs the children of the first matching node as cSignK commands on m_sSign. lRe starts at
    ''' -1, so a runtime error before any command has run reaches L1 through On Error and is
    ''' reported with code -1.
    ''' </summary>
    Private Function tagSignKData(ByVal xPath As String) As Boolean
        On Error GoTo L1
        Dim lSt As Long, lRe As Long, xNL As XmlNodeList
        lRe = -1
        m_ErrorMessage = ""
        xNL = m_Dom.SelectNodes(xPath)
        ' A missing block is reported directly and returns False, without going through L1.
        If xNL.Count <= 0 Then
            m_ErrorMessage = "[" + xPath + "]" + "가 정의되지 않았습니다."
            OnErrorHandle(1005, m_ErrorMessage, xPath)
            Return False
        End If

        xNL = xNL.Item(0).ChildNodes
        For lSt = 0 To xNL.Count - 1
            If Me.IsWorkStop = True Then
                OnErrorHandle(900, "", "")
            End If
            If xNL.Item(lSt).NodeType <> XmlNodeType.Comment Then
                lRe = RunSignKTag(Me.m_sSign, xNL.Item(lSt))
            End If
            ' Codes 0 and 1, and negative codes, let the loop continue. When a comment child is
            ' skipped, lRe still holds the previous command's code.
            If lRe > 1 Then
                lRe = lRe
                GoTo L1
            End If
        Next
        Return True
L1:
        ' Turns the error handler off before reporting, so an error raised inside OnErrorHandle
        ' does not jump back to L1.
        On Error GoTo 0
        Err.Clear()
        OnErrorHandle(lRe, m_ErrorMessage, xPath)
        Return False
    End Function

    ''' <summary>
    ''' Dispatches on the lowercase tag name, so "SignDataB64" and "signdatab64" call the same
    ''' wrapper. Unknown names return 0 and are skipped without an error. "unsetmatchedcontext"
    ''' calls cSignK directly because it takes no parameters.
    ''' </summary>
    Private Function RunSignKTag(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Select Case LCase(pnode.Name)
            Case "clearsessionservice"
                Return tagSignKClearSession(pSign, pnode)
            Case "getmacaddress"
                Return tagSignKGetMacAddress(pSign, pnode)
            Case "getpcidentity"
                Return tagSignKGetPCIdentity(pSign, pnode)
            Case "setcertnewurlinfo"
                Return tagSignKSetCertNewUrlInfo(pSign, pnode)
            Case "setdeviceorder"
                Return tagSignKDeviceOrder(pSign, pnode)
            Case "setkeysafermode"
                Return tagSignKSetKeySaferMode(pSign, pnode)
            Case "setlanguagemode"
                Return tagSignKSetLanguage(pSign, pnode)
            Case "setlogourl"
                Return tagSignKSetLogoURL(pSign, pnode)
            Case "setpasswordencmode"
                Return tagSignKSetPasswordEncMode(pSign, pnode)
            Case "setsessionserviceport"
                Return tagSignKSetSessionServicePort(pSign, pnode)
            Case "setservicemode"
                Return tagSignKSetServiceMode(pSign, pnode)
            Case "setmatchedcontextext"
                Return tagSignKSetMatchedContextExt(pSign, pnode)
            Case "setwrongpasslimit"
                Return tagSignKSetWrongPassLimit(pSign, pnode)
            Case "signdatab64"
                Return tagSignKSignDataB64(pSign, pnode)
            Case "signdataneb64"
                Return tagSignKSignDataNEB64(pSign, pnode)
            Case "signtoken"
                Return tagSignKSignToken(pSign, pnode)
            Case "unsetmatchedcontext"
                Return pSign.SignKUnsetMatchedContext
            Case "verifydatab64"
                Return tagSignKVerifyDataB64(pSign, pnode)
            Case Else
                ' 넘기기
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Needs four parameters, the last one numeric. Any other count calls OnErrorHandle here, then
    ''' sets the message and returns 1005.
    ''' </summary>
    Private Function tagSignKSetMatchedContextExt(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, sValue As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 4
                sValue = pSign.SignKSetMatchedContextExt(asReturn(1), asReturn(2), asReturn(3), CInt(Val(asReturn(4))))
            Case Else
                OnErrorHandle(1005, "파라미터가 정의되지 않았습니다.", pnode.Name)
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1005
        End Select
        ' After the call, the object's last error code is checked. "1001" and "2417" return 121
        ' and "2501" returns 200, and in those cases nothing is stored. Any other code falls
        ' through and the result is stored by name.
        Select Case pSign.SignKGetLastErrorCode
            Case "1001", "2417"

                Return 121
            Case "2501"

                Return 200
            Case Else

        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKSetMatchedContextExt = SetVarLists(sName, sValue, VariantType.String)
    End Function

    ''' <summary>
    ''' One parameter sets the limit; any other count uses 5. Always returns 0, so tagSignKData
    ''' never stops here.
    ''' </summary>
    Private Function tagSignKSetWrongPassLimit(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, sValue As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                pSign.SignKSetWrongPassLimit(CInt(Val(asReturn(1))))
            Case Else
                pSign.SignKSetWrongPassLimit(5)
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' No parameters gives 1005. More than one returns 1 without calling cSignK, which tagSignKData
    ''' accepts. With one parameter CInt is used instead of Val, so non-numeric text raises a
    ''' conversion error that tagSignKData's On Error handler catches.
    ''' </summary>
    Private Function tagSignKSetKeySaferMode(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, lResult As Long
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 0
                m_ErrorMessage = "SaferMode 파라미터가 정의되지 않았습니다."
                Return 1005
            Case 1
                Return CInt(Val(pSign.SignKSetKeySaferMode(CInt(asReturn(1)))))
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' One or two parameters are passed through, with the second defaulting to "". Zero parameters,
    ''' or three or more, pass two empty strings.
    ''' </summary>
    Private Function tagSignKSetServiceMode(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignKSetServiceMode(asReturn(1), "")
            Case 2
                Return pSign.SignKSetServiceMode(asReturn(1), asReturn(2))
            Case Else
                Return pSign.SignKSetServiceMode("", "")
        End Select
    End Function

    ''' <summary>
    ''' Needs at least one parameter, otherwise it returns 1005. Only the first parameter is used,
    ''' so any extra ones are ignored.
    ''' </summary>
    Private Function tagSignKDeviceOrder(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 0
                m_ErrorMessage = "DeviceOrder 파라미터가 정의되지 않았습니다."
                Return 1005
            Case 1
                Return pSign.SignKSetDeviceOrder(asReturn(1))
            Case Else
                Return pSign.SignKSetDeviceOrder(asReturn(1))
        End Select
    End Function

    ''' <summary>
    ''' Without exactly one parameter, language mode 0 is used. Non-numeric text also becomes 0
    ''' through Val.
    ''' </summary>
    Private Function tagSignKSetLanguage(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Long
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignKSetLanguageMode(CInt(Val(asReturn(1))))
            Case Else
                Return pSign.SignKSetLanguageMode(0)
        End Select
    End Function

    ''' <summary>
    ''' Returns the comparison with False as an integer. A call result that equals False gives True,
    ''' which VB converts to -1, and any other result gives 0. The parameters are handled as in
    ''' tagSignKSetServiceMode.
    ''' </summary>
    Private Function tagSignKClearSession(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignkClearSessionSevice(asReturn(1), "") = False
            Case 2
                Return pSign.SignkClearSessionSevice(asReturn(1), asReturn(2)) = False
            Case Else
                Return pSign.SignkClearSessionSevice("", "") = False
        End Select
    End Function

    ''' <summary>
    ''' Uses the same parameter and False-comparison pattern as tagSignKClearSession, but returns a
    ''' Long.
    ''' </summary>
    Private Function tagSignKSetLogoURL(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Long
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignKSetLogoURL(asReturn(1), "") = False
            Case 2
                Return pSign.SignKSetLogoURL(asReturn(1), asReturn(2)) = False
            Case Else
                Return pSign.SignKSetLogoURL("", "") = False
        End Select
    End Function

    ''' <summary>
    ''' Needs exactly one numeric parameter; any other count returns 1006.
    ''' </summary>
    Private Function tagSignKSetSessionServicePort(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Long
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignKSetSessionServicePort(CInt(Val(asReturn(1))))
            Case Else
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1006
        End Select
    End Function

    ''' <summary>
    ''' Needs exactly one parameter, converted with CInt, so non-numeric text raises an error. A
    ''' missing parameter returns 1007, and on success the address is stored under the name
    ''' attribute.
    ''' </summary>
    Private Function tagSignKGetMacAddress(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, sValue As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                sValue = pSign.SignKGetMacAddress(CInt(asReturn(1)))
            Case Else
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1007
        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKGetMacAddress = SetVarLists(sName, sValue, VariantType.String)
    End Function

    ''' <summary>
    ''' Needs a string and a numeric parameter. Any other count returns 1007, and on success the
    ''' result is stored by name.
    ''' </summary>
    Private Function tagSignKGetPCIdentity(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, sValue As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 2
                sValue = pSign.SignKGetPCIdentity(asReturn(1), CInt(Val(asReturn(2))))
            Case Else
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1007
        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKGetPCIdentity = SetVarLists(sName, sValue, VariantType.String)
    End Function

    ''' <summary>
    ''' Without exactly one parameter, mode 0 is used.
    ''' </summary>
    Private Function tagSignKSetPasswordEncMode(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignKSetPasswordEncMode(CInt(Val(asReturn(1))))
            Case Else
                Return pSign.SignKSetPasswordEncMode(0)
        End Select
    End Function

    ''' <summary>
    ''' Without exactly one parameter, an empty string is passed.
    ''' </summary>
    Private Function tagSignKSetCertNewUrlInfo(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 1
                Return pSign.SignKSetCertNewUrlInfo(asReturn(1))
            Case Else
                Return pSign.SignKSetCertNewUrlInfo("")
        End Select
    End Function

    ''' <summary>
    ''' Needs exactly two parameters. The token is stored under the name attribute, and any other
    ''' count returns 1005.
    ''' </summary>
    Private Function tagSignKSignToken(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, sValue As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 2
                sValue = pSign.SignKGetToken(asReturn(1), asReturn(2))
            Case Else
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1005
        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKSignToken = SetVarLists(sName, sValue, VariantType.String)
    End Function

    ''' <summary>
    ''' Needs the data and a numeric option. The verification result is stored by name, and any
    ''' other count returns 1005.
    ''' </summary>
    Private Function tagSignKVerifyDataB64(ByRef pSign As cSignK, ByVal pnode As XmlNode) As Integer
        Dim asReturn() As String, sValue As String, sName As String
        asReturn = ReadTagParamsValue(pnode.ChildNodes)
        Select Case UBound(asReturn)
            Case 2
                sValue = pSign.SignKVerifyDataB64(asReturn(1), CInt(Val(asReturn(2))))
            Case Else
                m_ErrorMessage = "파라미터가 정의되지 않았습니다."
                Return 1005
        End Select
        sName = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        tagSignKVerifyDataB64 = SetVarLists(sName, sValue, VariantType.String)
    End Function

    ''' <summary>
    ''' The children run only when the evaluated "checkstring" occurs in the evaluated "source".
    ''' Their results are ignored and True is always returned. By VB InStr rules an empty
    ''' checkstring always counts as found.
    ''' </summary>
    Private Function tagStringCheck(ByRef pnode As XmlNode) As Boolean
        Dim sSource As String, sCheck As String, iLoop As Integer, xNL As XmlNodeList
        sSource = TagInScriptValue(ReadNodeAttrNameValue(pnode, "source", VariantType.String))
        sCheck = TagInScriptValue(ReadNodeAttrNameValue(pnode, "checkstring", VariantType.String))
        If InStr(1, sSource, sCheck) >= 1 Then
            xNL = pnode.ChildNodes
            For iLoop = 0 To xNL.Count - 1
                If Me.IsWorkStop = True Then
                    OnErrorHandle(900, "", "")
                End If
                _RunNodeType(xNL.Item(iLoop))
            Next
        End If
        xNL = Nothing
        tagStringCheck = True
    End Function

    '  조건문 - 해당 조건에 대한 코드 수행
    Private Function tagSwitch(ByRef pnode As XmlNode) As Boolean
        ' The first child of any node type supplies the value to switch on. Its evaluated text is
        ' matched against the condition attribute of the case elements.
        Dim bReturn As Boolean, xn As XmlNode, xNL As XmlNodeList, sPath As String
        xNL = pnode.ChildNodes
        xn = xNL.Item(0)
        sPath = "case[@condition=" + XPathLiteral(TagInScriptValue(xn.InnerText)) + "]"
        ' CR, LF and tab are removed from the whole path, including the quoted value. For example,
        ' the value "a", LF, "b" therefore matches condition="ab".
        sPath = Replace(sPath, vbLf, "")
        sPath = Replace(sPath, vbCr, "")
        sPath = Replace(sPath, vbTab, "")
        xNL = pnode.SelectNodes(sPath)
        ' When no case matches, the case whose condition is 'else' is used. If neither exists,
        ' nothing runs, but True is still returned.
        If xNL.Count = 0 Then
            sPath = "case[@condition='else']"
            xNL = pnode.SelectNodes(sPath)
        End If
        If xNL.Count > 0 Then
            bReturn = tagCase(xNL.Item(0).ChildNodes)
        End If
        xNL = Nothing : xn = Nothing
        tagSwitch = True
    End Function

    ''' <summary>
    ''' XPath 1.0 string literals have no escape character. A value is therefore quoted with
    ''' whichever quote mark it does not contain, or built with concat when it contains both. For
    ''' example, It's "x" becomes concat('It',"'",'s "x"').
    ''' </summary>
    Private Function XPathLiteral(ByVal s As String) As String
        If InStr(1, s, "'") = 0 Then Return "'" & s & "'"
        If InStr(1, s, """") = 0 Then Return """" & s & """"
        Return "concat('" & Replace(s, "'", "',""'"",'") & "')"
    End Function

    ''' <summary>
    ''' Runs every node in the list, comments included, and ignores the results. A Nothing list
    ''' gives False, and any other list gives True.
    ''' </summary>
    Private Function tagCase(ByRef pList As XmlNodeList) As Boolean
        If pList Is Nothing Then
            Return False
        End If
        Dim xn As XmlNode, sTemp As String, iLoop As Integer, xNL As XmlNodeList
        For iLoop = 0 To pList.Count - 1
            xn = pList.Item(iLoop)
            If Me.IsWorkStop = True Then
                OnErrorHandle(900, "", "")
            End If
            sTemp = _RunNodeType(xn)
        Next
        xNL = Nothing
        xn = Nothing
        Return True

    End Function

#End Region

End Class
