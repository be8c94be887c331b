Imports System.Data.SqlClient
''' <summary>
''' Manages the ThirdParty settings rows: LoadAllSetting reads all of them and SaveSetting
''' overwrites one chosen by ID.
''' </summary>
Public Class clsThirdParty

    ''' <summary>
    ''' Has no Status or Active filter, so inactive settings are included. Ordering by ID keeps row
    ''' positions the same between loads.
    ''' </summary>
    Public Function LoadAllSetting() As DataTable
        Dim Str As String = "SELECT * FROM ThirdParty ORDER BY ID"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        Return Ds.Tables(0)
    End Function

    Public Sub SaveSetting(ByVal ID As Integer, _
    ByVal LoginID As String, _
    ByVal LoginPassword As String, _
    ByVal Other01 As String, _
                           ByVal Other02 As String, _
                           ByVal Active As Boolean)
        ' Only updates an existing row, so an unknown ID changes nothing and raises no error.
        ' Parameters bind by name, so their order below need not follow the SQL text. The Boolean
        ' Active is sent as a bit.
        Dim Str As String
        Str = "UPDATE ThirdParty SET " & _
              "LoginID = @LoginID, LoginPassword = @LoginPassword, Other01 = @Other01," & _
              " Other02 = @Other02, Active = @Active WHERE ID = @ID"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@LoginID", LoginID)
        Cmd.Parameters.AddWithValue("@LoginPassword", LoginPassword)
        Cmd.Parameters.AddWithValue("@ID", ID)
        Cmd.Parameters.AddWithValue("@Other01", Other01)
        Cmd.Parameters.AddWithValue("@Other02", Other02)
        Cmd.Parameters.AddWithValue("@Active", Active)
        Cmd.ExecuteNonQuery()
    End Sub

End Class
