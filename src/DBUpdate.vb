Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Threading


Public Class DBUpdate
    Public RevoUpdate As Boolean = False
    Private UpdateFailed As Boolean = False

    Private Sub DBUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            lblLatestVersion.Text = CStr(moUpdateScript.CurrentDBVersion_int)
            lblCurrentVersion.Text = moPublicFunction.GetDBVersion_int

        Catch ex As Exception
            lblCurrentVersion.Text = "1000"

        End Try
    End Sub


    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim lnCount As Integer
        Dim dbCommand As SqlCommand
        dbCommand = New SqlCommand("", moNetwork.gCnnPCE)

        Dim lsTemp As String

        ' The button caption holds the form state. It reads "Update" until OnWorkDone switches it to
        ' "Close".
        Select Case btnUpdate.Text

            Case "Update"
                btnUpdate.Enabled = False
                RetriveSQLFileFromEXE()

                Dim sr As StreamReader = File.OpenText(Application.StartupPath & "\" & moUpdate.UpdateDBFileName)

                While sr.Peek <> -1
                    lsTemp = sr.ReadLine()
                    lnCount += 1
                End While

                ' DoWork also counts every line, GO lines included, so the bar ends at this maximum.
                ProgressBarControl1.Properties.Maximum = lnCount
                sr.Close()


                ' The pre-update version is read before the worker starts, as both use gCnnPCE; it
                ' shows until OnWorkDone replaces it.
                lblCurrentVersion.Text = moPublicFunction.GetDBVersion_int

                Dim trdInitialize As New Thread(New ThreadStart(AddressOf DoWork))
                trdInitialize.Start()


            Case "Close"
                Me.Close()
        End Select

    End Sub

    Private Sub RetriveSQLFileFromEXE()
        Dim myAssembly As System.Reflection.Assembly = Assembly.GetExecutingAssembly()
        Dim appName As String = myAssembly.GetName.Name
        ' The resource name is the assembly name, a dot, then the file name.
        Dim stream As Stream = myAssembly.GetManifestResourceStream(appName & "." & moUpdate.UpdateDBFileName)
        Dim Buffer() As Byte = New Byte(Convert.ToInt32(stream.Length) - 1) {}
        stream.Read(Buffer, 0, Buffer.Length)
        stream.Close()

        ' FileMode.Create overwrites any copy left from an earlier run.
        Dim FS As New FileStream(Application.StartupPath & "\" & moUpdate.UpdateDBFileName, FileMode.Create, FileAccess.Write)
        FS.Write(Buffer, 0, Buffer.Length)
        FS.Close()
    End Sub


    ''' <summary>
    ''' This runs on a worker thread, so controls are only touched through BeginInvoke and message
    ''' boxes are shown through Invoke.
    ''' </summary>
    Public Sub DoWork()
        Dim dbCommand As SqlCommand
        Dim lsTemp As String
        Dim lnCount As Integer
        Dim lsSQL As String = ""

        Dim sr As StreamReader = File.OpenText(Application.StartupPath & "\" & moUpdate.UpdateDBFileName)
        While sr.Peek <> -1

            lsTemp = sr.ReadLine()
            ' Only a line that is exactly "GO" ends a batch. Text after the last "GO" is never
            ' sent to the server.
            If lsTemp = "GO" Then
                MyExecuteSql(lsSQL)
                If UpdateFailed Then Exit While
                Thread.Sleep(10)
                lsSQL = ""
            Else
                ' Lines are joined with a line break, so a -- comment ends with its line.
                lsSQL = lsSQL & vbCrLf & lsTemp
            End If

            lnCount += 1
            ' The count is passed as the sender. WinForms invokes an EventHandler given one
            ' argument with EventArgs.Empty as the second.
            Me.BeginInvoke(New EventHandler(AddressOf ShowProgress), lnCount)
        End While
        sr.Close()
        If UpdateFailed Then Exit Sub

        Dim sUPDATE_str As String
        ' There is no WHERE clause, so every row of Version is updated.
        sUPDATE_str = "UPDATE Version " & _
                    "SET " & _
                    "DBVersion_int = @DBVersion_int, " & _
                    "EXEVersion_str = @EXEVersion_str, " & _
                    "EXEVersion_int = @EXEVersion_int"

        dbCommand = New SqlCommand(sUPDATE_str, moNetwork.gCnnPCE)

        dbCommand.Parameters.Add("@DBVersion_int", SqlDbType.Int).Value = moUpdateScript.CurrentDBVersion_int
        dbCommand.Parameters.Add("@EXEVersion_str", SqlDbType.NVarChar).Value = moUpdateScript.CurrentExeVersion_str
        dbCommand.Parameters.Add("@EXEVersion_int", SqlDbType.Int).Value = moUpdateScript.CurrentEXEVersion_int

        dbCommand.ExecuteNonQuery()

        Me.Invoke(New MethodInvoker(Sub() MsgBox("Database Update Finish", MsgBoxStyle.Information)))

        Me.BeginInvoke(New EventHandler(AddressOf OnWorkDone), 0)

    End Sub

    Public Sub ShowProgress(ByVal sender As Object, ByVal e As EventArgs)
        ProgressBarControl1.Position = CInt(sender)

    End Sub

    Public Sub OnWorkDone(ByVal sender As Object, ByVal e As EventArgs)
        ProgressBarControl1.Position = 0
        btnUpdate.Enabled = True
        btnUpdate.Text = "Close"
        lblCurrentVersion.Text = CStr(moUpdateScript.CurrentDBVersion_int)

    End Sub
    Private Sub MyExecuteSql(ByVal Sql As String)
        Dim dbCommand As New SqlCommand(Sql, moNetwork.gCnnPCE)

        Try
            dbCommand.ExecuteNonQuery()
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
