' Thin helpers over ADODB connections that run SQL, open recordsets by table, query or stored
' procedure, read one field of a first row, and compute the next numeric index for a user. Each
' helper catches provider errors itself, shows them in a message box, and reports failure through
' a False, 0, empty or Nothing result instead of rethrowing. The Open helpers pass the recordset
' ByRef, so the caller's variable receives the result. OpenTableRecord and OpenQueryRecord open
' into a Recordset the caller has already created.
Imports ADODB
Module mdDB
#Region "trade index function"
    ''' <summary>
    ''' GROUP BY on the same field with a descending ORDER BY puts the largest value in the first
    ''' row, which FindFieldValue reads, and adding 1 gives the next index. For example, values 5
    ''' and 7 give a first row of 7 and a result of 8, and a user with no rows gets 0 back and so 1.
    ''' Only strUID is quoted, with its single quotes doubled. The field, table and alias text go
    ''' into the SQL as given.
    ''' </summary>
    Friend Function getNewIDX(ByRef con As Connection, _
                             ByVal strIDXflds As String, _
                             ByVal strTable As String, _
                             ByVal strAliasName As String, _
                             ByVal strUID As String) As Double
        Dim strSQL As String

        strSQL = "SELECT MAX( " & strIDXflds & ") AS [" & strAliasName & "] FROM " & strTable & " WHERE uid='" & Replace(strUID, "'", "''") & _
                                    "' GROUP BY " & strIDXflds & " ORDER BY " & strIDXflds & " DESC"

        getNewIDX = Val(FindFieldValue(con, strSQL, strAliasName)) + 1

    End Function

    ''' <summary>
    ''' Returns the named field of the first row. Zero rows and a null value both give 0, while an
    ''' error shows a message and returns Nothing, the initial value.
    ''' </summary>
    Friend Function FindFieldValue(ByRef con As Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        Dim RSet As Recordset
        Dim strValue As Object = Nothing

        Try
            RSet = con.Execute(strQ)
            If RSet.RecordCount = 0 Then
                RSet.Close()
                RSet = Nothing
                Return 0
            End If

            Call RSet.MoveFirst()

            If IsDBNull(RSet.Fields(strFldName).Value) Then
                strValue = 0
            Else
                strValue = RSet.Fields(strFldName).Value
            End If

            ' A failure while closing is swallowed, so a value already read is still returned.
            Try
                RSet.Close()
            Catch Ex As Exception
            End Try

        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "Find field value")
            Try
                If RSet IsNot Nothing AndAlso RSet.State = ObjectStateEnum.adStateOpen Then RSet.Close()
            Catch Ex As Exception
            End Try
        End Try
        RSet = Nothing

        Return strValue
    End Function

    ''' <summary>
    ''' Same flow as FindFieldValue but for text: zero rows, null and errors all give an empty
    ''' string.
    ''' </summary>
    Friend Function FindFieldStringValue(ByRef con As Connection, ByVal strQ As String, ByVal strFldName As String) As String
        Dim RSet As Recordset
        Dim strValue As String = ""

        Try
            RSet = con.Execute(strQ)
            If RSet.RecordCount = 0 Then
                RSet.Close()
                RSet = Nothing
                Return ""
            End If

            Call RSet.MoveFirst()

            If IsDBNull(RSet.Fields(strFldName).Value) Then
                strValue = ""
            Else
                strValue = RSet.Fields(strFldName).Value
            End If

            Try
                RSet.Close()
            Catch Ex As Exception
            End Try

        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "Find field value")
            Try
                If RSet IsNot Nothing AndAlso RSet.State = ObjectStateEnum.adStateOpen Then RSet.Close()
            Catch Ex As Exception
            End Try
        End Try
        RSet = Nothing

        Return strValue
    End Function
#End Region

#Region "ADO Basic query execution"
    ''' <summary>
    ''' True means Execute raised no exception. The returned recordset is dropped, and strMsg is the
    ''' title of the error box.
    ''' </summary>
    Friend Function ExecuteNonQuery(ByRef pCon As Connection, _
                                                  ByVal strQuery As String, _
                                                  ByVal strMsg As String) As Boolean
        Dim rValue As Boolean = False
        Dim RSet As Recordset

        Try
            RSet = pCon.Execute(strQuery)
            rValue = True
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, strMsg)
        End Try
        RSet = Nothing

        Return rValue
    End Function

    ''' <summary>
    ''' Opens the whole table directly with a server-side keyset cursor and pessimistic locking. The
    ''' index is set only when the provider supports indexes, Seek and AddNew, so callers cannot
    ''' count on Index being set. On failure the caller's recordset variable becomes Nothing.
    ''' </summary>
    Friend Function OpenTableRecord(ByRef pCon As Connection, _
                                                       ByRef rSet As Recordset, _
                                                       ByVal tblName As String, _
                                                        ByVal tblIndex As String) As Boolean

        Try
            rSet.CursorLocation = CursorLocationEnum.adUseServer
            rSet.Open(tblName, pCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic, CommandTypeEnum.adCmdTableDirect)
            If rSet.Supports(CursorOptionEnum.adIndex) And _
                    rSet.Supports(CursorOptionEnum.adSeek) And _
                    rSet.Supports(CursorOptionEnum.adAddNew) Then
                rSet.Index = tblIndex
            End If
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "[" & tblName & "] 오픈 실패")
            rSet = Nothing
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs a stored procedure with no parameters and hands its result recordset to the caller.
    ''' </summary>
    Friend Function OpenCommandRecord(ByRef pCon As Connection, _
                                                       ByRef rSet As Recordset, _
                                                       ByVal strProcName As String) As Boolean
        Dim cmd As New ADODB.Command

        cmd.ActiveConnection = pCon
        cmd.CommandType = CommandTypeEnum.adCmdStoredProc
        cmd.CommandText = strProcName

        Try
            rSet = cmd.Execute
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            cmd = Nothing
            Return False
        End Try
        cmd = Nothing
        Return True
    End Function

    Friend Function OpenParamRecord(ByRef pCon As Connection, _
                                                      ByRef rSet As Recordset, _
                                                      ByVal strProcName As String, _
                                                      ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim cmd As New ADODB.Command
        ' Keys of Params must run from 0 to Count-1, since each is read by index. Parameters are
        ' appended in that key order, all as input with size 0. Errors while building them happen
        ' outside the Try and reach the caller. An empty dictionary gives an empty array, so no
        ' parameters are added.
        Dim MyParams(Params.Count - 1) As Parameter

        cmd.ActiveConnection = pCon
        cmd.CommandText = strProcName
        cmd.CommandType = CommandTypeEnum.adCmdStoredProc

        For i As Integer = 0 To MyParams.Count - 1
            MyParams(i) = cmd.CreateParameter(Params(i).ParamName, Params(i).ParamType, ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
            cmd.Parameters.Append(MyParams(i))
        Next
        Try
            rSet = cmd.Execute
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            cmd = Nothing
            Return False
        End Try
        cmd = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Connection.Execute returns a forward-only, read-only recordset.
    ''' </summary>
    Friend Function OpenReadOnlyRecord(ByRef con As Connection, ByRef rSet As Recordset, ByVal strQ As String) As Boolean
        Try
            rSet = con.Execute(strQ)
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Defaults to a dynamic cursor with pessimistic locking. The error box also shows the query
    ''' text.
    ''' </summary>
    Friend Function OpenQueryRecord(ByRef con As Connection, _
                                ByRef rSet As Recordset, _
                                ByVal strQ As String, _
                                Optional ByVal cursorType As CursorTypeEnum = CursorTypeEnum.adOpenDynamic, _
                                Optional ByVal locType As LockTypeEnum = LockTypeEnum.adLockPessimistic) As Boolean
        Try
            rSet.Open(strQ, con, cursorType, locType, -1)
        Catch E As Exception
            MsgBox(E.Message & vbNewLine & vbNewLine & strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns RecordCount as the provider reports it for the executed query, or 0 when execution
    ''' fails.
    ''' </summary>
    Friend Function getRecordCount(ByRef con As Connection, ByVal strQuery As String) As Integer
        Dim RSet As Recordset
        Dim i As Integer = 0
        Try
            RSet = con.Execute(strQuery)
            i = RSet.RecordCount
            RSet.Close()
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try
        RSet = Nothing
        Return i
    End Function
    ''' <summary>
    ''' One input parameter for OpenParamRecord: its name, ADO data type and value.
    ''' </summary>
    Friend Structure ADOPARAM
        Friend ParamName As String
        Friend ParamType As DataTypeEnum
        Friend ParamValue As Object
    End Structure

#End Region
End Module
