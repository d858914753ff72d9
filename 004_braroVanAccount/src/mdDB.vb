' Wraps ADODB access for the rest of the program: opening recordsets from SQL text or stored
' procedures, running statements without results, reading one field, and counting rows. Each
' helper takes the caller's open Connection and handles its own errors. On failure it shows a
' message box and returns False, 0 or Nothing instead of throwing. The getNewIDX overloads build
' on FindFieldValue to compute the next key value. The ADOPARAM structure carries the name, type
' and value that OpenParamProc and OpenParamQuery turn into input parameters.
Imports ADODB

Module mdDB
    Structure ADOPARAM
        Dim ParamName As String
        Dim ParamType As ADODB.DataTypeEnum
        Dim ParamValue As Object
    End Structure

    ''' <summary>
    ''' 새로운 IDX값 리턴
    ''' </summary>
    Friend Function getNewIDX(ByRef con As ADODB.Connection, ByVal strFldIDX As String, ByVal strTable As String, ByVal strSortFld As String) As Integer
        Dim NewIDX As Integer

        ' Sorting descending and taking the top row reads the current maximum. For example, if the
        ' highest stored value is 41, the method returns 42. An empty table or a null value comes
        ' back from FindFieldValue as 0, so the first key is 1.
        Dim strQ As String = "SELECT TOP 1 " + strFldIDX + " FROM " + strTable + " ORDER BY " + strSortFld + " DESC"

        NewIDX = CInt(Val(FindFieldValue(con, strQ, strFldIDX))) + 1

        Return NewIDX
    End Function

    Friend Function getNewIDX(ByRef con As ADODB.Connection, ByVal strFldIDX As String, ByVal strTable As String, ByVal strSortFld As String, ByVal strUID As String) As Double
        Dim NewIDX As Double

        ' Single quotes in the uid are doubled before it is embedded in the SQL, so O'Neil becomes
        ' O''Neil. The maximum is taken only among that uid's rows, and the result is a Double.
        Dim strQ As String = "SELECT TOP 1 " + strFldIDX + " FROM " + strTable + " WHERE uid='" + Replace(strUID, "'", "''") + "' ORDER BY " + strSortFld + " DESC"

        NewIDX = Val(FindFieldValue(con, strQ, strFldIDX)) + 1.0

        Return NewIDX
    End Function

    ''' <summary>
    ''' 해당 필드에 대한 값을 리턴
    ''' </summary>
    Friend Function FindFieldValue(ByRef con As ADODB.Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        Dim rsetCommon As ADODB.Recordset = Nothing
        Dim objReturn As Object = Nothing

        Try

            rsetCommon = con.Execute(strQ)

            ' Only a reported count of exactly zero is treated as no rows. A null field also maps
            ' to 0, so the getNewIDX overloads can always add 1.
            If rsetCommon.RecordCount = 0 Then
                objReturn = 0
            Else
                If DBNull.Value.Equals(rsetCommon.Fields(strFldName).Value) Then
                    objReturn = 0
                Else
                    objReturn = rsetCommon.Fields(strFldName).Value
                End If
            End If

            rsetCommon.Close()

        Catch ex As Exception
            ' When an error occurs, objReturn stays Nothing, and the caller receives Nothing
            ' rather than 0.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        Finally
            ' The normal path has already closed the recordset, so the Finally block closes it
            ' only if an exception left it open.
            If rsetCommon IsNot Nothing AndAlso rsetCommon.State = ADODB.ObjectStateEnum.adStateOpen Then rsetCommon.Close()
        End Try

        rsetCommon = Nothing

        Return objReturn
    End Function

    ''' <summary>
    ''' ExecuteNonQuery(NonQuery command 수행)
    ''' </summary>
    Friend Function ExecuteNonQuery(ByRef pCon As ADODB.Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        Dim bSuccess As Boolean = False

        Dim pRSet As ADODB.Recordset

        Try
            pRSet = pCon.Execute(strQuery)
            ' True means only that Execute did not throw. strMsg is used as the title of the error
            ' box.
            bSuccess = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, strMsg)
        End Try

        pRSet = Nothing

        ExecuteNonQuery = bSuccess
    End Function

    ''' <summary>
    ''' Command 타입 레코드셋 오픈
    ''' </summary>
    Friend Function OpenCommandProc(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strProcName As String) As Boolean
        Dim pCommand As New ADODB.Command

        With pCommand
            .ActiveConnection = pCon
            .CommandType = ADODB.CommandTypeEnum.adCmdStoredProc
            .CommandText = strProcName

            Try
                ' The procedure's result is handed back through the ByRef rSet argument. On
                ' failure, rSet is left as it was and False is returned.
                rSet = .Execute()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
                pCommand = Nothing
                Return False
            End Try
        End With

        pCommand = Nothing

        Return True
    End Function

    Friend Function OpenParamProc(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strProcName As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim pCommand As New ADODB.Command
        ' Keys in Params must run from 0 to Count-1, because each one is looked up by index. A
        ' missing key throws outside the Try and is not reported through the message box. An empty
        ' dictionary creates no parameters.
        Dim pParams(Params.Count() - 1) As ADODB.Parameter

        With pCommand
            .ActiveConnection = pCon
            .CommandText = strProcName
            .CommandType = ADODB.CommandTypeEnum.adCmdStoredProc

            For i As Integer = 0 To pParams.Count() - 1
                ' All parameters are added as input parameters with size 0, in key order, and they
                ' must match the procedure's parameter order.
                pParams(i) = .CreateParameter(Params(i).ParamName, Params(i).ParamType, ADODB.ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
                .Parameters.Append(pParams(i))
            Next

            Try
                rSet = .Execute()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
                pCommand = Nothing
                Return False
            End Try
        End With

        pCommand = Nothing

        Return True
    End Function

    Friend Function OpenParamQuery(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim pCommand As New ADODB.Command
        Dim pParams(Params.Count() - 1) As ADODB.Parameter

        With pCommand
            .ActiveConnection = pCon
            .CommandText = strQ
            ' As text, the query's parameter placeholders are filled in the order of the
            ' dictionary keys.
            .CommandType = ADODB.CommandTypeEnum.adCmdText


            For i As Integer = 0 To pParams.Count() - 1
                pParams(i) = .CreateParameter(Params(i).ParamName, Params(i).ParamType, ADODB.ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
                .Parameters.Append(pParams(i))
            Next

            Try
                rSet = .Execute()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Param 쿼리 레코드셋 오픈")
                pCommand = Nothing
                Return False
            End Try
        End With

        pCommand = Nothing

        Return True
    End Function

    Friend Function OpenReadOnlyRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String) As Boolean
        Dim bSuccess As Boolean = True

        Try
            ' Execute on the connection creates a new recordset, so the caller does not need to
            ' supply one.
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            bSuccess = False
        End Try

        Return bSuccess
    End Function

    Friend Function OpenQueryRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String) As Boolean
        Dim bSuccess As Boolean = True

        Try
            ' Unlike OpenReadOnlyRecord, this calls Open on the caller's Recordset, which must
            ' already be created and closed. It uses a dynamic cursor with optimistic locking so
            ' the rows can be edited. The error message also shows the query text.
            rSet.Open(strQ, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + vbCrLf + strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            bSuccess = False
        End Try

        Return bSuccess
    End Function

    ''' <summary>
    ''' 해당 쿼리에 대한 건수를 리턴
    ''' </summary>
    Friend Function getRecordCount(ByRef con As ADODB.Connection, ByVal strQuery As String) As Integer
        Dim iCount As Integer = 0
        Dim rSet As ADODB.Recordset

        Try

            rSet = con.Execute(strQuery)
            ' The value is whatever RecordCount the provider reports for this recordset. An error
            ' returns 0.
            iCount = rSet.RecordCount
            rSet.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try

        rSet = Nothing

        Return iCount
    End Function
End Module
