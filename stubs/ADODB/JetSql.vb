' Stand-in for the Jet engine under ADODB: Jet SQL to SQLite, Jet functions as SQLite functions, value types.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Friend Module JetSql
    Private registered As Boolean
    Private ReadOnly Renames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "JISNULL"}, {"CHOOSE", "JCHOOSE"}, {"MONTH", "JMONTH"}, {"YEAR", "JYEAR"}, {"NOW", "JNOW"},
        {"DATESERIAL", "JDATESERIAL"}, {"VAL", "JVAL"}, {"CINT", "JCINT"}, {"RIGHT", "JRIGHT"}}
    Friend Const DateFmt As String = "yyyy-MM-dd HH:mm:ss"

    Friend Sub Register()
        If registered Then Return
        For Each t In {GetType(JISNULL), GetType(JCHOOSE), GetType(JMONTH), GetType(JYEAR), GetType(JNOW), GetType(JDATESERIAL), GetType(JVAL), GetType(JCINT), GetType(JRIGHT)}
            SqliteFunction.RegisterFunction(t)
        Next
        registered = True
    End Sub

    Friend Function Fn(name As String, a As Object()) As Object
        Select Case name
            ' Gives 1 for a Null argument, whereas Jet's IsNull gives True as -1.
            Case "JISNULL" : Return If(IsDBNull(a(0)), 1L, 0L)
            ' Gives text in DateFmt here, not a Date value as Jet's Now does; DateSerial below
            ' also gives text.
            Case "JNOW" : Return Now.ToString(DateFmt, CultureInfo.InvariantCulture)
            Case "JCHOOSE"
                If IsDBNull(a(0)) Then Return DBNull.Value
                Dim i = CInt(Fix(CDbl(a(0))))
                Return If(i >= 1 AndAlso i < a.Length, a(i), DBNull.Value)
        End Select
        For Each v In a
            If IsDBNull(v) Then Return DBNull.Value
        Next
        Select Case name
            Case "JMONTH" : Return CLng(ToDate(a(0)).Month)
            Case "JYEAR" : Return CLng(ToDate(a(0)).Year)
            Case "JDATESERIAL" : Return DateSerial(CInt(a(0)), CInt(a(1)), CInt(a(2))).ToString(DateFmt, CultureInfo.InvariantCulture)
            Case "JVAL" : Return Val(CStr(a(0)))
            Case "JCINT" : Return CLng(CInt(a(0)))
            Case "JRIGHT" : Return Right(CStr(a(0)), CInt(a(1)))
        End Select
        Return DBNull.Value
    End Function

    Private Function ToDate(v As Object) As Date
        If TypeOf v Is String Then Return ParseDate(CStr(v))
        Return CDate(v)
    End Function

    ''' <summary>Dates as the code writes them: yyyy-MM-dd (or / .), Jet's m/d/yyyy, else the current culture.</summary>
    Friend Function ParseDate(s As String) As Date
        s = s.Trim()
        Dim m = Regex.Match(s, "^(\d{4})[-/.]\s*(\d{1,2})[-/.]\s*(\d{1,2})\.?\s*(.*)$")
        If Not m.Success Then m = Regex.Match(s, "^(\d{1,2})[-/](\d{1,2})[-/](\d{4})\s*(.*)$")
        If m.Success Then
            Dim y, mo, d As Integer
            If m.Groups(1).Length = 4 Then y = m.Groups(1).Value : mo = m.Groups(2).Value : d = m.Groups(3).Value Else mo = m.Groups(1).Value : d = m.Groups(2).Value : y = m.Groups(3).Value
            Dim t As Date = Date.MinValue
            If m.Groups(4).Value <> "" Then t = Date.Parse(m.Groups(4).Value)
            Return New Date(y, mo, d) + t.TimeOfDay
        End If
        Dim r As Date
        If Date.TryParse(s, r) Then Return r
        Return Date.Parse(s, CultureInfo.InvariantCulture)
    End Function

    Private Function Kind(decl As String) As Char
        decl = If(decl, "").ToUpperInvariant()
        If decl = "BOOLEAN" OrElse decl = "BIT" OrElse decl = "YESNO" Then Return "B"c
        If decl.Contains("DATE") OrElse decl.Contains("TIME") Then Return "D"c
        If decl = "INT" OrElse decl = "SMALLINT" Then Return "I"c
        If decl = "DOUBLE" OrElse decl = "FLOAT" OrElse decl = "REAL" Then Return "F"c
        If decl.Contains("TEXT") OrElse decl.Contains("CHAR") OrElse decl = "MEMO" Then Return "T"c
        Return " "c
    End Function

    Friend Function ReadValue(r As SqliteDataReader, i As Integer) As Object
        If r.IsDBNull(i) Then Return DBNull.Value
        Dim v As Object
        Try
            v = r.GetValue(i)
        Catch ex As FormatException
            Return r.GetString(i)
        End Try
        If TypeOf v Is Long AndAlso Kind(r.GetDataTypeName(i)) = " "c AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
        Return v
    End Function

    ''' <summary>A value set into a field, as the column's type reads it back.</summary>
    Friend Function Coerce(v As Object, decl As String) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        Select Case Kind(decl)
            Case "B"c : Return CBool(v)
            Case "D"c
                If TypeOf v Is String Then Return If(CStr(v).Trim() = "", DBNull.Value, CObj(ParseDate(CStr(v))))
                Return CDate(v)
            Case "I"c : Return CInt(v)
            Case "F"c : Return CDbl(v)
            Case "T"c : Return CStr(v)
        End Select
        Return v
    End Function

    Friend Function Store(v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Date Then Return CDate(v).ToString(DateFmt, CultureInfo.InvariantCulture)
        Return v
    End Function

    Friend Function ColumnType(rs As Recordset, i As Integer) As Type
        Select Case Kind(rs.Decl(i))
            Case "B"c : Return GetType(Boolean)
            Case "D"c : Return GetType(Date)
            Case "I"c : Return GetType(Integer)
            Case "F"c : Return GetType(Double)
            Case "T"c : Return GetType(String)
        End Select
        Dim ts As New HashSet(Of Type)
        For Each row In rs.Rows
            If Not IsDBNull(row(i)) Then ts.Add(row(i).GetType())
        Next
        For Each t In {GetType(String), GetType(Double), GetType(Long), GetType(Integer), GetType(Boolean), GetType(Date)}
            If ts.Contains(t) Then Return t
        Next
        Return If(Computed(rs.Jet, rs.Names(i)), GetType(String))
    End Function

    ''' <summary>With no value to go by, Jet types a computed column by what it computes: SUM, AVG and VAL give Double and
    ''' COUNT Integer, also as a branch of IIF. The column is found by its alias in the outer select list.</summary>
    Private Function Computed(jet As String, name As String) As Type
        Dim t = Tok.Matches(If(jet, "")).Cast(Of Match)().Select(Function(m) m.Value).ToList()
        Dim s = t.FindIndex(Function(x) x.Equals("SELECT", StringComparison.OrdinalIgnoreCase))
        If s < 0 Then Return Nothing
        For Each it In SelectItems(t, s)
            If it.Count < 3 OrElse Not t(it(it.Count - 2)).Equals("AS", StringComparison.OrdinalIgnoreCase) OrElse Not t(it(it.Count - 1)).Trim("["c, "]"c).Equals(name, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim m = Regex.Match(String.Join(" ", it.Take(it.Count - 2).Select(Function(x) t(x))), "^(IIF \( .* , )?(SUM|AVG|VAL|COUNT) \(", RegexOptions.IgnoreCase)
            If Not m.Success Then Return Nothing
            Return If(m.Groups(2).Value.ToUpperInvariant() = "COUNT", GetType(Integer), GetType(Double))
        Next
        Return Nothing
    End Function

    Friend Function Column(c As Connection, sql As String) As List(Of String)
        Dim l As New List(Of String)
        Using cmd As New SqliteCommand(sql, c.Db), r = cmd.ExecuteReader()
            While r.Read() : l.Add(CStr(r.GetValue(0))) : End While
        End Using
        Return l
    End Function

    Private ReadOnly Tok As New Regex("\s+|'(?:[^']|'')*'|""(?:[^""]|"""")*""|\[[^\]]*\]|#[^#]*#|\d+(?:\.\d+)?|[\w@$]+|<>|<=|>=|\|\||.", RegexOptions.Singleline)

    ''' <summary>Jet SQL as the code sends it, made into SQLite SQL (SUM gives Double as in Jet).</summary>
    Friend Function Translate(c As Connection, jet As String) As String
        Dim t As List(Of String) = Tok.Matches(jet).Cast(Of Match)().Select(Function(m) m.Value).ToList()
        Dim nx = Function(k As Integer) As Integer
                     k += 1
                     While k < t.Count AndAlso t(k).Trim() = "" : k += 1 : End While
                     Return k
                 End Function
        Dim at = Function(k As Integer) If(k < t.Count, t(k).ToUpperInvariant(), "")
        Dim limit As String = Nothing, depth As Integer = 0
        For k = 0 To t.Count - 1
            Dim s = t(k), u = s.ToUpperInvariant()
            If s = "(" Then depth += 1
            If s = ")" Then depth -= 1
            If s.StartsWith("#") AndAlso s.Length > 1 Then
                t(k) = "'" & ParseDate(s.Trim("#"c)).ToString(DateFmt, CultureInfo.InvariantCulture) & "'"
            ElseIf s.StartsWith("""") AndAlso s.Length > 1 Then
                t(k) = "'" & s.Substring(1, s.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
            ElseIf s = "&" Then
                ' SQLite's || gives NULL when either side is NULL, unlike Jet's &, which treats
                ' Null as an empty string.
                t(k) = "||"
            ElseIf s = "\" Then
                ' Jet's \ rounds both operands to whole numbers and truncates the quotient;
                ' SQLite's / does that only when both operands are integers, so real operands give
                ' a fractional result here.
                t(k) = "/"
            ElseIf s = "/" Then
                t(k) = "*1.0/"
            ElseIf u = "MOD" Then
                t(k) = "%"
            ElseIf u = "DELETE" AndAlso at(nx(k)) = "*" Then
                t(nx(k)) = ""
            ElseIf u = "TOP" AndAlso depth = 0 AndAlso Char.IsDigit(at(nx(k)).FirstOrDefault()) Then
                ' LIMIT stops at exactly n rows, whereas Jet's TOP n with ORDER BY also returns
                ' any rows that tie with the last one.
                limit = t(nx(k)) : t(nx(k)) = "" : t(k) = ""
            ElseIf u = "AS" AndAlso Char.IsDigit(at(nx(k)).FirstOrDefault()) Then
                t(nx(k)) = "[" & t(nx(k)) & "]"
            ElseIf Renames.ContainsKey(s) AndAlso at(nx(k)) = "(" Then
                t(k) = Renames(s)
            End If
        Next
        For k = t.Count - 1 To 0 Step -1
            If Not (t(k).Equals("SUM", StringComparison.OrdinalIgnoreCase) AndAlso at(nx(k)) = "(") Then Continue For
            Dim e = nx(k), d = 0
            Do
                If t(e) = "(" Then d += 1
                If t(e) = ")" Then d -= 1
                e += 1
            Loop Until d = 0 OrElse e >= t.Count
            t.Insert(e, ")") : t.Insert(e, "*1.0") : t.Insert(k, "(")
        Next
        ReuseAliases(c, t)
        Dim sql = String.Concat(t).Trim().TrimEnd(";"c)
        Return If(limit Is Nothing, sql, sql & " LIMIT " & limit)
    End Function

    ''' <summary>The items of the select list that starts at token s: each item's token indices, whitespace left out.</summary>
    Private Function SelectItems(t As List(Of String), s As Integer) As List(Of List(Of Integer))
        Dim items As New List(Of List(Of Integer)), cur As New List(Of Integer), d = 0, k = s + 1
        While k < t.Count
            Dim u = t(k).ToUpperInvariant()
            If d = 0 AndAlso (u = "FROM" OrElse u = "UNION" OrElse u = ")") Then Exit While
            If u = "(" Then d += 1
            If u = ")" Then d -= 1
            If d = 0 AndAlso u = "," Then items.Add(cur) : cur = New List(Of Integer) Else If t(k).Trim() <> "" Then cur.Add(k)
            k += 1
        End While
        items.Add(cur)
        Return items
    End Function

    ''' <summary>Jet lets a select item use an alias defined before it in the same list; SQLite needs the expression.</summary>
    Private Sub ReuseAliases(c As Connection, t As List(Of String))
        For s = 0 To t.Count - 1
            If Not t(s).Equals("SELECT", StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim items = SelectItems(t, s)
            Dim aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each it In items
                For j = 0 To it.Count - 1
                    Dim name = t(it(j)).Trim("["c, "]"c)
                    If Not aliases.ContainsKey(name) Then Continue For
                    If j > 0 AndAlso t(it(j - 1)) = "." Then Continue For
                    If j < it.Count - 1 AndAlso (t(it(j + 1)) = "." OrElse t(it(j + 1)) = "(") Then Continue For
                    t(it(j)) = "(" & aliases(name) & ")"
                Next
                If it.Count >= 3 AndAlso t(it(it.Count - 2)).Equals("AS", StringComparison.OrdinalIgnoreCase) Then
                    Dim name = t(it(it.Count - 1)).Trim("["c, "]"c)
                    Dim expr = String.Concat(Enumerable.Range(it(0), it(it.Count - 2) - it(0)).Select(Function(x) t(x)))
                    If Not c.Columns.Contains(name) AndAlso Not Regex.IsMatch(expr, "(?<![.\w])" & Regex.Escape(name) & "(?![\w.(])", RegexOptions.IgnoreCase) Then aliases(name) = expr
                End If
            Next
        Next
    End Sub
End Module

Friend MustInherit Class JetFn
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return JetSql.Fn(Me.GetType().Name, args)
    End Function
End Class
<SqliteFunction(Name:="JISNULL", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JISNULL : Inherits JetFn : End Class
<SqliteFunction(Name:="JCHOOSE", Arguments:=-1, FuncType:=FunctionType.Scalar)> Friend Class JCHOOSE : Inherits JetFn : End Class
<SqliteFunction(Name:="JMONTH", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JMONTH : Inherits JetFn : End Class
<SqliteFunction(Name:="JYEAR", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JYEAR : Inherits JetFn : End Class
<SqliteFunction(Name:="JNOW", Arguments:=0, FuncType:=FunctionType.Scalar)> Friend Class JNOW : Inherits JetFn : End Class
<SqliteFunction(Name:="JDATESERIAL", Arguments:=3, FuncType:=FunctionType.Scalar)> Friend Class JDATESERIAL : Inherits JetFn : End Class
<SqliteFunction(Name:="JVAL", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JVAL : Inherits JetFn : End Class
<SqliteFunction(Name:="JCINT", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JCINT : Inherits JetFn : End Class
<SqliteFunction(Name:="JRIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)> Friend Class JRIGHT : Inherits JetFn : End Class
