''' <summary>
''' The about box: the program's name and the versions that moUpdateScript holds.
''' </summary>
Public Class AboutO3

    Private Sub AboutO3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        lblProgram.Text = Application.ProductName
        lblVersion.Text = "Version " & moUpdateScript.CurrentExeVersion_str & " (" & moUpdateScript.CurrentEXEVersion_int & ")"
        Dim DBVersion As String = ""
        ' Any error while reading the version from the database is swallowed and DBVersion stays
        ' empty, so the about box still opens when the database cannot be reached.
        Try
            DBVersion = moPublicFunction.GetDBVersion_int
        Catch ex As Exception
        End Try
        ' Puts the database version the program expects beside the one the open database reports.
        lblDBVersion.Text = "Database Version " & moUpdateScript.CurrentDBVersion_int & " (this database: " & DBVersion & ")"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
