' Provides text cleanup helpers for scraped markup and money values, plus a dispatcher that maps a
' lowercase function name and a 1-based parameter array onto parser, converter and sign-encoding
' calls. ReadParserValue first loads the text into the supplied parser, then picks one branch by
' name and returns that single call's result as an Object. The cleanup routines chain together:
' comments are stripped before tags, and tags after character replacement. The sign-encoding
' branches read the module-level sign fields, so those must be set before such names are
' dispatched.
Option Explicit On

Imports velraTra
Imports TalbeRix

Module mdPar
    '3.4에서 수정항목
    '1. ReadParserValue - Conversions.ToString(ConvertCharKey(.. 추가
    '             ReadParserValue의 [Replace] 함수 - () 제거
    Private pPar As cTxtParser
    ''' <summary>
    ''' Shared with every SignEncodingString branch of ReadParserValue together with parSignName;
    ''' both are read as they stand at the moment of the call.
    ''' </summary>
    Public parSignModule As Object
    Public parSignName As String

   
    ''' <summary>
    ''' Removes CRLF pairs first, then lone CR, tab and null characters; a bare LF is kept, so "a"
    ''' &amp; vbLf &amp; "b" comes back unchanged.
    ''' </summary>
    Public Function StringValueCheck(ByVal strValue As String) As String
        Dim vReturn As String

        vReturn = Replace(strValue, vbCrLf, "")
        vReturn = Replace(vReturn, vbCr, "")
        vReturn = Replace(vReturn, vbTab, "")
        StringValueCheck = Replace(vReturn, vbNullChar, "")
    End Function
    ''' <summary>
    ''' Comments go first because RemoveTag cuts from "&lt;" to the next "&gt;", and a comment
    ''' holding "&gt;" inside it would otherwise leave its tail behind; what remains is parsed by
    ''' InvalidMoneyData.
    ''' </summary>
    Public Function String2MoneyData(ByVal strValue) As Double
        Dim strText As String

        strText = RemoveComments(strValue)
        strText = RemoveTag(strText)
        String2MoneyData = InvalidMoneyData(strText)
    End Function
    ''' <summary>
    ''' Lets parameters name control characters as words, e.g. "vbtab" becomes a tab and both
    ''' "vbcrlf" and "vbenter" become CRLF; any other key, such as "|", is returned unchanged.
    ''' </summary>
    Public Function ConvertCharKey(ByVal strKey As String)
        Select Case strKey
            Case "vbcomma"
                ConvertCharKey = ","

            Case "vbcr"
                ConvertCharKey = vbCr

            Case "vbcrlf"
                ConvertCharKey = vbCrLf

            Case "vbenter"
                ConvertCharKey = vbCrLf

            Case "vblf"
                ConvertCharKey = vbLf

            Case "vbnull"
                ConvertCharKey = vbNullChar

            Case "vbnullchar"
                ConvertCharKey = vbNullChar

            Case "vbtab"
                ConvertCharKey = vbTab

            Case Else
                ConvertCharKey = strKey
        End Select
    End Function
    ''' <summary>
    ''' vParam is read from index 1 upward, so element 0 is never used; each branch takes as many
    ''' elements as its call needs, and a missing element raises an index error.
    ''' </summary>
    Public Function ReadParserValue(ByRef pPar As cTxtParser, ByRef pCvt As cConvertString, _
                                ByRef strText As String, ByVal strFName As String, _
                                ByRef vParam As Object) As Object
        ' Set before any branch so that parser methods which take no text argument work on this
        ' text; getbundlevalue also passes strText explicitly, while gettextbundlevalue passes
        ' vParam(1) instead.
        pPar.Source = strText
        Select Case LCase(strFName)
            Case "base64decode"
                ReadParserValue = pCvt.DecodingString(vParam(1), "base64decode")

            Case "base64encode"
                ReadParserValue = pCvt.EncodeString(vParam(1).ToString, "base64encode")

            Case "binaryencode"
                ReadParserValue = pCvt.BinaryEncode(vParam(1).ToString, vParam(2))

            Case "escapeurl"
                ' The name "escapeurl" is sent with the mode "escapeurl1", and "escapeurl2" keeps
                ' its own mode.
                ReadParserValue = pCvt.EncodeString(vParam(1).ToString, "escapeurl1")

            Case "escapeurl2"
                ReadParserValue = pCvt.EncodeString(vParam(1).ToString, "escapeurl2")

            Case "encodeuricomponent"
                ReadParserValue = pCvt.EncodeString(vParam(1).ToString, LCase(strFName))

            Case "full2halfstring"
                ReadParserValue = Full2HalfString(vParam(1), VbStrConv.Narrow)

            Case "getattrvalue"
                ReadParserValue = pPar.GetAttrValue(vParam(1).ToString, vParam(2).ToString, vParam(3))

            Case "getbundlevalue"
                ReadParserValue = pPar.GetParamTypeValue(strText, vParam(1), vParam(2), ConvertCharKey(vParam(3)), ConvertCharKey(vParam(4)))

            Case "getfunctionstring"
                ' The upper bound of the parameter array selects the defaults: with bound 1 the
                ' open and close marks are "{" and "}", with bound 2 only the close is "}", and
                ' the start value is 0 unless a fourth parameter exists.
                Select Case UBound(CType(vParam, Array))
                    Case 1 '1개의 Parameter Array
                        ReadParserValue = pPar.GetFunctionString(vParam(1), "{", "}", 0)

                    Case 2 '2개의 Parameter Array
                        ReadParserValue = pPar.GetFunctionString(vParam(1), vParam(2), "}", 0)

                    Case 3
                        ReadParserValue = pPar.GetFunctionString(vParam(1), vParam(2), ConvertCharKey(vParam(3)), 0)

                    Case Else
                        ReadParserValue = pPar.GetFunctionString(vParam(1), vParam(2), ConvertCharKey(vParam(3)), vParam(4))
                End Select

            Case "getinputvalue"
                ReadParserValue = pPar.GetInputValue(vParam(1))

            Case "getinputnamevalue"
                ReadParserValue = pPar.GetInputNamedValue(vParam(1), vParam(2), vParam(3))

            Case "getinputnumbervalue"
                ReadParserValue = pPar.GetInputNumberValue(vParam(1))

            Case "getinvaliddata"
                ReadParserValue = pPar.InvalidData(vParam(1))

            Case "getinvalidmoneydata"
                ReadParserValue = InvalidMoneyData(vParam(1))

            Case "getkeytdvalue"
                ReadParserValue = pPar.GetKeyTDValue(vParam(1), vParam(2), vParam(3))

            Case "getkeytagvalue"
                ReadParserValue = pPar.GetTextValue(vParam(1), vParam(2), vParam(3))

            Case "getlinevalue"
                ' The converted delimiter is written back into the caller's array, so that array
                ' holds the real character after this call.
                vParam(2) = ConvertCharKey(vParam(2))
                ReadParserValue = pPar.GetLineValue(vParam(1), vParam(2))

            Case "getmoneydata"
                ReadParserValue = String2MoneyData(vParam(1))

            Case "getnextinputnamevalue"
                ReadParserValue = pPar.GetNextInputNamedValue(vParam(1), vParam(2))

            Case "getoptioninstringvalue"
                ReadParserValue = pPar.GetOptionInStrValue(vParam(1), vParam(2), vParam(3), vParam(4))

            Case "getoptionselectedvalue"
                ReadParserValue = pPar.GetOptionSelectedValue(vParam(1))

            Case "getoptionvalue"
                ReadParserValue = pPar.GetOptionValue(vParam(1), vParam(2))

            Case "getparamvalue"
                ReadParserValue = pPar.GetParamValue(vParam(1), vParam(2), vParam(3))

            Case "getpositiontext"
                ReadParserValue = pPar.GetPositionText(vParam(1), vParam(2))

            Case "getscriptvalue"
                ReadParserValue = pPar.GetScriptValue(vParam(1), vParam(2), vParam(3))

            Case "gettagattrvalue"
                ReadParserValue = pPar.GetTagAttrValue(vParam(1), vParam(2), vParam(3), "'")

            Case "gettagcount"
                ' Val turns a non-numeric count into 0 before CInt, so this branch returns 0
                ' rather than raising an error.
                ReadParserValue = CInt(Val(pPar.TagCount(vParam(1), vParam(2))))

            Case "gettagidsource"
                ReadParserValue = pPar.GetTagIDSource(vParam(1), vParam(2))

            Case "gettaginstringsource"
                ReadParserValue = pPar.GetTagInStringSource(vParam(1), vParam(2), vParam(3))

            Case "gettagsource"
                ReadParserValue = pPar.GetTagSource(vParam(1), vParam(2))

            Case "gettagvalue"
                ReadParserValue = pPar.GetTagValue(vParam(1), vParam(2), vParam(3))

            Case "gettextarrayvalue"
                ReadParserValue = pPar.GetTextArrayValue(vParam(1), vParam(2), vParam(3), ConvertCharKey(vParam(4)), ConvertCharKey(vParam(5)))

            Case "gettextattrvalue"
                ' "&amp;" is unescaped after extraction.
                ReadParserValue = Replace(pPar.GetTextAttrValue(vParam(1), vParam(2), vParam(3), vParam(4)), "&amp;", "&")

            Case "gettextbundlevalue"
                ' Same parser call as getbundlevalue, but it reads from vParam(1) rather than from
                ' strText.
                ReadParserValue = pPar.GetParamTypeValue(vParam(1), vParam(2), vParam(3), ConvertCharKey(vParam(4)), ConvertCharKey(vParam(5)))

            Case "gettextkeyusertagvalue"
                ReadParserValue = pPar.GetTextKeyUserTagValue(vParam(1), vParam(2), vParam(3), vParam(4), vParam(5))

            Case "gettexttagvalue"
                ReadParserValue = pPar.GetTextTagValue(vParam(1), vParam(2), vParam(3), vParam(4))

            Case "gettextvalue"
                ReadParserValue = pPar.GetTextValue(vParam(1), vParam(2), vParam(3))

            Case "gettexttagcount"
                ReadParserValue = pPar.TextTagCount(vParam(1), vParam(2))

            Case "getstringkeyrange"
                ReadParserValue = pPar.GetStringKeyRange(vParam(1), vParam(2), vParam(3))

            Case "gettextrange"
                ReadParserValue = pPar.GetTextRange(vParam(1), vParam(2), vParam(3), vParam(4))

            Case "gettextarraypositionvalue"
                ReadParserValue = pPar.GetTextArrayPositionValue(vParam(1), vParam(2), vParam(3))

            Case "gettextscriptvalue"
                ReadParserValue = pPar.GetTextScriptValue(vParam(1), vParam(2), vParam(3), ConvertCharKey(vParam(4)))

            Case "gettextusertagvalue"
                ReadParserValue = pPar.GetTextUserTagValue(vParam(1), vParam(2), vParam(3), vParam(4))

            Case "getusertagvalue"
                ' Alias of gettextusertagvalue, just as getkeytagvalue above is an alias of
                ' gettextvalue.
                ReadParserValue = pPar.GetTextUserTagValue(vParam(1), vParam(2), vParam(3), vParam(4))

            Case "hanstringvalue"
                ReadParserValue = HanLeft(vParam(1), vParam(2))

            Case "ini60urlencode"
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                     "ini60urlencode", vParam(1))

            Case "instr"
                ReadParserValue = InStr(vParam(1), vParam(2), vParam(3))

            Case "invaliddata"
                ReadParserValue = InvalidData(vParam(1))

            Case "invaliddata2"
                ReadParserValue = pPar.InvalidData2(vParam(1))

            Case "position"
                ReadParserValue = pPar.Position(vParam(1), vParam(2), vParam(3))

            Case "readurlinfo"
                ' Any second parameter other than exactly "host" falls through to the path.
                If vParam(2) = "host" Then
                    ReadParserValue = GetHost(vParam(1))
                Else
                    ReadParserValue = GetPath(vParam(1))
                End If

            Case "removecomments"
                ReadParserValue = RemoveComments(vParam(1))

            Case "replace"
                ' An empty source or an empty search text returns "" rather than the source.
                If vParam(1) = "" Then
                    ReadParserValue = ""
                    Exit Function
                End If
                If vParam(2) = "" Then
                    ReadParserValue = ""
                    Exit Function
                End If
                ' Both the search and the replacement pass through ConvertCharKey, so vParam(2) =
                ' "vbcrlf" with vParam(3) = "" strips line breaks.
                ReadParserValue = Replace(vParam(1), ConvertCharKey(vParam(2)), ConvertCharKey(vParam(3)))

            Case "sggenciphersymkey"
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                    "sggenciphersymkey", vParam(1))

            Case "sgencryptdata"
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                    "sgencryptdata", vParam(1))

            Case "split"
                Dim i
                i = Split(vParam(1), vParam(2))
                ' vParam(3) is a zero-based index into the pieces; splitting "a|b|c" on "|" with
                ' index 1 gives "b", and an index past the last piece raises an error.
                ReadParserValue = i(vParam(3))

            Case "trustnbase64encode"
                ' Shares the "trustnencode" mode with the trustnencode branch, and the UTF variant
                ' below shares "trustnencodeutf8".
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                     "trustnencode", vParam(1))

            Case "trustnbase64encodeutf"
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                     "trustnencodeutf8", vParam(1))

            Case "trustnencode"
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                     "trustnencode", vParam(1))

            Case "trustnencodeutf8"
                ReadParserValue = SignEncodingString(parSignModule, parSignName, _
                                                     "trustnencodeutf8", vParam(1))

            Case "urldecode"
                ReadParserValue = pCvt.DecodeString(vParam(1))

            Case "urlencode"
                ReadParserValue = pCvt.EncodeString(vParam(1), "urlencode")

            Case Else
                ' For an unknown name, a message box names the function, and a fixed marker string
                ' is returned so callers can tell it from real data.
                MsgBox("[" & strFName & "] 함수가 정의되어 있지 않습니다. ")
                ReadParserValue = "~!@#$%^&*()_+|"

        End Select

    End Function
    ''' <summary>
    ''' Strips separators, currency signs, spaces, quotes and line breaks, then parses with Val;
    ''' "1,234원" becomes "1234" and then 1234, and empty text gives 0.
    ''' </summary>
    Public Function InvalidMoneyData(ByVal strValue As String) As Double
        Dim strText As String

        strText = Replace(strValue, ",", "")
        strText = Replace(strText, "원", "")
        strText = Replace(strText, "\", "")
        strText = Replace(strText, "$", "")
        ' "&nbsp" and ";" are removed separately, so "&nbsp;" disappears whole.
        strText = Replace(strText, "&nbsp", "")
        strText = Replace(strText, "￦", "")
        strText = Replace(strText, " ", "")
        strText = Replace(strText, ";", "")
        strText = Replace(strText, vbCrLf, "")
        strText = Replace(strText, vbCr, "")
        strText = Replace(strText, vbLf, "")
        strText = Replace(strText, Chr(34), "")

        InvalidMoneyData = Val(strText)
    End Function
    ''' <summary>
    ''' Removes comments, whitespace (including the full-width space) and line breaks, maps ASCII
    ''' and full-width commas to "_" and apostrophes to "-", and removes tags last.
    ''' </summary>
    Public Function InvalidData(ByVal strValue As String) As String
        Dim strText As String

        strText = RemoveComments(strValue)
        strText = Replace(strText, "&nbsp;", "")
        strText = Replace(strText, vbNullChar, "")
        strText = Replace(strText, vbTab, "")
        strText = Replace(strText, vbCrLf, "")
        strText = Replace(strText, vbCr, "")
        strText = Replace(strText, vbLf, "")
        strText = Replace(strText, " ", "")
        strText = Replace(strText, "　", "") '2바이트문자로 변환하여야 함
        strText = Replace(strText, ",", "_")
        strText = Replace(strText, "，", "_")
        strText = Replace(strText, "'", "-")
        strText = Replace(strText, "＇", "-")
        ' Tags still match after spaces are gone, because only the "<" and ">" positions matter;
        ' "<td class=x>" becomes "<tdclass=x>" and is removed.
        InvalidData = RemoveTag(strText)
    End Function
    ''' <summary>
    ''' Rows are taken from the last index down and removed as they go, which keeps the lower
    ''' indices valid. They are then appended back with fresh keys "R1", "R2" and so on. Rows A, B,
    ''' C end up as C, B, A keyed R1 to R3. The result is always True.
    ''' </summary>
    Public Function ReverseDataRow(ByRef pDataSet As smDataSet) As Boolean
        Dim nRowCount As Integer, nCnt As Integer
        Dim TmpSet As New smDataSet
        Dim RowData() As String

        nRowCount = pDataSet.RowCount
        ' The column and split settings are copied first so the temporary set stores rows in the
        ' same layout as the source.
        TmpSet.ColumnName = pDataSet.ColumnName
        TmpSet.ColumnCount = pDataSet.ColumnCount
        TmpSet.SplitColumnKey = pDataSet.SplitColumnKey
        TmpSet.SplitRowKey = pDataSet.SplitRowKey

        For nCnt = nRowCount - 1 To 0 Step -1
            RowData = pDataSet.Item(nCnt)
            TmpSet.AddRow(RowData, "R" & Format(TmpSet.RowCount + 1, ""))
            pDataSet.Remove(nCnt)
        Next

        nRowCount = TmpSet.RowCount
        For nCnt = 0 To nRowCount - 1
            RowData = TmpSet(nCnt)
            pDataSet.AddRow(RowData, "R" & Format(pDataSet.RowCount + 1, ""))
        Next

        TmpSet = Nothing
        ReverseDataRow = True
    End Function
    ''' <summary>
    ''' Uses the same steps as ReverseDataRow: rows are reversed in place and renumbered from "R1".
    ''' </summary>
    Public Function ReverseTradeLists(ByRef pDataSet As smDataSet) As Boolean
        Dim nRowCount As Integer, nCnt As Integer
        Dim TmpSet As New smDataSet
        Dim RowData() As String

        nRowCount = pDataSet.RowCount
        TmpSet.ColumnName = pDataSet.ColumnName
        TmpSet.ColumnCount = pDataSet.ColumnCount
        TmpSet.SplitColumnKey = pDataSet.SplitColumnKey
        TmpSet.SplitRowKey = pDataSet.SplitRowKey

        For nCnt = nRowCount - 1 To 0 Step -1
            RowData = pDataSet.Item(nCnt)
            TmpSet.AddRow(RowData, "R" & Format(TmpSet.RowCount + 1, ""))
            pDataSet.Remove(nCnt)
        Next

        nRowCount = TmpSet.RowCount
        For nCnt = 0 To nRowCount - 1
            RowData = TmpSet(nCnt)
            pDataSet.AddRow(RowData, "R" & Format(pDataSet.RowCount + 1, ""))
        Next

        TmpSet = Nothing
        ReverseTradeLists = True
    End Function
    ''' <summary>
    ''' Uses the same steps as ReverseDataRow: rows are reversed in place and renumbered from "R1".
    ''' </summary>
    Public Function ReverseApproveLists(ByRef pDataSet As smDataSet) As Boolean
        Dim nRowCount As Integer, nCnt As Integer
        Dim TmpSet As New smDataSet
        Dim RowData() As String

        nRowCount = pDataSet.RowCount
        TmpSet.ColumnName = pDataSet.ColumnName
        TmpSet.ColumnCount = pDataSet.ColumnCount
        TmpSet.SplitColumnKey = pDataSet.SplitColumnKey
        TmpSet.SplitRowKey = pDataSet.SplitRowKey

        For nCnt = nRowCount - 1 To 0 Step -1
            RowData = pDataSet.Item(nCnt)
            TmpSet.AddRow(RowData, "R" & Format(TmpSet.RowCount + 1, ""))
            pDataSet.Remove(nCnt)
        Next

        nRowCount = TmpSet.RowCount
        For nCnt = 0 To nRowCount - 1
            RowData = TmpSet(nCnt)
            pDataSet.AddRow(RowData, "R" & Format(pDataSet.RowCount + 1, ""))
        Next

        TmpSet = Nothing
        ReverseApproveLists = True
    End Function
    ''' <summary>
    ''' Repeatedly takes the first "&lt;" and the next "&gt;" after it, removes every copy of that
    ''' exact span, and restarts from the beginning; "a&lt;b&gt;c&lt;b&gt;d" loses both "&lt;b&gt;"
    ''' spans in one pass and becomes "acd".
    ''' </summary>
    Private Function RemoveTag(ByVal strString As String) As String
        Dim sPtr As Integer, ePtr As Integer, remString As String 'sPtr And ePtr is Position of Searching "<" and ">"
        Dim nPtrPosition As Integer, nReplaceString As String 'nPtr Naviagates entire string. nReplaceString is string to replace. ex) <Tag....>
        Dim strTmpString As String

        nPtrPosition = 1
        strTmpString = strString

        Do While InStr(nPtrPosition, strTmpString, "<") <> 0
            nPtrPosition = InStr(nPtrPosition, strTmpString, "<")
            ePtr = InStr(nPtrPosition + 1, strTmpString, ">")

            ' A "<" with no ">" after it ends the loop, so text such as "x < 5" and everything
            ' after it stays as it is.
            If ePtr > 0 And nPtrPosition > 0 Then
                nReplaceString = Mid(strTmpString, nPtrPosition, (ePtr - nPtrPosition) + 1)
            Else
                Exit Do
            End If

            strTmpString = Replace(strTmpString, nReplaceString, "")
            nPtrPosition = 1
        Loop

        RemoveTag = strTmpString
    End Function
    Private Function RemoveComments(ByVal strValue As String) As String
        Dim ePtr As Integer
        Dim sPtr As Integer
        Dim remString As String
        Dim strTmpString As String

        strTmpString = strValue
        While InStr(1, strTmpString, "<!--") > 0 ':default search start from 1 
            ' The last opener is taken, so the "-->" found after it closes that comment and not an
            ' earlier one.
            sPtr = InStrRev(strTmpString, "<!--")
            If sPtr <= 0 Then Exit While
            ePtr = InStr(sPtr, strTmpString, "-->")
            If ePtr <= 0 Then Exit While
            ' The length adds 3 to cover the whole "-->"; in "a<!--x-->b", sPtr is 2 and ePtr is
            ' 7, so 8 characters "<!--x-->" are cut and "ab" remains.
            remString = Mid(strTmpString, sPtr, (ePtr - sPtr) + 3)
            ' Replace removes every identical copy at once; if the last opener has no closer, the
            ' loop stops and earlier comments are kept.
            strTmpString = Replace(strTmpString, remString, "")
        End While

        RemoveComments = strTmpString

    End Function

End Module
