' Thin ADODB helpers for a password-protected Jet database file. OpenDB builds the connection
' string from the file name and a service name, and the other functions run SQL text on that open
' connection. The query helpers catch errors, show them in a message box and report failure
' through their return value (False, -1 or Nothing) instead of throwing. OpenDB must succeed
' before any helper is used. CloseDB takes the connection ByRef and also clears the caller's
' variable.
Imports ADODB

Module mdDB
    Public Function OpenDB(ByRef con As Connection, _
                        ByVal dbFile As String, _
                        ByVal strSN As String) As Boolean

        ' A missing file returns False silently, while an open failure below shows the error
        ' first.
        If My.Computer.FileSystem.FileExists(dbFile) = False Then
            Return False
        End If

        con = New Connection()
        con.ConnectionString = DBProvider(dbFile, strSN)
        ' A client-side cursor makes Execute return recordsets with a real RecordCount rather than
        ' -1, and FindFieldValue and getRecordCount depend on that.
        con.CursorLocation = CursorLocationEnum.adUseClient
        Try
            con.Open()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DB connect")
            Return False
        End Try

        Return True

    End Function

    Public Sub CloseDB(ByRef con As Connection)
        con.Close()
        con = Nothing
    End Sub

    Friend Function IsDuplicateData(ByRef con As Connection, ByVal strQ As String) As Boolean
        Dim r As Recordset = Nothing

        If OpenReadOnlyRecord(con, r, strQ) = False Then
            Return False
        End If
        ' An empty recordset has both EOF and BOF set, so True means the query found no row. A
        ' failed query also returns False.
        IsDuplicateData = r.EOF And r.BOF
        r.Close()
        r = Nothing
    End Function

    Friend Function FindFieldValue(ByRef con As Connection, _
                                ByVal strQ As String, _
                                ByVal strFldName As String) As Object
        Dim rs As Recordset

        Try
            rs = con.Execute(strQ)

            ' No row and a NULL field both give 0, so the caller cannot tell them apart from a
            ' stored 0.
            If rs.RecordCount = 0 Then
                FindFieldValue = 0
            Else
                If DBNull.Value.Equals(rs.Fields(strFldName).Value) Then
                    FindFieldValue = 0
                Else
                    FindFieldValue = rs.Fields(strFldName).Value
                End If
            End If


            rs.Close()
        Catch ex As Exception
            ' rs is still Nothing if Execute itself threw, hence the check before closing.
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Find field value")
        End Try

        rs = Nothing
    End Function

    Friend Function ExecuteNonQuery(ByRef pCon As Connection, ByVal strQuery As String, ByVal strMsg As String) As Boolean
        ExecuteNonQuery = False
        Dim rs As Recordset

        Try
            ' Execute returns a recordset even for action queries; it is discarded here and only
            ' success is reported.
            rs = pCon.Execute(strQuery)
            ExecuteNonQuery = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, strMsg)
        End Try

        rs = Nothing
    End Function

    Friend Function OpenReadOnlyRecord(ByRef con As Connection, _
                            ByRef rSet As Recordset, _
                            ByVal strQ As String) As Boolean
        Try
            ' The caller receives the recordset from Execute and must close it; recordsets
            ' returned by Execute are read-only.
            rSet = con.Execute(strQ)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try

        Return True

    End Function

    Friend Function OpenQueryRecord(ByRef con As Connection, _
                            ByRef rSet As Recordset, _
                            ByVal strQ As String) As Boolean

        Try
            ' Open is called on rSet, so the caller must pass an existing Recordset instance; the
            ' dynamic, pessimistic cursor lets the caller edit rows. The error text includes the
            ' SQL for diagnosis.
            rSet.Open(strQ, con, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & vbCrLf & strQ, MsgBoxStyle.Critical, "레코드셋 오픈")
            Return False
        End Try

        Return True
    End Function

    Friend Function getRecordCount(ByRef con As Connection, ByVal strQuery As String) As Integer
        getRecordCount = -1
        Dim r As Recordset

        Try
            r = con.Execute(strQuery)

            ' -1 therefore means the query failed, and 0 is a valid empty result.
            getRecordCount = r.RecordCount

            r.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "getRecordCount")
        End Try

        r = Nothing
    End Function

    Private Function DBProvider(ByVal fileName As String, ByVal strServiceName As String) As String
        Dim ConnString As String : ConnString = ""
        ConnString += "Provider=Microsoft.Jet.OLEDB.4.0;"
        ConnString += "Data Source=" + fileName + ";"
        ConnString += "Jet OLEDB:Database Locking Mode=1;" ''파일 오픈모드
        ConnString += "Jet OLEDB:Database Password=" + getDBPass(strServiceName) + ";" ''파일 암호
        ' Mode 16 is ADO's share-deny-none, so other processes may open the same file.
        ConnString += "Mode=16;"
        ConnString += "Persist Security Info=False"
        Return ConnString
    End Function

    Private Function getDBPass(ByVal strServiceName As String) As String
        ' This initial value covers any service name not listed, including empty. The match
        ' ignores case, and several services share the same password.
        getDBPass = "DB_PASSWORD_3"

        Select Case LCase(strServiceName)
            Case "1intax" : getDBPass = "DB_PASSWORD_1"
            Case "assetbook" : getDBPass = "DB_PASSWORD_1" ''asset
            Case "boounge" : getDBPass = "DB_PASSWORD_1"
            Case "doctorqloo" : getDBPass = "DB_PASSWORD_1"
            Case "brarovan" : getDBPass = "DB_PASSWORD_2"
            Case "htms" : getDBPass = "DB_PASSWORD_1"
            Case "moneybook" : getDBPass = "DB_PASSWORD_3" ''moneyplan
            Case "moneyplan" : getDBPass = "DB_PASSWORD_3" ''moneyplan
            Case "taxbook" : getDBPass = "DB_PASSWORD_1"
        End Select
    End Function

End Module
