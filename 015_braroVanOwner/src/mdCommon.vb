''' <summary>
''' Shared helpers used by the forms, with no state between calls. Text is encrypted or decrypted
''' with a seed component keyed by an ID. Blank DevExpress text editors are reported and focused.
''' Registration numbers are formatted with hyphens, and separator characters are stripped from
''' numeric input.
''' </summary>
Module mdCommon

#Region "public function"
    ''' <summary>
    ''' 암호화 문자를 반환한다.
    ''' </summary>
    Friend Function getEncryptData(ByVal strID As String, ByVal strData As String) As String
        ' A new seed component is built per call. The key ID is derived from strID, so
        ' getDecryptData must be given the same strID to reverse the result.
        Dim seed As New MyTaxBookTelmevik.CmpSeed
        Dim encInvoker As String = ""

        seed.SeedKey = "SEED_KEY_PLACEHOLDER"
        encInvoker = seed.SetEncryptData(seed.GetSeedKeyID(strID), strData)

        seed = Nothing
        Return encInvoker
    End Function

    ''' <summary>
    ''' 복호화문자를 반환한다.
    ''' </summary>
    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        Dim seed As New MyTaxBookTelmevik.CmpSeed
        Dim decInvoker As String = ""

        seed.SeedKey = "SEED_KEY_PLACEHOLDER"
        decInvoker = seed.GetDeCryptData(seed.GetSeedKeyID(strID), strData)

        seed = Nothing
        Return decInvoker
    End Function

    ''' <summary>
    ''' Trim makes whitespace-only text count as blank. On blank it shows strMsg under strHeader,
    ''' moves focus to the editor and returns False.
    ''' </summary>
    Friend Function InvalidText(ByRef pTxt As DevExpress.XtraEditors.TextEdit, ByVal strHeader As String, ByVal strMsg As String) As Boolean

        If Trim(pTxt.Text) = "" Then
            MsgBox(strMsg, MsgBoxStyle.Information, strHeader)
            pTxt.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Length picks the format: "1234567890" gives "123-45-67890", and "1234567890123" gives
    ''' "123456-7890123", or "123456-*******" when IsHide. Any other length, empty included, comes
    ''' back unchanged.
    ''' </summary>
    Friend Function MakeSIDString(ByVal strValue As String, ByVal IsHide As Boolean) As String
        Select Case Len(strValue)
            Case 10
                Return Left(strValue, 3) & "-" & Mid(strValue, 4, 2) & "-" & Right(strValue, 5)
            Case 13
                If IsHide = True Then
                    Return Left(strValue, 6) & "-" & "*******"
                Else
                    Return Left(strValue, 6) & "-" & Right(strValue, 7)
                End If
            Case Else
                Return strValue
        End Select
    End Function

    ''' <summary>
    ''' Removes spaces, hyphens, periods, commas and slashes, so "1,234.5-6/7" becomes "1234567".
    ''' pTxt itself is not altered.
    ''' </summary>
    Friend Function ReplaceNumberTypeData(ByRef pTxt As String) As String

        Dim strTemp As String = ""

        strTemp = Replace(pTxt, " ", "")
        strTemp = Replace(strTemp, "-", "")
        strTemp = Replace(strTemp, ".", "")
        strTemp = Replace(strTemp, ",", "")
        strTemp = Replace(strTemp, "/", "")

        Return strTemp

    End Function


#End Region

End Module
