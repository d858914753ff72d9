' Evaluates the script language's reserved functions and the helpers they lean on.
' ReservedFunction splits a call such as name(arg1,arg2) into a name and comma-separated
' arguments, substitutes stored smfuncN results from FLists, and dispatches on the lowercased name
' to string, arithmetic, date, response-header, registry and script-variable operations, returning
' each result as text. ExtractScript and FindStartPos pick the innermost tagged {x:...} block out
' of a script line, and the ReadNode helpers read attribute and element text from XML script nodes
' with typed defaults. The handlers at the end record success, error or status on ScrapLst and
' raise the class's events so listeners see the final state.
Imports System.Security.AccessControl
Imports tordaBex.smConnector
Imports velraTra.ScrapSheet
Imports TalbeRix

Partial Public Class Navigater : Implements System.IDisposable


    ''' <summary>
    ''' Returns an empty string when the script has no '('. An unknown function name also returns
    ''' empty, because iRet starts as "" and no Case assigns it.
    ''' </summary>
    Private Function ReservedFunction(ByVal strScript As String) As String
        Dim iPos As Integer, strFuncName As String, strFuncParam As String, strSBuff As String
        Dim aryStrBuff As String()
        Dim iRet As String = ""
        strSBuff = ""
        ' The raw call text is stored before any parsing, so m_CurrentStep holds this call even
        ' when the method returns early.
        m_CurrentStep = strScript

        iPos = InStr(1, strScript, "(")

        If iPos = 0 Then
            ReservedFunction = ""
            Return ReservedFunction
        End If
        strFuncName = Left(strScript, iPos - 1)
        ' The arguments run from just after the first '(' to just before the last ')', so nested
        ' parentheses stay inside the argument text; for example, left(abc,2) gives the name left
        ' and the argument text abc,2.
        strFuncParam = Mid(strScript, iPos + 1, InStrRev(strScript, ")") - iPos - 1)

        ' The split is on every comma with no quoting, so no argument can itself hold a comma.
        ' Spaces are not trimmed, so add(1, 2) passes " 2", which Val still reads as 2.
        aryStrBuff = Split(strFuncParam, ",")
        For i As Integer = 0 To aryStrBuff.Length - 1
            strSBuff = aryStrBuff(i)
            ' The countdown matters: with keys up to smfunc12, replacing smfunc1 first would turn
            ' smfunc12 into the value of smfunc1 followed by a 2.
            For j As Integer = FLists.Count - 1 To 0 Step -1
                ' "smfuncN" placeholders inside an argument are replaced by the stored values,
                ' trying keys smfunc(Count-1) down to smfunc0 in that order. Each FLists key must
                ' follow this numbering.
                If InStr(1, strSBuff, "smfunc" & j.ToString) > 0 Then
                    strSBuff = Replace(strSBuff, "smfunc" & j.ToString, FLists("smfunc" & j.ToString).FuncValue)
                End If
            Next j
            aryStrBuff(i) = strSBuff
        Next i
        strSBuff = ""

        '함수명은 무조건 Lcase 로 변환하여야 함.
        Select Case LCase(strFuncName)
            ' Val reads only the leading number and gives 0 for text without one, so add(12abc,3)
            ' yields 15. The Double result is stored as text.
            Case "add"
                iRet = Val(aryStrBuff(0)) + Val(aryStrBuff(1))
            Case "amp"
                iRet = "&"
            Case "asc"
                iRet = Asc(aryStrBuff(0))
            Case "cdate"
                ' Both the date and the format argument must be non-empty, or the result is empty.
                ' The format goes through DateFormatChange before use.
                If aryStrBuff(0) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(1) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                aryStrBuff(1) = DateFormatChange(aryStrBuff(1))

                iRet = Format(CDate2(aryStrBuff(0)), aryStrBuff(1))
            Case "checkappstate"
                strSBuff = aryStrBuff(0)
                ' Returns the matched keyword itself when it appears anywhere in the argument, and
                ' empty otherwise.
                If InStr(1, strSBuff, "취소") > 0 Then
                    iRet = "취소"
                Else
                    iRet = ""
                End If
            Case "checkapptype"
                strSBuff = aryStrBuff(0)
                ' The keywords are tested in the order shown and the first match wins. Two
                ' keywords lead to each non-default label, and text that matches none gets the
                ' last label.
                If InStr(1, strSBuff, "현금") > 0 Then
                    iRet = "현금서비스"
                ElseIf InStr(1, strSBuff, "서비스") > 0 Then
                    iRet = "현금서비스"
                ElseIf InStr(1, strSBuff, "할부") > 0 Then
                    iRet = "할부"
                ElseIf InStr(1, strSBuff, "분할") > 0 Then
                    iRet = "할부"
                Else
                    iRet = "일시불"
                End If
            Case "checkcustomstatus"
                strSBuff = aryStrBuff(0)
                ' The keywords are tested in order and the first match wins, so text holding two
                ' keywords gets the label of the earlier test.
                If InStr(1, strSBuff, "간이") > 0 Then
                    iRet = "간이"
                ElseIf InStr(1, strSBuff, "폐업") > 0 Then
                    iRet = "휴폐업"
                ElseIf InStr(1, strSBuff, "휴업") > 0 Then
                    iRet = "휴폐업"
                ElseIf InStr(1, strSBuff, "면세") > 0 Then
                    iRet = "면세"
                Else
                    iRet = "공제대상"
                End If
            Case "chr"
                ' The argument is a character code written as text and converted implicitly, so
                ' chr(65) gives A.
                iRet = Chr(aryStrBuff(0))
            Case "chrw"
                iRet = ChrW(aryStrBuff(0))
            Case "dateadd"
                ' The arguments are expected in the order interval, amount, date, format. Argument
                ' 3 is indexed directly, so all four must be present.
                aryStrBuff(3) = DateFormatChange(aryStrBuff(3))
                iRet = Format(DateAdd(aryStrBuff(0).ToString, CDbl(aryStrBuff(1)), CDate2(aryStrBuff(2))), aryStrBuff(3))
            Case "datediff"
                ' Returns the count of whole intervals between the second and third arguments as
                ' text. The count is negative when the third argument is earlier.
                iRet = DateDiff(aryStrBuff(0), CDate2(aryStrBuff(1)), CDate2(aryStrBuff(2)))
            Case "dateserial"
                aryStrBuff(3) = DateFormatChange(aryStrBuff(3))
                ' dateserial(2009,6,2,YYYYmmDD) gives 20090602. DateSerial rolls over out-of-range
                ' parts, so a month of 13 in 2009 becomes January 2010.
                iRet = Format(DateSerial(CInt(aryStrBuff(0)), CInt(aryStrBuff(1)), CInt(aryStrBuff(2))), aryStrBuff(3))
            Case "divideby"
                ' This is floating-point division, so a zero or non-numeric divisor does not
                ' throw. The result is returned as text.
                iRet = Val(aryStrBuff(0)) / Val(aryStrBuff(1))
            Case "format"
                ' An empty format applies no style, and the value comes back as its plain text.
                If aryStrBuff(1) = "" Then
                    iRet = Format(aryStrBuff(0), "")
                Else
                    aryStrBuff(1) = DateFormatChange(aryStrBuff(1))
                    iRet = Format(aryStrBuff(0), aryStrBuff(1))
                End If
            Case "getday"
                iRet = Microsoft.VisualBasic.Day(CDate2(aryStrBuff(0)))
            Case "getheadervalue"
                ' The argument count chooses the two delimiter arguments passed to
                ' m_Connect.GetResponseHeader. One argument gets "=" and CRLF, two get ":" and the
                ' converted second argument, and three get both converted arguments. Split always
                ' returns at least one element, so only four or more arguments reach Case Else.
                Select Case aryStrBuff.Length
                    Case 1
                        iRet = m_Connect.GetResponseHeader(aryStrBuff(0), "=", vbCrLf)
                    Case 2
                        iRet = m_Connect.GetResponseHeader(aryStrBuff(0), ":", ConvertCharKey(aryStrBuff(1)))
                    Case 3
                        iRet = m_Connect.GetResponseHeader(aryStrBuff(0), ConvertCharKey(aryStrBuff(1)), ConvertCharKey(aryStrBuff(2)))
                    Case Else
                        iRet = ""
                End Select
            Case "getmonth"
                iRet = Month(CDate2(aryStrBuff(0)))
            Case "getsessionid"
                ' Uses the same header lookup with "=" and ";" as the fixed delimiters.
                iRet = m_Connect.GetResponseHeader(aryStrBuff(0), "=", ";")
            Case "getyear"
                iRet = Year(CDate2(aryStrBuff(0)))
            Case "instr"
                ' A start position of 0 returns empty before InStr is reached, and so does an
                ' empty source or search string. Otherwise the result is the 1-based position, or
                ' 0 when the text is not found.
                If CDbl(aryStrBuff(0)) = 0 Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(1) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(2) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                iRet = InStr(CInt(aryStrBuff(0)), aryStrBuff(1), aryStrBuff(2))
            Case "int"
                ' Empty text gives "0". CInt rounds half to even, so int(2.5) gives 2 and int(3.5)
                ' gives 4.
                If aryStrBuff(0) = "" Then
                    ReservedFunction = "0"
                    Return ReservedFunction
                End If
                iRet = Format(CInt(aryStrBuff(0)), "")
            Case "lcase"
                iRet = LCase(aryStrBuff(0))
            Case "left"
                If CDbl(aryStrBuff(1)) = 0 Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(0) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                iRet = Left(aryStrBuff(0), CInt(aryStrBuff(1)))
            Case "len"
                If aryStrBuff(0) = "" Then
                    ReservedFunction = "0"
                    Return ReservedFunction
                End If
                iRet = Format(Len(aryStrBuff(0)), "")
            Case "now"
                ' With no argument, the date is in yyyyMMdd form. Any other format is normalised
                ' first.
                If aryStrBuff(0) = "" Then
                    iRet = Format(Now(), "yyyyMMdd")
                Else
                    aryStrBuff(0) = DateFormatChange(aryStrBuff(0))
                    iRet = Format(Now(), aryStrBuff(0))
                End If
            Case "makedate"
                ' Requires a date, a flag and a format. The date is passed to MakeDate as a
                ' culture short-date string, and the flag must be text CBool accepts, such as
                ' True, False or a number.
                If aryStrBuff(0) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(1) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(2) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                aryStrBuff(2) = DateFormatChange(aryStrBuff(2))
                iRet = Format(MakeDate(CDate2(aryStrBuff(0)).ToShortDateString, CBool(aryStrBuff(1))), aryStrBuff(2))
            Case "mid"
                ' A start of 0 or an empty source returns empty. A third argument of 0 means "to
                ' the end", the same as leaving it out; mid(abcdef,2,3) gives bcd and
                ' mid(abcdef,2,0) gives bcdef.
                If CDbl(aryStrBuff(1)) = 0 Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(0) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If UBound(aryStrBuff) = 2 Then
                    If CDbl(aryStrBuff(2)) = 0 Then
                        iRet = Mid(aryStrBuff(0), CInt(aryStrBuff(1)))
                    Else
                        iRet = Mid(aryStrBuff(0), CInt(aryStrBuff(1)), CInt(aryStrBuff(2)))
                    End If
                Else
                    iRet = Mid(aryStrBuff(0), CInt(aryStrBuff(1)))
                End If
            Case "multiply"
                iRet = Val(aryStrBuff(0)) * Val(aryStrBuff(1))
            Case "readinternetoption"
                ' Any arguments are ignored, and the current registry value is returned.
                iRet = InterNetOptionValue(True, 0)
            Case "readvalue"
                iRet = ReadScriptVariable(aryStrBuff(0), False)
            Case "replace"
                ' The source and the search text must be non-empty. Argument 2 is the replacement
                ' and is indexed directly, so three arguments are needed, and both the search and
                ' replacement text go through ConvertCharKey.
                If aryStrBuff(0) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(1) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                iRet = Replace(aryStrBuff(0), ConvertCharKey(aryStrBuff(1)), ConvertCharKey(aryStrBuff(2)))
            Case "right"
                If CDbl(aryStrBuff(1)) = 0 Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                If aryStrBuff(0) = "" Then
                    ReservedFunction = ""
                    Return ReservedFunction
                End If
                iRet = Right(aryStrBuff(0), CInt(aryStrBuff(1)))
            Case "setinternetoption"
                ' Only the second argument is written, and the first is ignored. The value written
                ' is returned.
                iRet = InterNetOptionValue(False, CInt(aryStrBuff(1)))
            Case "string"
                ' The count comes first, then the character, and only the first character of the
                ' second argument is used; string(3,*) gives ***.
                iRet = New String(Chr(Asc(aryStrBuff(1))), CInt(aryStrBuff(0)))
            Case "subtract"
                iRet = Val(aryStrBuff(0)) - Val(aryStrBuff(1))
            Case "trim"
                iRet = Trim(aryStrBuff(0))
            Case "ucase"
                iRet = UCase(aryStrBuff(0))
            Case "val"
                ' Val("12abc") gives 12 and Val("abc") gives 0, returned as text.
                iRet = Val(aryStrBuff(0))
        End Select
        ReservedFunction = iRet
        Return ReservedFunction

    End Function

    ''' <summary>
    ''' Lets scripts write formats in uppercase styles. Each replacement is case-sensitive and hits
    ''' every occurrence: YYYYmmDD becomes yyyyMMdd and hh becomes 24-hour HH. Every lowercase mm
    ''' becomes MM, which .NET reads as month, so mm in the input never means minutes.
    ''' </summary>
    Private Function DateFormatChange(ByVal strFormat As String) As String
        Dim strRet As String
        strRet = strFormat
        If InStr(1, strRet, "YYYY") > 0 Then strRet = Replace(strRet, "YYYY", "yyyy")
        If InStr(1, strRet, "YY") > 0 Then strRet = Replace(strRet, "YY", "yy")
        If InStr(1, strRet, "mm") > 0 Then strRet = Replace(strRet, "mm", "MM")
        If InStr(1, strRet, "DD") > 0 Then strRet = Replace(strRet, "DD", "dd")
        If InStr(1, strRet, "hh") > 0 Then strRet = Replace(strRet, "hh", "HH")
        If InStr(1, strRet, "SS") > 0 Then strRet = Replace(strRet, "SS", "ss")
        DateFormatChange = strRet
    End Function

    ''' <summary>
    ''' Opens the Windows Internet Settings key under the current user with query and set rights. A
    ''' read returns SyncMode5, or 0 when the value is absent because CType turns Nothing into 0. A
    ''' write stores iValue as an integer and echoes it back, and the key is closed on both paths.
    ''' </summary>
    Private Function InterNetOptionValue(ByVal IsRead As Boolean, ByVal iValue As Integer) As Integer
        Dim objReg As Microsoft.Win32.RegistryKey
        Dim iRet As Integer

        objReg = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Internet Settings", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree, System.Security.AccessControl.RegistryRights.QueryValues Or System.Security.AccessControl.RegistryRights.SetValue)

        If IsRead = True Then
            iRet = CType(objReg.GetValue("SyncMode5"), Integer)
        Else
            objReg.SetValue("SyncMode5", iValue)
            iRet = iValue
        End If
        objReg.Close()
        InterNetOptionValue = iRet
    End Function

    ''' <summary>
    ''' Only one module name gets a real install check; every other name, including an empty one,
    ''' reports "ok".
    ''' </summary>
    Private Function encModuleCheck() As String
        Select Case LCase(m_EncModuleName)
            Case "ini70"
                encModuleCheck = Ini70InstallCheck()
            Case Else
                encModuleCheck = "ok"
        End Select
    End Function

    ''' <summary>
    ''' Looks for a fixed agent executable under the Program Files folder and returns "ok" or "not".
    ''' If the folder path contains "(x86)", it tries that folder first and then the same path with
    ''' " (x86)" removed. An empty special-folder path falls back to C:\Program Files.
    ''' </summary>
    Private Function Ini70InstallCheck() As String
        Dim sgmsDir As String, sgmsFName As String, sPrgFile As String

        sgmsDir = "INITECH\SHTTP"
        sgmsFName = "InitechSHTTPTrayAgent.exe"
        sPrgFile = My.Computer.FileSystem.SpecialDirectories.ProgramFiles
        If sPrgFile = "" Then sPrgFile = "C:\Program Files"
        If InStr(1, sPrgFile, "(x86)") > 1 Then
            If My.Computer.FileSystem.FileExists(sPrgFile & "\" & sgmsDir & "\" & sgmsFName) = True Then
                Ini70InstallCheck = "ok"
            Else
                sPrgFile = Replace(sPrgFile, " (x86)", "")
                If My.Computer.FileSystem.FileExists(sPrgFile & "\" & sgmsDir & "\" & sgmsFName) = True Then
                    Ini70InstallCheck = "ok"
                Else
                    Ini70InstallCheck = "not"
                End If
            End If
        Else
            If My.Computer.FileSystem.FileExists(sPrgFile & "\" & sgmsDir & "\" & sgmsFName) = True Then
                Ini70InstallCheck = "ok"
            Else
                Ini70InstallCheck = "not"
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the first complete tagged block, from '{' to '}' inclusive, or empty when there is
    ''' none. The first '}' always closes the innermost block, so "{f:add({v:a},1)}" yields "{v:a}"
    ''' and callers can resolve nested blocks from the inside out.
    ''' </summary>
    Private Function ExtractScript(ByVal strScript As String) As String
        Dim iSPos As Integer, iEdPos As Integer

        '첫번째 '}' 를 찾아서 거꾸로 '{' 을 찾아서 닫는다. 2009-06-02
        iSPos = 1
        Do
            iEdPos = InStr(iSPos, strScript, "}")
            If iEdPos > 0 Then
                iSPos = FindStartPos(strScript, iEdPos)
                If iSPos > 0 Then Exit Do
            Else
                Return ""
            End If
            ' The nearest '{' before this '}' had no known tag, so the search resumes after this
            ' '}'.
            iSPos = iEdPos + 1
            If iSPos > Len(strScript) Then ExtractScript = "" : GoTo ExtractScript_End
        Loop

        ExtractScript = Mid(strScript, iSPos, iEdPos - iSPos + 1)

