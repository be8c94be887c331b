''' <summary>
''' Online registration with the login and e-mail that the company profile keeps. The licence
''' server decides; the profile is written only when it accepts, so its refusal leaves nothing
''' registered.
''' </summary>
Public Class RegisterMe

    Private Sub RegisterMe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        moPublicFunction.LoadCompanyProfile()
        txtEmail.Text = moPublicValue.ComPro_Email
        lblStatus.Text = "Status : Not Registered"
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If txtLoginID.Text = "" Or txtEmail.Text = "" Or txtProductKey.Text = "" Then
            MsgBox("Please Fill In Login ID, Email And Product Key", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Reply As String = ""
        If New LicenceServer().Activate(txtProductKey.Text, txtEmail.Text, Reply) Then
            Dim daCompanyProfile As New clsCompanyProfile
            daCompanyProfile.UpdateCompanyProfile(txtLoginID.Text, txtPassword.Text, txtEmail.Text)
            lblStatus.Text = "Status : Registered"
        Else
            lblStatus.Text = "Status : Not Registered"
            MsgBox(Reply, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
