Imports System.Xml
Imports TalbeRix
Imports tordaBex
Imports velraTra

Partial Public Class Navigater : Implements IDisposable

#Region "Work init/end"
    ''' <summary>
    ''' Builds fresh per-run state: the DOM, helper objects, connector, variable, function and
    ''' keypad tables, and the cleared error, counter and exit flags. Tags that run later rely on
    ''' all of these being non-Nothing.
    ''' </summary>
    Private Sub WorkInit()
        m_Dom = New XmlDocument
        m_CVT = New cConvertString : m_Par = New cTxtParser : m_PC = New cNetInfo
        m_Connect = New smConnector : m_ConInfo = New HttpInfo
        m_VarLists = New Dictionary(Of String, mdCommon.VARLIST)
        FLists = New Dictionary(Of String, FuncList)
        m_KBDArrays = New Dictionary(Of String, KEYPADPACK)
        m_ArrayLists = New ArrayList
        m_ErrorNumber = 0 : m_ErrorMessage = "" : m_CallCount = 0 : m_IsNotCount = False
        m_isExitFor = False : m_IsExitLoop = False : m_IsExitModule = False : m_IsLogined = False
        With ScrapLst
            ' A result dictionary is created only when it is missing, so lists already on ScrapLst
            ' are kept and added to; only the status fields are reset on each run.
            If .AccountLists Is Nothing Then .AccountLists = New Dictionary(Of String, cAccountList)
            If .ApproveLists Is Nothing Then .ApproveLists = New Dictionary(Of String, cApproveList)
            If .DemandBaseLists Is Nothing Then .DemandBaseLists = New Dictionary(Of String, cDemandBaseList)
            If .DemandLists Is Nothing Then .DemandLists = New Dictionary(Of String, cDemandList)
            If .LimitLists Is Nothing Then .LimitLists = New Dictionary(Of String, cLimitList)
            If .PointLists Is Nothing Then .PointLists = New Dictionary(Of String, cPointList)
            If .TradeLists Is Nothing Then .TradeLists = New Dictionary(Of String, cTradeList)
            If .ScrapDataStore Is Nothing Then .ScrapDataStore = New smDataStore
            .IsSuccess = False : .OnErrorNumber = 0 : .OnStatusMessage = ""
            ' The status is set to working before OnStart is raised, so handlers of that event
            ' already see a started run.
            .RefreshStatus = ScrapSheet.enmStatus.enm_Working
            RaiseEvent OnStart(.AccountIDX, .ScriptName)
        End With
    End Sub

    ' Releases what WorkInit made; a second call (Dispose after WorkStart) finds nothing left.
    Private Sub WorkEnd()
        ' m_Connect shows whether WorkInit state is still alive. After the first call it is
        ' Nothing, so a second call returns here without raising OnEnd again.
        If m_Connect Is Nothing Then Return
        ' Any error while releasing is swallowed, so the fields below are still cleared and OnEnd
        ' is still raised.
        Try
            tagAutoLoginRelease()
            m_Connect.Dispose()
            If dlgRSA IsNot Nothing Then dlgRSA.Dispose()
            If frmDelWin IsNot Nothing Then frmDelWin.Dispose()
        Catch ex As Exception
        End Try
        m_Connect = Nothing : m_ConInfo = Nothing : dlgRSA = Nothing : frmDelWin = Nothing
        m_fSign = Nothing : m_sSign = Nothing : parSignModule = Nothing
        m_Dom = Nothing : m_smDataSet = Nothing
        ' OnEnd carries whatever status message the run left in ScrapLst.OnStatusMessage.
        If ScrapLst IsNot Nothing Then RaiseEvent OnEnd(ScrapLst.AccountIDX, ScrapLst.OnStatusMessage)
    End Sub

    ''' <summary>
    ''' Status text from the frmDelWin module is passed to OnStatusHandle with an empty first
    ''' argument.
    ''' </summary>
    Private Sub frmDelWin_OnStatus(ByVal strMsg As String) Handles frmDelWin.OnStatus
        OnStatusHandle("", strMsg)
    End Sub
#End Region

#Region "Script values"
    ''' <summary>
    ''' Replaces every {k:body} block, innermost first, so blocks nest: {v:name} variable, {f:func(a,b)}
    ''' reserved function, {p:func(a,b)} parser on the current response, {s:type(value)} encoding,
    ''' {r:xpath} readvalue node, {t:xpath} the tag that xpath names, run as by call.
    ''' </summary>
    Private Function TagInScriptValue(ByVal strScript As String) As String
        Dim sBlock As String
        ' Nothing gives "" rather than an error.
        If strScript Is Nothing Then Return ""
        ' Each pass replaces only the first occurrence of the block that ExtractScript returned.
        ' The loop stops only when no block is left, so a result that itself contains a block is
        ' expanded on a later pass.
        Do
            sBlock = ExtractScript(strScript)
            If sBlock = "" Then Exit Do
            ' For "{v:name}" (length 8), Mid(.., 2, 1) gives the kind "v" and Mid(.., 4, 4) gives
            ' the body "name", dropping the braces and the "k:" prefix.
            strScript = Replace(strScript, sBlock, RunScriptBlock(Mid(sBlock, 2, 1), Mid(sBlock, 4, Len(sBlock) - 4)), 1, 1)
        Loop
        Return strScript
    End Function

    Private Function RunScriptBlock(ByVal sKind As String, ByVal sBody As String) As String
        ' The body is split into a name and arguments only when it has "(" and ends with ")". For
        ' example, "func(a,b)" has iPos 5, so sName is "func" and sArgs is "a,b".
        Dim iPos As Integer = InStr(sBody, "("), sName As String = sBody, sArgs As String = ""
        If iPos > 0 And Right(sBody, 1) = ")" Then sName = Left(sBody, iPos - 1) : sArgs = Mid(sBody, iPos + 1, Len(sBody) - iPos - 1)
        Select Case sKind
            ' Variables use the whole trimmed body, not sName.
            Case "v" : Return CStr(ReadVariable(Trim(sBody)))
            Case "f" : Return RunFunctions(sBody)
            Case "p"
                ' The leading comma places the arguments at indexes 1..n and leaves index 0 empty,
                ' and "@!@" in an argument stands for a literal comma. For example, "a,b@!@c"
                ' becomes {"", "a", "b,c"}.
                Dim vParam As Object() = ("," & sArgs).Split(","c), sSource As String = m_Connect.ResponseString
                For i As Integer = 1 To vParam.Length - 1 : vParam(i) = Replace(vParam(i), "@!@", ",") : Next
                Return CStr(ReadParserValue(m_Par, m_CVT, sSource, Trim(sName), vParam))
            ' For "s", the name part is the encoding type and the text between the parentheses is
            ' the value to encode.
            Case "s" : Return CStr(EncodingString(m_fSign, m_EncModuleName, Trim(sName), sArgs))
            Case "r" : Return tagReadValue(sBody)
            ' Every other kind letter, including "t", treats the body as an XPath and picks its
            ' handler through GetBaseTagName.
            Case Else : Return CStr(_RunXMLTag(GetBaseTagName(sBody), sBody))
        End Select
    End Function

    ' Nested calls run innermost first; each inner result is kept in FLists as smfuncN for ReservedFunction.
    Private Function RunFunctions(ByVal strCode As String) As String
        Dim iEnd, iStart, iName As Integer, sCall, sKey As String
        ' Cleared on each call, so the keys of one expression start at smfunc0.
        FLists.Clear()
        Do
            ' The first ")" and the last "(" before it always enclose an innermost call.
            iEnd = InStr(strCode, ")")
            ' When no parentheses are left, the remaining text goes to ReservedFunction as it is.
            If iEnd = 0 Then Return ReservedFunction(strCode)
            iStart = InStrRev(strCode, "(", iEnd)
            If iStart = 0 Then Return ReservedFunction(strCode)
            iName = iStart
            ' Walks back over letters, digits and "_" to find where the function name starts. The
            ' index is iName - 2 because strCode is 0-based while iName is 1-based.
            Do While iName > 1 AndAlso (Char.IsLetterOrDigit(strCode(iName - 2)) Or strCode(iName - 2) = "_"c)
                iName -= 1
            Loop
            sCall = Mid(strCode, iName, iEnd - iName + 1)
            ' A call that spans the whole string is the outermost one, so its result is returned
            ' directly. For example, "f(g(1),2)" first stores "g(1)" as smfunc0, then becomes
            ' "f(smfunc0,2)", which is returned from here.
            If iName = 1 And iEnd = Len(strCode) Then Return ReservedFunction(sCall)
            sKey = "smfunc" & FLists.Count
            FLists.Add(sKey, New FuncList With {.FuncName = sKey, .FuncCode = sCall, .FuncValue = ReservedFunction(sCall)})
            ' The inner call text is swapped for its key, so the next pass finds the enclosing
            ' call.
            strCode = Left(strCode, iName - 1) & sKey & Mid(strCode, iEnd + 1)
        Loop
    End Function

    ' The value of a list field node: the first non-blank child result, without line breaks and tabs.
    Private Function ReadScrapValue(ByVal pnode As XmlNode) As String
        Return Trim(StringValueCheck(tagParam(pnode)))
    End Function

    ' Script variables are kept by lower-case name, so {v:Use_Day} and {v:use_day} are one.
    Private Function SetVarLists(ByVal strName As String, ByVal vValue As Object, ByVal iType As VariantType) As Boolean
        ' An empty name is refused with False. An existing entry is overwritten, and VarKey keeps
        ' the name's original case.
        If strName = "" Then Return False
        m_VarLists(LCase(strName)) = New mdCommon.VARLIST With {.VarKey = strName, .VarType = iType, .Value = vValue}
        Return True
    End Function

    ''' <summary>
    ''' A script variable's value. An unknown name gives "" when IsRaise is False and error 800 (script fault)
    ''' otherwise.
    ''' </summary>
    Private Function ReadScriptVariable(ByVal strName As String, ByVal IsRaise As Boolean) As Object
        Dim pVar As mdCommon.VARLIST
        ' The name is trimmed and lower-cased to match the keys that SetVarLists writes.
        If m_VarLists.TryGetValue(LCase(Trim(strName)), pVar) Then Return pVar.Value
        If IsRaise Then OnErrorHandle(800, "[" & strName & "] 변수가 정의되지 않았습니다.", "")
        Return ""
    End Function

    ' Reverses the order of a result list and renumbers its keys (prefix + 1..n) to match.
    Private Function ReverseLists(Of T)(ByVal pLists As Dictionary(Of String, T)) As Boolean
        ' Nothing or an empty list counts as success and is left untouched.
        If pLists Is Nothing OrElse pLists.Count = 0 Then Return True
        ' The prefix is the first key with its trailing digits stripped, so "trade12" gives
        ' "trade"; every new key uses that prefix.
        Dim sPrefix As String = pLists.Keys.First.TrimEnd("0123456789".ToCharArray)
        ' The items are copied to a list before Clear, because the reversed sequence reads from
        ' the dictionary.
        Dim arItems As List(Of T) = pLists.Values.Reverse.ToList
        pLists.Clear()
        For i As Integer = 0 To arItems.Count - 1
            ' Each item's own Key is rewritten through late binding, so T must have a writable Key
            ' member. For example, trade1..trade3 become the old trade3 as trade1 through the old
            ' trade1 as trade3.
            CObj(arItems(i)).Key = sPrefix & CStr(i + 1)
            pLists.Add(sPrefix & CStr(i + 1), arItems(i))
        Next
        Return True
    End Function

    ' The handler name for a path's element: //navigate[@id='a'] gives callnavi, //parser.. callparser,
    ' //function.. callfunction; other elements give their own name (createdataset, readvalue, ...).
    Private Function GetBaseTagName(ByVal xPath As String) As String
        ' Leading spaces and slashes are dropped and the name is cut at the first "[", "/" or
        ' space, so "//readvalue/x" gives "readvalue".
        Dim sName As String = LTrim(xPath).TrimStart("/"c)
        Dim iPos As Integer = sName.IndexOfAny("[/ ".ToCharArray)
        If iPos >= 0 Then sName = sName.Substring(0, iPos)
        Select Case LCase(sName)
            Case "navigate" : Return "callnavi"
            Case "parser" : Return "callparser"
            Case "function" : Return "callfunction"
            Case Else : Return LCase(sName)
        End Select
    End Function

    ' Days in the query period Date1..Date2.
    Private Function MakeRefreshDate() As String
        ' Equal dates give "0", and a Date2 before Date1 gives a negative count.
        Return CStr(DateDiff(DateInterval.Day, CDate2(ScrapLst.Date1), CDate2(ScrapLst.Date2)))
    End Function
