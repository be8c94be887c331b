''' <summary>
''' Writes the embedded script to disk, then runs it batch by batch on a worker thread, advancing
''' the progress bar per line.
''' </summary>
Public Class FirstDBUpdate
    Public RevoUpdate As Boolean = False
    Private UpdateFailed As Boolean = False
    Private Sub FirstDBUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            lblLatestVersion.Text = "1001"
            lblCurrentVersion.Text = "1000"
        Catch ex As Exception
            'For the first time
            lblCurrentVersion.Text = "1000"
        End Try

    End Sub

    ''' <summary>
    ''' The button caption acts as state: "Update" starts the upgrade, and OnWorkDone later switches it
    ''' to "Close".
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim cmd As New SqlClient.SqlCommand("", moNetwork.gCnnPCE)
        Select Case btnUpdate.Text
            Case "Update"
                btnUpdate.Enabled = False

                RetriveSQLFileFromEXE()


                Dim oReader As System.IO.StreamReader
                oReader = System.IO.File.OpenText(Application.StartupPath + "\" + UpdateDBFileName)
                Dim MyLine As String
                Dim countline As Integer
                ' The line count becomes the progress maximum because DoWork reports one step per
                ' line read.
                Do While oReader.Peek <> -1
                    MyLine = oReader.ReadLine
                    countline = countline + 1
                Loop
                ProgressBarControl1.Properties.Maximum = countline
                oReader.Close()


                'Create thread and pass class constructor without parameter
                Dim thread1 As Threading.Thread = New Threading.Thread( _
                               New Threading.ThreadStart(AddressOf DoWork))

                ' Runs off the UI thread, so DoWork reaches controls only through BeginInvoke and
                ' shows its message boxes through Invoke.
                thread1.Start()

            Case "Close"
                Me.Close()
        End Select
        lblCurrentVersion.Text = "1001"
    End Sub

#Region "mod"
    Private Sub RetriveSQLFileFromEXE()
        Dim oAssembly As System.Reflection.Assembly
        Dim oStream As System.IO.Stream
        Dim bytData() As Byte
        Dim fsStream As System.IO.FileStream
        Dim strName As String

        oAssembly = System.Reflection.Assembly.GetExecutingAssembly
        strName = oAssembly.GetName().Name
        ' The resource name is the assembly name plus "." plus UpdateDBFileName.
        oStream = oAssembly.GetManifestResourceStream(strName + "." + UpdateDBFileName)
        ReDim bytData((Convert.ToInt32(oStream.Length) - 1))
        oStream.Read(bytData, 0, bytData.Length)
        oStream.Close()
        fsStream = New System.IO.FileStream(Application.StartupPath + "\" + UpdateDBFileName, IO.FileMode.Create, System.IO.FileAccess.Write)
        fsStream.Write(bytData, 0, bytData.Length)
        fsStream.Close()
    End Sub
#End Region
    Public Sub DoWork()

        Dim i As Integer
        Dim str3 As String = ""

        Dim oReader As System.IO.StreamReader
        oReader = System.IO.File.OpenText(Application.StartupPath + "\" + UpdateDBFileName)
        Dim MyLine As String
        Do While oReader.Peek <> -1
            MyLine = oReader.ReadLine
            ' Only a line exactly equal to "GO" ends a batch. Text after the last GO is never
            ' executed.
            If MyLine = "GO" Then
                MyExecuteSql(str3)
                If UpdateFailed Then Exit Do
                System.Threading.Thread.Sleep(10)
                str3 = ""
            Else
                ' Lines are joined with a line break, so a -- comment ends with its line.
                str3 = str3 + vbCrLf + MyLine
            End If

            i = i + 1
            ' The line number travels as the sender argument to ShowProgress.
            Me.BeginInvoke(New EventHandler(AddressOf ShowProgress), i)
        Loop
        oReader.Close()
        If UpdateFailed Then Exit Sub


        ' There is no WHERE clause, so every row of Version is set.
        Dim str As String = "UPDATE Version SET DBVersion_int = @DBVersion_int, EXEVersion_str = @EXEVersion_str, EXEVersion_int = @EXEVersion_int"
        Dim cmd As New SqlClient.SqlCommand(str, moNetwork.gCnnPCE)

        cmd.Parameters.Add("@DBVersion_int", SqlDbType.Int).Value = moUpdateScript.CurrentDBVersion_int
        cmd.Parameters.Add("@EXEVersion_str", SqlDbType.NVarChar).Value = moUpdateScript.CurrentExeVersion_str
        cmd.Parameters.Add("@EXEVersion_int", SqlDbType.Int).Value = moUpdateScript.CurrentEXEVersion_int
        cmd.ExecuteNonQuery()


        Me.Invoke(New MethodInvoker(Sub() MsgBox("Database Update Finish", MsgBoxStyle.Information)))

        Me.BeginInvoke(New EventHandler(AddressOf OnWorkDone), 0)


    End Sub
    Public Sub ShowProgress(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProgressBarControl1.Position = CInt(sender)
    End Sub
    Public Sub OnWorkDone(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ProgressBarControl1.Position = 0
        btnUpdate.Enabled = True
        btnUpdate.Text = "Close"
        lblCurrentVersion.Text = moUpdateScript.CurrentDBVersion_int
    End Sub

    Private Sub MyExecuteSql(ByVal Sql As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(Sql, moNetwork.gCnnPCE)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Shows the failing SQL with the error, then closes the form on its own thread; DoWork
            ' stops there.
            Me.Invoke(New MethodInvoker(Sub() MsgBox(Sql & " - " & ex.Message, MsgBoxStyle.Exclamation)))
            Me.Invoke(New MethodInvoker(AddressOf Close))
            UpdateFailed = True
        Finally
        End Try

    End Sub

End Class
