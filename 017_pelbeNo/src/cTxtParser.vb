''' <summary>
''' Pulls values out of an HTML or script text kept in m_Source, using only 1-based InStr/Mid
''' position arithmetic and string replacement rather than a document parser. Most members find the
''' (iSkip+1)th occurrence of a key through Position, or TextPosition for a caller-supplied string.
''' They then search forward for a tag, quote or delimiter and return the slice between. Results are
''' often cleaned by InvalidData, getSpaceString or ReplaceSpecialChar. Whole-element extraction
''' grows the match to later closing tags until InnerTagCheck or InnerTextTagCheck finds opening and
''' closing counts equal. Source must be assigned before any method that reads m_Source, and a
''' failed search yields "" rather than an error.
''' </summary>
Friend Class cTxtParser

    ''' <summary>
    ''' Text searched by every method that takes no explicit text argument; only the Source setter
    ''' and RemoveTagSource write it, so RemoveTagSource's removals affect all later m_Source
    ''' lookups.
    ''' </summary>
    Private m_Source As String
    ''' <summary>
    ''' Write-only: callers cannot read the text back, and assigning it again replaces everything
    ''' earlier calls to RemoveTagSource had stripped.
    ''' </summary>
    Friend WriteOnly Property Source() As String
        Set(ByVal value As String)
            m_Source = value
        End Set
    End Property

#Region " Public Function "
    ' Return the Text Value
    ' The Text between </tag> and <tag>
    Friend Function GetKeyTDValue(ByVal strKeyName As String, _
                                  Optional ByVal iSkip As Integer = 0, _
                                  Optional ByVal iTDSkip As Integer = 0) As String
        ' Finds the (iSkip+1)th strKeyName, then the (iTDSkip+1)th "<td" after it, and returns the
        ' text from that "<td" to the next "</td". The opening tag stays in the slice and is
        ' stripped by getSpaceString. For example, iSkip 0 and iTDSkip 1 skip the first cell after
        ' the key and read the second.
        Dim iChkBeforeStart, iStart As Integer
        iStart = 0

        ' find Key Name Value
        iStart = Position(strKeyName, iStart, iSkip)
        If iStart <= 0 Then Return ""

        ' Position starts one past iStart, so counting of cells begins strictly after the start of
        ' the key match.
        iStart = Position("<td", iStart, iTDSkip)
        If iStart <= 0 Then Return ""

        ' find Begin <td> Value
        iStart = InStr(iStart, m_Source, "<td", CompareMethod.Binary)
        If iStart <= 0 Then iStart = InStr(iStart, m_Source, "<TD", CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' end of the value
        iChkBeforeStart = InStr(iStart + 1, m_Source, "</td", CompareMethod.Binary)
        ' The closing search starts one past the opening. Lowercase "</td" is tried first, and
        ' uppercase "</TD" is used only when no lowercase closer follows at all.
        If iChkBeforeStart <= 0 Then iChkBeforeStart = InStr(iStart + 1, m_Source, "</TD", CompareMethod.Binary)
        ' The slice length is close minus open, so the closing tag is excluded. For "<td>5</td>"
        ' at position 1, the close is at 6, Mid(1, 5) is "<td>5", and getSpaceString reduces it to
        ' "5".
        If iChkBeforeStart <= 0 Then Return ""

        ' return value
        Return getSpaceString(Mid(m_Source, iStart, iChkBeforeStart - iStart))
        End Function

    ' Return the Text Value
    Friend Function GetTextKeyUserTagValue(ByVal strText As String, _
                                           ByVal strKeyName As String, _
                                           ByVal strFindTag As String, _
                                           Optional ByVal iSkip As Integer = 0, _
                                           Optional ByVal iTDSkip As Integer = 0) As String
        ' Works like GetKeyTDValue but on caller text strText and for any tag name in strFindTag,
        ' again cleaned by getSpaceString.
        Dim iChkBeforeStart, iBegin, iStart As Integer
        iBegin = 0

        ' find Key Name Value
        iBegin = TextPosition(strText, strKeyName, iBegin, iSkip)
        If iBegin <= 0 Then Return ""

        ' strFindTag is counted here without its "<", so closing tags and plain text that contain
        ' the name also count toward iTDSkip.
        iBegin = TextPosition(strText, strFindTag, iBegin, iTDSkip)
        If iBegin <= 0 Then Return ""

        ' find Begin <strFindTag> Value
        iStart = InStr(iBegin, strText, "<" & strFindTag, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' end of the value
        iChkBeforeStart = InStr(iStart + 1, strText, "</" & strFindTag, CompareMethod.Binary)
        If iChkBeforeStart <= 0 Then Return ""

        ' return value
        Return getSpaceString(Mid(strText, iStart, iChkBeforeStart - iStart))
    End Function

    ''' <summary>
    ''' Slices from the first strStartKey at or after iStart up to, but not including, the next
    ''' strEndKey. The raw slice goes to the ByRef strDecString, and the return is that slice with
    ''' the key and quoting removed. For example, source "x='abc';" plus a line feed, with start
    ''' "x=" and end vbLf, gives strDecString "x='abc';" and returns "abc".
    ''' </summary>
    Friend Function GetEncryptStringINITech(ByRef strDecString As String, ByVal strStartKey As String, ByVal strEndKey As String, _
                                  Optional ByVal iStart As Integer = 1, Optional ByVal strQuotationMark As String = "'") As String
        Dim iLastPos As Integer
        iLastPos = iStart
        iLastPos = InStr(iLastPos, m_Source, strStartKey, CompareMethod.Binary)
        If iLastPos <= 0 Then Return ""

        Dim iEncryptEnd As Integer
        ' The end search begins at the start key's own position, so an end key equal to the start
        ' key matches immediately and yields an empty slice.
        iEncryptEnd = InStr(iLastPos, m_Source, strEndKey, CompareMethod.Binary)
        If iEncryptEnd <= 0 Then Return ""
        strDecString = Mid(m_Source, iLastPos, iEncryptEnd - iLastPos)

        Dim strEncrypt As String
        ' The key-plus-quote forms are removed before the bare key so the opening quote goes with
        ' them; removing the bare key first would leave that quote in the result.
        strEncrypt = Replace(strDecString, strStartKey & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, strStartKey & " " & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, strStartKey, "")
        strEncrypt = Replace(strEncrypt, strQuotationMark & ";", "")
        Return strEncrypt
    End Function

    ''' <summary>
    ''' Same slicing as GetEncryptStringINITech, but aimed at a value assembled by repeated
    ''' "s+='...'" lines. It strips the concatenation syntax, quotes, spaces, a CDATA terminator and
    ''' line breaks, then cuts at the first tab and at a closing script tag. For example, the slice
    ''' "KEY", CRLF, "s+='ab';", CRLF, "s+='cd';" with start key "KEY" becomes "abcd".
    ''' </summary>
    Friend Function GetEncryptStringXecure(ByRef strDecString As String, ByVal strStartKey As String, ByVal strEndKey As String, _
                                  Optional ByVal iStart As Integer = 1, Optional ByVal strQuotationMark As String = "'") As String
        Dim iLastPos As Integer
        iLastPos = iStart
        iLastPos = InStr(iLastPos, m_Source, strStartKey, CompareMethod.Binary)
        If iLastPos <= 0 Then Return ""

        Dim iEncryptEnd As Integer
        iEncryptEnd = InStr(iLastPos, m_Source, strEndKey, CompareMethod.Binary)
        If iEncryptEnd <= 0 Then Return ""
        strDecString = Mid(m_Source, iLastPos, iEncryptEnd - iLastPos)

        Dim strEncrypt As String
        ' The start key is removed first so that no part of it is left to interfere with the "s+="
        ' patterns that follow.
        strEncrypt = Replace(strDecString, strStartKey, "")
        strEncrypt = Replace(strEncrypt, "s+=" & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, "s+=" & strQuotationMark & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, "s += " & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, "s += " & strQuotationMark & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, strQuotationMark & strQuotationMark & ";", "")
        strEncrypt = Replace(strEncrypt, strQuotationMark & ";", "")
        strEncrypt = Replace(strEncrypt, strQuotationMark, "")
        ' All spaces are removed here, including any inside the assembled value itself.
        strEncrypt = Replace(strEncrypt, " ", "")
        strEncrypt = Replace(strEncrypt, "//]]>", "")
        strEncrypt = Replace(strEncrypt, vbCr, "")
        strEncrypt = Replace(strEncrypt, vbLf, "")
        ' Tabs are not removed above, so the first tab left in the text marks where the value
        ' ends.
        If InStr(1, strEncrypt, vbTab) > 0 Then
            strEncrypt = Mid(strEncrypt, 1, InStr(1, strEncrypt, vbTab) - 1)
        End If
        ' Searching from position 3 leaves a closing script tag at the very start of the text in
        ' place instead of cutting the result to nothing.
        If InStr(3, strEncrypt, "</script>") > 0 Then
            strEncrypt = Mid(strEncrypt, 1, InStr(3, strEncrypt, "</script>") - 1)
        End If
        If InStr(3, strEncrypt, "</SCRIPT>") > 0 Then
            strEncrypt = Mid(strEncrypt, 1, InStr(3, strEncrypt, "</SCRIPT>") - 1)
        End If
        Return strEncrypt
    End Function

    ' Get Parameter value
    Friend Function GetParamValue(ByVal strParam As String, ByVal strParamName As String, _
                                  Optional ByVal strSplit As String = ",") As String
        ' Finds strParamName in strParam and takes the text after it up to the next strSplit, or
        ' to the end when there is none. It then drops "=" with its spacing and all double quotes.
        ' For example, text a = "1", b=2 with name "a" slices ' = "1"' and returns 1.
        Dim iStart, iEnd As Integer
        Dim strParamValue, strFindKey As String
        iStart = InStr(1, strParam, strParamName, CompareMethod.Binary)
        If iStart <= 0 Then Return ""
        ' The separator search starts at the name itself, so a separator inside the name would end
        ' the value early.
        iEnd = InStr(iStart, strParam, strSplit, CompareMethod.Binary)
        If iEnd <= 0 Then
            strParamValue = Mid(strParam, iStart + Len(strParamName))
        Else
            strParamValue = Mid(strParam, iStart + Len(strParamName), iEnd - (iStart + Len(strParamName)))
        End If
        strFindKey = strParamName & strParamValue

        ' The spaced forms are replaced before the bare "=", so that surrounding spaces go with
        ' the sign instead of staying in the value.
        strParamValue = Replace(strParamValue, " = ", "")
        strParamValue = Replace(strParamValue, " =", "")
        strParamValue = Replace(strParamValue, "= ", "")
        strParamValue = Replace(strParamValue, "=", "")
        strParamValue = Replace(strParamValue, """", "")
        strParam = Replace(strParam, strFindKey, "")
        Return strParamValue
    End Function

    ' Get string range 
    Friend Function GetStringKeyRange(ByVal strStartKey As String, _
                                      Optional ByVal strEndKey As String = "", _
                                      Optional ByVal iSkip As Integer = 0) As String
        ' Returns the text between the (iSkip+1)th strStartKey and the next strEndKey, with both
        ' keys excluded. When strEndKey is empty, it returns everything after the start key. For
        ' example, "a[x]b" with "[" and "]" gives start 2 and end 4, and Mid(3, 4-2-1) is "x".
        Dim iStart, iEnd As Integer

        iStart = Me.Position(strStartKey, 0, iSkip)

        ' if iStart is not positive, the key is not found - return empty
        If iStart <= 0 Then Return ""

        ' The end search begins after the whole start key, so a start key that contains the end
        ' key cannot end its own range.
        If strEndKey <> "" Then
            iEnd = InStr(iStart + Len(strStartKey), m_Source, strEndKey, CompareMethod.Binary)
            ' if iEnd is not positive, the key is not found - return empty
            If iEnd <= 0 Then Return ""
            Return Mid(m_Source, iStart + Len(strStartKey), iEnd - iStart - Len(strStartKey))
        Else
            Return Mid(m_Source, iStart + Len(strStartKey))
        End If
    End Function

    ''' <summary>
    ''' Comments are removed before tags because InvalidData cuts each span from a "&lt;" to the
    ''' next "&gt;". A "&gt;" inside a comment would otherwise leave the comment's tail in the
    ''' result.
    ''' </summary>
    Friend Function InvalidData2(ByVal strValue As String) As String
        Dim strTemp As String
        ' remove comments
        strTemp = RemoveComments(strValue)
        ' remove html tags
        InvalidData2 = InvalidData(strTemp)
    End Function

    ' Return the Text UserTag Value
    Friend Function GetTextUserTagValue(ByVal strKeyName As String, ByVal strFindTag As String, _
                                          Optional ByVal iSkip As Integer = 0, _
                                          Optional ByVal iTDSkip As Integer = 0) As String
        ' Like GetTextValue but for any tag name. The result goes through InvalidData, which,
        ' unlike getSpaceString, also removes inner spaces, so "1 000" comes back as "1000".
        Dim iChkBeforeStart, iStart As Integer
        iStart = 0

        ' find Key Name Value
        iStart = Me.Position(strKeyName, iStart, iSkip)
        If iStart <= 0 Then Return ""

        iStart = Me.Position("<" & strFindTag, iStart, iTDSkip)
        If iStart <= 0 Then Return ""

        ' find Begin <tag> Value
        iStart = InStr(iStart, m_Source, "<" & strFindTag, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' end of the value
        iChkBeforeStart = InStr(iStart + 1, m_Source, "</" & strFindTag, CompareMethod.Binary)
        If iChkBeforeStart <= 0 Then Return ""

        ' return value
        GetTextUserTagValue = InvalidData(Mid(m_Source, iStart, iChkBeforeStart - iStart))
    End Function

    ' Return the value of given text
    Friend Function GetTextArrayPositionValue(ByVal strText As String, ByVal strSep As String, ByVal iIndex As Integer) As String
        ' Splits strText on strSep and returns the trimmed element at zero-based iIndex, or ""
        ' when the index is past the last element. For example, "a, b ,c" with "," and index 1
        ' gives "b".
        Dim vData() As String

        vData = Split(strText, strSep)

        ' Return Nothing
        If UBound(vData) < iIndex Then
            Return ""
        End If

        Return Trim("" & vData(iIndex))
    End Function

    Friend Function GetTextArrayValue(ByVal strText As String, ByVal strKeyName As String, _
                             ByVal iIndex As Integer, _
                             Optional ByVal strClosing As String = vbCrLf, _
                             Optional ByVal strSplitKey As String = ",") As String
        ' The list starts right after strKeyName and runs to the next strClosing, which defaults
        ' to CRLF. It is split on strSplitKey, and the trimmed element at iIndex is returned. For
        ' example, "opt: 1, 2, 3" followed by CRLF, with key "opt:" and index 2, gives "3".
        Dim iNext, iChkStart, iStart As Integer
        Dim vData() As String
        iStart = 1

        ' find Key Name Value
        iNext = InStr(iStart, strText, strKeyName, CompareMethod.Binary)
        If iNext <= 0 Then Return ""

        ' The closing search starts at the key's first character, so a closing string contained in
        ' the key would end the list before it begins.
        iChkStart = InStr(iNext, strText, strClosing, CompareMethod.Binary)
        If iChkStart <= 0 Then Return ""


        Dim strOpt As String

        ' The length subtracts the key end from the closing position, excluding both the key and
        ' the closing string.
        strOpt = Mid(strText, iNext + Len(strKeyName), iChkStart - (iNext + Len(strKeyName)))
        vData = Split(strOpt, strSplitKey)

        ' Return Nothing
        If iIndex > UBound(vData) Then
            Return ""
        End If

        Return Trim(vData(iIndex))
    End Function

    Friend Function GetParamTypeValue(ByVal strText As String, ByVal strParamName As String, _
                               Optional ByVal iSkip As Integer = 0, _
                               Optional ByVal strStartPar As String = "=", _
                               Optional ByVal strEndPar As String = "&") As String
        ' Reads a query-string style value. For example, "a=1&b=2" with name "b" finds the name at
        ' 5, "=" at 6 and no "&" after it, so the end is 8, and Mid(7, 1) gives "2". The name is
        ' matched as a substring, so "b" would also match inside "ab=".
        Dim iStart, iEnd As Integer
        iStart = TextPosition(strText, strParamName, 0, iSkip)
        If iStart <= 0 Then Return ""
        ' The marker search begins right after the name. The value runs to the
        ' next strEndPar, or to the end of strText when there is none.
        iStart = iStart + Len(strParamName)
        iStart = InStr(iStart, strText, strStartPar, CompareMethod.Binary)
        If iStart <= 0 Then Return ""
        iEnd = InStr(iStart + 1, strText, strEndPar, CompareMethod.Binary)
        If iEnd <= 0 Then iEnd = Len(strText) + 1
        Return Mid(strText, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Remove Tag of my Source
    Friend Function RemoveTagSource(ByVal strTagName As String) As Boolean
        ' Each pass takes the first complete block for strTagName from GetTagSource and removes
        ' it. Replace removes every identical copy of that block at once. The loop ends when the
        ' name no longer appears or no closed block can be found, and the function returns True in
        ' both cases.
        Dim strTag As String

        ' The loop condition looks for the bare name, not "<" plus the name, so plain text
        ' containing the name keeps the loop going until GetTagSource returns "".
        Do While InStr(1, m_Source, strTagName, CompareMethod.Binary) >= 1
            strTag = GetTagSource(strTagName)
            If strTag = "" Then Exit Do
            ' m_Source is rewritten here, so all positions computed before this call are no longer
            ' valid.
            m_Source = Replace(m_Source, strTag, "")
        Loop
        Return True
    End Function

    ' Return the input script value of the string
    Friend Function GetTextScriptValue(ByVal strText As String, ByVal strFindString As String, _
                                Optional ByVal iSkip As Integer = 0, _
                                Optional ByVal strQuotationMark As String = "'") As String
        ' Finds the (iSkip+1)th strFindString in strText and returns the text between the next two
        ' strQuotationMark characters. For example, "var id = 'abc';" with "id" gives "abc".
        Dim iEnd, iStart As Integer

        ' get source position
        iStart = TextPosition(strText, strFindString, 0, iSkip)
        If iStart <= 0 Then Return ""

        ' The quote search starts one past the match, so a quote that is the match's own first
        ' character is not taken as the opening quote.
        iStart = InStr(iStart + 1, strText, strQuotationMark, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart + 1, strText, strQuotationMark, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        GetTextScriptValue = Mid(strText, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Return the input specified index of tag string
    Friend Function GetTagInStringSource(ByVal strTagName As String, ByVal strFind As String, _
                                Optional ByVal iSkip As Integer = 0) As String
        ' Walks tag blocks from index iSkip through TagCount-1 and returns the first whose text
        ' contains strFind. If none contains it, the last block examined is returned, and "" comes
        ' back only when iSkip is at or past the count.
        Dim iPos As Integer
        Dim strSource As String = ""

        ' TagCount matches "<" plus the name as a prefix, so a shorter name also counts longer
        ' tags that start with it.
        iPos = Me.TagCount(strTagName)
        ' GetTagSource indexes from 0 by way of Position, so loop index i addresses the (i+1)th
        ' opening tag.
        For i As Integer = iSkip To iPos - 1
            strSource = Me.GetTagSource(strTagName, i)

            If InStr(1, strSource, strFind, CompareMethod.Binary) >= 1 Then
                Exit For
            End If
        Next

        Return strSource

    End Function

    Friend Function GetFunctionString(ByVal strFuncName As String, _
                                      Optional ByVal strSParenthesis As String = "{", _
                                      Optional ByVal strEParenthesis As String = "}", _
                                      Optional ByVal iSkip As Integer = 0) As String
        ' Returns the text from the strFuncName match through its matching closing bracket,
        ' inclusive. For example, "f(){a{b}c}" gives the whole string, because EndStringPosition
        ' skips the inner pair.
        Dim iStart, iEnd As Integer

        ' get source position
        iStart = Me.Position(strFuncName, 0, iSkip)
        If iStart <= 0 Then Return ""

        iEnd = EndStringPosition(strSParenthesis, strEParenthesis, iStart)  ' ending tag position
        If iEnd <= 0 Then Return ""
        Return Mid(m_Source, iStart, iEnd - iStart + 1)
    End Function

    ' Return the position of the matching end key
    Private Function EndStringPosition(ByVal strFKey As String, ByVal strEKey As String, ByVal iStart As Integer) As Integer
        ' Pairs brackets by advancing together. It takes the first opener after iStart and the
        ' first closer after that. While the span between them holds another opener, it moves to
        ' the next opener and the next closer and checks again. In "{a{b}c}", the first span
        ' "{a{b}" holds an opener at 3, so the closer moves from 5 to 7, and the span "{b}c}" has
        ' none, giving 7.
        Dim iFKeyPos, iEKeyPos As Integer
        Dim strChk As String

        ' The search begins one past iStart, so an opener sitting exactly at the function-name
        ' match is not used.
        iFKeyPos = InStr(iStart + 1, m_Source, strFKey, CompareMethod.Binary)
        If iFKeyPos = 0 Then Return 0

        iEKeyPos = InStr(iFKeyPos, m_Source, strEKey, CompareMethod.Binary)
        strChk = Mid(m_Source, iFKeyPos, iEKeyPos - iFKeyPos + 1)

        ' skip the inner blocks
        Do While InStr(2, strChk, strFKey, CompareMethod.Binary) > 0
            ' The opener is only used to rebuild the span to check; the returned closer advances
            ' one occurrence per nested opener found.
            iFKeyPos = InStr(iFKeyPos + 1, m_Source, strFKey, CompareMethod.Binary)
            If iFKeyPos = 0 Then Exit Do
            iEKeyPos = InStr(iEKeyPos + 1, m_Source, strEKey, CompareMethod.Binary)
            If iEKeyPos = 0 Then Exit Do
            strChk = Mid(m_Source, iFKeyPos, iEKeyPos - iFKeyPos + 1)
        Loop
        Return iEKeyPos
    End Function

    Friend Function GetEncryptStringPlus(ByRef strDecString As String, ByVal strStartKey As String, ByVal strEndKey As String, _
                                  Optional ByVal iStart As Integer = 1, Optional ByVal strQuotationMark As String = "'") As String
        ' Same slicing and cleanup as GetEncryptStringXecure, minus the doubled-quote removals and
        ' the tab cut. Tabs therefore stay in this result.
        Dim iLastPos As Integer
        iLastPos = iStart
        iLastPos = InStr(iLastPos, m_Source, strStartKey, CompareMethod.Binary)
        If iLastPos <= 0 Then Return ""

        Dim iEncryptEnd As Integer
        iEncryptEnd = InStr(iLastPos, m_Source, strEndKey, CompareMethod.Binary)
        If iEncryptEnd <= 0 Then Return ""
        strDecString = Mid(m_Source, iLastPos, iEncryptEnd - iLastPos)

        Dim strEncrypt As String
        strEncrypt = Replace(strDecString, strStartKey, "")
        strEncrypt = Replace(strEncrypt, "s+=" & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, "s += " & strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, strQuotationMark & strQuotationMark & ";", "")
        strEncrypt = Replace(strEncrypt, strQuotationMark & ";", "")
        strEncrypt = Replace(strEncrypt, strQuotationMark, "")
        strEncrypt = Replace(strEncrypt, " ", "")
        strEncrypt = Replace(strEncrypt, "//]]>", "")
        strEncrypt = Replace(strEncrypt, vbCr, "")
        strEncrypt = Replace(strEncrypt, vbLf, "")
        If InStr(3, strEncrypt, "</script>") > 0 Then
            strEncrypt = Mid(strEncrypt, 1, InStr(3, strEncrypt, "</script>") - 1)
        End If
        If InStr(3, strEncrypt, "</SCRIPT>") > 0 Then
            strEncrypt = Mid(strEncrypt, 1, InStr(3, strEncrypt, "</SCRIPT>") - 1)
        End If
        Return strEncrypt
    End Function

    ''' <summary>
    ''' Finds the next "var s =" at or after iStartPos and returns the text between the next two
    ''' strQuotationMark characters. Negative starts return "" here. InStr needs a start of 1 or
    ''' more.
    ''' </summary>
    Friend Function GetEncryptString(ByRef iStartPos As Integer, Optional ByVal strQuotationMark As String = "'") As String
        If iStartPos < 0 Then Return ""
        Dim iStart, iLastPos As Integer

        ' get source position
        iStart = InStr(iStartPos, m_Source, "var s =", CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' get source position
        iStart = InStr(iStart, m_Source, strQuotationMark, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' get source position
        iStart = iStart + 1
        iLastPos = InStr(iStart, m_Source, strQuotationMark, CompareMethod.Binary)
        If iLastPos <= 0 Then Return ""

        ' iStartPos moves to the closing quote so repeated calls walk successive declarations. For
        ' "var s = 'a'; var s = 'b';" starting at 1, the quotes are at 9 and 11, and the call
        ' returns Mid(10, 1), which is "a", leaving 11. The next call returns "b".
        iStartPos = iLastPos
        Return GetPositionText(iStart, iLastPos)
    End Function

    ' Get input specified index value
    Friend Function GetScriptValue(ByVal strFindString As String, _
                              Optional ByVal iSkip As Integer = 0, _
                              Optional ByVal strQuotationMark As String = "'") As String
        ' Same quote extraction as GetTextScriptValue, but over m_Source with Position counting
        ' the occurrences.
        Dim iEnd, iStart As Integer

        ' get source position
        iStart = Me.Position(strFindString, 0, iSkip)
        If iStart <= 0 Then Return ""

        iStart = InStr(iStart + 1, m_Source, strQuotationMark, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart + 1, m_Source, strQuotationMark, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        GetScriptValue = Mid(m_Source, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Return the Text Value
    Friend Function GetTextRange(ByVal strSource As String, ByVal strStartKey As String, _
                                            Optional ByVal strEndKey As String = "", _
                                            Optional ByVal iSkip As Integer = 0) As String
        ' The caller-text counterpart of GetStringKeyRange: the text after the (iSkip+1)th
        ' strStartKey up to strEndKey, or to the end when strEndKey is empty.
        Dim iStart, iEnd As Integer
        iStart = Me.TextPosition(strSource, strStartKey, 0, iSkip)
        If iStart <= 0 Then Return ""

        If strEndKey <> "" Then
            iEnd = InStr(iStart + Len(strStartKey), strSource, strEndKey, CompareMethod.Binary)
            If iEnd <= 0 Then Return ""

            Return Mid(strSource, iStart + Len(strStartKey), iEnd - iStart - Len(strStartKey))
        Else
            Return Mid(strSource, iStart + Len(strStartKey))
        End If
    End Function

    ' Remove the inner Tag
    Friend Function RemoveInnerTag(ByVal strValue As String) As String
        ' Repeatedly removes the first "<...>" span and searches again from position 1, until no
        ' "<" remains or an unclosed "<" is reached; that "<" and the text after it are kept. For
        ' example, "<b>x</b>" becomes "x</b>" and then "x".
        Dim iTagStart, iTagEnd As Integer
        Dim strTemp As String

        strTemp = strValue
        iTagStart = InStr(1, strValue, "<", CompareMethod.Binary)

        Do While iTagStart > 0
            iTagEnd = InStr(iTagStart, strTemp, ">", CompareMethod.Binary)
            If iTagEnd <= 0 Then Exit Do
            ' Replace removes every identical copy of the current tag at once, so repeated tags
            ' cost one pass.
            strTemp = Replace(strTemp, Mid(strTemp, iTagStart, iTagEnd - iTagStart + 1), "")
            iTagStart = InStr(1, strTemp, "<", CompareMethod.Binary)
        Loop
        RemoveInnerTag = strTemp
    End Function

    ' Find string before end 
    Friend Function FindFullValue(ByVal strPartionValue As String, ByVal strKey As String) As String
        ' Returns the whole strKey-delimited token that contains strPartionValue. For example,
        ' source id="abc123" with fragment "c12" and key " finds the fragment at 7, the quote
        ' before it at 4 and the one after at 11, giving abc123.
        Dim iStart, iEnd As Integer

        iStart = InStr(1, m_Source, strPartionValue, CompareMethod.Binary)
        If iStart <= 0 Then Return ""
        ' InStrRev starts at the fragment's first character, so if the fragment begins with strKey
        ' that same position is used as the opening delimiter.
        iStart = InStrRev(m_Source, strKey, iStart, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart + 1, m_Source, strKey, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        FindFullValue = Mid(m_Source, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Return the one line value
    Friend Function GetLineValue(ByVal strKey As String, _
                Optional ByVal strLineKey As String = vbCrLf) As String
        ' Returns the whole line containing the first strKey, excluding its line breaks. A key on
        ' the first line of the source, with no break before it, or on a last line with no break
        ' after it, yields "".
        Dim iStart, iEnd As Integer

        iStart = InStr(1, m_Source, strKey, CompareMethod.Binary)
        If iStart <= 0 Then Return ""
        ' The backward search starts at the key position, so the break found is the one that
        ' begins the key's line.
        iStart = InStrRev(m_Source, strLineKey, iStart, CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart + 1, m_Source, strLineKey, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        GetLineValue = Mid(m_Source, iStart + Len(strLineKey), iEnd - iStart - Len(strLineKey))
    End Function

    ' Return the input count of tag
    Friend Function TagCount(ByVal strTagName As String, Optional ByVal iStart As Integer = 0) As Integer
        ' Counts "<" plus strTagName occurrences after position iStart, including longer tag names
        ' that begin with it. For example, "<td><td>" counts 2 for "td".
        Dim pos, iCount As Integer
        pos = iStart

        Do
            If InStr(pos + 1, m_Source, "<" & strTagName, CompareMethod.Binary) > 0 Then
                iCount = iCount + 1
            End If
            pos = InStr(pos + 1, m_Source, "<" & strTagName, CompareMethod.Binary)
        Loop While pos > 0
        TagCount = iCount
    End Function

    ' Return positon of text
    Friend Function Position(ByVal strSeek As String, _
                            Optional ByVal iStart As Integer = 0, _
                            Optional ByVal iSkip As Integer = 0) As Integer
        ' Returns the (iSkip+1)th occurrence of strSeek after position iStart when that many
        ' follow. Each search starts one past the previous hit. For example, "a-a-a" with "a",
        ' start 0 and skip 1 gives 1 and then 3.
        Dim pos As Integer

        pos = iStart
        For i As Integer = 0 To iSkip
            pos = InStr(pos + 1, m_Source, strSeek, CompareMethod.Binary)
        Next
        Return pos
    End Function

    ' Return positon of text
    Friend Function TextPosition(ByVal strSource As String, ByVal strSeek As String, _
                            Optional ByVal iStart As Integer = 0, _
                            Optional ByVal iSkip As Integer = 0) As Integer
        ' The same counting as Position, applied to the caller-supplied strSource instead of
        ' m_Source.
        Dim pos As Integer

        pos = iStart
        For i As Integer = 0 To iSkip
            pos = InStr(pos + 1, strSource, strSeek, CompareMethod.Binary)
        Next
        Return pos
    End Function

    ' Return the Value in input range
    Friend Function GetPositionText(ByVal iStart As Integer, ByVal iEnd As Integer) As String
        ' iEnd is exclusive: positions 10 and 11 return the single character at 10.
        Return Mid(m_Source, iStart, iEnd - iStart)
    End Function

    ' Return the Value in input range
    Friend Function GetTextPositionText(ByVal strSource As String, ByVal iStart As Integer, ByVal iEnd As Integer) As String
        Return Mid(strSource, iStart, iEnd - iStart)
    End Function

    ' Return the input Tag Splited data
    Friend Function GetTagValue(ByVal strTagName As String, Optional ByVal iStart As Integer = 0, _
                                Optional ByVal iSkip As Integer = 0) As String
        ' Returns the text between the end of the (iSkip+1)th "<tag" opening and the next "<",
        ' which is the direct text before any child or closing tag. For example, "<b>hi</b>" gives
        ' "hi".
        Dim iChkBeforeStart As Integer
        iStart = Me.Position("<" & strTagName, iStart, iSkip)
        If iStart <= 0 Then Return ""

        ' The ">" search starts at the tag start, so a ">" inside an attribute value would end the
        ' opening tag early.
        iStart = InStr(iStart, m_Source, ">", CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' end of the value
        iChkBeforeStart = InStr(iStart, m_Source, "<", CompareMethod.Binary)
        If iChkBeforeStart <= 0 Then Return ""

        ' Return Data
        GetTagValue = Mid(m_Source, iStart + 1, iChkBeforeStart - iStart - 1)
    End Function

    ' Return the Text Value
    Friend Function GetTextValue(ByVal strKeyName As String, _
                                 Optional ByVal iSkip As Integer = 0, _
                                 Optional ByVal iTDSkip As Integer = 0) As String
        ' Unlike GetKeyTDValue, only lowercase "<td" and "</td" are found. InvalidData also
        ' removes inner spaces from the result.
        Dim iChkBeforeStart, iStart As Integer
        iStart = 0

        ' find Key Name Value
        iStart = Me.Position(strKeyName, iStart, iSkip)
        If iStart <= 0 Then Return ""

        iStart = Me.Position("<td", iStart, iTDSkip)
        If iStart <= 0 Then Return ""

        ' find Begin <td> Value
        iStart = InStr(iStart, m_Source, "<td", CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' end of the value
        iChkBeforeStart = InStr(iStart + 1, m_Source, "</td", CompareMethod.Binary)
        If iChkBeforeStart <= 0 Then Return ""

        ' return value
        GetTextValue = InvalidData(Mid(m_Source, iStart, iChkBeforeStart - iStart))
    End Function

    ' Return the input Tag Splited data
    Friend Function GetTextTagValue(ByVal strText As String, ByVal strTagName As String, _
                             Optional ByVal iStart As Integer = 0, _
                             Optional ByVal iSkip As Integer = 0) As String
        ' The end here is the matching "</tag" rather than the next "<", so nested markup is kept
        ' and only whitespace and "&nbsp;" are cleaned. For example, "<option value=1> One
        ' </option>" gives "One".
        Dim iChkBeforeStart As Integer
        iStart = TextPosition(strText, "<" & strTagName, iStart, iSkip)
        If iStart <= 0 Then Return ""

        iStart = InStr(iStart, strText, ">", CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' end of the value
        iChkBeforeStart = InStr(iStart, strText, "</" & strTagName, CompareMethod.Binary)
        If iChkBeforeStart <= 0 Then Return ""

        ' Return Data
        Dim strTemp As String
        ' The offsets skip the ">" of the opening tag and stop just before the closing tag.
        strTemp = Mid(strText, iStart + 1, iChkBeforeStart - iStart - 1)
        Return ReplaceSpecialChar(strTemp)
    End Function

    ' Return the input Tag attribute
    Friend Function GetTagName(ByVal strTagName As String, _
                               Optional ByVal iSkip As Integer = 0) As String
        ' Reads the (iSkip+1)th opening tag and returns its id value, falling back to name when
        ' there is no id. For example, the tag <input name = "q" id="k"> gives k, because id is
        ' checked first.
        Dim iStart, iEnd, iLen As Integer
        Dim strName As String
        iStart = 0

        ' find Key Name Value
        iStart = Me.Position("<" & strTagName, iStart, iSkip)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart, m_Source, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        strName = Mid(m_Source, iStart, iEnd - iStart + 1)

        ' Spaces around "=" are collapsed first so the "id=" and "name=" searches below match
        ' spaced attributes too.
        strName = EqualChange(strName)

        '' star of name value
        iStart = InStr(1, LCase(strName), "id=", CompareMethod.Binary)
        ' The search runs on a lowercased copy, so "ID=" and "Id=" also match. "id=" also matches
        ' inside longer attribute names ending in "id".
        iLen = Len("id=") ' 3
        If iStart <= 0 Then
            iStart = InStr(1, LCase(strName), "name=", CompareMethod.Binary)
            iLen = Len("name=")
        End If
        If iStart <= 0 Then
            Return ""
        End If
        iStart = iStart + iLen

        Return GetValue(strName, iStart)
    End Function

    ' Return the input Tag attribute 
    Friend Function GetAttrValue(ByVal strTagName As String, ByVal strAttName As String, Optional ByVal iSkip As Integer = 0) As String
        ' Returns the value of strAttName in the (iSkip+1)th opening tag. The pattern requires a
        ' space before the name, so "id" does not match "data-id=".
        Dim iEnd As Integer
        Dim strAtt As String
        Dim iStart As Integer = 0

        ' find Key Name Value
        iStart = Me.Position("<" & strTagName, 0, iSkip)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart, m_Source, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        strAtt = Mid(m_Source, iStart, iEnd - iStart + 1)

        strAtt = EqualChange(strAtt)

        '' star of name value
        iStart = InStr(1, strAtt, " " & strAttName & "=", CompareMethod.Binary)
        ' The value starts right after "=" and is read by GetValue, which drops quotes and stops
        ' after the second one.
        If iStart <= 0 Then Return ""
        iStart = iStart + Len(" " & strAttName & "=")

        Return GetValue(strAtt, iStart)
    End Function

#Region " Input value "
    ' Return the input the name attribute value
    Friend Function GetInputValue(ByVal strName As String) As String
        ' Walks "<input" tags in order until one contains strName anywhere in its text, then reads
        ' that tag's "value". The match is a plain substring, so strName may also be found in
        ' another attribute or in a value.
        Dim iStart, iEnd As Integer
        Dim iPosValue As Integer = 0
        Dim strInput As String

        ' find name attribute
        Do
            strInput = InnerTagSource("<input", iPosValue)
            If strInput = "" Then Return ""
            iPosValue = iPosValue + 1
        Loop While InStr(1, strInput, strName, CompareMethod.Binary) = 0

        ' The first "value" in the tag is used, so an attribute name that contains "value" earlier
        ' in the tag is taken instead.
        iPosValue = InStr(1, strInput, "value", CompareMethod.Binary)
        If iPosValue = 0 Then Return ""

        ' Single quotes are tried first over the rest of the tag, then double quotes, then '='.
        ' The value ends at the next single quote, double quote, space or '>', so value='x' and
        ' value="x" both yield x.
        iStart = InStr(iPosValue, strInput, "'", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iPosValue, strInput, """", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iPosValue + 5, strInput, "=", CompareMethod.Binary)

        iEnd = InStr(iStart + 1, strInput, "'", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, """", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, " ", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, ">", CompareMethod.Binary)
        Return Mid(strInput, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Return the input the name attribute value
    Friend Function GetInputNumberValue(ByVal iSkip As Integer) As String
        ' Reads the value of the input tag at zero-based index iSkip, whatever its name.
        Dim iStart, iEnd As Integer
        Dim strInput As String
        Dim iValueStart As Integer

        ' find name attribute
        strInput = InnerTagSource("<input", iSkip)
        If strInput = "" Then Return ""

        iValueStart = InStr(1, strInput, "value", CompareMethod.Binary)
        If iValueStart = 0 Then Return ""

        ' calcuate of name = value
        iStart = InStr(iValueStart, strInput, "'", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iValueStart, strInput, """", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iValueStart + 5, strInput, "=", CompareMethod.Binary)

        iEnd = InStr(iStart + 1, strInput, "'", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, """", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, " ", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, ">", CompareMethod.Binary)
        Return Mid(strInput, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Return the input the name attribute value
    Friend Function GetNextInputNamedValue(ByVal strName As String, ByVal iSkip As Integer) As String
        ' Counts input tags whose text contains strName and reads the value of the (iSkip+1)th
        ' such tag. For example, iSkip 1 returns the second matching input.
        Dim iStart, iEnd As Integer
        Dim iPos As Integer = 0
        Dim iCheckSkip As Integer = 0

        Dim strInput As String
        Dim iValueStart As Integer

        ' find name attribute
        Do
            strInput = InnerTagSource("<input", iPos)
            iPos = iPos + 1
            If strInput = "" Then Return ""

            iValueStart = InStr(1, strInput, strName, CompareMethod.Binary)
            If iValueStart <> 0 Then
                iCheckSkip = iCheckSkip + 1
            End If

            ' iCheckSkip grows only on matches, so non-matching inputs in between do not count
            ' toward iSkip.
            If iCheckSkip > iSkip Then Exit Do
        Loop

        iValueStart = InStr(1, strInput, "value", CompareMethod.Binary)
        If iValueStart = 0 Then Return ""

        iStart = InStr(iValueStart, strInput, "'", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iValueStart, strInput, """", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iValueStart + 5, strInput, "=", CompareMethod.Binary)

        iEnd = InStr(iStart + 1, strInput, "'", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, """", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, " ", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, ">", CompareMethod.Binary)
        Return Mid(strInput, iStart + 1, iEnd - iStart - 1)
    End Function

    ' Return the input the name attribute value
    Friend Function GetInputNamedValue(ByVal strName As String, _
                                       Optional ByVal strAttrName As String = "name", _
                                       Optional ByVal strQuotation As String = "'") As String
        ' Requires the exact written form attribute, "=", quote, name, quote with no spaces, for
        ' example name='user'. Pages using double quotes need strQuotation set to a double quote.
        Dim iStart, iEnd As Integer
        Dim iPosValue As Integer = 0
        Dim strInput As String
        Dim bOk As Boolean

        ' find name attribute
        Do
            strInput = InnerTagSource("<input", iPosValue)
            If strInput = "" Then Return ""
            ' The whole pattern includes both quotes, so "user" does not match name='username'.
            bOk = (InStr(1, strInput, strAttrName & "=" & strQuotation & strName & strQuotation, CompareMethod.Binary) <> 0)
            iPosValue = iPosValue + 1
        Loop Until bOk

        iPosValue = InStr(1, strInput, "value", CompareMethod.Binary)
        If iPosValue = 0 Then Return ""

        iStart = InStr(iPosValue, strInput, "'", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iPosValue, strInput, """", CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(iPosValue + 5, strInput, "=", CompareMethod.Binary)

        iEnd = InStr(iStart + 1, strInput, "'", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, """", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, " ", CompareMethod.Binary)
        If iEnd = 0 Then iEnd = InStr(iStart + 1, strInput, ">", CompareMethod.Binary)
        Return Mid(strInput, iStart + 1, iEnd - iStart - 1)
    End Function
#End Region

    ' Return the select value of option
    Friend Function GetOptionSelectedValue(ByVal strSelectName As String) As String
        ' Locates the first name attribute equal to strSelectName in m_Source, steps back to the
        ' nearest "<select", and cuts the block up to "</select". It then returns the cleaned text
        ' between "selected" and the next ">". Only attributes written after "selected"
        ' contribute. For example, <option selected value="2"> gives 2.
        Dim iStart, iEnd As Integer
        Dim strSelect As String

        iStart = Me.GetAttrNamePos(m_Source, "name", strSelectName)
        If iStart = 0 Then Return ""

        ' find select tag
        iEnd = InStrRev(m_Source, "<select", iStart, CompareMethod.Binary)
        ' The select opener must lie within 200 characters before the name match, which keeps a
        ' name belonging to some other element from pulling in a distant select.
        If iStart - iEnd > 200 Then Return ""

        ' find end of select tag
        iStart = InStr(iEnd, m_Source, "</select", CompareMethod.Binary)
        If iStart <= 0 Then Return ""

        ' get source data
        strSelect = Mid(m_Source, iEnd, iStart - iEnd)
        If strSelect = "" Then Return ""

        iEnd = InStr(1, strSelect, "<option", CompareMethod.Binary)
        If iEnd = 0 Then Return ""

        ' adjust start position
        iStart = Len(strSelect)
        ' The length Len minus iEnd keeps characters iEnd through Len-1, so the block's final
        ' character is dropped.
        strSelect = Mid(strSelect, iEnd, iStart - iEnd)
        ' find name index
        If strSelect = "" Then Return ""

        ' The first "selected" after the first option is taken, whichever option holds it.
        iEnd = InStr(1, strSelect, "selected", CompareMethod.Binary)
        If iEnd = 0 Then Return ""

        iEnd = iEnd + Len("selected")
        iStart = InStr(iEnd, strSelect, ">", CompareMethod.Binary)
        If iStart = 0 Then Return ""

        strSelect = Mid(strSelect, iEnd, iStart - iEnd)

        ' adjust select
        strSelect = Replace(strSelect, "option", "")
        strSelect = Replace(strSelect, "value=", "")
        strSelect = Replace(strSelect, "<", "")
        strSelect = Replace(strSelect, ">", "")
        strSelect = Replace(strSelect, " ", "")
        strSelect = Replace(strSelect, """", "")

        Return strSelect
    End Function

#Region " Option "
    ' Return the value of found Name Value and tag
    Friend Function GetOptionInStrValue(ByVal strIDName As String, _
                              ByVal strChkString As String, _
                              Optional ByVal strSelectTag As String = "SELECT", _
                              Optional ByVal strOptionTag As String = "OPTION") As String
        ' Finds the select whose opening tag contains strIDName, then returns the display text of
        ' the first option whose block contains strChkString and has non-empty text. The tag names
        ' default to uppercase, and comparison is binary, so lowercase markup needs "select" and
        ' "option" passed in.
        Dim iCount, pos As Integer
        Dim strTagSource, strOptionSource, strValue As String
        strValue = ""

        strTagSource = Me.GetTagIDSource(strSelectTag, strIDName)
        If strTagSource = "" Then Return ""
        ' Closing tags "</OPTION" do not contain "<OPTION", so only openers are counted.
        iCount = Me.TextTagCount(strTagSource, "<" & strOptionTag)

        For pos = 0 To iCount - 1
            strOptionSource = Me.GetTextTagSource(strTagSource, strOptionTag, pos)
            ' An option that contains the check string but has empty text is passed over, and the
            ' search continues.
            If InStr(1, strOptionSource, strChkString, CompareMethod.Binary) >= 1 Then
                strValue = Me.GetTextTagValue(strOptionSource, strOptionTag)
                If strValue <> "" Then Exit For
            End If
        Next
        Return strValue
    End Function

    ' Return the value of Option tag of strSource
    Friend Function GetOptionValue(Optional ByVal strSource As String = "", _
                              Optional ByVal iSkip As Integer = 0) As String
        ' Uses m_Source when strSource is empty and takes the (iSkip+1)th "<option" opening tag.
        ' The result is that tag with "option", "value=", brackets, spaces and double quotes
        ' removed. All remaining attribute text runs together, so <option value="3" selected>
        ' gives "3selected".
        Dim iEnd, iStart As Integer
        Dim strOption As String

        If strSource = "" Then strSource = m_Source
        ' find starting position
        For i As Integer = 0 To iSkip
            iStart = InStr(iStart + 1, strSource, "<option", CompareMethod.Binary)
        Next

        If iStart <= 0 Then Return ""

        ' find ending of the option name
        iEnd = InStr(iStart, strSource, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        ' The slice includes the opening "<" and the closing ">", both removed by the replacements
        ' below.
        strOption = Mid(strSource, iStart, iEnd - iStart + 1)

        ' adjust select
        strOption = Replace(strOption, "option", "")
        strOption = Replace(strOption, "value=", "")
        strOption = Replace(strOption, "<", "")
        strOption = Replace(strOption, ">", "")
        strOption = Replace(strOption, " ", "")
        strOption = Replace(strOption, """", "")

        Return strOption
    End Function
#End Region

    ' Return the value of given attribute name in given tag name
    Friend Function GetTagAttrValue(ByVal strTagName As String, ByVal strAttr As String, _
                                    Optional ByVal iSkip As Integer = 0, Optional ByVal strBundleKey As String = "'") As String
        ' Returns the strBundleKey-quoted value of strAttr after the (iSkip+1)th "<tag". For
        ' example, <a href = 'x.htm'> with "href" gives x.htm. The attribute search runs from the
        ' tag's start across the rest of m_Source, not only up to that tag's ">".
        Dim iStart, iEnd As Integer
        Dim iPosValue As Integer = 0

        ' find source header
        iPosValue = Me.Position("<" & strTagName, 0, iSkip)
        If iPosValue <= 0 Then Return ""

        ' find attribute name in the tag
        iStart = InStr(iPosValue, m_Source, strAttr & " = " & strBundleKey, CompareMethod.Binary)
        ' Only two spacings are tried, " = " and "=", both followed directly by the quote
        ' character.
        If iStart = 0 Then iStart = InStr(iPosValue, m_Source, strAttr & "=" & strBundleKey, CompareMethod.Binary)

        ' can't find
        If iStart = 0 Then Return ""

        ' find the begining of value
        iPosValue = iStart
        ' Searching from one past the match finds the quote that ends the pattern, which opens the
        ' value.
        iPosValue = InStr(iPosValue + 1, m_Source, strBundleKey, CompareMethod.Binary)
        If iPosValue <= 0 Then Return ""

        iEnd = InStr(iPosValue + 1, m_Source, strBundleKey, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        Return Mid(m_Source, iPosValue + 1, iEnd - iPosValue - 1)
    End Function

    ' Return the value of given attribute name in given tag name
    Friend Function GetTextAttrValue(ByVal strText As String, ByVal strTagName As String, ByVal strAttName As String, _
                                    Optional ByVal iSkip As Integer = 0) As String
        ' Like GetAttrValue but on caller text and without the leading space, so "id" also matches
        ' "uid=" or "data-id=".
        Dim iStart, iEnd As Integer
        Dim strAtt As String
        iStart = 0

        ' find Key Name Value
        iStart = Me.TextPosition(strText, "<" & strTagName, 0, iSkip)
        If iStart <= 0 Then Return ""

        iEnd = InStr(iStart, strText, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        strAtt = Mid(strText, iStart, iEnd - iStart + 1)

        strAtt = EqualChange(strAtt)

        '' star of name value
        iStart = InStr(1, strAtt, strAttName & "=", CompareMethod.Binary)
        ' Skips past the name and "=" so GetValue starts at the value's first character or quote.
        If iStart <= 0 Then Return ""
        iStart = iStart + Len(strAttName & "=")

        Return GetValue(strAtt, iStart)
    End Function

    ' Return the tag splited source
    Friend Function GetTextTagSource(ByVal strSource As String, ByVal strTagName As String, _
                          Optional ByVal iSkip As Integer = 0) As String
        ' Returns a whole element, from "<tag" through the ">" of the closing tag that balances
        ' it. For example, in "<div><div></div></div>", the first "</div" at 11 leaves 2 openers
        ' and 1 closer in the span, so the next one at 17 is tried. That span balances, and the
        ' block ends at 22.
        Dim iStart, iEnd As Integer

        ' find source header
        iStart = Me.TextPosition(strSource, "<" & strTagName, 0, iSkip)
        ' iSkip selects which opening tag to start from, counting from zero.
        If iStart <= 0 Then Return ""

        ' find end of tag
        iEnd = InStr(iStart, strSource, "</" & strTagName, CompareMethod.Binary)

        ' skip when it is child tag
        Do While iEnd > 0 AndAlso InnerTextTagCheck(strSource, strTagName, iStart, iEnd + Len("</" & strTagName))
            ' Each step moves to the next closing tag, and the loop ends either on balance or when
            ' no closer remains, which returns "".
            iEnd = InStr(iEnd + 1, strSource, "</" & strTagName, CompareMethod.Binary)
        Loop
        ' Reaching here with zero means no closer balanced the block.
        If iEnd <= 0 Then Return ""
        ' find end of tag
        iEnd = InStr(iEnd, strSource, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""
        ' return source
        Return Mid(strSource, iStart, iEnd + 1 - iStart)
    End Function

    ' Return the input specified tag source
    Friend Function GetTagSource(ByVal strTagName As String, Optional ByVal iSkip As Integer = 0) As String
        ' The m_Source counterpart of GetTextTagSource, used by RemoveTagSource and
        ' GetTagInStringSource.
        Dim iLastPos, iStart, iEnd As Integer
        iStart = 0

        ' find starting of tag positon
        iStart = Me.Position("<" & strTagName, 0, iSkip)
        If iStart <= 0 Then Return ""

        ' find end of tag
        iLastPos = InStr(iStart, m_Source, "</" & strTagName, CompareMethod.Binary)
        ' iEnd holds the last closing tag actually found, because iLastPos can become 0 inside the
        ' loop.
        iEnd = iLastPos


        ' skip when it is child tag
        If iLastPos <= 0 Then Return ""
        ' The span passed ends after the closing name, so the candidate closer itself is counted
        ' as a closer.
        Do While InnerTagCheck(strTagName, iStart, iLastPos + Len("</" & strTagName))
            iLastPos = InStr(iLastPos + 1, m_Source, "</" & strTagName, CompareMethod.Binary)
            ' iEnd takes only nonzero positions, so when closers run out the block ends at the
            ' last one found.
            If iLastPos > 0 Then
                iEnd = iLastPos
            End If
        Loop

        ' find end of tag
        If iEnd <= 0 Then Return ""
        ' Extends the end from the closing name to its ">", so the returned text includes the
        ' complete closing tag.
        iEnd = InStr(iEnd, m_Source, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        ' return source
        Return Mid(m_Source, iStart, iEnd + 1 - iStart)
    End Function

    ' Return the input specified ID tag source
    Friend Function GetTagIDSource(ByVal strTagName As String, ByVal strID As String) As String
        ' Scans "<tag" openings until one whose opening text contains strID anywhere, then returns
        ' its balanced block as GetTagSource does. strID is matched as a plain substring, not as a
        ' particular attribute.
        Dim iStart, iEnd As Integer
        Dim strIDChk As String
        iStart = 0

        ' find ID name
        Do
            ' Each search starts one past the previous opening, so every opening tag is tested in
            ' document order.
            iStart = InStr(iStart + 1, m_Source, "<" & strTagName, CompareMethod.Binary)
            If iStart <= 0 Then Return ""

            iEnd = InStr(iStart, m_Source, ">", CompareMethod.Binary)
            If iEnd <= 0 Then Return ""

            ' The checked text excludes the ">", covering only the opening tag's name and
            ' attributes.
            strIDChk = Mid(m_Source, iStart, iEnd - iStart)
        Loop While InStr(1, strIDChk, strID, CompareMethod.Binary) = 0

        ' find end of tag
        If iStart <= 0 Then Return ""
        ' Balancing starts from the first closer after the matched opening.
        iEnd = InStr(iStart, m_Source, "</" & strTagName, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        ' skip when it is child tag
        Do While InnerTagCheck(strTagName, iStart, iEnd + Len("</" & strTagName))
            iEnd = InStr(iEnd + 1, m_Source, "</" & strTagName, CompareMethod.Binary)
        Loop

        ' find end of tag
        If iEnd <= 0 Then Return ""
        iEnd = InStr(iEnd, m_Source, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        ' return source
        Return Mid(m_Source, iStart, iEnd + 1 - iStart)
    End Function

    ' return form tag source
    Friend Function GetFormNameSource(ByVal strFormTag As String, _
                                      ByVal strNameValue As String, _
                                      Optional ByVal strAttrName As String = "name") As String
        ' Like GetTagIDSource, but the opening tag must carry strAttrName with strNameValue in one
        ' of the forms GetAttrNamePos accepts.
        Dim iStart, iEnd As Integer
        Dim iPos As Integer
        Dim strTemp As String
        iStart = 0

        ' find ID name
        Do
            iStart = InStr(iStart + 1, m_Source, "<" & strFormTag, CompareMethod.Binary)
            If iStart <= 0 Then Return ""

            iEnd = InStr(iStart, m_Source, ">", CompareMethod.Binary)
            If iEnd <= 0 Then Return ""
            strTemp = Mid(m_Source, iStart, iEnd - iStart)
            ' Only the opening tag text is passed, so the attribute must sit inside that tag to
            ' match.
            iPos = GetAttrNamePos(strTemp, strAttrName, strNameValue)
        Loop While iPos = 0

        ' find end of tag
        If iStart <= 0 Then Return ""
        iEnd = InStr(iStart, m_Source, "</" & strFormTag, CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        ' skip when it is child tag
        Do While InnerTagCheck(strFormTag, iStart, iEnd + Len("</" & strFormTag))
            iEnd = InStr(iEnd + 1, m_Source, "</" & strFormTag, CompareMethod.Binary)
        Loop

        ' find end of tag
        If iEnd <= 0 Then Return ""
        iEnd = InStr(iEnd, m_Source, ">", CompareMethod.Binary)
        If iEnd <= 0 Then Return ""

        ' return source
        Return Mid(m_Source, iStart, iEnd + 1 - iStart)

    End Function
#End Region

#Region " Private function "
    ' Find the name posistion w/ given value
    Private Function GetAttrNamePos(ByVal strSource As String, ByVal strAttrName As String, ByVal strAttrValue As String) As Integer
        ' Tries the attribute-and-value spellings below in a fixed order and returns where the
        ' first one that matches begins, not the earliest match in the text. The value is matched
        ' as a prefix, so "q" also matches name='query'.
        Dim iStart As Integer

        iStart = InStr(1, strSource, strAttrName & " = " & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & " = " & """" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & " = " & "'" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & "= " & """" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & "= " & "'" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & "= " & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & " =" & """" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & " ='" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & " =" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & "=""" & strAttrValue, CompareMethod.Binary)
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & "='" & strAttrValue, CompareMethod.Binary)
        ' Zero means none of the spellings occurred.
        If iStart = 0 Then iStart = InStr(1, strSource, strAttrName & "=" & strAttrValue, CompareMethod.Binary)

        Return iStart
    End Function

    ' Return count of text tag
    Friend Function TextTagCount(ByVal strClause As String, ByVal strTag As String) As Integer
        ' Counts occurrences of strTag in strClause. Each search starts one past the previous
        ' match, so overlaps count: "aaa" holds "aa" twice.
        Dim pos As Integer
        Dim iCount As Integer = 0
        pos = 0

        Do While InStr(pos + 1, strClause, strTag, CompareMethod.Binary) <> 0
            iCount = iCount + 1
            ' pos moves to the start of the match just counted, and the next test starts one past
            ' it.
            pos = InStr(pos + 1, strClause, strTag, CompareMethod.Binary)
        Loop
        TextTagCount = iCount
    End Function

    ' Return the posision value
    Private Function PositionCheck(ByVal iStart As Integer) As Integer
        PositionCheck = IIf(iStart = -1, 0, iStart)
    End Function

    ' Return the value from data
    Private Function GetValue(ByVal strInput As String, ByRef iStart As Integer) As String
        ' Copies characters from iStart, skipping double and single quotes, and stops once the
        ' second quote has been passed or the text ends. Every other character is kept, because
        ' each non-quote branch appends. An unquoted value therefore runs on to the tag's end:
        ' id=k> gives "k>". iStart is ByRef and is left past the last character read.
        Dim iAsc, iCount As Integer
        Dim bEnd As Boolean
        Dim strValue As String = ""

        iCount = 0
        bEnd = False

        ' Evaluation stops after the second quote is seen, not after the first, so a quoted value
        ' is read between its quotes.
        Do While Not bEnd AndAlso iStart <= Len(strInput)
            iAsc = Asc(Mid(strInput, iStart, 1))
            If iAsc >= 0 AndAlso iAsc <= 9 Then
                strValue = strValue & Mid(strInput, iStart, 1)
            ElseIf iAsc >= Asc("0") AndAlso iAsc <= Asc("9") Then
                strValue = strValue & Mid(strInput, iStart, 1)
            ElseIf iAsc >= Asc("A") AndAlso iAsc <= Asc("Z") Then
                strValue = strValue & Mid(strInput, iStart, 1)
            ElseIf iAsc >= Asc("a") AndAlso iAsc <= Asc("z") Then
                strValue = strValue & Mid(strInput, iStart, 1)
            ElseIf iAsc = 34 OrElse iAsc = 39 Then
                ' Any mix of quote kinds counts toward the two, so "a' stops at the single quote.
                iCount = iCount + 1
                If iCount >= 2 Then
                    bEnd = True
                End If
            Else
                strValue = strValue & Mid(strInput, iStart, 1)
            End If
            ' iStart advances on every character, including skipped quotes.
            iStart = iStart + 1
        Loop
        Return strValue
    End Function

    ' Change the Equal
    Private Function EqualChange(ByVal strInput As String) As String
        ' Collapses spaces around "=" so attribute searches can use the plain "name=" form. " = "
        ' is replaced first, so its two spaces go in one step.
        Dim strTemp As String

        strTemp = Replace(strInput, " = ", "=")
        strTemp = Replace(strTemp, " =", "=")
        strTemp = Replace(strTemp, "= ", "=")
        EqualChange = strTemp
    End Function

    ' Compare Tag Count
    Private Function InnerTagCheck(ByVal strTagName As String, ByVal iStart As Integer, ByVal iEnd As Integer) As Boolean
        ' True means the span from iStart up to iEnd holds a different number of "<tag" and
        ' "</tag" occurrences. Callers use that to move on to the next closing tag. A negative
        ' span returns False, which ends the callers' loops.
        Dim iStartTagCount, iEndTagCount As Integer
        Dim strChk As String

        ' This guard keeps Mid from receiving a negative length when a caller's iEnd falls before
        ' iStart.
        If iEnd - iStart < 0 Then
            Return False
        End If

        ' The length iEnd minus iStart stops just before iEnd. Callers pass the end of the closing
        ' name, so that closer is counted.
        strChk = Mid(m_Source, iStart, iEnd - iStart)
        iStartTagCount = Me.TextTagCount(strChk, "<" & strTagName)
        iEndTagCount = Me.TextTagCount(strChk, "</" & strTagName)

        Return iStartTagCount - iEndTagCount <> 0
    End Function

    ' Compare Tag Count
    Private Function InnerTextTagCheck(ByRef strSource As String, ByVal strTagName As String, _
                                           ByVal iStart As Integer, ByVal iEnd As Integer) As Boolean
        ' Same balance test as InnerTagCheck, over caller text. strSource is only read here.
        Dim iStartTagCount, iEndTagCount As Integer
        Dim strChk As String

        strChk = Mid(strSource, iStart, iEnd - iStart)
        iStartTagCount = Me.TextTagCount(strChk, "<" & strTagName)
        iEndTagCount = Me.TextTagCount(strChk, "</" & strTagName)

        Return iStartTagCount - iEndTagCount <> 0
    End Function

    ' Return value of removed un-necessary string
    Friend Function InvalidData(ByVal strValue As String) As String
        ' Removes "&nbsp;", null characters, tabs, line breaks, all ASCII spaces and U+3000
        ' spaces, then every "<...>" span. For example, "<td class=x>1 234" becomes
        ' "<tdclass=x>1234" and then "1234".
        Dim iEnd, iStart As Integer
        Dim strTemp, strVal As String
        strVal = strValue

        strTemp = Replace(strVal, "&nbsp;", "")
        strTemp = Replace(strTemp, vbNullChar, "")
        strTemp = Replace(strTemp, vbTab, "")
        strTemp = Replace(strTemp, vbCrLf, "")
        strTemp = Replace(strTemp, vbCr, "")
        strTemp = Replace(strTemp, vbLf, "")
        ' Inner spaces go too, so words in a value are joined together.
        strTemp = Replace(strTemp, " ", "")
        strTemp = Replace(strTemp, ChrW(&H3000), "")
        iStart = 1

        ' Each pass restarts at position 1 because Replace has shifted the text.
        Do While InStr(iStart, strTemp, "<", CompareMethod.Binary) <> 0
            iStart = InStr(iStart, strTemp, "<", CompareMethod.Binary)

            iEnd = InStr(iStart + 1, strTemp, ">", CompareMethod.Binary)
            If iEnd > 0 And iStart > 0 Then
                strVal = Mid(strTemp, iStart, iEnd - iStart + 1)
            Else
                Exit Do
            End If

            ' Replace removes every identical copy of the tag at once. An unclosed "<" left over
            ' ends the loop and stays in the result.
            strTemp = Replace(strTemp, strVal, "")
            iStart = 1
        Loop
        Return strTemp
    End Function

    ' Return value of removed un-necessary string
    Friend Function getSpaceString(ByVal strValue As String) As String
        ' Same removal as InvalidData, but inner spaces and U+3000 are kept and only the ends are
        ' trimmed. For example, "<td> 1 234 " gives "1 234".
        Dim iEnd, iStart As Integer
        Dim strTemp, strVal As String

        strTemp = Replace(strValue, "&nbsp;", "")
        strTemp = Replace(strTemp, vbNullChar, "")
        strTemp = Replace(strTemp, vbTab, "")
        strTemp = Replace(strTemp, vbCrLf, "")
        strTemp = Replace(strTemp, vbCr, "")
        strTemp = Replace(strTemp, vbLf, "")

        iStart = 1

        Do While InStr(iStart, strTemp, "<", CompareMethod.Binary) <> 0
            iStart = InStr(iStart, strTemp, "<", CompareMethod.Binary)

            iEnd = InStr(iStart + 1, strTemp, ">", CompareMethod.Binary)
            If iEnd > 0 And iStart > 0 Then
                strVal = Mid(strTemp, iStart, iEnd - iStart + 1)
            Else
                Exit Do
            End If

            ' As in InvalidData, all copies of the same tag go in one Replace, and the search
            ' restarts from the first character.
            strTemp = Replace(strTemp, strVal, "")
            iStart = 1
        Loop
        getSpaceString = Trim(strTemp)
    End Function

    ' Return value of removed un-necessary string
    Private Function ReplaceSpecialChar(ByVal strKey As String) As String
        ' Markup is not stripped here. Only tabs, line breaks, U+3000 and "&nbsp;" are removed
        ' before trimming.
        Dim strTemp As String

        strTemp = Replace(strKey, vbTab, "")
        strTemp = Replace(strTemp, vbCrLf, "")
        strTemp = Replace(strTemp, vbCr, "")
        strTemp = Replace(strTemp, vbLf, "")
        strTemp = Replace(strTemp, ChrW(&H3000), "")
        strTemp = Replace(strTemp, "&nbsp;", "")
        strTemp = Trim(strTemp)
        ReplaceSpecialChar = strTemp
    End Function

    ' Remove the comments
    Private Function RemoveComments(ByVal strValue As String) As String
        ' Repeatedly removes the last "<!--" together with the first "-->" after it, until no
        ' opener remains or an opener has no closer. Working from the last opener pairs each
        ' opener with its nearest following closer. For example, "a<!--x-->b" gives "ab".
        Dim iCommStart, iCommEnd As Integer
        Dim strTemp, strReplace As String

        strTemp = strValue
        Do While InStr(1, strTemp, "<!--", CompareMethod.Binary) > 0
            ' A start of -1 makes InStrRev search from the end of the string.
            iCommStart = InStrRev(strTemp, "<!--", -1, CompareMethod.Binary)
            If iCommStart <= 0 Then Exit Do
            iCommEnd = InStr(iCommStart, strTemp, "-->", CompareMethod.Binary)
            If iCommEnd <= 0 Then Exit Do

            ' The extra 3 includes the three characters of "-->" in the removed text.
            strReplace = Mid(strTemp, iCommStart, iCommEnd - iCommStart + 3)
            strTemp = Replace(strTemp, strReplace, "")
        Loop

        RemoveComments = strTemp
    End Function

    ' Return the value of input tag
    Private Function InnerTagSource(ByVal strTag As String, ByVal iSkip As Integer, Optional ByVal iPos As Integer = 0) As String
        ' Returns the (iSkip+1)th strTag occurrence after iPos through its next ">", or "" if
        ' fewer exist. The input methods call it with "<input" and an increasing iSkip to walk the
        ' tags one by one.
        Dim iEnd, iStart As Integer
        Dim strInput As String

        strInput = ""
        iStart = iPos
        ' find starting position 
        For i As Integer = 0 To iSkip
            iStart = InStr(iStart + 1, m_Source, strTag, CompareMethod.Binary)
            ' Returning "" when tags run out is what ends the search loops in GetInputValue and
            ' the other input readers.
            If iStart = 0 Then
                strInput = ""
                Exit For
            End If

            ' The ">" search starts one past the tag start, so each result is one opening tag,
            ' including its brackets.
            iEnd = InStr(iStart + 1, m_Source, ">", CompareMethod.Binary)
            If iEnd = 0 Then
                strInput = ""
                Exit For
            End If
            strInput = Mid(m_Source, iStart, iEnd - iStart + 1)
        Next
        Return strInput
    End Function
#End Region

End Class
