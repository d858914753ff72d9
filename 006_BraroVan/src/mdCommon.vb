' General helpers for the forms: input checks, date parsing, trade balances and encryption.
' getEncryptData and getDecryptData each build a fresh cipher object with a fixed seed key and
' derive the key ID from the caller's ID, and FieldDecrypt applies that decryption down a table
' column. CDate2 normalizes typed dates, and getAccountBeforeMoney sums trades through mdDB. The
' module holds no state between calls.
Imports DevExpress.XtraEditors
Imports System.IO
Imports ADODB

Module mdCommon
    Friend Function IsOverXP() As Boolean
        ' Major version 5 covers Windows 2000 and XP, so True means Vista or later.
        If Environment.OSVersion.Version.Major > 5 Then
            Return True
        Else
            Return False
        End If
    End Function
    Friend Function getCompanyID() As String
        ' Reads company.id from the current working directory and returns its third line; the
        ' first two reads only skip lines.
        Dim strTextStreamIn As New StreamReader(My.Computer.FileSystem.CurrentDirectory & "\company.id")
        Dim tmpStr As String = ""

        tmpStr = strTextStreamIn.ReadLine
        tmpStr = strTextStreamIn.ReadLine
        tmpStr = strTextStreamIn.ReadLine

        strTextStreamIn.Close()
        Return tmpStr
    End Function
    Friend Function DelayTime(ByVal dSt As Double) As Boolean
        Dim dStr As Double = DateAndTime.Timer
        ' Waits dSt seconds while pumping window messages. Timer restarts at midnight, so a
        ' reading below the start ends the wait early.
        Do While dStr + dSt >= DateAndTime.Timer
            If DateAndTime.Timer < dStr Then Exit Do
            Application.DoEvents()
        Loop

        Return True
    End Function
    Friend Function FieldDecrypt(ByRef tbl As DataTable, ByVal strKey As String, ByVal strFieldName As String) As Boolean
        Dim row As DataRow
        For i As Integer = 0 To tbl.Rows.Count - 1
            row = tbl.Rows.Item(i)
            ' Decrypts each non-null value in place, using strKey as the key ID; DBNull values
            ' stay as they are.
            If Not IsDBNull(row(strFieldName)) Then row(strFieldName) = getDecryptData(strKey, row(strFieldName))
        Next

        Return True
    End Function
    Friend Function getEncryptData(ByVal strID As String, ByVal strData As String) As String
        Dim m_seed As New MyTaxBookTelmevik.CmpSeed
        Dim strReturnValue As String = ""

        m_seed.SeedKey = "SEED_KEY_PLACEHOLDER"
        strReturnValue = m_seed.SetEncryptData(m_seed.GetSeedKeyID(strID), strData)
        m_seed = Nothing

        Return strReturnValue
    End Function

    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        Dim m_seed As New MyTaxBookTelmevik.CmpSeed
        Dim strReturnValue As String = ""

        m_seed.SeedKey = "SEED_KEY_PLACEHOLDER"
        strReturnValue = m_seed.GetDeCryptData(m_seed.GetSeedKeyID(strID), strData)
        m_seed = Nothing

        Return strReturnValue
    End Function
    Friend Function InvalidText(ByRef pTxt As TextEdit, ByVal strHeader As String, ByVal strMsg As String) As Boolean
        ' Whitespace-only text counts as empty: the message is shown, focus moves to the field and
        ' False is returned.
        If Trim(pTxt.Text) = "" Then
            MsgBox(strMsg, MsgBoxStyle.Information, strHeader)
            pTxt.Focus()
            Return False
        End If
        Return True
    End Function

    Friend Function CDate2(ByVal strInput As String) As String
        Try
            Select Case Len(strInput)
                Case 8

                    ' With a separator, month and day come from characters 4-5 and the last two,
                    ' and the year is this year, or last year if that month is still ahead;
                    ' 24.11.05 typed in March gives 5 November of last year.
                    If InStr(1, strInput, ".") + InStr(1, strInput, "-") + InStr(1, strInput, "/") > 0 Then
                        If Val(Month(Now)) >= Val(Mid(strInput, 4, 2)) Then
                            Return New Date(Year(Now), CInt(Val(Mid(strInput, 4, 2))), CInt(Val(Right(strInput, 2)))).ToShortDateString
                        Else
                            Return New Date(Year(Now) - 1, CInt(Val(Mid(strInput, 4, 2))), CInt(Val(Right(strInput, 2)))).ToShortDateString
                        End If
                    Else
                        ' Without separators the digits read as yyyyMMdd, so 20240315 becomes 15
                        ' March 2024.
                        Return New Date(CInt(Left(strInput, 4)), CInt(Mid(strInput, 5, 2)), CInt(Right(strInput, 2))).ToShortDateString
                    End If
                Case 10
                    Return CDate(Replace(Replace(strInput, ".", "/"), " ", "/")).ToShortDateString
                Case Else
                    Return CDate(strInput).ToShortDateString
            End Select
        Catch ex As Exception
            '올바른 날짜가 입력되지 않았을 경우(2010-02-30)
            Return ""
        End Try


    End Function

    Friend Function getAccountBeforeMoney(ByRef con As ADODB.Connection, ByVal idx As Long, ByVal strDate As String) As Double
        Dim rs As ADODB.Recordset = Nothing
        Dim strQuery As String = ""
        Dim dTotal As Double = 0

        ' Empty or non-date input, a failed query or no earlier trades all give 0.
        If strDate = "" Then Return 0
        If Not IsDate(strDate) Then Return 0

        ' CHOOSE adds tdtmoney for tdtype 0 and 2 and subtracts it for 1, 3, 4 and 5, over trades
        ' strictly before strDate. The date is written as an invariant yyyy-MM-dd literal.
        strQuery = "SELECT accountidx, SUM(0+CHOOSE(tdtype+1,tdtmoney,-tdtmoney,tdtmoney,-tdtmoney,-tdtmoney,-tdtmoney)) AS total " & _
                    "FROM tradeinfo WHERE accountidx=" & idx.ToString & " AND tddate<#" & CDate(strDate).ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "#" & vbCrLf
        strQuery &= "GROUP BY accountidx"

        If mdDB.OpenReadOnlyRecord(con, rs, strQuery) = False Then Return 0
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            dTotal = rs.Fields.Item("total").Value
        End If
        rs.Close()
        rs = Nothing

        Return dTotal

    End Function
    Friend Function getExtractKeyNumber(ByVal strIDX As String) As Double
        ' Returns the number after the last underscore, so A_B_12 gives 12; without an underscore
        ' Val reads the whole string.
        If strIDX = "" Then Return 0

        Dim pK() As String = Split(strIDX, "_")
        Return Val(pK(UBound(pK)))
    End Function
End Module
