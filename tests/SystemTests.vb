Imports System.Data.SqlClient

''' <summary>
''' The System panel and the About group: Company Profile, About, Support and the two
''' registration screens.
''' </summary>
<Collection("db")>
Public Class SystemTests
    <Fact>
    Public Sub CompanyProfileIsSavedAndShownAgainAfterARestart()
        Harness.Start()
        Dim f As New CompanyProfile
        f.Show()
        ' The new database starts with MY COMPANY as the name, so this also checks that the form
        ' loads the stored profile.
        Assert.Equal("MY COMPANY", f.txtCompanyName.Text)
        f.txtCompanyName.Text = "ACME TRADING"
        f.txtTelephone.Text = "03-1234"
        f.btnSave.PerformClick()
        f.Close()
        ' Saving also updates the shared ComPro_Name value, not only the table.
        Assert.Equal("ACME TRADING", moPublicValue.ComPro_Name)

        ' A new connection, as the next start opens.
        moNetwork.gCnnPCE.Close()
        moNetwork.gCnnPCE = New SqlConnection(Harness.ConnectionString)
        moNetwork.gCnnPCE.Open()
        ' The second form reads through the new connection, so the name and telephone must come
        ' from the saved row rather than from the first form.
        Dim again As New CompanyProfile
        again.Show()
        Assert.Equal("ACME TRADING", again.txtCompanyName.Text)
        Assert.Equal("03-1234", again.txtTelephone.Text)
        again.Close()
        ' The header data that every print takes.
        Assert.Equal("ACME TRADING", New clsCompanyProfile().GetCompanyProfile().Rows(0)("CompanyName"))
    End Sub

    <Fact>
    Public Sub AboutAndSupportOpenAndCloseAndRegistrationIsRefused()
        Harness.Start()
        Dim about As New AboutO3
        about.Show()
        ' The About label must contain the executable version string from moUpdateScript.
        Assert.Contains(moUpdateScript.CurrentExeVersion_str, about.lblVersion.Text)
        ' Each Close button must dispose its form, not just hide it.
        about.btnClose.PerformClick()
        Assert.True(about.IsDisposed)
        Dim help As New Help03
        help.Show()
        Assert.Contains("support", help.txtSupport.Text)
        help.btnClose.PerformClick()
        Assert.True(help.IsDisposed)

        ' Each handler fills in a made-up key, clicks Register and expects the status to stay Not
        ' Registered; ShowDialog blocks until the handler closes the form.
        Harness.OnDialog(Of Register)(Sub(r)
                                          r.txtSerialKey.Text = "AAAA-BBBB-CCCC"
                                          r.btnRegister.PerformClick()
                                          Assert.Equal("Status : Not Registered", r.lblStatus.Text)
                                          r.Close()
                                      End Sub)
        Call New Register().ShowDialog()
        Harness.OnDialog(Of RegisterMe)(Sub(r)
                                            r.txtLoginID.Text = "SHOP1"
                                            r.txtEmail.Text = "shop@example.com"
                                            r.txtProductKey.Text = "AAAA-BBBB-CCCC"
                                            r.btnRegister.PerformClick()
                                            Assert.Equal("Status : Not Registered", r.lblStatus.Text)
                                            r.Close()
                                        End Sub)
        Call New RegisterMe().ShowDialog()
        ' One refused message per screen makes two, and neither attempt may leave a LoginID or
        ' email in CompanyProfile.
        Assert.Equal(2, Harness.Messages.Where(Function(m) m.Contains("refused")).Count())
        Assert.Equal(0, CInt(Harness.Scalar("SELECT COUNT(*) FROM CompanyProfile WHERE LoginID <> '' OR RegisterEmail <> ''")))
    End Sub
End Class
