' Stand-in for ADODB (COM): Recordset, Fields and Field; editable recordsets write their rows back by rowid.
Imports Mono.Data.Sqlite

Public Class Recordset
    Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
    Public Property Index As String = ""
    Friend Names As New List(Of String), Decl As New List(Of String), Rows As New List(Of Object()), Rids As New List(Of Long)
    Friend Pos As Integer, Table As String, Jet As String, Con As Connection, IsOpen As Boolean
    Friend Pending As Dictionary(Of Integer, Object), Adding As Boolean
    Private ReadOnly _fields As New Fields(Me)

    Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
        If IsOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        Dim src As String = CStr(Source), edit As Boolean = LockType > LockTypeEnum.adLockReadOnly
        If Options = CommandTypeEnum.adCmdTableDirect OrElse Options = CommandTypeEnum.adCmdTable Then
            Load(ActiveConnection, "SELECT * FROM [" & src & "]", edit, Nothing, src)
        Else
            Load(ActiveConnection, src, edit, Nothing)
        End If
    End Sub

    Private Shared ReadOnly Simple As New Text.RegularExpressions.Regex("^\s*SELECT\s+(?!DISTINCT\b|TOP\b)([^()]*?)\s+FROM\s+\[?(\w+)\]?(\s+(AS\s+)?(?!WHERE\b|ORDER\b)\w+)?\s*((WHERE|ORDER\s+BY)\b.*)?;?\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)

    Friend Sub Load(c As Connection, jet As String, edit As Boolean, prms As Parameters, Optional tbl As String = Nothing)
        Con = c : Me.Jet = jet
        If edit AndAlso tbl Is Nothing Then
            Dim m = Simple.Match(jet)
            ' Only a plain single-table SELECT without JOIN, DISTINCT or TOP becomes editable
            ' here, while Jet can also update many joined queries; other queries open read-only,
            ' and edits on them then throw.
            If m.Success AndAlso jet.IndexOf(" JOIN ", StringComparison.OrdinalIgnoreCase) < 0 Then tbl = m.Groups(2).Value
        End If
        Dim sql As String = JetSql.Translate(c, jet)
        If edit AndAlso tbl IsNot Nothing Then
            Table = tbl
            sql = Text.RegularExpressions.Regex.Replace(sql, "^\s*SELECT\s", "SELECT _rowid_ AS [__rid], ", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End If
        Using cmd As New SqliteCommand(sql, c.Db)
            If prms IsNot Nothing Then
                For Each p In prms
                    Dim n As String = If(p.Name <> "" AndAlso sql.IndexOf("@" & p.Name, StringComparison.OrdinalIgnoreCase) >= 0, "@" & p.Name, Nothing)
                    cmd.Parameters.Add(New SqliteParameter(n, JetSql.Store(p.Value)))
                Next
            End If
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then Return
                Dim first As Integer = If(Table Is Nothing, 0, 1)
                For i = first To r.FieldCount - 1
                    Names.Add(r.GetName(i)) : Decl.Add(r.GetDataTypeName(i))
                Next
                While r.Read()
                    Dim row(Names.Count - 1) As Object
                    For i = 0 To row.Length - 1
                        row(i) = JetSql.ReadValue(r, i + first)
                    Next
                    Rows.Add(row)
                    If first = 1 Then Rids.Add(r.GetInt64(0))
                End While
            End Using
        End Using
        IsOpen = True : Pos = 0
    End Sub

    Private Sub Need()
        If Not IsOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
    End Sub
    Private Sub NeedEdit()
        Need()
        If Table Is Nothing Then Throw New InvalidOperationException("Current Recordset does not support updating. This may be a limitation of the provider, or of the selected locktype.")
    End Sub
    Friend Sub NeedRow()
        Need()
        If EOF OrElse BOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
    End Sub

    Public ReadOnly Property State As ObjectStateEnum
        Get
            Return If(IsOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
        End Get
    End Property

    Public ReadOnly Property EditMode As EditModeEnum
        Get
            Return If(Pending Is Nothing, EditModeEnum.adEditNone, If(Adding, EditModeEnum.adEditAdd, EditModeEnum.adEditInProgress))
        End Get
    End Property

    Public ReadOnly Property Fields As Fields
        Get
            Return _fields
        End Get
    End Property
    Public ReadOnly Property EOF As Boolean
        Get
            Need() : Return Pos >= Rows.Count
        End Get
    End Property
    Public ReadOnly Property BOF As Boolean
        Get
            Need() : Return Pos < 0 OrElse Rows.Count = 0
        End Get
    End Property
    Public ReadOnly Property RecordCount As Integer
        Get
            ' Always the full row count here, whereas ADODB gives -1 for a forward-only cursor.
            Need() : Return Rows.Count
        End Get
    End Property

    Public Function Supports(CursorOptions As CursorOptionEnum) As Boolean
        Select Case CursorOptions
            Case CursorOptionEnum.adAddNew, CursorOptionEnum.adUpdate, CursorOptionEnum.adDelete : Return Table IsNot Nothing
        End Select
        Return False
    End Function

    Public Sub MoveFirst()
        Need() : Flush() : Pos = 0
    End Sub
    Public Sub MoveNext()
        NeedRow() : Flush() : Pos += 1
    End Sub

    Public Sub AddNew()
        NeedEdit() : Flush()
        Dim row(Names.Count - 1) As Object
        For i = 0 To row.Length - 1 : row(i) = DBNull.Value : Next
        Rows.Add(row) : Rids.Add(0) : Pos = Rows.Count - 1
        Adding = True : Pending = New Dictionary(Of Integer, Object)
    End Sub

    Friend Sub SetValue(i As Integer, v As Object)
        NeedEdit() : NeedRow()
        If Pending Is Nothing Then Pending = New Dictionary(Of Integer, Object)
        Pending(i) = JetSql.Coerce(v, Decl(i))
    End Sub

    Private Sub Flush()
        If Pending IsNot Nothing Then Update()
    End Sub

    Public Sub Update()
        NeedEdit()
        If Pending Is Nothing Then Return
        Dim q = "[" & Table & "]", keys As New List(Of Integer)(Pending.Keys)
        Using cmd = Con.Db.CreateCommand()
            For Each k In keys
                cmd.Parameters.Add(New SqliteParameter() With {.Value = JetSql.Store(Pending(k))})
            Next
            If Adding Then
                cmd.CommandText = If(keys.Count = 0, "INSERT INTO " & q & " DEFAULT VALUES", "INSERT INTO " & q & " (" & String.Join(",", keys.Select(Function(k) "[" & Names(k) & "]")) & ") VALUES (" & String.Join(",", keys.Select(Function(k) "?")) & ")")
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT last_insert_rowid()"
                Rids(Pos) = CLng(cmd.ExecuteScalar())
                cmd.CommandText = "SELECT " & String.Join(",", Names.Select(Function(n) "[" & n & "]")) & " FROM " & q & " WHERE _rowid_=" & Rids(Pos)
                Using r = cmd.ExecuteReader()
                    If r.Read() Then
                        For i = 0 To Names.Count - 1 : Rows(Pos)(i) = JetSql.ReadValue(r, i) : Next
                    End If
                End Using
            ElseIf keys.Count > 0 Then
                cmd.CommandText = "UPDATE " & q & " SET " & String.Join(",", keys.Select(Function(k) "[" & Names(k) & "]=?")) & " WHERE _rowid_=" & Rids(Pos)
                cmd.ExecuteNonQuery()
                For Each k In keys : Rows(Pos)(k) = Pending(k) : Next
            End If
        End Using
        Pending = Nothing : Adding = False
    End Sub

    Public Sub CancelUpdate()
        Need()
        ' After a cancelled AddNew this moves to the row before the removed one, not back to the
        ' row that was current before AddNew as in ADODB.
        If Adding Then Rows.RemoveAt(Pos) : Rids.RemoveAt(Pos) : Pos = Math.Max(0, Pos - 1)
        Pending = Nothing : Adding = False
    End Sub

    ''' <summary>
    ''' Does nothing here; in ADODB it stops a pending asynchronous Open or Execute.
    ''' </summary>
    Public Sub Cancel()
    End Sub

    Public Sub Close()
        Need()
        If Pending IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed in this context.")
        IsOpen = False : Rows.Clear() : Rids.Clear() : Names.Clear() : Decl.Clear() : Table = Nothing
    End Sub
End Class

Public Class Fields
    Implements IEnumerable
    Private ReadOnly rs As Recordset
    Friend Sub New(r As Recordset)
        rs = r
    End Sub
    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            Dim i As Integer
            If TypeOf Index Is String Then
                i = rs.Names.FindIndex(Function(n) String.Equals(n, CStr(Index), StringComparison.OrdinalIgnoreCase))
            Else
                i = CInt(Index)
            End If
            If i < 0 OrElse i >= rs.Names.Count Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return New Field(rs, i)
        End Get
    End Property
    Public ReadOnly Property Count As Integer
        Get
            Return rs.Names.Count
        End Get
    End Property
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Enumerable.Range(0, Count).Select(Function(i) New Field(rs, i)).GetEnumerator()
    End Function
End Class

Public Class Field
    Private ReadOnly rs As Recordset, i As Integer
    Friend Sub New(r As Recordset, ix As Integer)
        rs = r : i = ix
    End Sub
    Public ReadOnly Property Name As String
        Get
            Return rs.Names(i)
        End Get
    End Property
    Public Property Value As Object
        Get
            rs.NeedRow()
            If rs.Pending IsNot Nothing AndAlso rs.Pending.ContainsKey(i) Then Return rs.Pending(i)
            Return rs.Rows(rs.Pos)(i)
        End Get
        Set(v As Object)
            rs.SetValue(i, v)
        End Set
    End Property
End Class

''' <summary>Fills a DataTable from a Recordset, as OleDbDataAdapter.Fill(DataTable, Recordset) does on Windows.</summary>
Public Module RecordsetFill
    Public Function Fill(dt As DataTable, rs As Recordset) As Integer
        Dim n As Integer = 0
        For i = 0 To rs.Names.Count - 1
            If Not dt.Columns.Contains(rs.Names(i)) Then dt.Columns.Add(rs.Names(i), JetSql.ColumnType(rs, i))
        Next
        While Not rs.EOF
            Dim row = dt.NewRow()
            For i = 0 To rs.Names.Count - 1 : row(rs.Names(i)) = rs.Rows(rs.Pos)(i) : Next
            dt.Rows.Add(row) : rs.Pos += 1 : n += 1
        End While
        Return n
    End Function
End Module

Public Class RecordsetClass
    Inherits Recordset
End Class