#End Region

#Region "Control flow"
    ' Runs child elements in order until a stop, exitfor, exitloop or page-check exit; skips the named ones.
    Private Sub RunChildren(ByVal pnode As XmlNode, ParamArray sSkip() As String)
        For Each xn As XmlNode In pnode.ChildNodes
            ' A stop request is checked before each child, and error 900 ends the run in the
            ' middle of a list.
            If IsWorkStop Then OnErrorHandle(900, "", "")
            ' Callers pass element names to skip, as tagIF does with "else".
            If Array.IndexOf(sSkip, xn.Name) < 0 Then _RunNodeType(xn)
            ' The flags are checked after each child but not reset here, so they reach the
            ' enclosing for, loop or function, which clears them.
            If m_isExitFor Or m_IsExitLoop Or m_IsExitModule Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' source operator value, each after script substitution. Operators: = (default), &lt;&gt; ne, &gt; gt,
    ''' &lt; lt, &gt;= ge, &lt;= le, in (source contains value), notin. Numbers compare as numbers.
    ''' </summary>
    Private Function IsCondition(ByVal pnode As XmlNode) As Boolean
        Dim a As String = TagInScriptValue(ReadNodeAttrNameValue(pnode, "source", VariantType.String))
        Dim b As String = TagInScriptValue(ReadNodeAttrNameValue(pnode, "value", VariantType.String))
        ' Values are compared as numbers only when both sides are numeric. "10" against "9" gives
        ' 1 as numbers, but as ordinal strings "10" sorts before "9".
        Dim c As Integer = If(IsNumeric(a) And IsNumeric(b), Val(a).CompareTo(Val(b)), String.CompareOrdinal(a, b))
        Select Case LCase(ReadNodeAttrNameValue(pnode, "operator", VariantType.String))
            Case "<>", "!=", "ne" : Return c <> 0
            Case ">", "gt" : Return c > 0
            Case "<", "lt" : Return c < 0
            Case ">=", "ge" : Return c >= 0
            Case "<=", "le" : Return c <= 0
            ' InStr returns the start position when the value is empty, so an empty value makes
            ' "in" true and "notin" false.
            Case "in" : Return InStr(1, a, b) > 0
            Case "notin" : Return InStr(1, a, b) = 0
            ' A missing or unknown operator means equality.
            Case Else : Return c = 0
        End Select
    End Function

    ' <if source=".." operator=".." value=".."> children, or <then>..</then><else>..</else>.
    Private Function tagIF(ByVal pnode As XmlNode) As Boolean
        ' The then or else child is chosen by the condition.
        Dim xBranch As XmlNode = pnode.SelectSingleNode(If(IsCondition(pnode), "then", "else"))
        If xBranch IsNot Nothing Then
            RunChildren(xBranch)
        ElseIf IsCondition(pnode) Then
            RunChildren(pnode, "else")
        End If
        Return True
    End Function

    ' <for name="i" from="1" to="10" step="1"> sets variable i on each pass; <exitfor/> ends it.
    Private Function tagFor(ByVal pnode As XmlNode) As Boolean
        Dim sName As String = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        Dim dFrom As Double = Val(TagInScriptValue(ReadNodeAttrNameValue(pnode, "from", VariantType.String)))
        Dim dTo As Double = Val(TagInScriptValue(ReadNodeAttrNameValue(pnode, "to", VariantType.String)))
        Dim sStep As String = TagInScriptValue(ReadNodeAttrNameValue(pnode, "step", VariantType.String))
        ' A missing or zero step becomes 1, since Val("") is 0. For example, from 1 to 10 step 2
        ' gives 1, 3, 5, 7, 9.
        Dim dStep As Double = If(Val(sStep) = 0, 1, Val(sStep))
        ' Cleared before and after the loop, so an exitfor inside this loop does not end an outer
        ' for; m_IsExitModule stays set for the enclosing function.
        m_isExitFor = False
        ' The bounds are read once. A to below from with a positive step runs no passes.
        For d As Double = dFrom To dTo Step dStep
            ' The counter is stored as text, such as "1" or "3".
            SetVarLists(sName, CStr(d), VariantType.String)
            RunChildren(pnode)
            If m_isExitFor Or m_IsExitModule Then Exit For
        Next
        m_isExitFor = False
        Return True
    End Function

    ' <loop name="n" source=".." operator=".." value=".."> repeats while the condition (if given) holds,
    ' until <exitloop/>; n counts passes from 1.
    Private Function tagLoop(ByVal pnode As XmlNode) As Boolean
        Dim sName As String = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        ' The condition applies only when a source attribute is present. Without it, the loop runs
        ' until exitloop or a module exit.
        Dim IsCond As Boolean = pnode.Attributes.GetNamedItem("source") IsNot Nothing
        Dim iPass As Integer = 0
        m_IsExitLoop = False
        Do While Not m_IsExitLoop And Not m_IsExitModule
            If IsCond AndAlso Not IsCondition(pnode) Then Exit Do
            iPass += 1
            ' The pass number is set before the children run, so the first pass sees "1".
            SetVarLists(sName, CStr(iPass), VariantType.String)
            RunChildren(pnode)
        Loop
        ' Cleared so that an exitloop does not also stop an enclosing loop.
        m_IsExitLoop = False
        Return True
    End Function

    ' Runs the function element that xPath selects; its <return name=".."> tags leave results in variables.
    Private Function tagFunction(ByVal xPath As String) As Boolean
        Dim xn As XmlNode = m_Dom.SelectSingleNode(xPath)
        If xn Is Nothing Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        RunChildren(xn)
        ' Cleared after the children, so an exit inside the function ends only the function and
        ' not its caller.
        m_IsExitModule = False
        Return True
    End Function

    ' name(arg,...): sets the variables named by //function[@id='name']/@params from the arguments, then runs it.
    Private Function tagCallFunc(ByVal strCall As String) As Boolean
        ' For example, "login(a,{v:b})" gives the name "login" and the arguments "a" and "{v:b}".
        ' Without "(", the whole text is the name and no variables are set.
        Dim iPos As Integer = InStr(strCall, "("), sName As String = Trim(strCall), arArgs() As String = {}
        If iPos > 0 Then
            sName = Trim(Left(strCall, iPos - 1))
            ' Arguments are split on every comma, so an argument cannot contain one.
            arArgs = Split(Mid(strCall, iPos + 1, InStrRev(strCall, ")") - iPos - 1), ",")
        End If
        Dim sPath As String = "//function[@id='" & sName & "']"
        Dim arNames() As String = Split(ReadNodeAttrNameValue(m_Dom.SelectSingleNode(sPath), "params", VariantType.String), ",")
        ' Only as many variables as both lists allow are set; extra arguments or params are
        ' ignored. Each argument is substituted before its variable is set.
        For i As Integer = 0 To Math.Min(arNames.Length, arArgs.Length) - 1
            SetVarLists(Trim(arNames(i)), TagInScriptValue(arArgs(i)), VariantType.String)
        Next
        Return tagFunction(sPath)
    End Function
