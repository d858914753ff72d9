Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports TalbeRix

Friend Module mdCommon
    ''' <summary>
    ''' Pairs a key with a VariantType tag and its boxed value.
    ''' </summary>
    Public Structure VARLIST
        Dim VarKey As String
        Dim VarType As VariantType
        Dim Value As Object
    End Structure
    ''' <summary>
    ''' Adds to arLists each piece of text that lies between strStart and the next strEnd, and
    ''' returns how many pieces it added. For example, "&lt;b&gt;x&lt;/b&gt;&lt;b&gt;y&lt;/b&gt;"
    ''' with "&lt;b&gt;" and "&lt;/b&gt;" adds "x" and "y" and returns 2.
    ''' </summary>
    Friend Function FindText(ByVal strSrc As String, _
        ByVal strStart As String, _
        ByVal strEnd As String, _
        ByVal iSkip As Integer, _
        ByRef arLists As System.Collections.ArrayList) As Integer
        Dim iStart As Integer = 1
        Dim iEnd As Integer = 0
        Dim iCnt As Integer
        Dim iSkipCnt As Integer = 0
        Dim strFind As String = ""

        Do
            iStart = InStr(iStart, strSrc, strStart)  ' 처음
            If iStart = 0 Then Exit Do

            ' Moves past the opening marker so that the captured text leaves it out.
            iStart = iStart + Len(strStart)
            iEnd = InStr(iStart, strSrc, strEnd)
            If iEnd = 0 Then Exit Do

            strFind = Mid(strSrc, iStart, iEnd - iStart)
            arLists.Add(strFind)
            ' Searching resumes one character after the closing marker begins, so an opening
            ' marker placed right after it is still found.
            iStart = iEnd + 1
            iSkipCnt = iSkipCnt + 1
        Loop
        iCnt = iSkipCnt
        Return iCnt
    End Function

    ''' <summary>
    ''' Like the function overload, but the opening marker is matched by exact binary comparison and
    ''' the loop stops after 10000 matches. After each match, startPos holds the position of the
    ''' closing marker, so the next opening marker is searched from there.
    ''' </summary>
    Friend Sub FindText(ByVal strHtml As String, ByVal strFrom As String, ByVal strTo As String, _
        ByRef list As System.Collections.ArrayList)
        Dim findPos As Integer
        Dim startPos As Integer = 1
        Dim loopCnt As Integer = 0
        Dim cntLoop As Integer = 0

        Do
            findPos = InStr(startPos, strHtml, strFrom, CompareMethod.Binary)
            If findPos <> 0 Then
                If loopCnt = 0 Then
                    startPos = InStr(findPos + Len(strFrom), strHtml, strTo)
                Else
                    startPos = InStr(findPos + 1, strHtml, strTo)
                End If
                If startPos <> 0 Then
                    ' Left cuts the text just before the closing marker, and Right keeps only the
                    ' text after the opening marker. For "a[b]c" with "[" and "]": findPos=2 and
                    ' startPos=4, so Left gives "a[b" and Right keeps 4-2-1=1 character, "b".
                    list.Add(Right(Left(strHtml, startPos - 1), startPos - findPos - Len(strFrom)))

                Else
                    Exit Do
                End If
            Else
                Exit Do
            End If
            loopCnt = loopCnt + 1
            cntLoop = cntLoop + 1
            If cntLoop > 10000 Then
                Exit Do
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Works on a copy, so strXML changes only when the chosen decoder reports success. The
    ''' function returns True whatever marker is given.
    ''' </summary>
    Friend Function ConvertUniCode2EucKr(ByRef pCVT As cConvertString, ByRef strXML As String, ByVal strUni As String) As Boolean
        Dim strText As String = strXML
        Dim isOK As Boolean
        Select Case strUni
            Case "\u" : isOK = HexUniCode2Char(strText)
            Case "&#" : isOK = LongUniCode2Char(strText)
            Case "hex2bin"
                ' Rewrites u8d(h2b( calls as hex2bin( so that ChangeHex2Bin also finds them.
                strText = Replace(strText, "u8d(h2b(", "hex2bin(")
                isOK = ChangeHex2Bin(strText)
            Case "_as_" : isOK = ChangeHex2String(pCVT, strText)
            Case Else : isOK = False
        End Select
        If isOK Then strXML = strText
        Return True
    End Function
    ''' <summary>
    ''' For each "var _as_ =" it takes the text from the nearest earlier "//&lt;![CDATA[" up to the
    ''' next "//]]&gt;". It strips the assignment syntax, quotes, semicolons, line breaks and spaces
    ''' so the pieces join into one string, URL-decodes that string through pCVT, and puts the
    ''' result in place of the block.
    ''' </summary>
    Private Function ChangeHex2String(ByRef pCVT As cConvertString, ByRef strText As String) As Boolean
        Dim iStart As Integer
        Dim iEnd As Integer
        Dim strSource As String = strText
        Dim strTmp As String
        Dim strOrg As String
        iStart = 1
        Do
            iStart = InStr(iStart, strSource, "var _as_ =")
            If iStart <= 0 Then Exit Do
            iStart = InStrRev(strSource, "//<![CDATA[", iStart)
            If iStart <= 0 Then Exit Do
            iEnd = InStr(iStart, strSource, "//]]>")
            If iEnd <= iStart Then Exit Do
            strOrg = Mid(strSource, iStart, iEnd - iStart)
            strTmp = Replace(strOrg, "var _as_ =", "")
            strTmp = Replace(strTmp, "_as_ +=", "")
            strTmp = Replace(strTmp, ";", "")
            strTmp = Replace(strTmp, "'", "")
            strTmp = Replace(strTmp, vbLf, "")
            strTmp = Replace(strTmp, vbCr, "")
            strTmp = Replace(strTmp, " ", "")
            strTmp = Replace(strTmp, "//<![CDATA[", "")
            strTmp = Replace(strTmp, "//]]>", "")
            strTmp = pCVT.DecodingString(strTmp, "urlencode")
            strSource = Replace(strSource, strOrg, strTmp)
            ' Restarts from the beginning because the replaced block no longer holds its marker;
            ' the loop ends when no "var _as_ =" can be found.
            iStart = 1
        Loop
        strText = strSource
        Return True
    End Function
    ''' <summary>
    ''' Finds each "hex2bin(" occurrence with cTxtParser and replaces the hex string that
    ''' GetScriptValue returns with its decoded characters. The parser keeps the text it was given
    ''' at the start, so the Replace calls change only strText and not the positions the parser
    ''' walks.
    ''' </summary>
    Private Function ChangeHex2Bin(ByRef strText As String) As Boolean
        Dim iPos As Integer
        Dim pos As Long = 0
        Dim pTxtParser As New cTxtParser
        pTxtParser.Source = strText
        Dim strHex As String
        pos = pTxtParser.Position("hex2bin(", pos, 0)
        Do While pos > 0
            strHex = pTxtParser.GetScriptValue("hex2bin(", iPos, """")
            strText = Replace(strText, strHex, Hex2Bin(strHex))
            iPos = iPos + 1
            pos = pTxtParser.Position("hex2bin(", pos + 1, 0)
        Loop
        Return True
    End Function
    ''' <summary>
    ''' Turns each pair of hex digits into one character by its code, so "414243" gives "ABC". Int
    ''' reads the "&amp;h" prefix as hexadecimal.
    ''' </summary>
    Private Function Hex2Bin(ByRef strText As String) As String
        Dim strVar As String = ""
        Dim strHex As String
        Dim iStep As Long
        For iStep = 1 To Len(strText) Step 2
            strHex = Mid(strText, iStep, 2)
            strVar = strVar & ChrW(Int("&h" & strHex))
        Next
        Return strVar
    End Function

    Private Function LongUniCode2Char(ByRef strText As String) As Boolean
        Dim start As Integer = 0
        Dim uni As String
        Dim data As String
        Dim iSemi As Integer
        Do
            start = InStr(start + 1, strText, "&#")
            If start <= 0 Then Exit Do
            ' The search for ";" starts at the "&#", so an "&#" with no later semicolon ends the
            ' whole scan.
            iSemi = InStr(start, strText, ";")
            If iSemi <= 0 Then Exit Do
            uni = Mid(strText, start, iSemi - start + 1)
            ' Takes the text from "&#" to ";". "&#xAC00;" is read as hex and "&#44032;" as decimal,
            ' both giving U+AC00. A reference that cannot be read is left as it is.
            Try
                If LCase(Mid(uni, 3, 1)) = "x" Then
                    ' Len(uni)-4 leaves out the "&#x" prefix and the closing ";".
                    data = ChrW(Int("&h" & Mid(uni, 4, Len(uni) - 4)))
                Else
                    data = ChrW(Int(Mid(uni, 3, Len(uni) - 3)))
                End If
            Catch ex As Exception
                data = ""
            End Try
            ' Replace changes every copy of the same reference at once. The scan moves on from
            ' start+1, so a reference that cannot be read is passed over and not tried again.
            If data <> "" Then
                strText = Replace(strText, uni, data)
            End If
        Loop
        Return True

    End Function
    Private Function HexUniCode2Char(ByRef strText As String) As Boolean
        Dim start As Integer = 0
        Dim uni As String
        Dim data As String
        Dim cnt As Long
        Do
            start = InStr(start + 1, strText, "\u")
            If start <= 0 Then Exit Do
            uni = Mid(strText, start, 6)
            Try
                data = ChrW(Int("&h" & Right(uni, 4)))
                cnt = cnt + 1
                If data <> "" Then
                    strText = Replace(strText, uni, data)
                End If
            Catch ex As Exception

            End Try

        Loop
        Return True
    End Function
    ''' <summary>
    ''' bFile chooses between checking for a file and checking for a directory.
    ''' </summary>
    Friend Function IsExistsName(ByVal strName As String, ByVal bFile As Boolean) As Boolean
        If bFile Then
            Return My.Computer.FileSystem.FileExists(strName)
        Else
            Return My.Computer.FileSystem.DirectoryExists(strName)
        End If
    End Function

    ''' <summary>
    ''' The length decides the format. Six characters are read as yyMMdd. Eight characters are read
    ''' as yyyyMMdd if they are all digits, or otherwise as a two-digit year, a separator, the
    ''' month, a separator and the day. Ten characters have their dots turned into slashes. Any
    ''' other length goes to CDate. On any failure the function returns today's date.
    ''' </summary>
    Friend Function CDate2(ByVal strInput As String) As Date
        Dim strtemp As Date
        Try
            Select Case Len(strInput)
                Case 6
                    strtemp = DateSerial(Left(strInput, 2), Mid(strInput, 3, 2), Right(strInput, 2)).ToShortDateString
                Case 8
                    ' Val drops leading zeros, so this test holds only for all-digit strings that
                    ' do not start with 0.
                    If Val(strInput).ToString = strInput Then
                        strtemp = DateSerial(Left(strInput, 4), Mid(strInput, 5, 2), Right(strInput, 2)).ToShortDateString
                    Else
                        strtemp = DateSerial(Left(strInput, 2), Mid(strInput, 4, 2), Right(strInput, 2)).ToShortDateString
                    End If
                Case 10
                    strtemp = Replace(strInput, ".", "/")
                Case Else
                    strtemp = CDate(strInput)

            End Select
        Catch ex As Exception
            strtemp = Now.ToShortDateString
        End Try
        Return strtemp
    End Function
    ''' <summary>
    ''' Creates or overwrites strPath\strFilename.html with the UTF-8 bytes of strValue. It returns
    ''' False, with a message box, if the folder or the file cannot be created. A failed write also
    ''' shows a message box, but the function still returns True.
    ''' </summary>
    Friend Function WriteLog(ByVal strPath As String, ByVal strFilename As String, ByVal strValue As String) As Boolean
        Dim bError As Boolean
        Dim fstream As IO.FileStream
        If Not MakeUserDirectory(strPath) Then
            Return False
        End If
        bError = False
        Try
            fstream = New IO.FileStream(strPath & "\" & strFilename & ".html", IO.FileMode.Create)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Log Create Error")
            Return False
        End Try
        Dim strWrite As Byte()
        strWrite = System.Text.Encoding.UTF8.GetBytes(strValue)
        Try


            fstream.Write(strWrite, 0, strWrite.Length)

            fstream.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Log Write Error")
        End Try

        fstream.Dispose()
        Return True

    End Function
    ''' <summary>
    ''' Appends to C:\pblog\&lt;strStep&gt;.html using the system default encoding. The writer is
    ''' created outside the Try block, so an error opening the file goes to the caller.
    ''' </summary>
    Friend Function WriteScriptLog(ByVal strStep As String, ByRef strSource As String) As Boolean
        Dim strFile As String = "C:\pblog\" & strStep & ".html"
        Dim iFile As IO.StreamWriter = New IO.StreamWriter(strFile, True, System.Text.Encoding.Default)
        Try
            iFile.Write(strSource)
        Catch ex As Exception

        End Try
        iFile.Close()
        iFile.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' With bStartDay it returns the first day of the month; otherwise it returns the last day.
    ''' </summary>
    Friend Function MakeDate(ByVal strDate As String, Optional ByVal bStartDay As Boolean = False) As Date
        Dim dDate As Date = CDate(strDate)
        If bStartDay Then

            dDate = DateSerial(Year(dDate), Month(dDate), 1)
        Else
            ' Counts the days from the 1st of the month to the 1st of the next month; in a 30-day
            ' month this gives 30, which then becomes the day number.
            Dim iDayDiff As Integer = CInt(DateDiff("d", CDate(Format(dDate, "yyyy-MM-01")), DateAdd("m", 1, CDate(Format(dDate, "yyyy-MM-01")))))
            dDate = DateSerial(Year(dDate), Month(dDate), iDayDiff)

        End If

        Return dDate
    End Function
    Friend Function MakeUserDirectory(ByVal strPath As String) As Boolean
        Try
            If My.Computer.FileSystem.DirectoryExists(strPath) = False Then
                My.Computer.FileSystem.CreateDirectory(strPath)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Log Error")
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Builds a query string by adding name=value pairs joined with "&amp;". The values are used as
    ''' given, without encoding.
    ''' </summary>
    Friend Sub AddParam(ByRef str As String, ByVal strVName As String, ByVal strValue As String)
        If str = "" Then
            str = strVName & "=" & strValue
        Else
            str &= "&" & strVName & "=" & strValue
        End If
    End Sub
    ''' <summary>
    ''' Maps the full-width forms U+FF01 to U+FF5E to ASCII by subtracting &amp;HFEE0, so 65313
    ''' becomes 65, "A". It maps the ideographic space 12288 to an ASCII space and leaves all other
    ''' characters as they are.
    ''' </summary>
    Friend Function Full2HalfString(ByVal strFull As String, Optional ByVal iConvStr As VbStrConv = VbStrConv.Narrow) As String
        Dim str As String = ""
        Dim i As Integer
        Dim strChar As String

        For i = 1 To Len(strFull)
            strChar = Mid(strFull, i, 1)
            Select Case AscW(strChar)
                Case 65281 To 65374
                    str &= Chr(AscW(strChar) - &HFEE0)
                Case 12288
                    str &= " "
                Case Else
                    str &= strChar
            End Select
        Next

        Return str

    End Function
    ' 파라미터 항목 리턴, 파라메터에서 글자를 찾아서 삭제 후 리턴한다.
    Friend Function GetParamValue(ByRef strParam As String, ByVal strParamName As String, Optional ByVal strSplit As String = ",") As String
        ' The value runs from the end of the name to the next strSplit found at or after the name.
        ' For example, strParam "a=1,b=2" with name "b" returns "2" and leaves strParam as "a=1,".
        ' Removing the name together with its raw value keeps that item from being found again.
        Dim iPos1 As Integer
        Dim iPos2 As Integer
        Dim str As String
        Dim strName As String
        iPos1 = InStr(1, strParam, strParamName)
        If iPos1 <= 0 Then
            Return ""
        End If
        iPos2 = InStr(iPos1, strParam, strSplit)
        If iPos2 <= 0 Then
            str = Mid(strParam, iPos1 + Len(strParamName))
        Else
            str = Mid(strParam, iPos1 + Len(strParamName), iPos2 - (iPos1 + Len(strParamName)))
        End If
        strName = strParamName & str
        str = Replace(str, " = ", "")
        str = Replace(str, " =", "")
        str = Replace(str, "= ", "")
        str = Replace(str, "=", "")
        str = Replace(str, """", "")
        strParam = Replace(strParam, strName, "")
        Return str

    End Function
    ''' <summary>
    ''' Counts a character whose Asc value is negative (a double-byte character under the system
    ''' code page) as 2 and any other character as 1, and returns the total as a string.
    ''' </summary>
    Friend Function HanLen(ByVal str As String) As String
        Dim iKorLen As Integer = 0
        Dim iEngLen As Integer = 0
        Dim strReturn As String
        Dim i As Integer
        Dim strTmp As String = ""
        For i = 1 To Len(str)
            If Asc(Mid(str, i, 1)) < 0 Then
                iKorLen += 2
            Else
                iEngLen += 1
            End If
        Next
        strReturn = (iEngLen + iKorLen).ToString
        Return strReturn
    End Function

    ''' <summary>
    ''' Cuts strText to at most iLen display columns. If a double-byte character would go past the
    ''' limit, it is dropped and "." is added, so "가나" with iLen 3 gives "가.". An exact fit is
    ''' returned without the dot.
    ''' </summary>
    Friend Function HanLeft(ByVal strText As String, ByVal iLen As Integer) As String
        Dim strTmp As String
        Dim iStep As Integer
        Dim iSize As Integer
        For iStep = 1 To Len(strText)
            If Asc(Mid(strText, iStep, 1)) < 0 Then
                iSize += 2
            Else
                iSize += 1
            End If
            If iSize > iLen Then
                iStep -= 1
                strTmp = Left(strText, iStep) & "."
                Return strTmp
            ElseIf iSize = iLen Then
                iStep = iStep
                strTmp = Left(strText, iStep)
                Return strTmp
            End If

        Next
        ' When the loop runs to its end, iStep is Len+1, so the whole string is returned.
        strTmp = Left(strText, iStep)
        Return strTmp
    End Function
    Friend Function GetHost(ByVal strURL As String) As String
        Dim iStart As Integer
        Dim iPos As Integer
        iStart = IIf(Left(LCase(strURL), 5) = "https", 9, IIf(Left(LCase(strURL), 5) = "http:", 8, 1))
        iPos = InStr(iStart, strURL, "/")
        If iPos = 0 Then iPos = Len(strURL) + 1
        If iPos > 1 Then
            Return Left(strURL, iPos - 1)
        End If
        Return ""

    End Function
    Friend Function GetPath(ByVal strURL As String) As String
        Dim strTmp As String
        Dim iPos As Integer
        Dim iStart As Integer
        strTmp = Replace(strURL, "https://", "")
        iPos = 0
        iStart = IIf(Left(LCase(strURL), 5) = "https", 9, IIf(Left(LCase(strURL), 5) = "http:", 8, 1))
        iPos = InStr(iStart, strURL, "/")
        If iPos > 0 Then
            Return Mid(strURL, iPos)
        End If
        Return ""
    End Function

End Module
