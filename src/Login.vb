Imports System.Data.SqlClient

''' <summary>
''' Signs a user in against table Users (UserLoginID, UserLoginPassword, Status 1) and sets
''' moPublicValue.CurrUserName, CurrUserLevel and CurrUserID. Main opens it at the start and on
''' Logout (Action "FROMLOGOUT"); after a failed connection Main shows it with btnLogin disabled.
''' </summary>
Public Class Login
    Public Action As String = ""
    Private LoggedIn As Boolean = False

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Try
            Dim cmd As New SqlCommand("SELECT ID, UserName, UserLevel, UserLoginPassword FROM Users WHERE UserLoginID = @UserLoginID AND Status = 1", gCnnPCE)
            cmd.Parameters.AddWithValue("@UserLoginID", txtUserID.Text.Trim)
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            ' The password is compared here, case-sensitively, whatever the server's collation.
            For Each dr As DataRow In dt.Rows
                If dr("UserLoginPassword").ToString = txtPassword.Text Then
                    moPublicValue.CurrUserID = CInt(dr("ID"))
                    moPublicValue.CurrUserName = dr("UserName").ToString
                    moPublicValue.CurrUserLevel = dr("UserLevel").ToString
                    LoggedIn = True
                    Me.Close()
                    Exit Sub
                End If
            Next
            MsgBox("Invalid User ID or Password", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        txtPassword.Text = ""
        txtPassword.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing without a login ends the program at the start, where Main has no user to go on
    ''' with. From Logout the current user stays signed in; with btnLogin disabled (no connection)
    ''' Main goes on to its normal login.
    ''' </summary>
    Private Sub Login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not LoggedIn AndAlso btnLogin.Enabled AndAlso Action <> "FROMLOGOUT" Then End
    End Sub
End Class
