' A Windows form that lets the user pick how the program reaches its SQL Server database, test
' that connection and save the choice in application settings. The three radio buttons map to a
' local SQL Express instance with Windows login, a named server with a SQL login, or a fixed
' remote server. btnTest builds strConn and calls ConnectServer, which replaces the shared gCnnPCE
' connection; a passing test enables btnOK. btnOK rebuilds strConn, writes it and the form values
' to My.Settings, calls SetupConnection and ends the program, so the new connection applies only
' after a restart. Load reads the same settings back into the controls.
Imports System.Data.SqlClient
Imports System.IO
Imports SQLDMO

Public Class SQLServer

    'Initialize
    Dim strConn As String
    ''' <summary>
    ''' Used as the Initial Catalog in every connection string built by btnOK and btnTest;
    ''' btnAttachDB passes the same name to CheckDBExists as a literal.
    ''' </summary>
    Dim DataBaseName As String = "IXTAVEL"
    Dim NewDBLoc As String

    Const strWHITE_EXCLAMATION_MARK_ON_RED_TRIANGLE_ICON_NAME As String = _
    "WhiteExclamationMarkOnRedTriangle.ico"

    'Enums
    Private Enum MethodOfGettingSQLServerListEnum
        NetAPI32
        SQLDMO
    End Enum

    'Test For SQLDMO

    Dim m_clsSQLDMO As clsSQLDMO

    ' Get a list of SQL Servers on the network. Needs a Reference to the
    '"Microsoft SQLDMO Objects Library".
    Private Function GetListOfSQLServers _
      (ByVal enmMethodOfGettingSQLServerList As MethodOfGettingSQLServerListEnum) _
      As Boolean
        ' Filled by m_clsSQLDMO.GetListOfSQLServers through its argument, and read in Finally only
        ' when that call returned True.
        Dim ServerList As Collection
        Dim Server As Object
        Dim ReturnValue As Boolean = False

        ' Cleared before the lookup, so a failed or skipped lookup leaves the list empty.
        cboServerName.Properties.Items.Clear()
        Try
            'Early Binding
            m_clsSQLDMO = New clsSQLDMO
            Select Case enmMethodOfGettingSQLServerList
                ' This branch does nothing, so ReturnValue stays False and not even the local
                ' machine name is added.
                Case MethodOfGettingSQLServerListEnum.NetAPI32
                Case MethodOfGettingSQLServerListEnum.SQLDMO
                    ReturnValue = m_clsSQLDMO.GetListOfSQLServers(ServerList)
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Finally runs after an exception too, but ReturnValue is only True when the lookup
            ' itself returned True, so the list is filled only on success.
            If ReturnValue = True Then
                For Each Server In ServerList
                    cboServerName.Properties.Items.Add(Server)
                Next
                cboServerName.Properties.Items.Add(Environment.MachineName)
            Else
            End If
        End Try
    End Function

    Private Sub SQLServer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)

        lblComputerName.Text = System.Environment.MachineName
        cboServerName.Text = My.Settings.SQLServerName
        txtLoginID.Text = My.Settings.SQLUserID
        txtPassword.Text = My.Settings.SQLUserPassword
        ' SQLAuth codes are 1 for server, 2 for client and 3 for cloud, matching btnOK; any other
        ' value leaves the radio buttons as they were.
        If My.Settings.SQLAuth = 1 Then
            rbServer.Checked = True
        Else
            If My.Settings.SQLAuth = 2 Then
                rbClient.Checked = True
            Else
                If My.Settings.SQLAuth = 3 Then
                    rbCloudVersion.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The existence of this text file is the only test of a working connection; without it End
        ' stops the whole program rather than just this form.
        If File.Exists(Application.StartupPath & "\SQLServerConnection.txt") Then

        Else
            MsgBox("Connection has not been established, Please Restart Application", MsgBoxStyle.Exclamation)
            End
        End If
        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim strAuth As Integer

        ' If no radio button is checked, strConn keeps whatever value an earlier Test click left
        ' in it.
        If rbClient.Checked = True Then

            strConn = "Data Source=" & cboServerName.Text & _
             ";Initial Catalog=" & DataBaseName & _
             ";User Id=" & txtLoginID.Text & _
             ";Password=" & txtPassword.Text & _
             ";"

        Else

            If rbServer.Checked = True Then
                ' The server option ignores the text boxes: it uses the local .\sqlexpress
                ' instance with integrated security (SSPI), so no user id or password is sent.
                strConn = "workstation id= .\sqlexpress ;packet size=4096;integrated security=SSPI;data source=.\sqlexpress  ;persist security info=False;initial catalog=" & DataBaseName & ""
            Else
                If rbCloudVersion.Checked Then
                    ' The cloud option ignores the server box and text boxes and uses the fixed
                    ' data source and login in the string.
                    strConn = "Data Source=203.0.113.10;Initial Catalog=" & DataBaseName & ";User Id= sa ;Password= YOUR_PASSWORD;"
                End If
            End If

        End If

        ' With no radio button checked strAuth stays 0, and the next Load then checks none of
        ' them.
        If rbServer.Checked = True Then
            strAuth = 1
        Else
            If rbClient.Checked = True Then
                strAuth = 2
            Else
                If rbCloudVersion.Checked Then
                    strAuth = 3
                End If
            End If
        End If

        My.Settings.Conn = strConn
        ' The login fields are saved even when the chosen option ignores them, so Load can restore
        ' them.
        My.Settings.SQLUserID = txtLoginID.Text
        My.Settings.SQLUserPassword = txtPassword.Text
        My.Settings.SQLAuth = strAuth
        My.Settings.SQLServerName = cboServerName.Text
        My.Settings.Save()
        SetupConnection()
        MsgBox("You Should Restart The SyvaRo For New Connection", MsgBoxStyle.Information)
        End

    End Sub

    Private Function ConnectServer() As Boolean
        Try
            ' The previous shared connection is closed first, so gCnnPCE holds only one connection
            ' at a time.
            If gCnnPCE IsNot Nothing Then
                gCnnPCE.Close()
            End If
            ' If the constructor throws on a bad string, gCnnPCE keeps the old closed connection;
            ' if Open throws, it holds the new unopened one.
            gCnnPCE = New SqlConnection(strConn)
            gCnnPCE.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click


        If rbClient.Checked = True Then

            strConn = "Data Source=" & cboServerName.Text & _
             ";Initial Catalog=" & DataBaseName & _
             ";User Id=" & txtLoginID.Text & _
             ";Password=" & txtPassword.Text & _
             ";"

        Else
            If rbServer.Checked = True Then
                strConn = "workstation id= .\sqlexpress ;packet size=4096;integrated security=SSPI;data source=.\sqlexpress  ;persist security info=False;initial catalog=" & DataBaseName & ""
            Else
                If rbCloudVersion.Checked Then
                    strConn = "Data Source=203.0.113.10;Initial Catalog=" & DataBaseName & ";User Id=sa;Password= YOUR_PASSWORD;"
                End If
            End If
        End If

        If ConnectServer() = True Then
            MsgBox("Successfully Connect ", MsgBoxStyle.Information)
            ' On success the client option shows the client tick; both the server and cloud
            ' options show the server tick.
            If rbClient.Checked = True Then
                Me.PictureBoxClientOK.Visible = True
            Else
                Me.PictureBoxServerOK.Visible = True
            End If

            btnOK.Enabled = True
        Else
            MsgBox("Fail to Connect to Database", MsgBoxStyle.Exclamation)
            Me.PictureBoxClientOK.Visible = False
            Me.PictureBoxServerOK.Visible = False

            ' btnOK stays disabled until a later test passes.
            btnOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Attached only to rbClient and rbServer, so the cloud branch runs only when one of those
    ''' raises CheckedChanged while rbCloudVersion is checked.
    ''' </summary>
    Private Sub rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbClient.CheckedChanged, rbServer.CheckedChanged

        If rbClient.Checked = True Then
            cboServerName.Enabled = True
            txtLoginID.Enabled = True
            txtPassword.Enabled = True

        Else
            If rbServer.Checked = True Then
                cboServerName.Enabled = False
                txtLoginID.Enabled = False
                txtPassword.Enabled = False
            Else
                If rbCloudVersion.Checked Then
                    cboServerName.Enabled = True
                    txtLoginID.Enabled = True
                    txtPassword.Enabled = True
                End If
            End If
        End If

        ' Both ticks are hidden so a test result is not shown for a newly chosen option.
        PictureBoxClientOK.Visible = False
        PictureBoxServerOK.Visible = False
    End Sub

    Private Sub txtLoginID_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoginID.EditValueChanged

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        MsgBox(My.Settings.Conn, MsgBoxStyle.Information)
    End Sub

    Private Sub btnCloudVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloudVersion.Click
        If MsgBox("Are You Sure Want to Connect To Cloud Version ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else

        End If
    End Sub

    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.Click


        Call AttchDataBase()
    End Sub


    Private Sub btnAttachDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttachDB.Click
        AttchDataBase()

        ' Needs gCnnPCE to have been created by an earlier ConnectServer call; the label is set on
        ' success but never cleared.
        If CheckDBExists(gCnnPCE.ConnectionString, "IXTAVEL") Then
            lblDatabaseAttachStatus.Text = "SyvaRo Database Attached"
        End If
    End Sub
    ''' <summary>
    ''' Opens its own connection from ConnString, separate from gCnnPCE.
    ''' </summary>
    Public Function CheckDBExists(ByVal ConnString As String, ByVal databasename As String) As Boolean

        Dim cmd As SqlCommand
        Dim conn As SqlConnection

        ' Database names are unique in sys.databases, so the count is 0 or 1 and fits in a Byte.
        Dim count As Byte = 0

        conn = New SqlConnection(ConnString)
        ' sys.databases lists every database on the server named in ConnString.
        cmd = New SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @name", conn)
        cmd.Parameters.AddWithValue("@name", databasename)

        ' Open has no Catch, so an unreachable server throws to the caller.
        Try
            conn.Open()
            ' ExecuteScalar returns the number of matching databases, so a missing database
            ' makes the function return False.
            count = CByte(cmd.ExecuteScalar)
        Finally
            ' Finally closes the connection even when the query throws; the exception still
            ' reaches the caller.
            conn.Close()
        End Try

        ' For example, an attached database gives count 1 and returns True; a missing one gives 0
        ' and returns False.
        Return (count <> 0)

    End Function

End Class
