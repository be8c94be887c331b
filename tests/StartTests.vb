''' <summary>Start and logout: the first start's schema, Login and Main's ribbon by user level.</summary>
<Collection("db")>
Public Class StartTests

    <Fact>
    Public Sub StartSignsInThroughLoginAndShowsAdminPages()
        ' Every test here starts with Harness.Start; the check below then requires the database to
        ' be at the script's current version before anyone signs in.
        Harness.Start()
        ' Both versions go through CStr, so the check compares their text even if the two members
        ' return different numeric types; the same check after Main opens shows that opening Main
        ' leaves the version unchanged.
        Assert.Equal(CStr(moUpdateScript.CurrentDBVersion_int), CStr(moPublicFunction.GetDBVersion_int()))
        ' The handler is registered before Main is created, so it is already in place for the
        ' Login that comes up as Main starts; the caption and System page checks below depend on
        ' this ADMIN sign-in.
        Harness.OnDialog(Of Login)(Sub(l)
                                       l.txtUserID.Text = "ADMIN"
                                       l.txtPassword.Text = "ADMIN"
                                       l.btnLogin.PerformClick()
                                   End Sub)
        Dim m As New Main
        m.Show()
        Assert.Equal("ADMIN", m.btnUserName.Caption)
        Assert.True(m.RibbonPage_System.Visible)
        Assert.Equal(CStr(moUpdateScript.CurrentDBVersion_int), CStr(moPublicFunction.GetDBVersion_int()))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub FirstStartFromAnotherFolderMakesTheSchema()
        Harness.Start()
        ' Deleting the update file from the startup folder and moving the working directory to the
        ' temp folder makes the first update run without that file beside it and without the
        ' startup folder as its current directory.
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, moUpdate.UpdateDBFileName))
        IO.Directory.SetCurrentDirectory(IO.Path.GetTempPath())
        Try
            ' Replacing IXTAVEL with FRESH in the harness connection string points the shared
            ' connection at another database, so FirstDBUpdate builds the schema there rather than
            ' in the harness database.
            moNetwork.gCnnPCE = New SqlClient.SqlConnection(Harness.ConnectionString.Replace("IXTAVEL", "FRESH"))
            moNetwork.gCnnPCE.Open()
            Dim f As New FirstDBUpdate
            f.Show()
            f.btnUpdate.PerformClick()
            ' The button's text turning to Close is what marks the end of the update here, with 60
            ' as the limit passed to WaitFor.
            Harness.WaitFor(Function() f.btnUpdate.Text = "Close", 60)
            f.Close()
            Assert.Equal(CStr(moUpdateScript.CurrentDBVersion_int), CStr(moPublicFunction.GetDBVersion_int()))
        Finally
            ' Restoring the working directory in Finally keeps the temp folder from carrying into
            ' later tests of the db collection, even when the update or the assertion fails.
            IO.Directory.SetCurrentDirectory(Application.StartupPath)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateStopsAndClosesOnAFailedBatch()
        Harness.Start()
        Dim f As New DBUpdate
        f.Show()
        f.btnUpdate.PerformClick()
        ' DBUpdate is expected to close itself after a failed batch, so the test waits for the
        ' form's disposal.
        Harness.WaitFor(Function() f.IsDisposed, 60)
        ' The pause and DoEvents let queued window messages run, so the failure message is
        ' recorded before it is read.
        Threading.Thread.Sleep(500)
        Application.DoEvents()
        ' Assert.Single requires exactly one message mentioning CREATE TABLE, so the update must
        ' stop at the first failed batch, and that batch must be the one creating the Version
        ' table.
        Assert.Contains("CREATE TABLE [dbo].[Version]", Assert.Single(Harness.Messages, Function(m) m.Contains("CREATE TABLE")))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Harness.Start()
        ' Clearing the name first means the last assertion proves the refused sign-in set nothing.
        moPublicValue.CurrUserName = ""
        ' Only the case differs from the ADMIN password that succeeds in the other tests, so this
        ' also shows the password check is case-sensitive.
        Harness.SignIn("ADMIN", "admin")
        Assert.Contains("Invalid User ID or Password", Harness.Messages)
        Assert.Equal("", moPublicValue.CurrUserName)
    End Sub

    <Fact>
    Public Sub LogoutSignsInAnotherUserAndRibbonFollowsLevel()
        Harness.Start()
        Harness.Execute("INSERT INTO Users (UserLoginID, UserName, UserLoginPassword, UserLevel, Status) VALUES ('CASHIER', 'CASHIER', 'pw', 'FIRST LEVEL STAFF', 1)")
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        Dim m As New Main
        m.Show()
        ' Logout brings up Login, so its handler has to be registered before the button is
        ' clicked.
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "CASHIER", "pw"))
        m.btnLogout.PerformClick()
        Assert.Equal("CASHIER", m.btnUserName.Caption)
        ' A FIRST LEVEL STAFF user does not get the System page.
        Assert.False(m.RibbonPage_System.Visible)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub AdminAfterSecondLevelOosUserGetsItsPagesBack()
        Harness.Start()
        Harness.Execute("INSERT INTO Users (UserLoginID, UserName, UserLoginPassword, UserLevel, Status) VALUES ('OOS2', 'OOS2', 'pw', 'SECOND LEVEL (OOS)', 1)")
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        Dim m As New Main
        m.Show()
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "OOS2", "pw"))
        m.btnLogout.PerformClick()
        Assert.False(m.RibbonPage_RMA.Visible)
        ' After the OOS user the RMA page is hidden; signing ADMIN back in on the same Main must
        ' show it again along with Finance, show the profit and loss button and keep its refresh
        ' button hidden, so pages hidden for one level are not left hidden for the next.
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        m.btnLogout.PerformClick()
        Assert.True(m.RibbonPage_RMA.Visible)
        Assert.True(m.RibbonPage_Finace.Visible)
        Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, m.btnProfitLose.Visibility)
        Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, m.btnRefreshProfitLost.Visibility)
        m.Dispose()
    End Sub
End Class
