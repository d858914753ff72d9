''' <summary>
''' Wraps ADODB calls so that a failure shows its exception message in a critical message box
''' instead of propagating, and the caller gets a fallback result. Three functions run a query
''' through Connection.Execute and release their own recordset. The two Open functions hand a
''' recordset back through a ByRef parameter for the caller to read and close.
''' </summary>
Module mdDB
    '쿼리 실행
    Friend Function ExecuteNonQuery(ByRef pCon As ADODB.Connection, strQuery As String, strMsg As String) As Boolean
        Dim rtn As Boolean = False
        Dim RcdSet As ADODB.Recordset
        Dim errN As System.Exception

        Try
            ' The returned recordset is discarded, so success means only that Execute did not
            ' throw; strMsg is used as the message box title.
            RcdSet = pCon.Execute(strQuery)
            rtn = True

        Catch errN
            MsgBox(errN.Message, 16, strMsg)
        End Try

        RcdSet = Nothing
        ExecuteNonQuery = rtn

    End Function


    'Open Recordset on Readonly
    Friend Function OpenReadOnlyRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, strQ As String) As Boolean
        Try
            ' Replaces whatever rSet held with the recordset Execute returns, and the caller owns
            ' it from then on.
            rSet = con.Execute(strQ)
        Catch errN As System.Exception
            MsgBox(errN.Message, 16, "레코드셋 오픈")
            Return False
        End Try

        Return True
    End Function

    'Open Recordset
    Friend Function OpenQueryRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, strQ As String) As Boolean
        Try
            ' Unlike OpenReadOnlyRecord, this calls Open on the caller's object, so rSet must
            ' already be a created Recordset; the dynamic, pessimistic cursor lets rows be edited.
            rSet.Open(strQ, con, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        Catch errN As System.Exception
            ' The query text is appended so the failing SQL can be seen.
            MsgBox(errN.Message & vbNewLine & vbNewLine & strQ, 16, "레코드셋 오픈")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns 0 after showing the error if the query fails.
    ''' </summary>
    Friend Function getRecordCount(ByRef con As ADODB.Connection, strQuery As String) As Integer
        Dim nRtn As Integer = 0
        Dim rsTemp As ADODB.Recordset
        Dim errN As System.Exception

        Try
            rsTemp = con.Execute(strQuery)
            nRtn = rsTemp.RecordCount

            rsTemp.Close()

        Catch errN
            Call MsgBox(errN.Message, 16, "getRecordCount")
        End Try

        rsTemp = Nothing
        getRecordCount = nRtn
    End Function

    ''' <summary>
    ''' Reads only the first row; no rows and a null field both give 0, and an error gives Nothing.
    ''' </summary>
    Friend Function FindFieldValue(ByRef con As ADODB.Connection, strQ As String, strFldName As String) As Object
        Dim varRtn As Object = Nothing
        Dim recordSet As ADODB.Recordset
        Dim errN As System.Exception

        Try
            recordSet = con.Execute(strQ)

            If recordSet.RecordCount = 0 Then
                varRtn = 0
            Else
                If (DBNull.Value.Equals(recordSet.Fields(strFldName).Value)) Then
                    varRtn = 0
                Else
                    varRtn = recordSet.Fields(strFldName).Value
                End If
            End If

            recordSet.Close()

        Catch errN
            ' The recordset is open here only when Execute succeeded and a later step failed, such
            ' as an unknown field name.
            If recordSet IsNot Nothing AndAlso recordSet.State = ADODB.ObjectStateEnum.adStateOpen Then recordSet.Close()
            Call MsgBox(errN.Message, 16, "Find field value")
        End Try

        recordSet = Nothing
        FindFieldValue = varRtn
    End Function

End Module
