Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs the stand-in SQL server for the tests, gives each test a fresh database made by the
''' program's own schema path, and answers the program's message boxes and dialogs.
''' </summary>
Public Module Harness
    Private server As Process
    Private port As Integer
    Private template As String
    Private WithEvents ticker As Timer
    Private ReadOnly handlers As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    ''' <summary>Texts of the message boxes that the program showed, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Modal forms that no OnDialog handler took, by type name, in order; each was closed.</summary>
    Public ReadOnly Opened As New List(Of String)
    ''' <summary>Errors thrown by OnDialog actions.</summary>
    Public ReadOnly DialogErrors As New List(Of Exception)
    ''' <summary>What a Yes/No message box is answered.</summary>
    Public Answer As DialogResult = DialogResult.Yes

    Public ReadOnly Property Root As String
        Get
            Dim d As New DirectoryInfo(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location))
            Do Until Directory.Exists(Path.Combine(d.FullName, "stubs"))
                d = d.Parent
            Loop
            Return d.FullName
        End Get
    End Property

    Public ReadOnly Property ConnectionString As String
        Get
            Return "Data Source=127.0.0.1," & port & ";Initial Catalog=IXTAVEL;User Id=sa;Password=sa;"
        End Get
    End Property

    ''' <summary>When a modal form of type T opens, runs the action on it (once).</summary>
    Public Sub OnDialog(Of T As Form)(action As Action(Of T))
        handlers(GetType(T)) = Sub(f) action(CType(f, T))
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse f.IsDisposed Then Continue For
            Dim act As Action(Of Form) = Nothing
            If handlers.TryGetValue(f.GetType(), act) Then
                handlers.Remove(f.GetType())
                Remember(f)
                ' Queued, so that a message box that the action raises is answered by the next tick;
                ' an action that fails closes its dialog, so the test goes on to report it.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        act(f)
                                                    Catch ex As Exception
                                                        DialogErrors.Add(ex)
                                                        f.Close()
                                                    End Try
                                                End Sub))
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                ' Answered by AnswerMessageBoxes.
            ElseIf Remember(f) Then
                ' A dialog that the test did not ask for is noted and closed.
                Opened.Add(f.GetType().Name)
                f.BeginInvoke(New MethodInvoker(Sub() f.Close()))
            End If
        Next
    End Sub

    ''' <summary>True the first time a form is seen.</summary>
    Private Function Remember(f As Form) As Boolean
        SyncLock answered
            Return answered.Add(f)
        End SyncLock
    End Function

    ''' <summary>
    ''' Answers every message box, from a thread of its own, by posting the answer to the thread
    ''' that shows it: the form's thread, where the program's worker threads show theirs too
    ''' (through Invoke).
    ''' </summary>
    Private Sub AnswerMessageBoxes()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Do
            Threading.Thread.Sleep(50)
            Try
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Modal OrElse Not f.IsHandleCreated OrElse Not Remember(f) Then Continue For
                    SyncLock Messages
                        Messages.Add(CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
                    End SyncLock
                    Dim buttons = CType(f.GetType().GetField("msgbox_buttons", flags).GetValue(f), MessageBoxButtons)
                    Dim result = If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, Answer, DialogResult.OK)
                    f.BeginInvoke(New MethodInvoker(Sub() f.DialogResult = result))
                Next
            Catch ex As InvalidOperationException
                ' The form list changed while it was read: read it again next time.
            End Try
        Loop
    End Sub

    Private Sub StartServer(dataDir As String)
        StopServer()
        Dim exe = Path.Combine(Root, "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServer.exe")
        ' Port 0: the server takes a free port and says which.
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ 0 """ & dataDir & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        server = Process.Start(psi)
        server.BeginErrorReadLine()
        Do
            Dim line = server.StandardOutput.ReadLine()
            If line Is Nothing Then Throw New Exception("the stand-in SQL server did not start")
            If line.Contains("listening") Then
                port = CInt(line.Substring(line.LastIndexOf(":"c) + 1))
                Exit Do
            End If
        Loop
    End Sub

    Private Sub StopServer()
        SqlConnection.ClearAllPools()
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill() : server.WaitForExit()
        server = Nothing
    End Sub

    ''' <summary>A fresh database with the program's schema, its connection open in
    ''' moNetwork.gCnnPCE, signed in as the seeded ADMIN.</summary>
    Public Sub Start()
        Messages.Clear()
        handlers.Clear()
        Opened.Clear()
        DialogErrors.Clear()
        Answer = DialogResult.Yes
        If ticker IsNot Nothing Then ticker.Dispose()
        ticker = New Timer With {.Interval = 50}
        ticker.Start()
        If template Is Nothing Then
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() StopServer()
            Dim answerer As New Threading.Thread(AddressOf AnswerMessageBoxes) With {.IsBackground = True}
            answerer.Start()
            template = Path.Combine(Path.GetTempPath(), "syvaro-template-" & Process.GetCurrentProcess().Id)
            Directory.CreateDirectory(template)
            StartServer(template)
            Connect()
            CreateSchema()
            StopServer()
        End If
        Dim fresh = Path.Combine(Path.GetTempPath(), "syvaro-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(fresh)
        For Each f In Directory.GetFiles(template)
            File.Copy(f, Path.Combine(fresh, Path.GetFileName(f)))
        Next
        StartServer(fresh)
        Connect()
        SignIn()
        moPublicValue.CurrBrandID = New clsCompanyProfile().GetBranchID()
    End Sub

    Private Sub Connect()
        moNetwork.gConnectionStr = ConnectionString
        SYVARO.My.MySettings.Default.Conn = ConnectionString
        moNetwork.gCnnPCE = New SqlConnection(ConnectionString)
        moNetwork.gCnnPCE.Open()
    End Sub

    ''' <summary>Runs the program's first-start path on the new, empty database: the schema
    ''' (HotFix.xml) through FirstDBUpdate, as Main's start opens it.</summary>
    Private Sub CreateSchema()
        ' The program starts in its own folder; FirstDBUpdate writes and reads the script there (StartupPath).
        Directory.SetCurrentDirectory(Application.StartupPath)
        Dim f As New FirstDBUpdate
        f.Show()
        f.btnUpdate.PerformClick()
        WaitFor(Function() f.btnUpdate.Text = "Close", 300)
        f.Close()
    End Sub

    ''' <summary>Signs in through Login as the seeded ADMIN.</summary>
    Public Sub SignIn(Optional user As String = "ADMIN", Optional password As String = "ADMIN")
        Dim l As New Login
        l.Show()
        SignInOn(l, user, password)
    End Sub

    Public Sub SignInOn(l As Login, user As String, password As String)
        l.txtUserID.Text = user
        l.txtPassword.Text = password
        l.btnLogin.PerformClick()
    End Sub

    ''' <summary>Pumps the message loop until the condition holds.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim until = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > until Then Throw New TimeoutException("condition not met")
            ' The program's worker threads open their windows on the form's thread too (Invoke),
            ' so that this thread alone drives Mono's window system, which two threads can't share.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Rows of a query on the test database.</summary>
    Public Function Rows(sql As String) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(ConnectionString)
            Call New SqlDataAdapter(sql, cn).Fill(dt)
        End Using
        Return dt
    End Function

    Public Sub Execute(sql As String)
        Using cn As New SqlConnection(ConnectionString)
            cn.Open()
            Call New SqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(sql As String) As Object
        Dim dt = Rows(sql)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function
End Module
