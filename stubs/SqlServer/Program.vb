' Stand-in for SQL Server: listens on 127.0.0.1 and speaks TDS 7.4 to System.Data.SqlClient, one session per connection.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module Program
    Public DataDir As String

    Public Sub Main(ByVal args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 1433)
        DataDir = Path.GetFullPath(If(args.Length > 1, args(1), "data"))
        Directory.CreateDirectory(DataDir)
        Funcs.Register()
        Catalog.Ensure("master")
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("listening on 127.0.0.1:" & CType(l.LocalEndpoint, IPEndPoint).Port)
        Console.Out.Flush()
        Do
            Dim c = l.AcceptTcpClient()
            c.NoDelay = True
            Dim th As New Thread(Sub() Call New Session(c).Run())
            th.IsBackground = True
            th.Start()
        Loop
    End Sub
End Module

' The database files: one SQLite file per catalog, DataDir/NAME.db.
Public Module Catalog
    Private ReadOnly Gate As New Object

    Public Function Find(ByVal name As String) As String
        For Each f In Directory.GetFiles(DataDir, "*.db")
            Dim n = Path.GetFileNameWithoutExtension(f)
            If String.Equals(n, name, StringComparison.OrdinalIgnoreCase) Then Return n
        Next
        Return Nothing
    End Function

    Public Function Ensure(ByVal name As String) As String
        SyncLock Gate
            Dim n = Find(name)
            If n IsNot Nothing Then Return n
            Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & FileOf(name) & ";Version=3;")
                c.Open()
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "PRAGMA journal_mode=WAL"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return name
        End SyncLock
    End Function

    Public Function FileOf(ByVal name As String) As String
        Return Path.Combine(DataDir, name & ".db")
    End Function

    Public Function Names() As List(Of String)
        Return Directory.GetFiles(DataDir, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(n) If(n.ToLower() = "master", "", n)).ToList()
    End Function
End Module

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(ByVal n As Integer, ByVal m As String)
        MyBase.New(m)
        Number = n
    End Sub
End Class

