' Turns an encrypted value and an ID into plain text, fills a year combo box and formats one
' amount as a percentage of another for the report screens.
Imports DevExpress.XtraEditors.Controls

Module mdCommon

    Friend Function getDecryptData(ByVal strID As String, ByVal strData As String) As String
        Dim chgSeed As New MyTaxBookTelmevik.CmpSeed
        Dim strResult As String = ""

        chgSeed.SeedKey = "SEED_KEY_PLACEHOLDER"
        strResult = chgSeed.GetDeCryptData(chgSeed.GetSeedKeyID(strID), strData)

        chgSeed = Nothing
        getDecryptData = strResult
    End Function

    ''' <summary>
    ''' Clears the list, then adds eleven entries from five years before the current year to five
    ''' after it, in ascending order.
    ''' </summary>
    Friend Sub InitYearCmb(ByRef itm As ComboBoxItemCollection)
        itm.Clear()
        Dim sYear As Integer = Year(Now) - 5
        Dim eYear As Integer = Year(Now) + 5
        Dim ndx As Integer = sYear
        Do While (ndx <= eYear)
            itm.Add(ndx.ToString())
            ndx = ndx + 1
        Loop
    End Sub

    ''' <summary>
    ''' Returns the percentage with two decimals and thousands separators; for example 3 of 8 gives
    ''' "37.50". A zero parent returns "0.00" when the child is also zero and "100.00" otherwise,
    ''' which avoids dividing by zero.
    ''' </summary>
    Public Function getRateValue(ByVal dChild As Double, ByVal dParent As Double) As String
        Dim dResult As String
        If dParent = 0 Then
            If dChild = 0 Then
                dResult = "0.00"
            Else
                dResult = "100.00"
            End If
        Else
            dResult = Format((dChild / dParent) * 100, "#,##0.#0")
        End If
        getRateValue = dResult
    End Function
End Module