ExtractScript_End:
    End Function

    ''' <summary>
    ''' Only the nearest '{' at or before iEd is checked, and it counts only if the next two
    ''' characters are one of the listed tag letters plus ':'. A plain '{' in between therefore
    ''' hides an earlier tagged one. When no '{' exists, InStrRev gives 0 and the result is still 0.
    ''' </summary>
    Private Function FindStartPos(ByVal strScript As String, ByVal iEd As Integer) As Integer
        Dim iSPos As Integer, strBuf As String

        iSPos = InStrRev(strScript, "{", iEd)
        strBuf = Mid(strScript, iSPos + 1, 2)
        Select Case strBuf
            Case "f:", "p:", "r:", "s:", "t:", "v:"
                FindStartPos = iSPos
            Case Else
                FindStartPos = 0
        End Select

    End Function

    ''' <summary>
    ''' A missing node or attribute gets the default for the requested kind: False, 0 or "". A
    ''' present attribute is returned as its raw string; only an empty value is replaced by False or
    ''' 0, so a Boolean request can return the text "True".
    ''' </summary>
    Private Function ReadNodeAttrNameValue(ByRef pnode As Xml.XmlNode, ByVal AttrName As String, Optional ByVal iVarType As Microsoft.VisualBasic.VariantType = VariantType.Boolean) As Object
        Dim oNode As Xml.XmlNode, vRet As Object

        If pnode IsNot Nothing Then
            oNode = pnode.Attributes.GetNamedItem(AttrName)
            If oNode IsNot Nothing Then
                vRet = oNode.Value
                Select Case iVarType
                    Case VariantType.Boolean
                        If vRet.ToString = "" Then vRet = False
                    Case VariantType.Long, VariantType.Integer
                        If vRet.ToString = "" Then vRet = 0
                    Case Else
                        vRet = vRet.ToString
                End Select
            Else
                Select Case iVarType
                    Case VariantType.Boolean
                        vRet = False
                    Case VariantType.Long, VariantType.Integer
                        vRet = 0
                    Case Else
                        vRet = ""
                End Select
            End If
        Else
            Select Case iVarType
                Case VariantType.Boolean
                    vRet = False
                Case VariantType.Long, VariantType.Integer
                    vRet = 0
                Case Else
                    vRet = ""
            End Select
        End If
        oNode = Nothing
        Return vRet

    End Function

    ''' <summary>
    ''' Returns "name:=:text" with the text trimmed, so an element whose text is " x " under the
    ''' name Referer gives "Referer:=:x". A missing element or blank text gives empty.
    ''' </summary>
    Private Function ReadNodeHeaderValue(ByRef pNode As Xml.XmlNode, ByVal strHeaderName As String) As String
        Dim tmpNode As Xml.XmlNode
        tmpNode = pNode.SelectSingleNode(strHeaderName)
        If Not tmpNode Is Nothing Then
            If tmpNode.InnerText.Trim <> "" Then
                ReadNodeHeaderValue = strHeaderName & ":=:" & tmpNode.InnerText.Trim
            Else
                ReadNodeHeaderValue = ""
            End If
        Else
            ReadNodeHeaderValue = ""
        End If

    End Function

    ''' <summary>
    ''' Unlike ReadNodeHeaderValue, the inner text is returned untrimmed. A missing element gives
    ''' empty.
    ''' </summary>
    Private Function ReadNodeTypedValue(ByRef pNode As Xml.XmlNode, ByVal tagName As String) As String
        Dim tmpNode As Xml.XmlNode

        tmpNode = pNode.SelectSingleNode(tagName)
        If Not tmpNode Is Nothing Then
            ReadNodeTypedValue = tmpNode.InnerText
        Else
            ReadNodeTypedValue = ""
        End If

    End Function

    ''' <summary>
    ''' The search restarts one character after each hit, so overlapping matches count:
    ''' CharCount("aaa","aa") is 2.
    ''' </summary>
    Private Function CharCount(ByVal strText As String, ByVal strChar As String) As Long
        Dim iStrPos As Integer = 1, iCounts As Integer

        While (True)
            iStrPos = InStr(iStrPos, strText, strChar)
            If iStrPos = 0 Then
                Exit While
            End If
            iCounts += 1
            iStrPos += 1
        End While
        CharCount = iCounts

    End Function

