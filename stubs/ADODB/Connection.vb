' Stand-in for ADODB (COM): Connection, Command, Parameters and Parameter over an SQLite file (Mono.Data.Sqlite).
Imports Mono.Data.Sqlite

Public Class Connection
    Public Property ConnectionString As String = ""
    Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
    Friend Db As SqliteConnection
    Friend Columns As HashSet(Of String)

    ''' <summary>
    ''' UserID, Password and Options are ignored here, whereas ADODB hands the user and password to
    ''' the provider; only the Data Source part of the string is used.
    ''' </summary>
    Public Sub Open(Optional ConnectionString As String = Nothing, Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
        If ConnectionString IsNot Nothing Then Me.ConnectionString = ConnectionString
        Dim m = Text.RegularExpressions.Regex.Match(Me.ConnectionString, "Data Source\s*=\s*([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim path As String = m.Groups(1).Value.Trim().Replace("\", "/")
        If Not m.Success OrElse Not IO.File.Exists(path) Then Throw New Exception("Could not find file '" & path & "'.")
        JetSql.Register()
        Db = New SqliteConnection("Data Source=" & path & ";Version=3")
        Db.Open()
        Columns = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each t As String In JetSql.Column(Me, "SELECT name FROM sqlite_master WHERE type='table'")
            For Each c As String In JetSql.Column(Me, "SELECT name FROM pragma_table_info('" & t.Replace("'", "''") & "')")
                Columns.Add(c)
            Next
        Next
    End Sub

    ''' <summary>
    ''' RecordsAffected is never set here, unlike ADODB, which fills it with the number of records
    ''' affected.
    ''' </summary>
    Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
        Dim rs As New Recordset
        rs.Open(CommandText, Me, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, Options)
        Return rs
    End Function

    Public Sub Close()
        If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        Db.Close() : Db = Nothing
    End Sub
End Class

Public Class Parameter
    Public Property Name As String
    Public Property Type As DataTypeEnum
    Public Property Direction As ParameterDirectionEnum
    Public Property Size As Integer
    Public Property Value As Object
End Class

Public Class Parameters
    Inherits List(Of Parameter)
    Public Sub Append(p As Object)
        Add(p)
    End Sub
End Class

Public Class Command
    Public Property ActiveConnection As Connection
    Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
    Public Property CommandText As String = ""
    Public ReadOnly Property Parameters As New Parameters

    Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
        Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
    End Function

    ''' <summary>
    ''' RecordsAffected and Params are ignored here; in ADODB, Params supplies values that take the
    ''' place of those in Parameters.
    ''' </summary>
    Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional Params As Object = Nothing, Optional Options As Integer = -1) As Recordset
        Dim sql As String = CommandText
        If CommandType = CommandTypeEnum.adCmdStoredProc Then
            Dim q = JetSql.Column(ActiveConnection, "SELECT qsql FROM jetquery WHERE qname='" & sql.Replace("'", "''") & "' COLLATE NOCASE")
            If q.Count = 0 Then Throw New Exception("The Microsoft Jet database engine cannot find the input table or query '" & sql & "'.")
            sql = q(0)
        End If
        Dim rs As New Recordset
        rs.Load(ActiveConnection, sql, False, Parameters)
        Return rs
    End Function
End Class
