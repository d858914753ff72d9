' Shared helpers used by the account code. They decrypt one column of a DataTable in place,
' encrypt and decrypt data per user through a CmpSeed object, check that a text editor is not
' blank, parse several fixed-length date string formats, compute a query date range from a term
' code, and extract the trailing number from an underscore-joined key. FieldDecrypt and the
' account duplicate checks rely on getDecryptData, so data can only be read back with the same id
' that was passed to getEncryptData. CDate2 also parses the certificate expiry strings in the
' account module.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports System.Reflection
Imports System.Data.OleDb
Imports sylaVio
Imports System.Security

Imports MyTaxBookTelmevik
Imports ADODB

Imports System.Runtime.InteropServices

Module mdCommon
#Region "레코드 열 복호화"
    ' *****************************************************************************
    ' [레코드 열 복호화]
    ' *****************************************************************************
    Friend Function FieldDecrypt(ByRef tbl As DataTable, ByVal strKey As String, ByVal strFieldName As String) As Boolean
        ' Decrypts each non-null value in the named column with strKey, converting it with CStr
        ' first. It returns True in every case, so the result says nothing about whether
        ' decryption succeeded.
        Dim i As Integer
        Dim nr As DataRow = Nothing

        ' Values are replaced in place. A DBNull in the column is left as it is.
        For i = 0 To tbl.Rows.Count - 1
            nr = tbl.Rows(i)
            If Not IsDBNull(nr.Item(strFieldName)) Then
                nr.Item(strFieldName) = getDecryptData(strKey, CStr(nr.Item(strFieldName)))
            End If
        Next i

        Return (True)
    End Function
#End Region

#Region "데이터 암/복호화"
    ' *****************************************************************************
    ' 데이터 암/복호화
    ' *****************************************************************************
    Friend Function getEncryptData(ByVal strID As String, ByVal strData As String) As String
        ' A new CmpSeed is created for each call. Its SeedKey is set first, and then GetSeedKeyID
        ' turns strID into the key id used to encrypt, so the same strID must be given to
        ' getDecryptData to read the data back.
        Dim objSEED As New CmpSeed
        Dim strEnData As String = ""

        objSEED.SeedKey = "SEED_KEY_PLACEHOLDER"
        strEnData = objSEED.SetEncryptData(objSEED.GetSeedKeyID(strID), strData)
        objSEED = Nothing

        Return (strEnData)
    End Function

    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        ' Mirrors getEncryptData: the same SeedKey and the same GetSeedKeyID(strID) derivation
        ' must be used, or the data cannot be read back.
        Dim objSEED As New CmpSeed
        Dim strDeData As String = ""

        objSEED.SeedKey = "SEED_KEY_PLACEHOLDER"
        strDeData = objSEED.GetDeCryptData(objSEED.GetSeedKeyID(strID), strData)
        objSEED = Nothing

        Return (strDeData)
    End Function
#End Region

#Region "입력 체크 루틴"
    ' *****************************************************************************
    ' 입력 체크 루틴
    ' *****************************************************************************
    Friend Function InvalidText(ByRef pTxt As TextEdit, ByVal strHeader As String, ByVal strMsg As String) As Boolean
        ' If the trimmed text is empty, it shows strMsg with strHeader as the title, moves focus
        ' to the editor and returns False. True means the field has content, so callers carry on
        ' when it returns True.
        If (Trim(pTxt.Text) = "") Then
            MsgBox(strMsg, vbInformation, strHeader)
            pTxt.Focus()
            Return (False)
        Else
            Return (True)
        End If
    End Function
#End Region


