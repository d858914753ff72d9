''' <summary>
''' Shared helpers for the forms. They pick an image folder name for a service, encrypt and decrypt
''' text through a fresh CmpSeed instance, check a required text control, and turn assorted date
''' strings into the short-date format. The two crypto helpers set the same SeedKey and pass
''' GetSeedKeyID(strID) as the key, so a round trip needs the same strID. The date helper returns an
''' empty string instead of throwing.
''' </summary>
Module mdCommon
    ''' <summary>
    ''' Only brarovan keeps its images under a different folder.
    ''' </summary>
    Friend Function getServiceImagePath(ByVal strServiceName As String) As String
        ' LCase makes the match case-insensitive, so "BraroVan" also gives "dbimages"; any other
        ' name, including empty, gives "images".
        Select Case LCase(strServiceName)
            Case "brarovan" : Return "dbimages"
            Case Else : Return "images"
        End Select
    End Function

    Friend Function getEncryptData(ByVal strID As String, ByVal strData As String) As String
        Dim s As New MyTaxBookTelmevik.CmpSeed
        Dim strEncrypt As String : strEncrypt = ""

        s.SeedKey = "SEED_KEY_PLACEHOLDER"
        ' The key handed to SetEncryptData is derived from strID, so getDecryptData must be called
        ' with the same ID.
        strEncrypt = s.SetEncryptData(s.GetSeedKeyID(strID), strData)

        s = Nothing
        Return strEncrypt
    End Function

    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        Dim s As New MyTaxBookTelmevik.CmpSeed
        Dim strDecrypt As String : strDecrypt = ""

        s.SeedKey = "SEED_KEY_PLACEHOLDER"
        strDecrypt = s.GetDeCryptData(s.GetSeedKeyID(strID), strData)

        s = Nothing
        Return strDecrypt
    End Function

    ''' <summary>
    ''' pTxt is late-bound and needs only Text and Focus members. It returns True when the text is
    ''' non-blank; when blank it shows strMsg under strHeader, focuses the control and returns
    ''' False.
    ''' </summary>
    Friend Function InvalidText(ByRef pTxt As Object, _
                                ByVal strHeader As String, _
                                ByVal strMsg As String) As Boolean
        InvalidText = False
        If Trim(pTxt.Text) = "" Then
            MsgBox(strMsg, MsgBoxStyle.Information, strHeader)
            pTxt.Focus()
        Else
            InvalidText = True
        End If
    End Function

    Friend Function CDate2(ByVal strInput As String) As String
        Try
            ' The input length picks the format: 8 characters are a short or digits-only form, 10
            ' a full form with separators, and anything else goes straight to CDate.
            Select Case Len(strInput)
                Case 8
                    ' With a separator, chars 4-5 are the month and the last two the day, and the
                    ' year in the input is ignored. The current year is used unless that month is
                    ' later than the current one; e.g. in month 3 an input with month 11 gets last
                    ' year.
                    If InStr(1, strInput, ".") + InStr(1, strInput, "-") + InStr(1, strInput, "/") > 0 Then
                        If Val(Month(Now())) >= Val(Mid(strInput, 4, 2)) Then
                            CDate2 = DateSerial(Year(Now()), CInt(Val(Mid(strInput, 4, 2))), CInt(Val(Right(strInput, 2)))).ToShortDateString
                        Else
                            CDate2 = DateSerial(Year(Now()) - 1, CInt(Val(Mid(strInput, 4, 2))), CInt(Val(Right(strInput, 2)))).ToShortDateString
                        End If
                    Else
                        ' Without a separator, the 8 digits are read as four year digits, then two
                        ' month digits, then two day digits.
                        CDate2 = DateSerial(CInt(Left(strInput, 4)), CInt(Mid(strInput, 5, 2)), CInt(Right(strInput, 2))).ToShortDateString
                    End If
                Case 10
                    ' Dots and spaces become slashes so CDate can parse the text under the current
                    ' culture.
                    CDate2 = CDate(Replace(Replace(strInput, ".", "/"), " ", "/")).ToShortDateString
                Case Else
                    CDate2 = CDate(strInput).ToShortDateString
            End Select
        Catch ex As Exception
            ' CInt on non-digits and CDate on unparsable text end up here. DateSerial itself rolls
            ' an out-of-range month or day over rather than failing.
            CDate2 = ""
        End Try
    End Function
End Module
