''' <summary>
''' Wraps ADO calls on a caller-supplied connection so that forms can run a query or stored
''' procedure with one call. The scalar helpers run a query, read one named field and close their
''' own recordset. The Open helpers instead hand the recordset back through a ByRef argument and
''' leave it open for the caller. Parameterized calls take a dictionary of ADOPARAM entries keyed by
''' position. Errors raised while executing are shown in a message box, and failure comes back as a
''' False or default result rather than an exception.
''' </summary>
Module mdDB

    ''' <summary>
    ''' One input parameter for OpenParamProc or OpenParamQuery: the name, ADO type and value passed
    ''' to CreateParameter.
    ''' </summary>
    Friend Structure ADOPARAM
        Friend ParamName As String
        Friend ParamType As ADODB.DataTypeEnum
        Friend ParamValue As Object
    End Structure

    ''' <summary>
    ''' Returns the named field from the current row of the result. No rows or a DBNull value give
    ''' 0. If executing or reading fails before a value is stored, the result is Nothing.
    ''' </summary>
    Friend Function FindFieldValue(ByRef con As ADODB.Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        Dim rSet As ADODB.Recordset
        Dim varValue As Object = Nothing

        Try
            rSet = con.Execute(strQ)
            ' Only an exact count of 0 takes the empty path. Any other count reads the field from
            ' the current row.
            If rSet.RecordCount = 0 Then
                varValue = 0
            Else
                If System.DBNull.Value.Equals(rSet.Fields(strFldName).Value) Then
                    varValue = 0
                Else
                    varValue = rSet.Fields(strFldName).Value
                End If
            End If

            ' Closing is wrapped separately so that a failing Close neither discards the value
            ' already read nor shows the error box.
            Try
                rSet.Close()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            Try
                If rSet IsNot Nothing Then rSet.Close()
            Catch
            End Try
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        End Try

        rSet = Nothing

        FindFieldValue = varValue
    End Function

    ''' <summary>
    ''' Same flow as FindFieldValue, but the value is converted with CStr. No rows, DBNull or a
    ''' failure all return an empty string.
    ''' </summary>
    Friend Function FindFieldStringValue(ByRef con As ADODB.Connection, ByVal strQ As String, ByVal strFldName As String) As String
        Dim rSet As ADODB.Recordset
        Dim strValue As String = ""

        Try
            rSet = con.Execute(strQ)
            If rSet.RecordCount = 0 Then
                strValue = ""
            Else
                If DBNull.Value.Equals(rSet.Fields(strFldName).Value) Then
                    strValue = ""
                Else
                    strValue = CStr(rSet.Fields(strFldName).Value)
                End If
            End If

            Try
                rSet.Close()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            Try
                If rSet IsNot Nothing Then rSet.Close()
            Catch
            End Try
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        End Try

        rSet = Nothing

        FindFieldStringValue = strValue
    End Function

    ''' <summary>
    ''' Returns True if Execute did not throw. strMsg is used only as the caption of the error box,
    ''' and any recordset the statement produces is discarded.
    ''' </summary>
    Friend Function ExecuteNonQuery(ByRef pCon As ADODB.Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        Dim rSet As ADODB.Recordset
        Dim bRet As Boolean = False

        Try
            rSet = pCon.Execute(strQuery)
            bRet = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strMsg)
        End Try

        rSet = Nothing

        ExecuteNonQuery = bRet
    End Function

    ''' <summary>
    ''' Runs a stored procedure without parameters. On success rSet holds the open result, which the
    ''' caller must close. On failure rSet keeps its previous value and False is returned.
    ''' </summary>
    Friend Function OpenCommandProc(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strProcName As String) As Boolean
        Dim cmdProc As New ADODB.Command
        With cmdProc
            .ActiveConnection = pCon
            .CommandType = ADODB.CommandTypeEnum.adCmdStoredProc
            .CommandText = strProcName
        End With

        Try
            rSet = cmdProc.Execute()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            cmdProc = Nothing
            Return False
        End Try

        cmdProc = Nothing
        OpenCommandProc = True
    End Function

    ''' <summary>
    ''' Params must contain the keys 0 to Count-1, because they are read by index. A missing key
    ''' throws before the Try, so that error reaches the caller instead of the message box. An empty
    ''' dictionary runs the procedure with no parameters.
    ''' </summary>
    Friend Function OpenParamProc(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strProcName As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim cmdProc As New ADODB.Command
        Dim arvParams(0 To Params.Count - 1) As ADODB.Parameter
        Dim i As Integer

        With cmdProc
            .ActiveConnection = pCon
            .CommandText = strProcName
            .CommandType = ADODB.CommandTypeEnum.adCmdStoredProc
            For i = 0 To arvParams.Count() - 1
                arvParams(i) = .CreateParameter(Params(i).ParamName, Params(i).ParamType, ADODB.ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
                .Parameters.Append(arvParams(i))
            Next
        End With

        Try
            rSet = cmdProc.Execute()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            cmdProc = Nothing
            Return False
        End Try

        cmdProc = Nothing
        OpenParamProc = True
    End Function

    ''' <summary>
    ''' Parameters are appended in key order, and that order is how they bind to the placeholders in
    ''' strQ. Every parameter is input-only with size 0.
    ''' </summary>
    Friend Function OpenParamQuery(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim cmdProc As New ADODB.Command
        Dim arvParams(0 To Params.Count - 1) As ADODB.Parameter
        Dim i As Integer

        With cmdProc
            .ActiveConnection = pCon
            .CommandText = strQ
            .CommandType = ADODB.CommandTypeEnum.adCmdText
            For i = 0 To arvParams.Count() - 1
                arvParams(i) = .CreateParameter(Params(i).ParamName, Params(i).ParamType, ADODB.ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
                .Parameters.Append(arvParams(i))
            Next
        End With

        Try
            rSet = cmdProc.Execute()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Param 쿼리 레코드셋 오픈")
            cmdProc = Nothing
            Return False
        End Try

        cmdProc = Nothing
        OpenParamQuery = True
    End Function

    ''' <summary>
    ''' Connection.Execute returns ADO's default read-only, forward-only recordset.
    ''' </summary>
    Friend Function OpenReadOnlyRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String) As Boolean
        Try
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try

        OpenReadOnlyRecord = True
    End Function

    ''' <summary>
    ''' Unlike the other Open helpers, rSet must already be a created Recordset, because Open is
    ''' called on it. The defaults give a dynamic, pessimistically locked recordset that can be
    ''' updated. The error box also shows the query text.
    ''' </summary>
    Friend Function OpenQueryRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String, Optional ByVal cursorType As ADODB.CursorTypeEnum = ADODB.CursorTypeEnum.adOpenDynamic, Optional ByVal locType As ADODB.LockTypeEnum = ADODB.LockTypeEnum.adLockPessimistic) As Boolean
        Try
            rSet.Open(strQ, con, cursorType, locType)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & vbCrLf & strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try

        OpenQueryRecord = True
    End Function

    ''' <summary>
    ''' Returns whatever RecordCount reports for the result, then closes it. After a failure the
    ''' result is 0.
    ''' </summary>
    Friend Function getRecordCount(ByRef con As ADODB.Connection, ByVal strQuery As String) As Integer
        Dim nValue As Integer = 0
        Dim rSet As ADODB.Recordset

        Try
            rSet = con.Execute(strQuery)
            nValue = rSet.RecordCount()
            rSet.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try

        rSet = Nothing
        getRecordCount = nValue
    End Function

End Module