#Region "날짜 데이터 변환"
    ' *****************************************************************************
    ' [날짜 변환 - 문자열->날짜타입]
    ' *****************************************************************************
    Friend Function CDate2(ByVal strInput As String) As Date
        Select Case Len(strInput)
            Case 8
                ' An 8-character string with a separator is YY.MM.DD: the two-digit year is expanded
                ' by DateSerial's two-digit year rules.
                If InStr(1, strInput, ".") + InStr(1, strInput, "-") + InStr(1, strInput, "/") > 0 Then
                    CDate2 = DateSerial(Val(Left(strInput, 2)), Val(Mid(strInput, 4, 2)), Val(Right(strInput, 2)))
                Else
                    ' Without a separator, the 8 characters are read as a four-digit year, a
                    ' two-digit month and a two-digit day; CInt throws if any part is not numeric.
                    CDate2 = DateSerial(CInt(Left(strInput, 4)), CInt(Mid(strInput, 5, 2)), CInt(Right(strInput, 2)))
                End If
            Case 10
                ' For 10 characters, dots and spaces become slashes before the implicit
                ' string-to-Date conversion, so a yyyy.MM.dd string parses like yyyy/MM/dd.
                CDate2 = Replace(Replace(strInput, ".", "/"), " ", "/")
            Case Else
                ' Any other length goes to CDate, which throws when the string is not a
                ' recognizable date.
                CDate2 = CDate(strInput)
        End Select
    End Function
#End Region

#Region "조회기간 재산정"
    ' *****************************************************************************
    ' [조회기간 재산정]
    ' *****************************************************************************
    Friend Function RefeshDateCompute(ByVal iTermIDX As Integer, ByVal strLastDate As String, ByRef dcol1 As Object, ByRef dcol2 As Object) As Date()
        ' Returns the start and end dates and also writes both, as yyyy-MM-dd strings, into dcol1
        ' and dcol2 by reference.
        Dim arrDate(1) As Date

        Select Case iTermIDX
            Case 0
                ' 최종영업일 기준
                Try
                    ' The last date is parsed and its time part dropped. If parsing fails, the
                    ' start falls back to day 1 of the previous month, the same as the 1-month
                    ' option.
                    arrDate(0) = CDate(CDate(strLastDate).ToShortDateString)
                Catch ex As Exception
                    arrDate(0) = DateAdd(DateInterval.Month, -1, Now)
                    arrDate(0) = DateSerial(Year(arrDate(0)), Month(arrDate(0)), 1).ToShortDateString
                End Try
                arrDate(1) = Now.ToShortDateString
            Case 1
                ' 최근 1개월
                arrDate(0) = DateAdd(DateInterval.Month, -1, Now)
                arrDate(0) = DateSerial(Year(arrDate(0)), Month(arrDate(0)), 1).ToShortDateString
                arrDate(1) = Now.ToShortDateString
            Case 2
                ' 최근 3개월
                arrDate(0) = DateAdd(DateInterval.Month, -3, Now)
                arrDate(0) = DateSerial(Year(arrDate(0)), Month(arrDate(0)), 1).ToShortDateString
                arrDate(1) = Now.ToShortDateString
            Case 3
                ' 최근 6개월
                arrDate(0) = DateAdd(DateInterval.Month, -6, Now)
                arrDate(0) = DateSerial(Year(arrDate(0)), Month(arrDate(0)), 1).ToShortDateString
                arrDate(1) = Now.ToShortDateString
            Case 4
                ' 올해 1월 1일부터
                arrDate(0) = DateSerial(Year(Now), 1, 1).ToShortDateString
                arrDate(1) = Now.ToShortDateString
            ' Any other code, including a negative one, gives the whole previous calendar year.
            Case Else
                ' 작년 1월 1일부터 작년 말일자
                arrDate(0) = DateSerial(Year(Now) - 1, 1, 1).ToShortDateString
                arrDate(1) = DateSerial(Year(Now) - 1, 12, 31).ToShortDateString
        End Select
        dcol1 = Format(arrDate(0), "yyyy-MM-dd")
        dcol2 = Format(arrDate(1), "yyyy-MM-dd")

        Return (arrDate)
    End Function
#End Region

#Region "거래처 키번호(우선순위 번호, 코드) 추출"
    ' *****************************************************************************
    ' [거래처 키번호(우선순위 번호, 코드) 추출]
    ' *****************************************************************************
    Friend Function getExtractKeyNumber(ByVal strIDX As String) As Double
        ' Returns the number in the segment after the last underscore, so "A_B_12" gives 12. With
        ' no underscore the whole string is used. Val reads only leading digits, so "x_7b" gives 7
        ' and "x_b" gives 0. An empty string returns 0 before Split runs.
        Dim vStr() As String

        If strIDX = "" Then
            Return (0)
        End If

        vStr = Split(strIDX, "_")

        Return (Val(vStr(vStr.Length - 1)))
    End Function
#End Region

End Module
