''' <summary>
''' Runs queries over an ADO connection supplied by the caller and returns single values, row
''' counts, success flags or opened recordsets. Each helper catches its own exceptions, shows the
''' message in a message box and returns a default (0, Nothing or False) rather than rethrowing. The
''' two next-index helpers depend on FindFieldValue to turn an empty result or a Null into 0.
''' </summary>
Module mdDB

    Friend Function getNewIDX(ByRef con As ADODB.Connection, ByVal strFldIDX As String, ByVal strTable As String, ByVal strSortFld As String) As Integer
        Dim iRet As Integer
        Dim strQuery As String

        ' The result is the index field of the row that sorts highest on strSortFld, plus 1. An
        ' empty table reads as 0, so the first index is 1, and a top value of 41 gives 42.
        strQuery = "SELECT TOP 1 " + strFldIDX + " FROM " + strTable + " ORDER BY " + strSortFld + " DESC"
        iRet = CInt(Val(FindFieldValue(con, strQuery, strFldIDX))) + 1
        getNewIDX = iRet
    End Function

    Friend Function getNewIDX(ByRef con As ADODB.Connection, ByVal strFldIDX As String, ByVal strTable As String, ByVal strSortFld As String, ByVal strUID As String) As Double
        Dim dRet As Double
        Dim strQuery As String

        ' This overload works the same way but only over rows whose uid matches, and it returns a
        ' Double. Single quotes are doubled, so O'Neil is sent as O''Neil.
        strQuery = "SELECT TOP 1 " + strFldIDX + " FROM " + strTable + " WHERE uid='" + Replace(strUID, "'", "''") + "' ORDER BY " + strSortFld + " DESC"
        dRet = Val(FindFieldValue(con, strQuery, strFldIDX)) + 1
        getNewIDX = dRet
    End Function

    Friend Function FindFieldValue(ByRef con As ADODB.Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        Dim rSet As ADODB.Recordset
        Dim retValue As Object = Nothing

        Try
            rSet = con.Execute(strQ)
            ' Only a count of exactly 0 gives 0; any other count reads the field of the current
            ' record.
            If rSet.RecordCount = 0 Then
                retValue = 0
            Else
                If DBNull.Value.Equals(rSet.Fields(strFldName).Value) Then
                    retValue = 0
                Else
                    retValue = rSet.Fields(strFldName).Value
                End If
            End If
            rSet.Close()
        Catch ex As Exception
            ' When this branch runs, retValue stays Nothing and the caller receives Nothing.
            If rSet IsNot Nothing AndAlso rSet.State = ADODB.ObjectStateEnum.adStateOpen Then rSet.Close()
            MsgBox(ex.Message, vbCritical, "Find field value")
        End Try

        rSet = Nothing
        FindFieldValue = retValue

    End Function

    Friend Function ExecuteNonQuery(ByRef pCon As ADODB.Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        Dim bRet As Boolean = False
        Dim rSet As ADODB.Recordset

        Try
            rSet = pCon.Execute(strQuery)
            ' True means only that Execute did not throw; the returned recordset is not used.
            bRet = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strMsg)
        End Try
        rSet = Nothing
        ExecuteNonQuery = bRet

    End Function

    Friend Function OpenReadOnlyRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String) As Boolean
        Dim bRet As Boolean
        Try
            ' The caller's reference is replaced by the recordset that Execute returns, so the
            ' caller must close it.
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            bRet = False
            ' Leaving here keeps the function result at its default, False.
            Exit Function
        End Try
        bRet = True
        OpenReadOnlyRecord = bRet
    End Function

    Friend Function OpenQueryRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String) As Boolean
        Dim bRet As Boolean
        Try
            ' The open happens on the caller's existing object, so rSet must already be
            ' instantiated. The dynamic cursor with pessimistic locking lets rows be edited
            ' through it.
            rSet.Open(strQ, con, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            MsgBox(ex.Message + vbNewLine + vbNewLine + strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            bRet = False
            Exit Function
        End Try
        bRet = True
        OpenQueryRecord = bRet
    End Function

    Friend Function getRecordCount(ByRef con As ADODB.Connection, ByVal strQuery As String) As Integer
        Dim iRet As Integer = 0
        Dim rSet As ADODB.Recordset

        Try
            rSet = con.Execute(strQuery)
            ' When the query throws, 0 is kept.
            iRet = rSet.RecordCount
            rSet.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try
        rSet = Nothing
        getRecordCount = iRet

    End Function


End Module