Partial Public Class Session
    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As NetworkStream
    Private PacketSize As Integer = 4096
    Private PacketId As Byte
    Private OutBuf As New MemoryStream
    Private W As New BinaryWriter(OutBuf, Encoding.Unicode)

    Public Sub New(ByVal c As TcpClient)
        Client = c
        Net = c.GetStream()
    End Sub

    Private Function ReadFull(ByVal n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim r = Net.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    ' One request: the packets up to end-of-message; returns the type, the first packet's status and the data.
    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        Do
            Dim h = ReadFull(8)
            If h Is Nothing Then Return Nothing
            Dim len = h(2) * 256 + h(3)
            Dim body = ReadFull(len - 8)
            If body Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Return ms.ToArray()
        Loop
    End Function

    Private Sub Flush()
        Dim data = OutBuf.ToArray()
        OutBuf.SetLength(0)
        Dim max = PacketSize - 8
        Dim off = 0
        Do
            Dim n = Math.Min(max, data.Length - off)
            Dim last = off + n >= data.Length
            Dim pk(n + 7) As Byte
            pk(0) = 4 : pk(1) = If(last, CByte(1), CByte(0))
            pk(2) = CByte((n + 8) >> 8) : pk(3) = CByte((n + 8) And 255)
            PacketId = CByte((PacketId + 1) And 255)
            ' Bytes 4 and 5 of the packet header, the SPID, stay 0 here, but SQL Server puts the
            ' session id there.
            pk(6) = PacketId
            Array.Copy(data, off, pk, 8, n)
            Net.Write(pk, 0, pk.Length)
            off += n
            If last Then Exit Do
        Loop
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim m = ReadMessage(type, status)
                If m Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(m)
                    Case &H1, &H3
                        ' Requests to reset the connection are honored here, as SQL Server does,
                        ' before the batch or RPC runs.
                        If (status And &H18) <> 0 Then ResetSession()
                        Dim pos = BitConverter.ToInt32(m, 0)
                        If type = 1 Then
                            Batch(Encoding.Unicode.GetString(m, pos, m.Length - pos), Nothing, Nothing, False)
                        Else
                            Rpc(m, pos)
                        End If
                    Case &H6 : Done(&HFD, &H20, 0)
                    ' Any other request, such as a transaction manager request, gets a plain DONE
                    ' and nothing is done here, but SQL Server acts on it and answers with its own
                    ' tokens.
                    Case Else : Done(&HFD, 0, 0)
                End Select
                Flush()
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
        Finally
            CloseDb()
            Client.Close()
        End Try
    End Sub

    Private Sub PreLogin()
        ' Options: version, encryption not supported (no TLS), instance, MARS off.
        Dim opts = {New Byte() {0, 11, 0, 11, &HB8, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {4, 0}}
        Dim off = opts.Length * 5 + 1
        For Each o In opts
            W.Write(o(0)) : W.Write(CByte(off >> 8)) : W.Write(CByte(off And 255)) : W.Write(CByte(0)) : W.Write(CByte(o.Length - 1))
            off += o.Length - 1
        Next
        W.Write(CByte(&HFF))
        For Each o In opts
            W.Write(o, 1, o.Length - 1)
        Next
    End Sub

    Private Shared Function LoginStr(ByVal m As Byte(), ByVal at As Integer) As String
        Dim off = BitConverter.ToUInt16(m, at), n = BitConverter.ToUInt16(m, at + 2)
        Return Encoding.Unicode.GetString(m, off, n * 2)
    End Function

    ' Any login is taken: sign-in is not rebuilt. The catalog asked for is opened, made when missing.
    Private Sub Login(ByVal m As Byte())
        Dim ps = BitConverter.ToInt32(m, 8)
        Dim dbName = LoginStr(m, 68)
        If dbName = "" Then dbName = "master"
        ' A missing catalog is created here, but SQL Server refuses the login with error 4060.
        LoginDb = Catalog.Ensure(dbName)
        OpenDb(LoginDb)
        W.Write(CByte(&HAD))
        Dim prog = "SQL Server"
        W.Write(CUShort(1 + 4 + 1 + prog.Length * 2 + 4))
        W.Write(CByte(1))
        W.Write(New Byte() {&H74, 0, 0, 4})
        BVar(prog)
        W.Write(New Byte() {11, 0, 11, &HB8})
        EnvChange(1, Db, "master")
        ' collation: Latin1_General, case-insensitive (LCID 1033, sort 52)
        W.Write(CByte(&HE3)) : W.Write(CUShort(1 + 1 + 5 + 1)) : W.Write(CByte(7)) : W.Write(CByte(5))
        W.Write(New Byte() {9, 4, &HD0, 0, &H34}) : W.Write(CByte(0))
        If ps > 0 Then PacketSize = Math.Max(512, Math.Min(32767, ps))
        EnvChange(4, PacketSize.ToString(), "4096")
        Done(&HFD, 0, 0)
    End Sub

    Private Sub BVar(ByVal s As String)
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub UsVar(ByVal s As String)
        W.Write(CUShort(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub EnvChange(ByVal type As Byte, ByVal nv As String, ByVal ov As String)
        W.Write(CByte(&HE3)) : W.Write(CUShort(1 + 1 + nv.Length * 2 + 1 + ov.Length * 2))
        W.Write(type) : BVar(nv) : BVar(ov)
    End Sub

    ' A row count only counts for the client when the command is not a SELECT (0xC1); 0xC3 is INSERT.
    Private Sub Done(ByVal token As Byte, ByVal status As Integer, ByVal count As Long, Optional ByVal curCmd As Integer = &HC1)
        W.Write(token) : W.Write(CUShort(status)) : W.Write(CUShort(curCmd)) : W.Write(count)
    End Sub

    Private Sub ErrorToken(ByVal number As Integer, ByVal msg As String)
        If msg.Length > 2000 Then msg = msg.Substring(0, 2000)
        Dim srv = "127.0.0.1"
        W.Write(CByte(&HAA))
        W.Write(CUShort(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + srv.Length * 2 + 1 + 4))
        W.Write(number) : W.Write(CByte(1)) : W.Write(CByte(16))
        UsVar(msg) : BVar(srv) : BVar("") : W.Write(1)
    End Sub

    ' A batch of statements (SQLBatch text, or the statement of sp_executesql with its parameters).
    Private Sub Batch(ByVal text As String, ByVal prm As Dictionary(Of String, Object), ByVal textPrm As HashSet(Of String), ByVal inProc As Boolean)
        Dim doneTok As Byte = If(inProc, CByte(&HFF), CByte(&HFD))
        Dim failed = False
        Try
            For Each st In TSql.Split(TSql.Lex(text))
                RunStmt(st, If(prm, New Dictionary(Of String, Object)), If(textPrm, New HashSet(Of String)), doneTok)
            Next
        Catch ex As Exception
            ' Any failure ends the rest of the batch here, but in SQL Server many errors, such as
            ' a key violation, end only that statement and the batch goes on.
            Dim se = TryCast(ex, SqlError)
            Dim num = If(se IsNot Nothing, se.Number, 50000)
            Dim msg = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last().Trim()
            Dim m = RegularExpressions.Regex.Match(msg, "^(no such table|no such column|table|view):? ""?(.+?)""?( already exists)?$")
            If m.Success AndAlso num = 50000 Then
                If m.Groups(1).Value = "no such table" Then num = 208 : msg = "Invalid object name '" & m.Groups(2).Value & "'."
                If m.Groups(1).Value = "no such column" Then num = 207 : msg = "Invalid column name '" & m.Groups(2).Value & "'."
                If m.Groups(3).Success Then num = 2714 : msg = "There is already an object named '" & m.Groups(2).Value & "' in the database."
            End If
            ErrorToken(num, msg)
            failed = True
            If Environment.GetEnvironmentVariable("SQLSTUB_TRACE") IsNot Nothing Then Console.Error.WriteLine("ERR " & ex.ToString() & " <= " & text)
        End Try
        If inProc Then
            W.Write(CByte(&H79)) : W.Write(If(failed, -6, 0))
            Done(&HFE, If(failed, 2, 0), 0)
        Else
            Done(&HFD, If(failed, 2, 0), 0)
        End If
    End Sub

    ' RPC: sp_executesql (id 10 or by name) with its typed parameters.
    Private Sub Rpc(ByVal m As Byte(), ByVal pos As Integer)
        Dim r As New BinaryReader(New MemoryStream(m, pos, m.Length - pos), Encoding.Unicode)
        Dim nl = r.ReadUInt16()
        Dim proc As String
        If nl = &HFFFF Then
            ' Only procedure id 10, sp_executesql, is known here, but SQL Server also runs other
            ' numbered system procedures such as sp_prepare and sp_execute.
            proc = If(r.ReadUInt16() = 10, "sp_executesql", "proc")
        Else
            proc = Encoding.Unicode.GetString(r.ReadBytes(nl * 2))
        End If
        r.ReadUInt16()
        Dim prm As New Dictionary(Of String, Object)
        Dim textPrm As New HashSet(Of String)
        Dim positional As New List(Of Object)
        Try
            While r.BaseStream.Position < r.BaseStream.Length
                Dim nameLen = r.ReadByte()
                Dim name = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2)).ToLowerInvariant()
                ' The parameter status byte is ignored, so output parameters never send values
                ' back as they do in SQL Server.
                r.ReadByte()
                Dim isText As Boolean
                Dim v = TdsIn.ReadValue(r, isText)
                If name = "" Then
                    positional.Add(v)
                Else
                    If Not name.StartsWith("@") Then name = "@" & name
                    prm(name) = v
                    If isText Then textPrm.Add(name)
                End If
            End While
        Catch ex As Exception
            ErrorToken(8016, "The incoming RPC request could not be read: " & ex.Message)
            Done(&HFE, 2, 0)
            Return
        End Try
        If proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim stmt As String
            If positional.Count > 0 Then
                stmt = CStr(positional(0))
            Else
                stmt = CStr(prm("@stmt")) : prm.Remove("@stmt") : prm.Remove("@params")
            End If
            Batch(stmt, prm, textPrm, True)
        Else
            ' A stored procedure by name: run it as a statement with named arguments.
            Dim sb As New StringBuilder(proc)
            sb.Append(" ").Append(String.Join(", ", prm.Keys.Select(Function(k) k & " = " & k)))
            Batch(sb.ToString(), prm, textPrm, True)
        End If
    End Sub
End Class
