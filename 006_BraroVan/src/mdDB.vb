' Wraps ADODB calls on a caller-supplied Connection so that callers get back a Boolean or a single
' value instead of handling exceptions. Each helper either builds a Command or calls
' Connection.Execute. On failure it shows a critical message box and returns False, Nothing or 0
' rather than rethrowing. The parameterized helpers take a Dictionary keyed 0 to Count-1 of
' ADOPARAM entries and append them as input parameters in key order. Recordsets handed back
' through ByRef arguments stay open, and the caller must close them.
Imports ADODB

Module mdDB
    ''' <summary>
    ''' One input parameter for the parameterized helpers; ParamType decides how ADO sends
    ''' ParamValue.
    ''' </summary>
    Structure ADOPARAM
        Friend ParamName As String
        Friend ParamType As DataTypeEnum
        Friend ParamValue As Object
    End Structure

    '-------------------------------------------------------------
    ' 프로시져에 리턴값 하나가 있을때 사용
    '-------------------------------------------------------------
    Friend Function FindFieldValue(ByRef con As Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        ' Stays as the result when Execute or the field lookup throws after the message box.
        FindFieldValue = Nothing

        Dim aRec As Recordset

        Try
            aRec = con.Execute(strQ)

            ' An empty result and a DBNull field both yield 0, the same value as a stored zero.
            If aRec.RecordCount = 0 Then
                FindFieldValue = 0
            Else
                If DBNull.Value.Equals(aRec.Fields(strFldName).Value) Then
                    FindFieldValue = 0
                Else
                    FindFieldValue = aRec.Fields(strFldName).Value
                End If
            End If

            aRec.Close()

        Catch ex As Exception
            ' The recordset is closed only if the failure came after it was opened, for example
            ' when strFldName is not a column of the result.
            If aRec IsNot Nothing AndAlso aRec.State = ADODB.ObjectStateEnum.adStateOpen Then aRec.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        End Try

        aRec = Nothing
    End Function

    '리턴값 없이 실행
    Friend Function ExecuteNonQuery(ByRef pCon As Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        ExecuteNonQuery = False

        Dim aRec As Recordset
        Try
            ' The recordset Execute returns is never read, so True means only that no exception
            ' was raised; strMsg is used only as the error box title.
            aRec = pCon.Execute(strQuery)
            ExecuteNonQuery = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strMsg)
        End Try

        aRec = Nothing
    End Function

    Friend Function OpenCommandProc(ByRef pCon As Connection, ByRef rSet As Recordset, ByVal strProcName As String) As Boolean

        Dim aCmd As Command

        aCmd = New Command

        '연결 및 명령 타이프 지정후 매개변수 값 체크
        aCmd.ActiveConnection = pCon
        ' No parameters are appended, so the procedure must need none; rSet gets whatever Execute
        ' returns, left open for the caller.
        aCmd.CommandType = CommandTypeEnum.adCmdStoredProc
        aCmd.CommandText = strProcName

        Try
            rSet = aCmd.Execute
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            aCmd = Nothing
            Return False
        End Try

        aCmd = Nothing

        Return True
    End Function

    Friend Function OpenParamQuery(ByRef pCon As Connection, ByRef rSet As Recordset, ByVal strQ As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim aCmd As Command
        ' Entries are read as Params(0) to Params(Count-1). A missing key throws
        ' KeyNotFoundException in the loop, which is outside the Try, so it reaches the caller
        ' with no message box. An empty dictionary adds no parameters.
        Dim aParams As Parameter() = New Parameter(Params.Count - 1) {}

        aCmd = New Command

        aCmd.ActiveConnection = pCon
        aCmd.CommandText = strQ
        aCmd.CommandType = CommandTypeEnum.adCmdText

        '매개변수 추가
        For ii As Integer = 0 To aParams.Count - 1
            ' Size 0 is passed for every parameter type.
            aParams(ii) = aCmd.CreateParameter(Params(ii).ParamName, Params(ii).ParamType, ParameterDirectionEnum.adParamInput, 0, Params(ii).ParamValue)
            aCmd.Parameters.Append(aParams(ii))
        Next

        Try
            rSet = aCmd.Execute
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Param 쿼리 레코드셋 오픈")
            aCmd = Nothing
            Return False
        End Try

        aCmd = Nothing

        Return True

    End Function

    Friend Function OpenParamProc(ByRef pCon As Connection, ByRef rSet As Recordset, ByVal strProcName As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim aCmd As Command
        Dim aParams As Parameter() = New Parameter(Params.Count - 1) {}

        aCmd = New Command

        '연결 및 명령 타이프 지정후 매개변수 값 체크
        aCmd.ActiveConnection = pCon
        aCmd.CommandText = strProcName
        aCmd.CommandType = CommandTypeEnum.adCmdStoredProc

        '매개변수 추가
        For ii As Integer = 0 To aParams.Count - 1
            aParams(ii) = aCmd.CreateParameter(Params(ii).ParamName, Params(ii).ParamType, ParameterDirectionEnum.adParamInput, 0, Params(ii).ParamValue)
            aCmd.Parameters.Append(aParams(ii))
        Next

        Try
            rSet = aCmd.Execute
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            aCmd = Nothing
            Return False
        End Try

        aCmd = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Overload for procedures run only for their effect; no recordset is handed back.
    ''' </summary>
    Friend Function OpenParamProc(ByRef pCon As Connection, ByVal strProcName As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim aCmd As Command
        Dim aParams As Parameter() = New Parameter(Params.Count - 1) {}
        Dim rSet As Recordset

        rSet = New Recordset

        aCmd = New Command

        '연결 및 명령 타이프 지정후 매개변수 값 체크
        aCmd.ActiveConnection = pCon
        aCmd.CommandText = strProcName
        aCmd.CommandType = CommandTypeEnum.adCmdStoredProc

        '매개변수 추가
        For ii As Integer = 0 To aParams.Count - 1
            aParams(ii) = aCmd.CreateParameter(Params(ii).ParamName, Params(ii).ParamType, ParameterDirectionEnum.adParamInput, 0, Params(ii).ParamValue)
            aCmd.Parameters.Append(aParams(ii))
        Next
        Try
            rSet = aCmd.Execute
            ' Any open recordset the procedure returns is closed at once; True means only that
            ' Execute did not throw.
            If rSet IsNot Nothing AndAlso (rSet.State And ObjectStateEnum.adStateOpen) = ObjectStateEnum.adStateOpen Then
                rSet.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            aCmd = Nothing
            Return False
        End Try

        aCmd = Nothing

        Return True

    End Function

    Friend Function OpenReadOnlyRecord(ByRef con As Connection, ByRef rSet As Recordset, ByVal strQ As String) As Boolean
        Try
            ' Connection.Execute gives a forward-only, read-only recordset, so rows can only be
            ' read in order.
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try
        Return True
    End Function

    '--------------------------------------------------------
    ' 다계정-다이름 쿼리로 실행할 경우
    ' ex 전자결제계약목록 'UNION ~ NAME UNION
    '--------------------------------------------------------
    Friend Function OpenQueryRecord(ByRef con As Connection, ByRef rSet As Recordset, ByVal strQ As String) As Boolean
        Try
            ' rSet must already be a Recordset instance. It is opened dynamic with pessimistic
            ' locking, so its rows can be edited. The query text is appended to the error message
            ' to show which SQL failed.
            rSet.Open(strQ, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            MsgBox(ex.Message + ControlChars.CrLf + ControlChars.CrLf + strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try
        Return True
    End Function

    '--------------------------------------------------------------------------------
    ' 계정, 사업자번호 등 손쉽게 건수를 확인
    '--------------------------------------------------------------------------------
    Friend Function getRecordCount(ByRef con As Connection, ByVal strQuery As String) As Integer
        ' 0 is returned both for an empty result and after any failure.
        getRecordCount = 0

        Dim aRec As Recordset

        Try
            aRec = con.Execute(strQuery)
            getRecordCount = aRec.RecordCount
            aRec.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try
        aRec = Nothing
    End Function


End Module
