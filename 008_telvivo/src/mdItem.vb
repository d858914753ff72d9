' Helpers over an ADO Connection for trade data. One renames a lowername value across every
' tradeinfo row; the other fills a DevExpress combo item list from the first column of a query.
Imports ADODB
Imports Microsoft.VisualBasic.Strings
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors


Module mditem

    '-----------------------------------------------------------------------
    '예수금 금액변경
    '-----------------------------------------------------------------------
    Friend Function ChangeTradeLowItem(ByRef con As Connection, ByVal strOld As String, ByVal strNew As String) As Boolean
        ' Every tradeinfo row whose lowername equals strOld takes strNew. Quotes are doubled in
        ' both values, and the result comes from ExecuteNonQuery.
        Dim strSQL As String = "UPDATE tradeinfo SET lowername='" & Replace(strNew, "'", "''") & "' WHERE lowername='" & Replace(strOld, "'", "''") & "'"
        Return mdDB.ExecuteNonQuery(con, strSQL, "내역편집")
    End Function

    '-------------------------------------------------------------------------------
    '대하 계정과목에 대한 소계정 리스트 추가
    '-------------------------------------------------------------------------------
    Friend Function LoadItemLists(ByRef con As Connection, ByVal cmb As ComboBoxItemCollection, ByVal strQ As String) As Boolean
        Dim rst As Recordset = Nothing
        ' The list is cleared first, so a query that fails to open leaves it empty and returns
        ' False.
        cmb.Clear()
        If mdDB.OpenReadOnlyRecord(con, rst, strQ) = False Then
            Return False
        Else
            Try
                rst.MoveFirst()
                Do While Not rst.EOF
                    ' Adds the trimmed text of the first field of each row, turning null into
                    ' empty text. The Finally block closes the recordset even if adding throws.
                    cmb.Add(Trim("" & rst.Fields(0).Value))
                    rst.MoveNext()
                Loop
            Finally
                rst.Close()
                rst = Nothing
            End Try
            Return True
        End If

    End Function

End Module
