''' <summary>
''' The support screen: where to get help, and the details that support asks for.
''' </summary>
Public Class Help03

    Private Sub Help03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' The text is built once at load from the open gCnnPCE connection, the version values in
        ' moUpdateScript and the current user name. Changes made later show only after the screen
        ' is reopened.
        txtSupport.Text = "For support, please contact the dealer who supplied this program." & vbCrLf & vbCrLf & _
            "Please give these details:" & vbCrLf & _
            "Program : " & Application.ProductName & " " & moUpdateScript.CurrentExeVersion_str & vbCrLf & _
            "Database Version : " & moUpdateScript.CurrentDBVersion_int & vbCrLf & _
            "Server : " & gCnnPCE.DataSource & vbCrLf & _
            "Database : " & gCnnPCE.Database & vbCrLf & _
            "User : " & moPublicValue.CurrUserName
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