#End Region

#Region "Navigate and lists"
    ' name="x" gives "x=value"; the value is the first non-blank child, encoded by encodetype if given.
    Private Function tagNaviParam(ByVal pnode As XmlNode) As String
        Dim sName As String = ReadNodeAttrNameValue(pnode, "name", VariantType.String)
        Dim sValue As String = tagParam(pnode)
        Dim sEnc As String = ReadNodeAttrNameValue(pnode, "encodetype", VariantType.String)
        If sEnc <> "" Then sValue = CStr(EncodingString(m_fSign, m_EncModuleName, sEnc, sValue))
        ' For example, name "id" with the value "abc" gives "id=abc", and an empty name gives the
        ' value alone. The value is encoded only when encodetype is given.
        Return If(sName = "", sValue, sName & "=" & sValue)
    End Function

    ' The first positive code of the navigate node's pagecheck children, else 0.
    Private Function tagNaiPageCheck(ByVal pItem As XmlNode) As Integer
        Dim iRet As Integer
        For Each xn As XmlNode In pItem.SelectNodes("pagecheck")
            iRet = tagPageCheck(xn)
            ' Zero and negative codes are passed over, so the first positive code wins.
            If iRet > 0 Then Return iRet
        Next
        Return 0
    End Function

    ' <createdataset name="set" columns="a,b"> or <col>a</col> children: a new empty set in ScrapDataStore,
    ' made current for adddatarow.
    Private Function tagCreateDataSet(ByVal xPath As String) As Boolean
        Dim xn As XmlNode = m_Dom.SelectSingleNode(xPath)
        If xn Is Nothing Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        Dim sName As String = TagInScriptValue(ReadNodeAttrNameValue(xn, "name", VariantType.String))
        Dim arCols As New List(Of String)
        ' Columns from the attribute are split on commas without trimming, and col children are
        ' appended after them, so both forms can be used together.
        If ReadNodeAttrNameValue(xn, "columns", VariantType.String) <> "" Then arCols.AddRange(Split(ReadNodeAttrNameValue(xn, "columns", VariantType.String), ","))
        For Each xc As XmlNode In xn.SelectNodes("col")
            arCols.Add(Trim(xc.InnerText))
        Next
        ' The new set becomes current, so later adddatarow tags fill it.
        m_smDataSet = New smDataSet With {.ColumnName = arCols.ToArray, .ColumnCount = arCols.Count}
        ' A set with the same name is removed first, which leaves the new set empty.
        If ScrapLst.ScrapDataStore.GetSet(sName) IsNot Nothing Then ScrapLst.ScrapDataStore.Remove(sName)
        ScrapLst.ScrapDataStore.AddSet(m_smDataSet, sName)
        Return True
    End Function

    ' Sets the public fields of a list item from child elements of the same name (any case); other children run.
    Private Sub FillListItem(ByVal pItem As Object, ByVal pnode As XmlNode)
        Dim fi As Reflection.FieldInfo, sValue As String
        If IsWorkStop Then OnErrorHandle(900, "", "")
        For Each xn As XmlNode In pnode.ChildNodes
            ' Only elements not named "key" are matched to fields, so Key is never set from the
            ' script. Text nodes and unmatched elements go to _RunNodeType instead.
            fi = If(xn.NodeType = XmlNodeType.Element And xn.Name <> "key", pItem.GetType.GetField(xn.Name, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance), Nothing)
            If fi Is Nothing Then _RunNodeType(xn) : Continue For
            sValue = ReadScrapValue(xn)
            ' The field type decides the conversion. Double goes through String2MoneyData and
            ' Integer through Val, so "12abc" gives 12. Integer is tested before the Date name
            ' test.
            If fi.FieldType Is GetType(Double) Then
                fi.SetValue(pItem, String2MoneyData(sValue))
            ElseIf fi.FieldType Is GetType(Integer) Then
                fi.SetValue(pItem, CInt(Val(sValue)))
            ElseIf fi.Name.EndsWith("Date") Then
                ' Fields whose declared name ends in "Date" get "-" and "." turned into "/", so
                ' yyyy-mm-dd becomes yyyy/mm/dd.
                fi.SetValue(pItem, Replace(Replace(sValue, "-", "/"), ".", "/"))
            Else
                fi.SetValue(pItem, HanLeft(sValue, 48))
            End If
            ' The stored value is also set as a variable under the element name, so later children
            ' can read it, such as {v:tradedate}.
            SetVarLists(xn.Name, CStr(fi.GetValue(pItem)), VariantType.String)
        Next
    End Sub

    ' <addaccountlists><accountno>..</accountno><accountname/><accounttype/><remainmoney/><etc1/><etc2/>
    Private Function tagAddAccountLists(ByVal pnode As XmlNode) As Boolean
        Dim cTmp As New cAccountList
        FillListItem(cTmp, pnode)
        ' The key is set after filling, so it always follows the list size: account1, account2,
        ' and so on.
        cTmp.Key = "account" & CStr(ScrapLst.AccountLists.Count + 1)
        ScrapLst.AccountLists.Add(cTmp.Key, cTmp)
        Return True
    End Function

    ' <addapprovelists> children named as cApproveList fields (tradedate, tradenumber, trademoney, ...).
    Private Function tagAddApproveLists(ByVal pnode As XmlNode) As Boolean
        ' Owner and card fields are filled from ScrapLst first; children with the same names
        ' override them.
        Dim cTmp As New cApproveList With {.User_Name = ScrapLst.Owner4, .User_SID = ScrapLst.Owner1, .OrganName = ScrapLst.Account5, .CardNo = ScrapLst.Account1}
        FillListItem(cTmp, pnode)
        cTmp.Key = "approve" & CStr(ScrapLst.ApproveLists.Count + 1)
        ScrapLst.ApproveLists.Add(cTmp.Key, cTmp)
        Return True
    End Function

    ' <addaccountbalance><balance>..</balance></addaccountbalance>: the account's balance (Account7).
    Private Function tagAddAccountBalance(ByVal pnode As XmlNode) As Boolean
        For Each xn As XmlNode In pnode.ChildNodes
            If xn.Name = "balance" Then ScrapLst.Account7 = String2MoneyData(ReadScrapValue(xn)) Else _RunNodeType(xn)
        Next
        Return True
    End Function

    ' <loadarrayvalue name="row" start="&lt;tr&gt;" end="&lt;/tr&gt;">source</loadarrayvalue>: every text between
    ' start and end in the source (default the response) becomes variable row1..rowN, row_count = N.
    Private Function tagLoadArrayValue(ByVal xPath As String) As Integer
        Dim xn As XmlNode = m_Dom.SelectSingleNode(xPath)
        If xn Is Nothing Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        Dim sName As String = ReadNodeAttrNameValue(xn, "name", VariantType.String)
        ' Empty inner text means the current response is used.
        Dim sSource As String = If(xn.InnerText.Trim = "", m_Connect.ResponseString, TagInScriptValue(xn.InnerText))
        ' Cleared so that only this call's matches are numbered. Variables left by an earlier,
        ' longer call, such as row4, stay defined.
        m_ArrayLists.Clear()
        FindText(sSource, TagInScriptValue(ReadNodeAttrNameValue(xn, "start", VariantType.String)), TagInScriptValue(ReadNodeAttrNameValue(xn, "end", VariantType.String)), 0, m_ArrayLists)
        ' For example, three matches for the name "row" give row1..row3, and row_count is "3".
        For i As Integer = 0 To m_ArrayLists.Count - 1
            SetVarLists(sName & CStr(i + 1), m_ArrayLists(i), VariantType.String)
        Next
        SetVarLists(sName & "_count", CStr(m_ArrayLists.Count), VariantType.String)
        Return 0
    End Function

    ' <loadsystem name="x">hostname|localip|macaddress</loadsystem>
    Private Function tagLoadSystem(ByVal pnode As XmlNode) As Boolean
        Dim sValue As String
        Select Case LCase(Trim(pnode.InnerText))
            Case "hostname" : sValue = m_PC.getHostName
            Case "macaddress" : sValue = m_PC.getMacAddress
            ' Any other text, including empty text, gives the local IP.
            Case Else : sValue = m_PC.getLocalIP
        End Select
        Return SetVarLists(ReadNodeAttrNameValue(pnode, "name", VariantType.String), sValue, VariantType.String)
    End Function
