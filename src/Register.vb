''' <summary>
''' Product registration by serial key. The key goes to the licence server, which decides; its
''' refusal is shown and nothing is stored.
''' </summary>
Public Class Register

    Private Sub Register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        moPublicFunction.LoadCompanyProfile()
        txtCompanyName.Text = moPublicValue.ComPro_Name
        lblStatus.Text = "Status : Not Registered"
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If txtSerialKey.Text = "" Then
            MsgBox("Please Fill In Serial Key", MsgBoxStyle.Exclamation)
            txtSerialKey.Focus()
            Exit Sub
        End If
        Dim Reply As String = ""
        If New LicenceServer().Activate(txtSerialKey.Text, txtEmail.Text, Reply) Then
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
