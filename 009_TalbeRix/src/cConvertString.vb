' Converts and measures text: widths that count double-byte characters as two, full-width to
' half-width folding, hex byte dumps and back, URL and Base64 encodings with matching decoders,
' and log files in the system default code page. DecodeString checks the first percent-escapes to
' choose a scheme for DecodingString. DecodingString relies on the JScript global functions
' imported here and on HttpUtility. WriteLog calls MakeUserDirectory before opening its file.
Imports Microsoft.JScript.GlobalObject
Public Class cConvertString
    ''' <summary>
    ''' Returns a width as a string: characters whose Asc code is negative (double-byte in the
    ''' system ANSI code page) count 2, others 1. "a가" gives "3" where 가 is double-byte, and empty
    ''' text gives "0".
    ''' </summary>
    Public Function HanLen(ByVal str As String) As String
        Dim intHan As Integer = 0
        Dim intEng As Integer = 0
        Dim i As Integer
        Dim tmp As String
        Dim strResult As String = ""
        For i = 1 To Len(str)
            If Asc(Mid(str, i, 1)) < 0 Then
                intHan = intHan + 2
            Else
                intEng = intEng + 1
            End If
        Next i
        tmp = CStr(intEng + intHan)
        Return tmp
    End Function
    ''' <summary>
    ''' Cuts text to at most iLen width units, counted as HanLen does. A character that would pass
    ''' iLen is dropped and "." appended: "가나다" with iLen 3 reaches 4 at 나, giving "가.". Reaching
    ''' iLen exactly cuts there without a dot.
    ''' </summary>
    Public Function HanLeft(ByVal strText As String, ByVal iLen As Integer) As String
        Dim igLeft As Integer
        Dim i As Integer
        Dim sReturn As String
        For i = 1 To Len(strText)
            If Asc(Mid(strText, i, 1)) < 0 Then
                igLeft = igLeft + 2
            Else
                igLeft = igLeft + 1
            End If
            If igLeft > iLen Then
                i = i - 1
                sReturn = Left(strText, i) & "."
                Exit For
            ElseIf igLeft = iLen Then
                i = i
                sReturn = Left(strText, i)
                Exit For
            End If
        Next
        ' If iLen is never reached, i ends at Len + 1 and Left returns the whole text; empty input
        ' gives an empty string.
        If i > Len(strText) Then sReturn = Left(strText, i)
        Return sReturn
    End Function
    ''' <summary>
    ''' Subtracts 65248 from full-width ASCII forms (65281 to 65374), so "Ａ" (65313) becomes "A"
    ''' (65). The ideographic space 12288 becomes " ", and every other character is copied.
    ''' </summary>
    Public Function Full2HalfString(ByVal strFull As String, Optional ByVal iConvStr As VbStrConv = VbStrConv.Narrow) As String
        Dim intCount As Integer
        Dim strTarget As String = ""
        Dim strTmp As String
        For intCount = 1 To Len(strFull)
            strTmp = Mid(strFull, intCount, 1)
            Select Case AscW(strTmp)
                Case 65281 To 65374
                    strTarget = strTarget & CStr(ChrW(AscW(strTmp) - 65248))
                Case 12288
                    strTarget = strTarget & " "
                Case Else
                    strTarget = strTarget & strTmp
            End Select

        Next intCount
        Return strTarget
    End Function
    ''' <summary>
    ''' Writes strValue to strPath\strFilename.html in the default encoding, replacing any existing
    ''' file. Only a failure to create the folder or file returns False; a failed write shows a
    ''' message box but still returns True.
    ''' </summary>
    Public Function WriteLog(ByVal strPath As String, ByVal strFilename As String, ByVal strValue As String) As Boolean
        If Me.MakeUserDirectory(strPath) = False Then
            WriteLog = False
            Exit Function
        End If
        Dim Success As Boolean = False
        Dim LogStream As System.IO.FileStream
        Try
            LogStream = New System.IO.FileStream(strPath & "\" & strFilename & ".html", IO.FileMode.Create)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Log Create Error")
            Return False
        End Try

        Dim EncodeString As Byte() = System.Text.Encoding.Default.GetBytes(strValue)
        Try
            LogStream.Write(EncodeString, 0, EncodeString.Length)
            LogStream.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Log Write Error")
        End Try
        LogStream.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' Reads the file in the default encoding and ends every line, the last included, with vbCrLf.
    ''' Returns Nothing after a message box if the file cannot be opened.
    ''' </summary>
    Public Function ReadLog(ByVal strFilename As String) As String
        Dim Success As Boolean = False
        Dim LogStream As System.IO.StreamReader
        Try
            LogStream = New System.IO.StreamReader(strFilename, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Log Read Error")
            Return Nothing
        End Try

        Dim LogBuffer(1024) As Byte
        Dim strReturn As String = ""
        Dim DecodeEncodeString As New System.Text.UTF8Encoding()
        Dim strLine As String

        While True
            strLine = LogStream.ReadLine
            If strLine Is Nothing Then Exit While
            strReturn = strReturn & strLine & vbCrLf
        End While

        LogStream.Close()
        LogStream.Dispose()
        Return strReturn
    End Function
    ''' <summary>
    ''' Parses space-separated hex pairs such as BinaryEncode's output: " 61 EA" gives {&amp;H61,
    ''' &amp;HEA}. Empty tokens are skipped, and so is any token that is not hex or exceeds FF,
    ''' since CByte then throws.
    ''' </summary>
    Public Function String2Binary(ByVal strValue As String) As Byte()
        Dim iTmp() As String
        Dim iLen As Integer = 0
        Dim iOut As Integer = 0
        iTmp = Split(strValue, " ")
        ' Starting with one slot means input without a valid token returns a single zero byte, not
        ' an empty array.
        Dim byData(0) As Byte
        For i As Integer = 0 To iTmp.Length - 1
            If iTmp(i) = "" Then Continue For
            Try
                iOut = CByte("&H" & iTmp(i))
            Catch ex As Exception
                Continue For
            End Try
            ReDim Preserve byData(iLen)
            byData(iLen) = CByte(iOut)
            iLen = iLen + 1
        Next
        Return byData
    End Function
    ''' <summary>
    ''' Turns each byte of the text into a space-separated hex pair, the shape String2Binary splits
    ''' on. With IsUTF, "a가" gives " 61 EA B0 80". The leading space becomes an empty token, which
    ''' String2Binary skips.
    ''' </summary>
    Public Function BinaryEncode(ByVal strValue As String, ByVal IsUTF As Boolean) As String
        Dim strReturn As String
        Dim strTmp As String
        If IsUTF Then
            strTmp = BitConverter.ToString(System.Text.Encoding.UTF8.GetBytes(strValue))
        Else
            strTmp = BitConverter.ToString(System.Text.Encoding.Default.GetBytes(strValue))
        End If
        strReturn = " " & Replace(strTmp, "-", " ")
        Return strReturn
    End Function
    ''' <summary>
    ''' Picks an encoding by case-insensitive name; an unknown name falls back to encodeURI.
    ''' </summary>
    Public Function EncodeString(ByVal strValue As String, ByVal strEncType As String) As String
        Dim strReturn As String = ""
        Dim byTmp() As Byte
        Select Case LCase(strEncType)
            Case "base64encode"
                byTmp = System.Text.Encoding.UTF8.GetBytes(strValue)
                strReturn = Convert.ToBase64String(byTmp)
            Case "encodeuricomponent"
                strReturn = encodeURIComponent(strValue)
            Case "escapeurl1"
                strReturn = EscapeURL(strValue)
            Case "escapeurl2"
                strReturn = EscapeURL2(strValue)
            Case "urlencode"
                ' UrlEncode already escapes a literal "+", so the last replacement only turns its
                ' "+" for a space into "%20": "a b!" ends as "a%20b%21".
                strReturn = System.Web.HttpUtility.UrlEncode(strValue, System.Text.Encoding.Default)
                strReturn = Replace(strReturn, "!", "%21")
                strReturn = Replace(strReturn, "(", "%28")
                strReturn = Replace(strReturn, ")", "%29")
                strReturn = Replace(strReturn, "'", "%27")
                strReturn = Replace(strReturn, "+", "%20")
            Case Else
                strReturn = encodeURI(strValue)
        End Select
        Return strReturn
    End Function
    ''' <summary>
    ''' Reverses EncodeString by scheme name. The three percent schemes all use UrlDecode with the
    ''' default code page. Invalid Base64 throws out of this method uncaught.
    ''' </summary>
    Public Function DecodingString(ByVal strValue As String, ByVal strEncType As String) As String
        Dim strReturn As String = ""
        Dim byTmp() As Byte
        Select Case LCase(strEncType)
            Case "base64decode"
                byTmp = Convert.FromBase64String(strValue)
                strReturn = System.Text.Encoding.UTF8.GetString(byTmp)
            Case "encodeuricomponent"
                strReturn = decodeURIComponent(strValue)
            Case "urlencode"
                strReturn = System.Web.HttpUtility.UrlDecode(strValue, System.Text.Encoding.Default)
            Case "escapeurl1"
                strReturn = System.Web.HttpUtility.UrlDecode(strValue, System.Text.Encoding.Default)
            Case "escapeurl2"
                strReturn = System.Web.HttpUtility.UrlDecode(strValue, System.Text.Encoding.Default)
            Case Else
                strReturn = decodeURIComponent(strValue)
        End Select
        Return strReturn
    End Function
    ''' <summary>
    ''' Result 9 (a three-byte UTF-8 lead) selects decodeURIComponent. Every other result, including
    ''' 1 for text with no "%", decodes with the default code page.
    ''' </summary>
    Public Function DecodeString(ByVal strValue As String) As String
        Select Case HexDiscrimination(strValue)
            Case 9
                Return DecodingString(strValue, "encodeuricomponent")

            Case 6
                Return DecodingString(strValue, "urlencode")
            Case Else

                Return DecodingString(strValue, "urlencode")

        End Select
    End Function
    ''' <summary>
    ''' Classifies each "%" escape in turn, stopping at the first that reports 6 or 9. For
    ''' "a%EA%B0%80" the first escape is EA (234), so 9 returns at once. Without any "%" the loop
    ''' never runs and 1 is returned.
    ''' </summary>
    Private Function HexDiscrimination(ByVal strValue As String) As Integer
        Dim iLocation As Integer = 1
        Dim iReadLen As Integer = 1 '3 : 1 byte, 6 : 2 byte, 9 : 3 byte
        Dim strHex As String = ""
        iReadLen = 1
        iLocation = InStr(1, strValue, "%")
        While iLocation > 0
            strHex = Mid(strValue, iLocation, 3)
            iReadLen = getReadLength(strHex)
            Select Case iReadLen
                Case 6
                    Exit While
                Case 9
                    Exit While
            End Select
            iLocation = InStr(iLocation + iReadLen, strValue, "%")
        End While
        Return iReadLen
    End Function
    ''' <summary>
    ''' Reads "%XX" as a number: 176 to 224 gives 6, above 224 gives 9, below 176 gives 3. Text that
    ''' cannot be converted leaves 1, as the thrown error is ignored.
    ''' </summary>
    Private Function getReadLength(ByVal strHex As String) As Integer
        Dim iLen As Integer = 1
        Try
            Dim i As Integer = CInt(Replace(strHex, "%", "&h"))
            If i >= 176 AndAlso i <= 224 Then
                iLen = 6
            ElseIf i > 224 Then
                iLen = 9

            Else
                iLen = 3
            End If
        Catch ex As Exception

        End Try
        Return iLen
    End Function

    ''' <summary>
    ''' Turns each "%XX" into one byte and each other character into its Asc code, then decodes with
    ''' the default code page, so "a%20b" gives bytes 97, 32, 98 and "a b".
    ''' </summary>
    Private Function DecodeURL(ByVal str As String) As String
        Dim o As Integer = 0
        Dim i As Integer = 1
        Dim d(0) As Byte
        Dim c As String
        While i <= str.Length
            c = Mid(str, i, 1)
            ReDim Preserve d(o)
            If (c = "%") Then
                d(o) = CInt("&h" & Mid(str, i + 1, 2))
                i = i + 3
            Else
                d(o) = Asc(Mid(str, i, 1))
                i += 1
            End If
            o += 1
        End While
        Dim b() As Char = System.Text.Encoding.Default.GetChars(d)
        Dim str2 As New String(b)
        Return str2
    End Function
    ''' <summary>
    ''' Bytes below "0" (48) or above "{" (123) in the default code page become "%" plus their hex
    ''' value; others stay characters, so a space (32) becomes "%20".
    ''' </summary>
    Private Function EncodeURL(ByVal str As String) As String
        Dim b() As Byte = System.Text.Encoding.Default.GetBytes(str)
        Dim EncodeString As String = ""
        Dim strTmp As String = ""
        Dim cTmp As Char
        For i As Integer = 0 To b.Length - 1
            Select Case b(i)
                Case Is < Asc("0")
                    strTmp = "%" & Hex(b(i))
                Case Is > Asc("{")
                    strTmp = "%" & Hex(b(i))
                Case Else

                    cTmp = Chr(b(i))
                    strTmp = New String(cTmp, 1)

            End Select
            EncodeString = EncodeString & strTmp
        Next
        Return EncodeString
    End Function
    ''' <summary>
    ''' Escapes only space, %, &amp;, +, =, ?, ; and /, leaving other characters as they are: "a
    ''' b/c" becomes "a%20b%2Fc".
    ''' </summary>
    Public Function EscapeURL(ByVal strURL As String) As String
        Dim strTmp As String
        Dim strRet As String = ""
        For intCount As Integer = 1 To Len(strURL)
            strTmp = Mid(strURL, intCount, 1)
            Select Case strTmp
                Case " "
                    strRet = strRet & "%20"
                Case "%"
                    strRet = strRet & "%25"
                Case "&"
                    strRet = strRet & "%26"
                Case "+"
                    strRet = strRet & "%2B"
                Case "="
                    strRet = strRet & "%3D"
                Case "?"
                    strRet = strRet & "%3F"
                Case ";"
                    strRet = strRet & "%3B"
                Case "/"
                    strRet = strRet & "%2F"
                Case Else
                    strRet = strRet & strTmp
            End Select

        Next intCount
        Return strRet
    End Function
    ''' <summary>
    ''' Like EscapeURL but keeps ";" and "/", so "a b/c" becomes "a%20b/c".
    ''' </summary>
    Public Function EscapeURL2(ByVal strURL As String) As String
        Dim strTmp As String
        Dim strRet As String = ""
        For intCount As Integer = 1 To Len(strURL)
            strTmp = Mid(strURL, intCount, 1)
            Select Case strTmp
                Case " "
                    strRet = strRet & "%20"
                Case "%"
                    strRet = strRet & "%25"
                Case "&"
                    strRet = strRet & "%26"
                Case "+"
                    strRet = strRet & "%2B"
                Case "="
                    strRet = strRet & "%3D"
                Case "?"
                    strRet = strRet & "%3F"
                Case Else
                    strRet = strRet & strTmp
            End Select

        Next intCount
        Return strRet
    End Function
    ''' <summary>
    ''' On failure, shows a message box and returns False, so WriteLog stops before opening a file.
    ''' </summary>
    Private Function MakeUserDirectory(ByVal strPath As String) As Boolean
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
End Class
