' Wraps ADO connection calls with message-box error handling so callers receive a Boolean, a
' single value or a count instead of an exception. The Open* functions fill a caller-supplied
' Recordset through ByRef, so the caller owns closing it, while getNewIDX, FindFieldValue,
' ExecuteNonQuery and getRecordCount manage their own recordsets. getNewIDX builds its query and
' hands it to FindFieldValue. ADOPARAM carries one stored-procedure input parameter for
' OpenParamRecord.
Imports ADODB

Module mdDB
    Friend Structure ADOPARAM
        Friend ParamName As String
        Friend ParamType As ADODB.DataTypeEnum
        Friend ParamValue As Object
    End Structure

    ''' <summary>
    ''' Grouping by the index field makes each row's MAX equal that row's value, and the descending
    ''' order puts the largest first, which is the row FindFieldValue reads. For stored values 3, 7
    ''' and 5 the first row holds 7 and the result is 8. A zero or DBNull value from FindFieldValue
    ''' gives 1.
    ''' </summary>
    Friend Function getNewIDX(ByRef con As ADODB.Connection, ByVal strIDXflds As String, ByVal strTable As String, ByVal strAliasName As String, ByVal strUID As String) As Double
        Dim iOut As Double
        Dim strQuery As String
        strQuery = "SELECT MAX( " & strIDXflds & ") AS [" & strAliasName & "] FROM " & strTable & " WHERE uid='" & Replace(strUID, "'", "''") & "' GROUP BY " & strIDXflds & _
                    " ORDER BY " & strIDXflds & " DESC"
        iOut = Val(FindFieldValue(con, strQuery, strAliasName)) + 1
        getNewIDX = iOut
    End Function

    ''' <summary>
    ''' Reads the named field of the first record only. It yields 0 when RecordCount is 0 or the
    ''' field is DBNull. It stays Nothing after an exception, which is shown in a message box
    ''' instead of being raised.
    ''' </summary>
    Friend Function FindFieldValue(ByRef con As ADODB.Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        Dim rec As ADODB.Recordset = Nothing
        FindFieldValue = Nothing
        Try
            rec = con.Execute(strQ)
            If rec.RecordCount = 0 Then
                FindFieldValue = 0
            Else
                If DBNull.Value.Equals(rec.Fields.Item(strFldName).Value) Then
                    FindFieldValue = 0
                Else
                    FindFieldValue = rec.Fields.Item(strFldName).Value
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        Finally
            ' Closes the recordset only when it was actually opened, so a failed Execute does not
            ' cause a second error here.
            If rec IsNot Nothing AndAlso rec.State = ObjectStateEnum.adStateOpen Then rec.Close()
        End Try
        rec = Nothing
    End Function

    ''' <summary>
    ''' Returns True only when Execute did not throw. strMsg becomes the message box title on
    ''' failure.
    ''' </summary>
    Friend Function ExecuteNonQuery(ByRef pCon As ADODB.Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        Dim boolReturn As Boolean = False
        Dim rec As ADODB.Recordset
        Try
            rec = pCon.Execute(strQuery)
            boolReturn = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strMsg)
        End Try
        rec = Nothing
        ExecuteNonQuery = boolReturn
    End Function

    ''' <summary>
    ''' Opens the whole table with a server-side keyset cursor and pessimistic locking. Index is
    ''' assigned only when the provider supports index, seek and add-new, because Seek depends on
    ''' it. On failure the caller's recordset reference is set to Nothing.
    ''' </summary>
    Friend Function OpenTableRecord(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal tblName As String, ByVal tblIndex As String) As Boolean
        Try
            rSet.CursorLocation = CursorLocationEnum.adUseServer
            rSet.Open(tblName, pCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic, CommandTypeEnum.adCmdTableDirect)
            If rSet.Supports(CursorOptionEnum.adIndex) And rSet.Supports(CursorOptionEnum.adSeek) And rSet.Supports(CursorOptionEnum.adAddNew) Then
                rSet.Index = tblIndex
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "상대거래 추가 오류")
            rSet = Nothing
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs a parameterless stored procedure and replaces the caller's rSet with the recordset it
    ''' returns.
    ''' </summary>
    Friend Function OpenCommandRecord(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strProcName As String) As Boolean
        Dim pCmd As ADODB.Command = New ADODB.Command
        pCmd.ActiveConnection = pCon
        pCmd.CommandType = CommandTypeEnum.adCmdStoredProc
        pCmd.CommandText = strProcName
        Try
            rSet = pCmd.Execute()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            pCmd = Nothing
            Return False
        End Try
        pCmd = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Params is read by key, so its keys must be exactly 0 to Count-1. A missing key throws
    ''' outside the Try. Key order sets the order in which parameters are appended. An empty
    ''' dictionary produces an empty array and no parameters.
    ''' </summary>
    Friend Function OpenParamRecord(ByRef pCon As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strProcName As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim pCmd As ADODB.Command = New ADODB.Command
        Dim pParams(Params.Count - 1) As ADODB.Parameter
        pCmd.ActiveConnection = pCon
        pCmd.CommandText = strProcName
        pCmd.CommandType = CommandTypeEnum.adCmdStoredProc
        For i As Integer = 0 To pParams.Count - 1
            ' Each parameter is input-only and is passed a size of 0.
            pParams(i) = pCmd.CreateParameter(Params(i).ParamName, Params(i).ParamType, ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
            pCmd.Parameters.Append(pParams(i))
        Next
        Try
            rSet = pCmd.Execute()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            pCmd = Nothing
            Return False
        End Try
        pCmd = Nothing
        Return True
    End Function

    ''' <summary>
    ''' The recordset from Connection.Execute replaces the object the caller passed in, so settings
    ''' made on that object beforehand do not apply.
    ''' </summary>
    Friend Function OpenReadOnlyRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String) As Boolean
        Try
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Opens into the caller's existing Recordset object, so its prior settings such as
    ''' CursorLocation apply. The failure message includes the query text.
    ''' </summary>
    Friend Function OpenQueryRecord(ByRef con As ADODB.Connection, ByRef rSet As ADODB.Recordset, ByVal strQ As String, Optional ByVal cursorType As ADODB.CursorTypeEnum = ADODB.CursorTypeEnum.adOpenDynamic, Optional ByVal locType As ADODB.LockTypeEnum = ADODB.LockTypeEnum.adLockPessimistic) As Boolean
        Try
            rSet.Open(strQ, con, cursorType, locType)
        Catch ex As Exception
            MsgBox(ex.Message & ControlChars.NewLine & ControlChars.NewLine & strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns whatever RecordCount the provider reports for the Execute result, or 0 when
    ''' execution throws.
    ''' </summary>
    Friend Function getRecordCount(ByRef con As ADODB.Connection, ByVal strQuery As String) As Integer
        Dim rec As ADODB.Recordset
        getRecordCount = 0
        Try
            rec = con.Execute(strQuery)
            getRecordCount = rec.RecordCount
            rec.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try
        rec = Nothing
    End Function
End Module
