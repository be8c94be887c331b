' Reads and writes the one company profile row, the row with ID 1, through the shared connection
' gCnnPCE. One method overwrites its login and registration fields, one returns its BranchID, and
' one returns the whole row plus computed address and contact text.
Imports System.Data
Imports System.Data.SqlClient

Public Class clsCompanyProfile

    Public Sub UpdateCompanyProfile(ByVal LoginID As String, _
                                    ByVal LoginPassword As String, _
                                    ByVal RegisterEmail As String)
        Dim strSQL As String
        strSQL = "UPDATE CompanyProfile SET LoginID = @LoginID, LoginPassword = @LoginPassword, RegisterEmail = @RegisterEmail WHERE ID = 1"

        Dim sqlAddCmd As SqlCommand
        sqlAddCmd = New SqlCommand(strSQL, gCnnPCE)

        sqlAddCmd.Parameters.AddWithValue("@LoginID", LoginID)
        sqlAddCmd.Parameters.AddWithValue("@LoginPassword", LoginPassword)
        sqlAddCmd.Parameters.AddWithValue("@RegisterEmail", RegisterEmail)

        ' The affected-row count is discarded, so when no row has ID 1 the call ends without
        ' changing anything.
        sqlAddCmd.ExecuteNonQuery()

    End Sub

    Public Function GetBranchID() As Integer

        Dim strSQL As String

        strSQL = "SELECT BranchID FROM CompanyProfile WHERE ID = 1"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)


        ' ExecuteScalar gives Nothing when no row exists, and that converts to 0 on return. A NULL
        ' BranchID arrives as DBNull, and the conversion to Integer throws.
        Return sqlCmd.ExecuteScalar

    End Function

    Public Function GetCompanyProfile() As DataTable

        Dim strSQL As String
        ' The joined columns put CHAR(10) between parts, so 'A', 'B', 'C' becomes three lines.
        ' Under SQL Server's default null handling, one NULL part makes the whole joined value
        ' NULL.
        strSQL += " SELECT     dbo.CompanyProfile.*, Address1 + CHAR(10) + Address2 + CHAR(10) + Address3 AS Address3Line, Address1 + CHAR(10) + Address2 + CHAR(10) + Address3 + CHAR(10) + Address4 AS Address4Line,"
        strSQL += " 'Tel :' + Telephone + '     Fax :' + Fax AS TelAndFax, 'GST ID : ' + GSTRegNo AS strGSTRegNo, Address1 + CHAR(10) + Address2 + CHAR(10) + Address3 + CHAR(10)"
        strSQL += " + N'Tel :' + Telephone + N'     Fax :' + Fax AS Address3LineAndContact"
        strSQL += " FROM         dbo.CompanyProfile"
        strSQL += " WHERE ID = 1"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)

        Dim SQLAdapter As New SqlDataAdapter(sqlCmd)
        Dim RecBillingInfo As New DataSet()
        SQLAdapter.Fill(RecBillingInfo, "COMPANYINFO")

        Return RecBillingInfo.Tables(0)

    End Function

End Class
