' Stand-in for SQL Server: the T-SQL reader that turns the statements the program sends into SQLite statements.
Imports System.Text

Public Class Tok
    ' K: w word, q quoted name, s string, n number, p @parameter, o operator or punctuation
    Public K As Char
    Public T As String
    Public Sub New(ByVal k As Char, ByVal t As String)
        Me.K = k : Me.T = t
    End Sub
    Public Function IsW(ParamArray ws As String()) As Boolean
        If K <> "w"c Then Return False
        For Each w In ws
            If String.Equals(T, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function IsO(ByVal s As String) As Boolean
        Return K = "o"c AndAlso T = s
    End Function
    Public ReadOnly Property IsName As Boolean
        Get
            Return K = "w"c OrElse K = "q"c
        End Get
    End Property
    Public Overrides Function ToString() As String
        Select Case K
            Case "q"c : Return """" & T.Replace("""", """""") & """"
            Case "s"c : Return "'" & T.Replace("'", "''") & "'"
            Case Else : Return T
        End Select
    End Function
End Class

Public Class TSql
    ' Set by the session: the current database, the type of each parameter (by lower-case name), and the databases named.
    Public CurrentDb As String = "master"
    Public ParamIsText As Func(Of String, Boolean) = Function(n) False
    Public ReferencedDbs As New List(Of String)

    Shared ReadOnly StrFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "CHAR", "NCHAR", "LTRIM", "RTRIM", "UPPER", "LOWER", "REPLACE", "SUBSTRING", "LEFT", "RIGHT", "STR", "SPACE", "REPLICATE", "DATENAME"}
    ''' <summary>
    ''' GO counts as a statement start here, but SQL Server itself rejects GO, which only client
    ''' tools treat as a batch separator.
    ''' </summary>
    Shared ReadOnly StartWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "TRUNCATE", "USE", "IF", "SET", "EXEC", "EXECUTE",
        "DECLARE", "PRINT", "BEGIN", "COMMIT", "ROLLBACK", "GO"}
    Shared ReadOnly ExprStops As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "AS", "FROM", "WHERE", "AND", "OR", "THEN", "ELSE", "END", "WHEN", "ON", "ORDER", "GROUP", "HAVING", "SET", "VALUES", "LIKE", "IS", "IN", "NOT", "BETWEEN"}

    Public Shared Function Lex(ByVal s As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2
                        Else
                            i += 1 : Exit While
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                r.Add(New Tok("s"c, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If s(i) = close Then
                        If i + 1 < n AndAlso s(i + 1) = close Then
                            sb.Append(close) : i += 2
                        Else
                            i += 1 : Exit While
                        End If
                    Else
                        sb.Append(s(i)) : i += 1
                    End If
                End While
                r.Add(New Tok("q"c, sb.ToString()))
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (s(i + 1) = "x"c OrElse s(i + 1) = "X"c) Then
                Dim st = i + 2
                i = st
                While i < n AndAlso Uri.IsHexDigit(s(i)) : i += 1 : End While
                Dim hex = s.Substring(st, i - st)
                If hex.Length Mod 2 = 1 Then hex = "0" & hex
                r.Add(New Tok("n"c, "X'" & hex & "'"))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim st = i
                While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                If i < n AndAlso (s(i) = "e"c OrElse s(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(s(i + 1)) OrElse s(i + 1) = "-"c OrElse s(i + 1) = "+"c) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(s(i)) : i += 1 : End While
                End If
                r.Add(New Tok("n"c, s.Substring(st, i - st)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                Dim st = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(s(i)) OrElse s(i) = "_"c OrElse s(i) = "@"c OrElse s(i) = "#"c OrElse s(i) = "$"c) : i += 1 : End While
                Dim w = s.Substring(st, i - st)
                If w.StartsWith("@") AndAlso Not w.StartsWith("@@") Then
                    r.Add(New Tok("p"c, w.ToLowerInvariant()))
                Else
                    r.Add(New Tok("w"c, w))
                End If
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "||" OrElse two = "!<" OrElse two = "!>" Then
                    r.Add(New Tok("o"c, If(two = "!<", ">=", If(two = "!>", "<=", two)))) : i += 2
                Else
                    r.Add(New Tok("o"c, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    ' Splits a batch into statements: at semicolons, and where a statement keyword starts a new statement.
    Public Shared Function Split(ByVal toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim depth = 0, ifStarts = 0, blk = 0
        For ti = 0 To toks.Count - 1
            Dim t = toks(ti)
            If t.IsO("(") Then depth += 1
            If t.IsO(")") Then depth -= 1
            If blk > 0 Then
                ' inside BEGIN ... END (or CASE ... END) the statement goes on
                If t.IsW("CASE") OrElse IsBlockBegin(toks, ti) Then blk += 1
                If t.IsW("END") Then blk -= 1
                cur.Add(t)
                Continue For
            End If
            If depth = 0 AndAlso t.IsO(";") Then
                If cur.Count > 0 Then res.Add(cur)
                cur = New List(Of Tok) : ifStarts = 0
                Continue For
            End If
            If depth = 0 AndAlso t.K = "w"c AndAlso cur.Count > 0 AndAlso StartWords.Contains(t.T) AndAlso StartsNew(cur, t, If(ti + 1 < toks.Count, toks(ti + 1), t)) Then
                If cur(0).IsW("IF") AndAlso ifStarts = 0 Then
                    ifStarts = 1
                Else
                    res.Add(cur) : cur = New List(Of Tok) : ifStarts = 0
                End If
            End If
            cur.Add(t)
            If depth = 0 AndAlso (t.IsW("CASE") OrElse IsBlockBegin(toks, ti)) AndAlso cur(0).IsW("IF") Then blk = 1
        Next
        If cur.Count > 0 Then res.Add(cur)
        Return res
    End Function

    Public Shared Function IsBlockBegin(ByVal toks As List(Of Tok), ByVal i As Integer) As Boolean
        Return toks(i).IsW("BEGIN") AndAlso Not (i + 1 < toks.Count AndAlso toks(i + 1).IsW("TRAN", "TRANSACTION"))
    End Function

    Private Shared Function StartsNew(ByVal cur As List(Of Tok), ByVal t As Tok, ByVal nx As Tok) As Boolean
        Dim prev = cur(cur.Count - 1)
        ' CREATE, ALTER and DROP start a statement only before the kind of object (ALTER TABLE t ALTER COLUMN c, DROP CONSTRAINT x).
        If t.IsW("CREATE", "ALTER", "DROP") AndAlso Not nx.IsW("TABLE", "VIEW", "INDEX", "DATABASE", "PROCEDURE", "PROC", "FUNCTION", "TRIGGER", "UNIQUE", "CLUSTERED", "NONCLUSTERED", "SCHEMA") Then Return False
        If prev.IsW("ON", "UNION", "ALL", "EXISTS", "AS", "EXCEPT", "INTERSECT", "FOR", "ELSE") Then Return False
        Dim first = cur(0)
        If t.IsW("SELECT") Then
            If first.IsW("INSERT") AndAlso Not cur.Any(Function(x) x.IsW("VALUES", "SELECT")) Then Return False
            If first.IsW("CREATE", "ALTER") AndAlso cur.Any(Function(x) x.IsW("VIEW")) Then Return False
        End If
        If t.IsW("SET") AndAlso first.IsW("UPDATE", "ALTER") Then Return False
        If t.IsW("BEGIN", "COMMIT", "ROLLBACK") AndAlso prev.IsW("BEGIN", "COMMIT", "ROLLBACK") Then Return False
        Return True
    End Function

    Public Shared Function Match(ByVal t As List(Of Tok), ByVal i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).IsO("(") Then d += 1
            If t(j).IsO(")") Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    Public Shared Function Args(ByVal t As List(Of Tok), ByVal a As Integer, ByVal b As Integer) As List(Of Integer())
        Dim r As New List(Of Integer())
        Dim d = 0, st = a
        For j = a To b - 1
            If t(j).IsO("(") Then d += 1
            If t(j).IsO(")") Then d -= 1
            If d = 0 AndAlso t(j).IsO(",") Then r.Add({st, j}) : st = j + 1
        Next
        If b > st OrElse r.Count > 0 Then r.Add({st, b})
        Return r
    End Function

    Public Function Emit(ByVal t As List(Of Tok)) As String
        Return Emit(t, 0, t.Count)
    End Function

    ' Writes tokens a..b-1 as SQLite text, rewriting T-SQL names, functions, TOP and string +.
    Public Function Emit(ByVal t As List(Of Tok), ByVal a As Integer, ByVal b As Integer) As String
        Dim sb As New StringBuilder
        Dim limit As String = Nothing
        Dim concat = False
        Dim i = a
        While i < b
            Dim k = t(i)
            Dim nx = If(i + 1 < b, t(i + 1), Nothing)
            If k.IsO("(") Then
                Dim j = Math.Min(Match(t, i), b - 1)
                sb.Append("(").Append(Emit(t, i + 1, j)).Append(") ")
                i = j + 1 : Continue While
            End If
            If k.IsName AndAlso nx IsNot Nothing AndAlso nx.IsO(".") Then
                i = EmitChain(t, i, b, sb) : Continue While
            End If
            If k.K = "w"c AndAlso nx IsNot Nothing AndAlso nx.IsO("(") Then
                Dim j = Math.Min(Match(t, i + 1), b - 1)
                Dim f = EmitFunc(t, i, j)
                If f IsNot Nothing Then
                    sb.Append(f).Append(" ") : i = j + 1 : Continue While
                End If
            End If
            If k.IsW("TOP") AndAlso i > a AndAlso t(i - 1).IsW("SELECT", "DISTINCT") AndAlso nx IsNot Nothing Then
                Dim e = i + 2
                Dim n As String = nx.T
                If nx.IsO("(") Then
                    Dim j = Match(t, i + 1)
                    n = Emit(t, i + 2, j) : e = j + 1
                End If
                ' TOP n PERCENT sets no limit here, so all rows come back, but SQL Server returns
                ' that share of the rows.
                If e < b AndAlso t(e).IsW("PERCENT") Then
                    e += 1
                Else
                    limit = n
                End If
                ' WITH TIES is dropped here, so tied rows past the limit are not added as SQL
                ' Server adds them.
                If e < b AndAlso t(e).IsW("WITH") AndAlso e + 1 < b AndAlso t(e + 1).IsW("TIES") Then e += 2
                i = e : Continue While
            End If
            If k.IsO("+") Then
                If concat OrElse IsStr(t, i - 1, True) OrElse IsStr(t, i + 1, False) Then
                    concat = True : sb.Append("|| ") : i += 1 : Continue While
                End If
            ElseIf k.IsO(",") OrElse k.IsO("=") OrElse k.IsO("<") OrElse k.IsO(">") OrElse k.IsO("<=") OrElse k.IsO(">=") OrElse k.IsO("<>") OrElse k.IsO("!=") OrElse (k.K = "w"c AndAlso ExprStops.Contains(k.T)) Then
                concat = False
            End If
            sb.Append(Word(k)).Append(" ")
            i += 1
        End While
        If limit IsNot Nothing Then sb.Append("LIMIT ").Append(limit)
        Return sb.ToString().TrimEnd()
    End Function

    Private Function Word(ByVal k As Tok) As String
        If k.K = "w"c Then
            Select Case k.T.ToUpperInvariant()
                Case "@@IDENTITY" : Return "last_insert_rowid()"
                ' SQLite's changes() counts only rows changed by the latest INSERT, UPDATE or
                ' DELETE, so after a SELECT it does not give what SQL Server's @@ROWCOUNT gives.
                Case "@@ROWCOUNT" : Return "changes()"
                Case "@@VERSION" : Return "('SQL Server stand-in on SQLite ' || sqlite_version())"
                Case "@@SERVERNAME" : Return "'127.0.0.1'"
            End Select
        End If
        Return k.ToString()
    End Function

    ' Whether the operand next to a + is text, so that + is string concatenation.
    Private Function IsStr(ByVal t As List(Of Tok), ByVal i As Integer, ByVal left As Boolean) As Boolean
        If i < 0 OrElse i >= t.Count Then Return False
        Dim k = t(i)
        If k.K = "s"c Then Return True
        If k.K = "p"c Then Return ParamIsText(k.T)
        Dim fi = -1
        If left AndAlso k.IsO(")") Then
            Dim d = 0
            For j = i To 0 Step -1
                If t(j).IsO(")") Then d += 1
                If t(j).IsO("(") Then
                    d -= 1
                    If d = 0 Then fi = j - 1 : Exit For
                End If
            Next
        ElseIf Not left AndAlso k.K = "w"c AndAlso i + 1 < t.Count AndAlso t(i + 1).IsO("(") Then
            fi = i
        End If
        If fi < 0 OrElse t(fi).K <> "w"c Then Return False
        If StrFuncs.Contains(t(fi).T) Then Return True
        If t(fi).IsW("CAST", "CONVERT", "ISNULL", "COALESCE") Then
            Dim e = Match(t, fi + 1)
            For j = fi + 2 To e - 1
                If t(j).K = "s"c OrElse t(j).IsW("varchar", "nvarchar", "char", "nchar") OrElse (t(j).K = "q"c AndAlso t(j).T.ToLower().Contains("char")) Then Return True
            Next
        End If
        Return False
    End Function

    ' name.name... chains: drops dbo, maps three-part names and the system views.
    Private Function EmitChain(ByVal t As List(Of Tok), ByVal i As Integer, ByVal b As Integer, ByVal sb As StringBuilder) As Integer
        Dim parts As New List(Of Tok)
        parts.Add(t(i))
        Dim j = i + 1
        While j < b AndAlso t(j).IsO(".")
            If j + 1 < b AndAlso (t(j + 1).IsName OrElse t(j + 1).IsO("*")) Then
                parts.Add(t(j + 1)) : j += 2
            ElseIf j + 1 < b AndAlso t(j + 1).IsO(".") Then
                parts.Add(New Tok("w"c, "")) : j += 1
            Else
                Exit While
            End If
        End While
        Dim low = parts.Select(Function(p) p.T.ToLowerInvariant()).ToList()
        If parts.Count >= 3 AndAlso (low(1) = "dbo" OrElse low(1) = "") Then
            Dim db = parts(0).T
            parts.RemoveRange(0, 2) : low.RemoveRange(0, 2)
            If String.Equals(db, "master", StringComparison.OrdinalIgnoreCase) AndAlso low(0) = "sysdatabases" Then
                ' kept as the session's own table
            ElseIf Not String.Equals(db, CurrentDb, StringComparison.OrdinalIgnoreCase) Then
                If Not ReferencedDbs.Contains(db, StringComparer.OrdinalIgnoreCase) Then ReferencedDbs.Add(db)
                parts.Insert(0, New Tok("q"c, db))
            End If
        ElseIf parts.Count >= 2 AndAlso low(0) = "dbo" Then
            parts.RemoveAt(0)
        ElseIf parts.Count = 2 AndAlso low(0) = "sys" Then
            parts = New List(Of Tok) From {New Tok("w"c, If(low(1) = "databases", "sysdatabases", "sys_" & low(1)))}
        ElseIf parts.Count = 2 AndAlso low(0) = "information_schema" Then
            parts = New List(Of Tok) From {New Tok("w"c, "INFORMATION_SCHEMA_" & low(1).ToUpperInvariant())}
        End If
        sb.Append(String.Join(".", parts.Select(Function(p) p.ToString()))).Append(" ")
        Return j
    End Function

    Private Shared Function DatePart(ByVal k As Tok) As String
        Return "'" & k.T.ToLowerInvariant().Replace("'", "") & "'"
    End Function

    ' T-SQL functions with no SQLite twin of the same name and form; Nothing leaves the call as it is.
    Private Function EmitFunc(ByVal t As List(Of Tok), ByVal i As Integer, ByVal j As Integer) As String
        Dim a = Args(t, i + 2, j)
        Dim e = Function(n As Integer) Emit(t, a(n)(0), a(n)(1))
        Select Case t(i).T.ToUpperInvariant()
            Case "ISNULL" : Return "IFNULL(" & e(0) & ", " & e(1) & ")"
            Case "LEN" : Return "LENGTH(RTRIM(" & e(0) & "))"
            ' Gives three fractional digits here, but SQL Server's SYSDATETIME gives seven.
            Case "GETDATE", "CURRENT_TIMESTAMP", "SYSDATETIME" : Return "strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')"
            ' last_insert_rowid is the rowid of the connection's latest insert into any table, and
            ' 0 before any insert, but SCOPE_IDENTITY is NULL when no identity value was made in
            ' the scope.
            Case "SCOPE_IDENTITY" : Return "last_insert_rowid()"
            Case "SUBSTRING" : Return "substr(" & e(0) & ", " & e(1) & ", " & e(2) & ")"
            Case "LEFT" : Return "substr(" & e(0) & ", 1, " & e(1) & ")"
            Case "RIGHT" : Return "substr(" & e(0) & ", -(" & e(1) & "))"
            ' The optional start position is dropped here and instr matches case-sensitively, but
            ' SQL Server's CHARINDEX honors a start argument and ignores case under a
            ' case-insensitive collation.
            Case "CHARINDEX" : Return "instr(" & e(1) & ", " & e(0) & ")"
            Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                Dim rest = String.Join(", ", Enumerable.Range(1, a.Count - 1).Select(Function(n) e(n)))
                Return t(i).T.ToUpperInvariant() & "(" & DatePart(t(a(0)(0))) & ", " & rest & ")"
            Case "CONVERT"
                Dim typ = t(a(0)(0)).T.ToLowerInvariant()
                Return "tsql_convert('" & typ & "', " & e(1) & If(a.Count > 2, ", " & e(2), "") & ")"
            Case "CAST"
                Dim asAt = -1, d = 0
                For k = i + 2 To j - 1
                    If t(k).IsO("(") Then d += 1
                    If t(k).IsO(")") Then d -= 1
                    If d = 0 AndAlso t(k).IsW("AS") Then asAt = k
                Next
                If asAt < 0 Then Return Nothing
                Dim typ = t(asAt + 1).T.ToLowerInvariant()
                Return "tsql_convert('" & typ & "', " & Emit(t, i + 2, asAt) & ")"
            Case "IDENT_CURRENT"
                Dim nm = "tsql_objname(" & e(0) & ") COLLATE NOCASE"
                ' Any existing table gives at least 1 here, but SQL Server's IDENT_CURRENT is NULL
                ' for a table without an identity column.
                Return "IFNULL((SELECT seq FROM sqlite_sequence WHERE name = " & nm & "), (SELECT 1 FROM sqlite_master WHERE type = 'table' AND name = " & nm & "))"
            Case "OBJECT_ID"
                ' A three-part name ('Db.dbo.Name') looks in that catalog.
                Dim master = "sqlite_master"
                Dim arg = t(a(0)(0))
                If a(0)(1) - a(0)(0) = 1 AndAlso arg.K = "s"c AndAlso arg.T.Split("."c).Length = 3 Then
                    Dim db = arg.T.Split("."c)(0).Trim("["c, "]"c)
                    If Not String.Equals(db, CurrentDb, StringComparison.OrdinalIgnoreCase) Then
                        If Not ReferencedDbs.Contains(db, StringComparer.OrdinalIgnoreCase) Then ReferencedDbs.Add(db)
                        master = New Tok("q"c, db).ToString() & ".sqlite_master"
                    End If
                End If
                ' The object type argument is ignored here and any sqlite_master entry matches,
                ' indexes included, but SQL Server's OBJECT_ID filters by type and does not find
                ' indexes.
                Return "(SELECT rowid FROM " & master & " WHERE name = tsql_objname(" & e(0) & ") COLLATE NOCASE)"
            Case "OBJECTPROPERTY"
                Dim p = t(a(1)(0)).T.ToLowerInvariant()
                ' Property names other than these give 1 for any object found here, but SQL Server
                ' answers each property for that object.
                Dim typ = If(p = "isview", "'view'", If(p = "isusertable" OrElse p = "istable", "'table'", "type"))
                Return "(SELECT CASE WHEN type = " & typ & " THEN 1 ELSE 0 END FROM sqlite_master WHERE rowid = " & e(0) & ")"
            ' The database id argument is ignored here, but SQL Server's DB_NAME(id) names that
            ' database.
            Case "DB_NAME" : Return "'" & CurrentDb & "'"
            ' Gives 32 lowercase hex digits without hyphens here, but SQL Server's NEWID gives a
            ' uniqueidentifier written as 36 characters with hyphens.
            Case "NEWID" : Return "lower(hex(randomblob(16)))"
        End Select
        Return Nothing
    End Function

    ' Column type text for SQLite: the SQL type name is kept so result columns map back to SQL types.
    Public Shared Function TypeText(ByVal t As List(Of Tok), ByRef i As Integer) As String
        Dim name = t(i).T.ToLowerInvariant()
        i += 1
        If i < t.Count AndAlso t(i).IsO("(") Then
            Dim j = Match(t, i)
            Dim inner = String.Join(" ", t.Skip(i + 1).Take(j - i - 1).Select(Function(x) If(x.IsW("max"), "2147483647", x.T)))
            name &= "(" & inner & ")"
            i = j + 1
        End If
        Return name
    End Function

    Public Shared Function IsCharType(ByVal typ As String) As Boolean
        Return typ.Contains("char") OrElse typ.StartsWith("text") OrElse typ.StartsWith("ntext")
    End Function

    ' One column definition of CREATE TABLE or ALTER TABLE ADD; identity becomes INTEGER PRIMARY KEY AUTOINCREMENT.
    Public Function ColumnDef(ByVal t As List(Of Tok), ByVal forAdd As Boolean, ByRef isIdentity As Boolean, ByRef defaultExpr As String) As String
        Dim sb As New StringBuilder
        sb.Append(New Tok("q"c, t(0).T).ToString()).Append(" ")
        Dim i = 1
        Dim typ = If(i < t.Count, TypeText(t, i), "")
        Dim rest As New StringBuilder
        isIdentity = False : defaultExpr = Nothing
        While i < t.Count
            Dim k = t(i)
            If k.IsW("IDENTITY") Then
                isIdentity = True : i += 1
                ' Seed and increment are skipped here, so IDENTITY(100,5) counts from 1 by 1.
                If i < t.Count AndAlso t(i).IsO("(") Then i = Match(t, i) + 1
            ElseIf k.IsW("CONSTRAINT") Then
                i += 2
            ElseIf k.IsW("CLUSTERED", "NONCLUSTERED", "ROWGUIDCOL", "SPARSE") Then
                i += 1
            ElseIf k.IsW("NOT") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsW("FOR") Then
                i += 3
            ElseIf k.IsW("PRIMARY") Then
                i += 2
                If Not isIdentity Then rest.Append("PRIMARY KEY ")
            ElseIf k.IsW("COLLATE") Then
                ' The declared collation is dropped and character columns get NOCASE instead, so a
                ' case-sensitive collation in the definition does not apply here.
                i += 2
            ElseIf k.IsW("DEFAULT") Then
                Dim st = i + 1, en = st + 1
                If st < t.Count AndAlso t(st).IsO("(") Then
                    en = Match(t, st) + 1
                ElseIf st < t.Count AndAlso (t(st).IsO("-") OrElse t(st).IsO("+")) Then
                    en = st + 2
                ElseIf st + 1 < t.Count AndAlso t(st + 1).IsO("(") Then
                    en = Match(t, st + 1) + 1
                End If
                defaultExpr = Emit(t, st, Math.Min(en, t.Count))
                i = en
            ElseIf k.IsW("REFERENCES") Then
                ' The reference and everything after it in the definition are left out here, so
                ' the foreign key is not enforced as it is in SQL Server.
                Exit While
            ElseIf forAdd AndAlso k.IsW("NOT") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsW("NULL") Then
                ' NOT NULL is dropped on ADD here, so the column accepts NULL, but SQL Server
                ' keeps the constraint.
                i += 2
            Else
                rest.Append(Word(k)).Append(" ") : i += 1
            End If
        End While
        If isIdentity Then
            sb.Append("INTEGER PRIMARY KEY AUTOINCREMENT ")
        Else
            sb.Append(typ).Append(" ")
            If IsCharType(typ) Then sb.Append("COLLATE NOCASE ")
        End If
        sb.Append(rest)
        If defaultExpr IsNot Nothing AndAlso Not forAdd Then sb.Append("DEFAULT (").Append(defaultExpr).Append(")")
        Return sb.ToString().TrimEnd()
    End Function
End Class