#End Region

#Region "Encryption and keypads"
    Private Function SignModule() As Object
        ' When the module is a cDelfino, it is also held in frmDelWin, whose Handles clause routes
        ' its OnStatus events to frmDelWin_OnStatus.
        If TypeOf m_fSign Is cDelfino Then frmDelWin = m_fSign
        Return m_fSign
    End Function

    ' <encparam name="var" type="fn">value</encparam>: the security module's fn applied to value, into var.
    Private Function tagEncParam(ByVal pnode As XmlNode) As Boolean
        Dim sCipher As String = "", sErr As String = ""
        Dim iRet As Integer = SignValue(SignModule, m_EncModuleName, ReadNodeAttrNameValue(pnode, "type", VariantType.String), TagInScriptValue(pnode.InnerText), sCipher, sErr)
        ' A non-zero code from SignValue is reported with the module's error text and "encparam"
        ' as the context.
        If iRet <> 0 Then OnErrorHandle(iRet, sErr, "encparam")
        Return SetVarLists(ReadNodeAttrNameValue(pnode, "name", VariantType.String), sCipher, VariantType.String)
    End Function

    ' The node xPath selects, as encparam, giving the cipher text.
    Private Function tagEncCall(ByVal xPath As String) As String
        Dim xn As XmlNode = m_Dom.SelectSingleNode(xPath), sCipher As String = "", sErr As String = ""
        If xn Is Nothing Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        Dim iRet As Integer = SignValue(SignModule, m_EncModuleName, ReadNodeAttrNameValue(xn, "type", VariantType.String), TagInScriptValue(xn.InnerText), sCipher, sErr)
        ' The same check as in tagEncParam, with the XPath as the context.
        If iRet <> 0 Then OnErrorHandle(iRet, sErr, xPath)
        Return sCipher
    End Function

    ' <encryptrsa name="var"><param>modulus</param><param>exponent</param><param>text</param></encryptrsa> through frmRSA.
    Private Function tagEncryptRSA(ByVal pnode As XmlNode) As Boolean
        Dim arParam() As String = ReadTagParamsValue(pnode.ChildNodes)
        ' Indexes 1..3 are read, so fewer parameters raise error 1005.
        If UBound(arParam) < 3 Then OnErrorHandle(1005, "", "encryptrsa")
        Dim sOwner As String = ""
        ' Event handlers may fill in the name of an open form to own the dialog.
        RaiseEvent getParentName(sOwner)
        dlgRSA = New frmRSA With {.RSAEncryptMod = arParam(1), .RSAEncryptExponent = arParam(2), .RSAInput = arParam(3)}
        Dim pOwner As Form = If(sOwner = "", Nothing, Application.OpenForms(sOwner))
        ' With no owner found, the dialog is shown modally without an owner.
        If pOwner Is Nothing Then dlgRSA.ShowDialog() Else ShowRSADialog(pOwner)
        ' An empty result, as when the dialog closes without a value, raises 1006.
        If dlgRSA.RSAValue = "" Then OnErrorHandle(1006, "", "encryptrsa")
        Return SetVarLists(ReadNodeAttrNameValue(pnode, "name", VariantType.String), dlgRSA.RSAValue, VariantType.String)
    End Function

    Private Sub ShowRSADialog(ByRef pOwn As Form)
        ' When called off the owner's UI thread, this re-invokes itself on that thread, so
        ' ShowDialog runs on the thread that owns pOwn.
        If pOwn.InvokeRequired Then pOwn.Invoke(New CBShowRSADialog(AddressOf ShowRSADialog), pOwn) Else dlgRSA.ShowDialog(pOwn)
    End Sub

    ' <aes key=".." iv="..">text</aes>: Base64 of AES-CBC (PKCS7) over the UTF-8 text; key and iv are UTF-8 text.
    Private Function tagGetAESValue(ByVal xPath As String) As String
        Dim xn As XmlNode = m_Dom.SelectSingleNode(xPath)
        If xn Is Nothing Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        Using aes As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            ' The UTF-8 byte count must be a valid AES key size (16, 24 or 32 bytes), and the IV
            ' must be 16 bytes, or the setter throws. Sixteen ASCII characters give AES-128, while
            ' non-ASCII characters take more than one byte each.
            aes.Key = Text.Encoding.UTF8.GetBytes(TagInScriptValue(ReadNodeAttrNameValue(xn, "key", VariantType.String)))
            aes.IV = Text.Encoding.UTF8.GetBytes(TagInScriptValue(ReadNodeAttrNameValue(xn, "iv", VariantType.String)))
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(TagInScriptValue(xn.InnerText))
            Return Convert.ToBase64String(aes.CreateEncryptor.TransformFinalBlock(b, 0, b.Length))
        End Using
    End Function

    ' <keypad><key char="1">code</key>...</keypad>: the on-screen keypad's code for each character.
    Private Function tagLoadKeypadImage(ByVal xPath As String) As Boolean
        ' Cleared so that only this keypad's keys apply. A repeated char overwrites the earlier
        ' one, and codes are substituted when loaded.
        m_KBDArrays.Clear()
        For Each xn As XmlNode In m_Dom.SelectNodes(xPath & "/key")
            Dim k As New KEYPADPACK With {.sKey = ReadNodeAttrNameValue(xn, "char", VariantType.String), .sValue = TagInScriptValue(xn.InnerText)}
            m_KBDArrays(k.sKey) = k
        Next
        Return True
    End Function

    ' Text typed on the loaded keypad: each character's code joined by split (default ",").
    Private Function KeypadCodes(ByVal sText As String, ByVal sSplit As String) As String
        Dim arCodes As New List(Of String)
        For Each c As Char In sText
            ' A character missing from the keypad raises 1005.
            If Not m_KBDArrays.ContainsKey(c) Then OnErrorHandle(1005, "[" & c & "] keypad", "")
            arCodes.Add(m_KBDArrays(c).sValue)
        Next
        ' For example, a keypad mapping 1 to "a1" and 2 to "b2" turns the text "12" with an empty
        ' split into "a1,b2". Empty text gives "".
        Return String.Join(If(sSplit = "", ",", sSplit), arCodes)
    End Function

    ' <gete2ekeypad name="var" split=",">text</gete2ekeypad>
    Private Function tagGetE2EKeyPad(ByVal pnode As XmlNode) As Boolean
        Return SetVarLists(ReadNodeAttrNameValue(pnode, "name", VariantType.String), KeypadCodes(TagInScriptValue(pnode.InnerText), ReadNodeAttrNameValue(pnode, "split", VariantType.String)), VariantType.String)
    End Function

    Private Function tagGetE2EValue(ByVal xPath As String) As String
        Dim xn As XmlNode = m_Dom.SelectSingleNode(xPath)
        If xn Is Nothing Then OnErrorHandle(1002, "[" & xPath & "]가 잘못 되었습니다.", "")
        ' Returns the same codes as gete2ekeypad, without storing them in a variable.
        Return KeypadCodes(TagInScriptValue(xn.InnerText), ReadNodeAttrNameValue(xn, "split", VariantType.String))
    End Function
#End Region

End Class
