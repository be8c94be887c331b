' Stand-in for SQL Server: runs each T-SQL statement on SQLite (one file per catalog) and writes its results as TDS.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Partial Public Class Session
    Private Conn As SqliteConnection
    Private Db As String = "master"
    Private LoginDb As String = "master"
    Private FmtOnly As Boolean
    Private ReadOnly Attached As New List(Of String)
    Private Shared ReadOnly DateRx As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")

    Private Sub CloseDb()
        If Conn IsNot Nothing Then Conn.Dispose() : Conn = Nothing
    End Sub

    Private Sub OpenDb(ByVal name As String)
        CloseDb()
        Db = name
        Attached.Clear()
        Conn = New SqliteConnection("Data Source=" & Catalog.FileOf(name) & ";Version=3;Journal Mode=WAL;") ' Mono.Data.Sqlite would set DELETE mode, which waits for every other session that attached this file
        Conn.Open()
        Dim q = "'" & name.Replace("'", "''") & "'"
        Dim kinds = "CASE type WHEN 'table' THEN 'U' WHEN 'view' THEN 'V' ELSE 'K' END"
        Exec("PRAGMA busy_timeout = 30000; PRAGMA foreign_keys = OFF;" &
             "CREATE TEMP VIEW sysobjects AS SELECT name, rowid AS id, " & kinds & " AS xtype, " & kinds & " AS type, 1 AS uid FROM main.sqlite_master WHERE name NOT LIKE 'sqlite%';" &
             "CREATE TEMP VIEW sys_objects AS SELECT name, rowid AS object_id, 1 AS schema_id, " & kinds & " || ' ' AS type, CASE type WHEN 'table' THEN 'USER_TABLE' WHEN 'view' THEN 'VIEW' ELSE 'INDEX' END AS type_desc FROM main.sqlite_master WHERE name NOT LIKE 'sqlite%';" &
             "CREATE TEMP VIEW sys_tables AS SELECT name, rowid AS object_id, 1 AS schema_id FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%';" &
             "CREATE TEMP VIEW sys_views AS SELECT name, rowid AS object_id, 1 AS schema_id FROM main.sqlite_master WHERE type = 'view';" &
             "CREATE TEMP VIEW INFORMATION_SCHEMA_TABLES AS SELECT " & q & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name COLLATE NOCASE AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM main.sqlite_master WHERE type IN ('table', 'view') AND name NOT LIKE 'sqlite%';" &
             "CREATE TEMP VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT " & q & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, p.dflt_value AS COLUMN_DEFAULT, CASE WHEN p.""notnull"" THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, p.type AS DATA_TYPE FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table', 'view') AND m.name NOT LIKE 'sqlite%';" &
             "CREATE TEMP TABLE sysdatabases (name TEXT COLLATE NOCASE, dbid INTEGER, database_id INTEGER, filename TEXT, crdate datetime)")
    End Sub

    ' sp_reset_connection: back to the login's catalog.
    Private Sub ResetSession()
        FmtOnly = False
        If Not String.Equals(Db, LoginDb, StringComparison.OrdinalIgnoreCase) Then OpenDb(LoginDb)
    End Sub

    Private Sub UseDb(ByVal name As String)
        Dim n = Catalog.Find(name)
        If n Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim old = Db
        OpenDb(n)
        EnvChange(1, n, old)
    End Sub

    Private Sub Attach(ByVal names As IEnumerable(Of String))
        For Each nm In names.ToList()
            If Attached.Contains(nm, StringComparer.OrdinalIgnoreCase) OrElse String.Equals(nm, Db, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim f = Catalog.Find(nm)
            If f Is Nothing Then Throw New SqlError(911, "Database '" & nm & "' does not exist. Make sure that the name is entered correctly.")
            Exec("ATTACH DATABASE '" & Catalog.FileOf(f).Replace("'", "''") & "' AS """ & nm & """")
            Attached.Add(nm)
        Next
    End Sub

    Private Function Exec(ByVal sql As String) As Integer
        Using cmd As New SqliteCommand(sql, Conn)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Scalar(ByVal sql As String, ParamArray ps As Object()) As Object
        Using cmd As New SqliteCommand(sql, Conn)
            For i = 0 To ps.Length - 1
                cmd.Parameters.Add(New SqliteParameter("@p" & i, ps(i)))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function NewTr(ByVal textPrm As HashSet(Of String)) As TSql
        Return New TSql With {.CurrentDb = Db, .ParamIsText = Function(n) textPrm.Contains(n)}
    End Function

    Private Shared Function BindValue(ByVal v As Object) As Object
        If TypeOf v Is DateTime Then Return Funcs.DateText(CDate(v))
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        Return v
    End Function

    ' master.dbo.sysdatabases is the session's own table, filled from the database files when a statement reads it.
    Private Sub FillSysDatabases(ByVal sql As String)
        If sql.IndexOf("sysdatabases", StringComparison.OrdinalIgnoreCase) >= 0 Then
            Exec("DELETE FROM temp.sysdatabases")
            Dim id = 1
            For Each n In Catalog.Names()
                Using cmd As New SqliteCommand("INSERT INTO temp.sysdatabases VALUES (@n, @i, @i, @f, @d)", Conn)
                    cmd.Parameters.Add(New SqliteParameter("@n", n))
                    cmd.Parameters.Add(New SqliteParameter("@i", id))
                    cmd.Parameters.Add(New SqliteParameter("@f", Catalog.FileOf(n)))
                    cmd.Parameters.Add(New SqliteParameter("@d", Funcs.DateText(IO.File.GetCreationTime(Catalog.FileOf(n)))))
                    cmd.ExecuteNonQuery()
                End Using
                id += 1
            Next
        End If
    End Sub

    ' Runs one SQLite statement and writes its result set or its row count.
    Private Sub RunSql(ByVal sql As String, ByVal prm As Dictionary(Of String, Object), ByVal doneTok As Byte, ByVal counts As Boolean)
        FillSysDatabases(sql)
        If Environment.GetEnvironmentVariable("SQLSTUB_TRACE") IsNot Nothing Then Console.Error.WriteLine("SQL " & sql)
        Using cmd As New SqliteCommand(sql, Conn)
            For Each kv In prm
                If sql.IndexOf(kv.Key, StringComparison.OrdinalIgnoreCase) >= 0 Then cmd.Parameters.Add(New SqliteParameter(kv.Key, BindValue(kv.Value)))
            Next
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    Done(doneTok, If(counts, &H11, 1), If(counts, Math.Max(0, r.RecordsAffected), 0), If(counts, &HC3, &HC1))
                    Return
                End If
                Dim cols As New List(Of ResultCol)
                Dim decl As New List(Of String)
                For i = 0 To r.FieldCount - 1
                    Dim nm = r.GetName(i)
                    Dim dt = If(r.GetDataTypeName(i), "").ToLowerInvariant().Replace(" ", "")
                    If dt = "" AndAlso (nm.Contains("(") OrElse nm.Contains(" ")) Then nm = ""
                    cols.Add(New ResultCol With {.Name = If(nm.Length > 128, "", nm)})
                    decl.Add(dt)
                Next
                Dim rows As New List(Of Object())
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    For i = 0 To r.FieldCount - 1
                        Try
                            row(i) = r.GetValue(i)
                        Catch ex As Exception
                            row(i) = DBNull.Value
                        End Try
                    Next
                    If Not FmtOnly Then rows.Add(row)
                End While
                For i = 0 To cols.Count - 1
                    Decide(cols(i), decl(i), rows, i)
                Next
                ColMetadata(cols)
                For Each row In rows
                    RowOut(cols, row)
                Next
                Done(doneTok, &H11, rows.Count)
            End Using
        End Using
    End Sub

    ' The SQL type of a result column: from the declared column type, else from the values.
    Private Shared Sub Decide(ByVal c As ResultCol, ByVal decl As String, ByVal rows As List(Of Object()), ByVal i As Integer)
        Dim base = Regex.Match(decl, "^[a-z_0-9]*").Value
        Select Case base
            Case "int", "integer", "smallint", "tinyint" : c.Kind = ColKind.Int
            Case "bigint" : c.Kind = ColKind.BigInt
            Case "decimal", "numeric", "money", "smallmoney"
                c.Kind = ColKind.Dec
                Dim m = Regex.Match(decl, "\(\d+,(\d+)\)")
                c.Scale = If(m.Success, CInt(m.Groups(1).Value), If(base.EndsWith("money"), 4, 0))
            Case "float", "real", "double" : c.Kind = ColKind.Float
            Case "datetime", "smalldatetime", "date", "datetime2" : c.Kind = ColKind.Date
            Case "bit", "boolean" : c.Kind = ColKind.Bit
            Case "image", "varbinary", "binary", "blob", "timestamp" : c.Kind = ColKind.Bin
            Case "" : c.Kind = FromValues(rows, i)
            Case Else : c.Kind = ColKind.Str
        End Select
        ' Each value is made to fit the column's type; one that can't becomes NULL.
        Dim big = False
        For Each row In rows
            Dim v = row(i)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
            Try
                Select Case c.Kind
                    Case ColKind.Int, ColKind.BigInt
                        Dim l = Convert.ToInt64(If(TypeOf v Is String, Double.Parse(CStr(v), Globalization.CultureInfo.InvariantCulture), v))
                        If l > Integer.MaxValue OrElse l < Integer.MinValue Then big = True
                        v = l
                    Case ColKind.Dec : v = Convert.ToDecimal(v, Globalization.CultureInfo.InvariantCulture)
                    Case ColKind.Float : v = Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture)
                    Case ColKind.Bit
                        v = If(TypeOf v Is String, CStr(v) = "1" OrElse CStr(v).Equals("true", StringComparison.OrdinalIgnoreCase), Convert.ToDouble(v) <> 0)
                    Case ColKind.Date
                        Dim d = Funcs.ToDate(v)
                        v = If(d.HasValue, CObj(d.Value), DBNull.Value)
                    Case ColKind.Str
                        If TypeOf v Is Byte() Then v = Encoding.UTF8.GetString(CType(v, Byte())) Else If TypeOf v Is DateTime Then v = CDate(v).ToString(Funcs.DateFmt) Else v = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                        If CStr(v).Length > 4000 Then c.IsLong = True
                    Case ColKind.Bin
                        If TypeOf v Is String Then v = Encoding.Unicode.GetBytes(CStr(v))
                End Select
            Catch ex As Exception
                v = DBNull.Value
            End Try
            row(i) = v
        Next
        If big AndAlso c.Kind = ColKind.Int Then c.Kind = ColKind.BigInt
    End Sub

    Private Shared Function FromValues(ByVal rows As List(Of Object()), ByVal i As Integer) As ColKind
        Dim k As ColKind? = Nothing
        For Each row In rows
            Dim v = row(i)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
            Dim vk As ColKind
            If TypeOf v Is Boolean Then
                vk = ColKind.Bit
            ElseIf TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then
                vk = ColKind.Int
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Single Then
                vk = ColKind.Float
            ElseIf TypeOf v Is Decimal Then
                ' Decimal values in a column with no declared type are reported as float here,
                ' where SQL Server would keep a decimal type.
                vk = ColKind.Float
            ElseIf TypeOf v Is DateTime Then
                vk = ColKind.Date
            ElseIf TypeOf v Is Byte() Then
                vk = ColKind.Bin
            ElseIf TypeOf v Is String AndAlso DateRx.IsMatch(CStr(v)) Then
                vk = ColKind.Date
            Else
                vk = ColKind.Str
            End If
            If Not k.HasValue Then
                k = vk
            ElseIf k.Value <> vk Then
                If (k.Value = ColKind.Int AndAlso vk = ColKind.Float) OrElse (k.Value = ColKind.Float AndAlso vk = ColKind.Int) Then k = ColKind.Float Else If k.Value <> ColKind.Bin Then k = ColKind.Str
            End If
        Next
        Return If(k, ColKind.Str)
    End Function

    Private Shared Function StartIndex(ByVal t As List(Of Tok), ByVal from As Integer) As Integer
        Dim d = 0
        For k = from To t.Count - 1
            If t(k).IsO("(") Then d += 1
            If t(k).IsO(")") Then d -= 1
            If d = 0 AndAlso t(k).K = "w"c AndAlso Not t(k).IsW("SELECT", "NOT", "EXISTS") AndAlso
               New String() {"INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "TRUNCATE", "USE", "SET", "EXEC", "EXECUTE", "PRINT", "BEGIN", "SELECT"}.Contains(t(k).T.ToUpperInvariant()) Then Return k
            If d = 0 AndAlso k > from AndAlso t(k).IsW("SELECT") AndAlso t(k - 1).IsO(")") Then Return k
        Next
        Return t.Count
    End Function

    ' One T-SQL statement.
    Private Sub RunStmt(ByVal t As List(Of Tok), ByVal prm As Dictionary(Of String, Object), ByVal textPrm As HashSet(Of String), ByVal doneTok As Byte)
        Dim f = t(0)
        Dim tr = NewTr(textPrm)
        Dim w1 = If(t.Count > 1, t(1), New Tok("o"c, ""))
        If f.IsW("USE") Then
            UseDb(w1.T) : Done(doneTok, 1, 0)
        ElseIf f.IsW("SET") Then
            ' Only FMTONLY is acted on; every other SET option, NOCOUNT included, is accepted and
            ' ignored, while SQL Server applies it.
            If w1.IsW("FMTONLY") Then FmtOnly = t.Count > 2 AndAlso t(2).IsW("ON")
            Done(doneTok, 1, 0)
        ElseIf f.IsW("PRINT", "BEGIN", "COMMIT", "ROLLBACK", "GO", "CHECKPOINT", "DBCC") Then
            Done(doneTok, 1, 0)
        ElseIf f.IsW("IF") Then
            Dim k = StartIndex(t, 1)
            Dim e = t.Count, d = 0, blk = 0
            For j = k To t.Count - 1
                If t(j).IsO("(") Then d += 1
                If t(j).IsO(")") Then d -= 1
                If t(j).IsW("CASE") OrElse TSql.IsBlockBegin(t, j) Then blk += 1
                If t(j).IsW("END") Then blk -= 1
                If d = 0 AndAlso blk = 0 AndAlso t(j).IsW("ELSE") Then e = j : Exit For
            Next
            Dim cond = tr.Emit(t, 1, k)
            Attach(tr.ReferencedDbs)
            FillSysDatabases(cond)
            Dim yes = Convert.ToInt64(Scalar("SELECT CASE WHEN " & cond & " THEN 1 ELSE 0 END")) = 1
            Dim part = If(yes, t.GetRange(k, e - k), If(e < t.Count, t.GetRange(e + 1, t.Count - e - 1), New List(Of Tok)))
            If part.Count > 1 AndAlso TSql.IsBlockBegin(part, 0) AndAlso part(part.Count - 1).IsW("END") Then part = part.GetRange(1, part.Count - 2)
            If part.Count = 0 Then Done(doneTok, 1, 0) : Return
            For Each st In TSql.Split(part)
                RunStmt(st, prm, textPrm, doneTok)
            Next
        ElseIf f.IsW("EXEC", "EXECUTE") Then
            ' No stored procedures are kept here: EXEC drops its keyword and the rest runs as an
            ' ordinary statement, so only what this method handles, such as sp_attach_db, works
            ' through EXEC.
            RunStmt(t.GetRange(1, t.Count - 1), prm, textPrm, doneTok)
        ElseIf f.IsW("sp_attach_db") OrElse (f.IsW("CREATE") AndAlso w1.IsW("DATABASE")) Then
            Dim name = If(f.IsW("CREATE"), t(2).T, "")
            ' Only the database name is read; any file names given to sp_attach_db or CREATE
            ' DATABASE are ignored, while SQL Server attaches or creates those files.
            For j = 1 To t.Count - 3
                If t(j).IsW("@dbname") OrElse t(j).T = "@dbname" Then name = If(t(j + 2).K = "p"c, CStr(prm(t(j + 2).T)), t(j + 2).T)
            Next
            If Catalog.Find(name) IsNot Nothing Then Throw New SqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
            Catalog.Ensure(name)
            Done(doneTok, 1, 0)
        ElseIf f.IsW("CREATE") AndAlso w1.IsW("TABLE") Then
            CreateTable(t, tr, doneTok)
        ElseIf (f.IsW("CREATE") OrElse f.IsW("ALTER")) AndAlso w1.IsW("VIEW") Then
            Dim k = 2
            While Not t(k).IsW("AS") : k += 1 : End While
            Dim name = tr.Emit(t, 2, k)
            If f.IsW("ALTER") Then Exec("DROP VIEW IF EXISTS " & name)
            Dim body = tr.Emit(t, k + 1, t.Count)
            Attach(tr.ReferencedDbs)
            RunSql("CREATE VIEW " & name & " AS " & body, prm, doneTok, False)
        ElseIf f.IsW("CREATE") AndAlso t.Any(Function(x) x.IsW("INDEX")) Then
            Dim k = t.FindIndex(Function(x) x.IsW("INDEX"))
            Dim onAt = t.FindIndex(Function(x) x.IsW("ON"))
            Dim p = onAt + 1
            While p + 1 < t.Count AndAlso t(p + 1).IsO(".") : p += 2 : End While
            Dim close = TSql.Match(t, p + 1)
            Dim cols = String.Join(", ", TSql.Args(t, p + 2, close).Select(Function(a) t(a(0)).ToString()))
            Dim idx = New Tok("q"c, t(p).T & "_" & t(k + 1).T).ToString()
            RunSql("CREATE " & If(w1.IsW("UNIQUE"), "UNIQUE ", "") & "INDEX IF NOT EXISTS " & idx & " ON " & tr.Emit(t, onAt + 1, p + 1) & " (" & cols & ")", prm, doneTok, False)
        ElseIf f.IsW("ALTER") AndAlso w1.IsW("TABLE") Then
            AlterTable(t, tr, doneTok)
        ElseIf f.IsW("TRUNCATE") Then
            Dim name = tr.Emit(t, 2, t.Count)
            Attach(tr.ReferencedDbs)
            Exec("DELETE FROM " & name)
            If Scalar("SELECT COUNT(*) FROM sqlite_master WHERE name = 'sqlite_sequence'") > 0 Then Scalar("DELETE FROM sqlite_sequence WHERE name = @p0 COLLATE NOCASE", t(t.Count - 1).T)
            Done(doneTok, 1, 0)
        ElseIf f.IsW("DROP") AndAlso w1.IsW("INDEX") Then
            Dim onAt = t.FindIndex(Function(x) x.IsW("ON"))
            Dim name = If(onAt > 0, t(onAt + 1).T & "_" & t(2).T, t(2).T & "_" & t(t.Count - 1).T)
            RunSql("DROP INDEX IF EXISTS " & New Tok("q"c, name).ToString(), prm, doneTok, False)
        ElseIf f.IsW("DECLARE") Then
            Throw New SqlError(50000, "DECLARE is not supported by this server.")
        Else
            If f.IsW("SELECT") Then t = QualifyOrderBy(t)
            Dim sql = tr.Emit(t)
            Attach(tr.ReferencedDbs)
            RunSql(sql, prm, doneTok, f.IsW("INSERT", "UPDATE", "DELETE"))
        End If
    End Sub

    Private Shared Function NameEnd(ByVal t As List(Of Tok), ByVal p As Integer) As Integer
        While p + 2 < t.Count AndAlso t(p + 1).IsO(".") : p += 2 : End While
        Return p
    End Function

    Private Sub CreateTable(ByVal t As List(Of Tok), ByVal tr As TSql, ByVal doneTok As Byte)
        Dim p = NameEnd(t, 2)
        Dim name = tr.Emit(t, 2, p + 1)
        Dim open = p + 1
        Dim close = TSql.Match(t, open)
        Dim defs = TSql.Args(t, open + 1, close)
        Dim hasId = t.Any(Function(x) x.IsW("IDENTITY"))
        Dim outDefs As New List(Of String)
        For Each a In defs
            Dim d = a(0)
            If t(d).IsW("CONSTRAINT") Then d += 2
            If t(d).IsW("PRIMARY", "UNIQUE") Then
                ' A table-level PRIMARY KEY is dropped whenever any column of the statement is
                ' IDENTITY, where SQL Server would keep it as declared.
                If hasId AndAlso t(d).IsW("PRIMARY") Then Continue For
                Dim g = d + 1
                While Not t(g).IsO("(") : g += 1 : End While
                Dim cl = TSql.Match(t, g)
                outDefs.Add(If(t(d).IsW("PRIMARY"), "PRIMARY KEY (", "UNIQUE (") & String.Join(", ", TSql.Args(t, g + 1, cl).Select(Function(x) t(x(0)).ToString())) & ")")
            ElseIf t(d).IsW("FOREIGN", "CHECK", "INDEX") Then
                ' Foreign keys, CHECK constraints and inline index definitions are left out, so
                ' none of them is created or enforced here as it would be in SQL Server.
                Continue For
            Else
                Dim isId As Boolean, def As String = Nothing
                outDefs.Add(tr.ColumnDef(t.GetRange(a(0), a(1) - a(0)), False, isId, def))
            End If
        Next
        Dim temp = t(p).T.StartsWith("#")
        Attach(tr.ReferencedDbs)
        RunSql("CREATE " & If(temp, "TEMP ", "") & "TABLE " & name & " (" & String.Join(", ", outDefs) & ")", New Dictionary(Of String, Object), doneTok, False)
    End Sub

    Private Shared Function StripParens(ByVal s As String) As String
        s = s.Trim()
        While s.StartsWith("(") AndAlso s.EndsWith(")") AndAlso TSql.Match(TSql.Lex(s), 0) = TSql.Lex(s).Count - 1
            s = s.Substring(1, s.Length - 2).Trim()
        End While
        Return s
    End Function

    Private Sub AlterTable(ByVal t As List(Of Tok), ByVal tr As TSql, ByVal doneTok As Byte)
        Dim p = NameEnd(t, 2)
        Dim name = tr.Emit(t, 2, p + 1)
        Dim tname = t(p).T
        Dim k = p + 1
        If t(k).IsW("WITH") Then k += 2
        Dim a = t(k)
        Dim b = If(k + 1 < t.Count, t(k + 1), New Tok("o"c, ""))
        If a.IsW("CHECK", "NOCHECK") OrElse (a.IsW("DROP") AndAlso b.IsW("CONSTRAINT")) Then
            ' constraints are not kept
        ElseIf a.IsW("DROP") Then
            Exec("ALTER TABLE " & name & " DROP COLUMN " & t(If(b.IsW("COLUMN"), k + 2, k + 1)).ToString())
        ElseIf a.IsW("ALTER") Then
            Dim c = k + 2
            Dim col = t(c).T
            Dim ti = c + 1
            Dim typ = TSql.TypeText(t, ti)
            EditColumn(tname, col, Function(def)
                                       ' For a column whose stored definition has AUTOINCREMENT,
                                       ' returning Nothing keeps the old definition, so ALTER
                                       ' COLUMN changes nothing there, unlike in SQL Server.
                                       If def.Any(Function(x) x.IsW("AUTOINCREMENT")) Then Return Nothing
                                       Dim i = 1
                                       TSql.TypeText(def, i)
                                       Dim rest = def.Skip(i).ToList()
                                       Dim ci = rest.FindIndex(Function(x) x.IsW("COLLATE"))
                                       If ci >= 0 Then rest.RemoveRange(ci, 2)
                                       Return def(0).ToString() & " " & typ & If(TSql.IsCharType(typ), " COLLATE NOCASE ", " ") & JoinToks(rest)
                                   End Function)
        ElseIf a.IsW("ADD") Then
            Dim r = k + 1
            If t(r).IsW("CONSTRAINT") Then r += 2
            If t(r).IsW("DEFAULT") Then
                Dim forAt = t.FindIndex(r, Function(x) x.IsW("FOR"))
                Dim expr = tr.Emit(t, r + 1, forAt)
                EditColumn(tname, t(forAt + 1).T, Function(def) SetDefault(def, expr))
            ElseIf t(r).IsW("PRIMARY", "FOREIGN", "UNIQUE", "CHECK") Then
                ' constraints are not kept
            Else
                For Each cd In TSql.Args(t, r, t.Count)
                    Dim isId As Boolean, def As String = Nothing
                    Dim text = tr.ColumnDef(t.GetRange(cd(0), cd(1) - cd(0)), True, isId, def)
                    Dim lit = If(def Is Nothing, Nothing, StripParens(def))
                    Dim inline = lit IsNot Nothing AndAlso Regex.IsMatch(lit, "^(-?[0-9.]+|'([^']|'')*'|NULL)$", RegexOptions.IgnoreCase)
                    Exec("ALTER TABLE " & name & " ADD COLUMN " & text & If(inline, " DEFAULT " & lit, ""))
                    If def IsNot Nothing AndAlso Not inline Then EditColumn(tname, t(cd(0)).T, Function(d) SetDefault(d, def))
                Next
            End If
        Else
            Throw New SqlError(102, "Incorrect syntax near '" & a.T & "'.")
        End If
        Done(doneTok, 1, 0)
    End Sub

    Private Shared Function JoinToks(ByVal t As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder
        Dim prev As Tok = Nothing
        For Each k In t
            If prev IsNot Nothing AndAlso Not (prev.IsO("(") OrElse prev.IsO(".") OrElse k.IsO(")") OrElse k.IsO(",") OrElse k.IsO(".") OrElse (k.IsO("(") AndAlso prev.K = "w"c)) Then sb.Append(" ")
            sb.Append(k.ToString())
            prev = k
        Next
        Return sb.ToString()
    End Function

    Private Shared Function SetDefault(ByVal def As List(Of Tok), ByVal expr As String) As String
        Dim i = def.FindIndex(Function(x) x.IsW("DEFAULT"))
        Dim keep = def
        If i >= 0 Then
            Dim e = i + 2
            If def(i + 1).IsO("(") Then e = TSql.Match(def, i + 1) + 1 Else If def(i + 1).IsO("-") Then e = i + 3
            keep = def.Take(i).Concat(def.Skip(e)).ToList()
        End If
        Return JoinToks(keep) & " DEFAULT (" & expr & ")"
    End Function

    ' SQLite can't change a column's type or default in place: the table's stored CREATE text is edited instead.
    Private Sub EditColumn(ByVal table As String, ByVal col As String, ByVal edit As Func(Of List(Of Tok), String))
        Dim sql = CStr(Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @p0 COLLATE NOCASE", table))
        If sql Is Nothing Then Throw New SqlError(4902, "Cannot find the object """ & table & """ because it does not exist or you do not have permissions.")
        Dim t = TSql.Lex(sql)
        Dim open = t.FindIndex(Function(x) x.IsO("("))
        Dim close = TSql.Match(t, open)
        Dim found = False
        Dim parts As New List(Of String)
        For Each a In TSql.Args(t, open + 1, close)
            Dim def = t.GetRange(a(0), a(1) - a(0))
            Dim nd As String = Nothing
            If def(0).IsName AndAlso String.Equals(def(0).T, col, StringComparison.OrdinalIgnoreCase) Then found = True : nd = edit(def)
            parts.Add(If(nd, JoinToks(def)))
        Next
        If Not found Then Throw New SqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & col & "' does not exist in table '" & table & "'.")
        Dim newSql = JoinToks(t.Take(open)) & " (" & String.Join(", ", parts) & ")"
        Dim ver = Convert.ToInt64(Scalar("PRAGMA schema_version"))
        Exec("PRAGMA writable_schema = ON")
        Scalar("UPDATE sqlite_master SET sql = @p0 WHERE type = 'table' AND name = @p1 COLLATE NOCASE", newSql, table)
        Exec("PRAGMA schema_version = " & (ver + 1))
        Exec("PRAGMA writable_schema = OFF")
        Dim keep = Attached.ToList()
        OpenDb(Db)
        Attach(keep)
    End Sub
End Class
