' Wraps ADODB connection and command calls for the rest of the program. When running SQL fails,
' the helpers show the error in a message box and report it through False or a default return
' value instead of rethrowing, so callers check the result. OpenReadOnlyRecord, OpenCommandRecord,
' OpenParamRecord and OpenQueryRecord hand an open recordset back through a ByRef argument for the
' caller to close. FindFieldValue, FindFieldInteger, getRecordCount and IsDuplicateData close
' their own. SQL arrives as finished text, and stored procedures run through Command objects, with
' ADOPARAM supplying the name, type and value of each input parameter.
Imports ADODB
Module mdDB
    ''' <summary>
    ''' One stored-procedure input parameter; OpenParamRecord reads these from a dictionary keyed by
    ''' position.
    ''' </summary>
    Friend Structure ADOPARAM
        Friend ParamName As String
        Friend ParamType As ADODB.DataTypeEnum
        Friend ParamValue As Object
    End Structure

    ''' <summary>
    ''' 중복 데이타  있는지 확인( select count(*) ~~~)
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="strQ"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function IsDuplicateData(ByRef con As Connection, ByVal strQ As String) As Boolean
        Dim rsDup As Recordset = Nothing
        Dim bResult As Boolean

        ' When the open fails, OpenReadOnlyRecord has already shown the error, so this returns
        ' False as if no row existed.
        If Not OpenReadOnlyRecord(con, rsDup, strQ) Then
            Return False
        End If

        ' A recordset at both BOF and EOF has no rows; any returned row counts as a duplicate.
        bResult = Not (rsDup.EOF And rsDup.BOF)
        rsDup.Close()
        rsDup = Nothing
        Return bResult
    End Function

    ''' <summary>
    ''' 수정하면서 추가된 필드에 대해서 기본값으로 설정 (데이타 복원 완료 후 삭제할것)
    ''' </summary>
    ''' <param name="con"></param>
    ''' <returns></returns>
    ''' <remarks>2013.06.05 개발 20130620 배포</remarks>
    ''' <history>2013.08.27 배포</history>
    Friend Function Mig_AutoKeyWord(ByRef con As Connection) As Boolean
        Dim strQ As String

        ' Turns NULLs in the two columns into empty strings. It stops at the first failed update,
        ' whose error ExecuteNonQuery has already shown under the given title.
        strQ = "UPDATE autokeyword SET akwuseplace='' WHERE ISNULL(akwuseplace)"
        If Not ExecuteNonQuery(con, strQ, "자동분류 이용처") Then
            Return False
        End If

        strQ = "UPDATE autokeyword SET akwmemo='' WHERE ISNULL(akwmemo)"
        If Not ExecuteNonQuery(con, strQ, "자동분류 메모") Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 필드 값 찾기
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="strQ"></param>
    ''' <param name="strFldName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function FindFieldValue(ByRef con As Connection, ByVal strQ As String, ByVal strFldName As String) As Object
        Dim rs As Recordset
        Dim result As Object = Nothing

        Try
            ' Reads the named field of the first row, and the value can be DBNull. On any error,
            ' such as a bad query, a missing field or no row, the message is shown and Nothing is
            ' returned.
            rs = con.Execute(strQ)
            result = rs.Fields(strFldName).Value

            ' A close error is ignored so that a value already read is still returned.
            Try
                rs.Close()
            Catch ex As Exception

            End Try
        Catch ex As Exception
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        End Try

        rs = Nothing
        Return result
    End Function

    Friend Function FindFieldInteger(ByRef con As Connection, ByVal strQ As String, ByVal strFldName As String) As Integer
        Dim rs As Recordset
        Dim result As Integer = 0

        Try
            rs = con.Execute(strQ)
            ' The result stays 0 unless a row exists and the field is not null. A value that
            ' cannot convert to Integer raises an error, which is caught below and also leaves 0.
            If rs.RecordCount = 0 Then

            ElseIf Not DBNull.Value.Equals(rs.Fields(strFldName).Value) AndAlso rs.RecordCount > 0 Then
                result = rs.Fields(strFldName).Value
            End If

            Try
                rs.Close()
            Catch ex As Exception

            End Try
        Catch ex As Exception
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        End Try

        rs = Nothing
        Return result
    End Function

    Friend Function ExecuteNonQuery(ByRef pCon As Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        Dim rs As Recordset
        Dim bResult As Boolean = False

        Try
            ' Success means only that Execute did not throw; affected row counts are not checked.
            rs = pCon.Execute(strQuery)
            bResult = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strMsg)
        End Try

        rs = Nothing
        Return bResult
    End Function

    ''' <summary>
    ''' 프로시져를 실행하여 결과를 얻어온다.
    ''' </summary>
    ''' <param name="pCon"></param>
    ''' <param name="rSet"></param>
    ''' <param name="strProcName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function OpenCommandRecord(ByRef pCon As Connection, ByRef rSet As Recordset, ByVal strProcName As String) As Boolean
        Dim cmd As Command = New Command

        ' Runs a stored procedure without parameters; on success rSet holds its result for the
        ' caller to close.
        cmd.ActiveConnection = pCon
        cmd.CommandType = CommandTypeEnum.adCmdStoredProc
        cmd.CommandText = strProcName

        Try
            rSet = cmd.Execute
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            cmd = Nothing
            Return False
        End Try

        cmd = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Connection.Execute로 레코드셋 열기
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="rSet"></param>
    ''' <param name="strQ"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function OpenReadOnlyRecord(ByRef con As Connection, ByRef rSet As Recordset, ByVal strQ As String) As Boolean
        Try
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try

        Return True
    End Function

    Friend Function OpenParamRecord(ByRef pCon As Connection, ByRef rSet As Recordset, ByVal strProcName As String, ByVal Params As Dictionary(Of Integer, ADOPARAM)) As Boolean
        Dim cmd As New Command
        ' The array is sized to the dictionary, and the loop reads keys 0 through Count-1, so all
        ' of those keys must be present. A gap throws before the Try below and is not caught here.
        ' Each parameter is an input of size 0 appended in key order, which fixes the order in
        ' which the procedure receives them.
        Dim pr(Params.Count - 1) As Parameter
        Dim i As Integer

        With cmd
            .ActiveConnection = pCon
            .CommandText = strProcName
            .CommandType = CommandTypeEnum.adCmdStoredProc

            For i = 0 To pr.Count - 1
                pr(i) = .CreateParameter(Params(i).ParamName, Params(i).ParamType, ParameterDirectionEnum.adParamInput, 0, Params(i).ParamValue)
                .Parameters.Append(pr(i))
            Next
        End With

        Try
            rSet = cmd.Execute
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Command 레코드셋 오픈")
            cmd = Nothing
            Return False
        End Try

        cmd = Nothing
        Return True
    End Function

    Friend Function OpenQueryRecord(ByRef con As Connection, ByRef rSet As Recordset, ByVal strQ As String) As Boolean
        Try
            ' Unlike the other openers, this calls Open on rSet, so the caller must pass an
            ' already created Recordset. The dynamic cursor with pessimistic locking lets the
            ' caller edit rows through it, and the error message includes the query text.
            rSet.Open(strQ, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & vbCrLf & strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' 레코드 갯수 가져오기
    ''' </summary>
    ''' <param name="con"></param>
    ''' <param name="strQuery"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function getRecordCount(ByRef con As Connection, ByVal strQuery As String) As Integer
        Dim rs As Recordset
        Dim iResult As Integer = 0

        Try
            ' Returns the provider's RecordCount for the query, or 0 after showing the error if
            ' the query fails.
            rs = con.Execute(strQuery)
            iResult = rs.RecordCount
            rs.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try

        rs = Nothing
        Return iResult
    End Function

End Module