#Region "Connect Class에서 넘어온 Event Handle"
    ''' <summary>
    ''' All ScrapLst fields are set before the event is raised, so OnJobCompleted handlers read the
    ''' final success state and refresh time.
    ''' </summary>
    Private Sub OnSuccessHandle()

        ScrapLst.IsSuccess = True
        ScrapLst.OnErrorNumber = 0
        ScrapLst.OnStatusMessage = ""
        ScrapLst.RefreshDate = Format(Now(), "yyyy-MM-dd HH:mm:ss")
        ScrapLst.RefreshStatus = enmStatus.enm_End
        RaiseEvent OnJobCompleted(ScrapLst.AccountIDX)

    End Sub

    ''' <summary>
    ''' A zero error number changes nothing and returns True. For any other number, the status
    ''' fields are written first and then Err.Raise throws. The stored message, either the given
    ''' text or SetErrorMessage's text, therefore travels with the exception.
    ''' </summary>
    Private Function OnErrorHandle(ByVal iErrNum As Integer, Optional ByVal strMsg As String = "", Optional ByVal strSrc As String = "") As Boolean
        If iErrNum = 0 Then
            OnErrorHandle = True
            Return True
        End If
        ScrapLst.OnErrorNumber = iErrNum
        ScrapLst.OnStatusMessage = IIf(strMsg = "", SetErrorMessage(iErrNum), strMsg).ToString()
        ScrapLst.IsSuccess = False
        ScrapLst.RefreshStatus = enmStatus.enm_Error
        Err.Clear()
        Err.Raise(iErrNum, strSrc, ScrapLst.OnStatusMessage)
        Return False
    End Function

    ''' <summary>
    ''' Builds the text with SetStatusMessage, raises OnScriptMsg for the current account and always
    ''' returns True.
    ''' </summary>
    Private Function OnStatusHandle(ByVal strStep As String, Optional ByVal strSendMsg As String = "") As Boolean
        Dim strMsg As String
        strMsg = SetStatusMessage(strStep, strSendMsg)
        RaiseEvent OnScriptMsg(ScrapLst.AccountIDX, strMsg)
        Return True
    End Function

#End Region

End Class
