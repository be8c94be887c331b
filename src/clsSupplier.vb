Imports System.Data.SqlClient

''' <summary>
''' Data access for suppliers on the shared gCnnPCE connection. Deletion is soft: Status 1 is active
''' and 0 is deleted.
''' </summary>
Public Class clsSupplier

    ''' <summary>
    ''' Only active suppliers are returned, sorted by name. The INNER JOIN drops any supplier whose
    ''' BranchID has no Branch row.
    ''' </summary>
    Public Function GetAllSupplier() As DataTable
        ' sqlSOH is built in pieces and sent as one statement. Each piece begins or ends with a
        ' space, so words at the joins stay separate.
        Dim sqlSOH As String
        ' sqlSOH starts as Nothing, and string concatenation treats Nothing as an empty string, so
        ' the first += yields the text alone.
        sqlSOH += " SELECT     dbo.Supplier.ID, dbo.Supplier.BranchID, dbo.Supplier.Name, dbo.Supplier.ContactPerson, dbo.Supplier.Address1, dbo.Supplier.Address2, dbo.Supplier.Address3, dbo.Supplier.Telephone,"
        sqlSOH += " dbo.Supplier.MobileNo, dbo.Supplier.Email, dbo.Supplier.Remarks, dbo.Supplier.Status, dbo.Supplier.Fax, dbo.Supplier.Picture, dbo.Supplier.ContactPerson2,"
        ' BranchName is the only column taken from Branch. All the others come from Supplier, so
        ' each row carries the branch name next to the stored BranchID.
        sqlSOH += " dbo.Supplier.MobileNo2, dbo.Supplier.Telephone2, dbo.Supplier.Email2, dbo.Branch.BranchName, dbo.Supplier.GSTNo "
        sqlSOH += " FROM         dbo.Branch INNER JOIN"
        sqlSOH += " dbo.Supplier ON dbo.Branch.ID = dbo.Supplier.BranchID "
        ' The short names Supplier.Status and Supplier.Name resolve to dbo.Supplier in the FROM
        ' clause, so the filter and the sort both apply to the supplier row, not the branch.
        sqlSOH += " WHERE Supplier.Status = 1 ORDER BY Supplier.Name "

        Dim sqlCommand As New SqlClient.SqlCommand(sqlSOH, gCnnPCE)
        Dim sqlDataAdapter As New SqlDataAdapter(sqlCommand)
        Dim sqlDaSet As New DataSet
        ' Fill opens gCnnPCE itself if it is closed and closes it again afterwards, so this read
        ' works whether or not a caller left the connection open.
        sqlDataAdapter.Fill(sqlDaSet, "RECORDS")
        ' The DataSet is new and the query returns one result set, so Tables(0) is the RECORDS
        ' table. With no matching rows it still has its columns but zero rows.
        Return sqlDaSet.Tables(0)

    End Function

    ''' <summary>
    ''' There is no Status filter, so a deleted supplier's details are still returned. An unknown ID
    ''' gives an empty table.
    ''' </summary>
    Public Function GetSupplierDetail(ByVal ID As Integer) As DataTable
        Dim sqlSOH As String
        ' ID is an Integer, so only digits are appended. For example, ID 42 gives "SELECT * FROM
        ' Supplier WHERE ID = 42". SELECT * includes Status, so a caller can check whether the row
        ' is deleted.
        sqlSOH = "SELECT * FROM Supplier WHERE ID = " & ID

        Dim sqlCommand As New SqlClient.SqlCommand(sqlSOH, gCnnPCE)
        Dim sqlDataAdapter As New SqlDataAdapter(sqlCommand)
        Dim sqlDaSet As New DataSet
        sqlDataAdapter.Fill(sqlDaSet, "RECORDS")
        Return sqlDaSet.Tables(0)

    End Function

    ''' <summary>
    ''' Returns a boxed Boolean. Parameters are bound by name, so the order they are added in need
    ''' not follow the column list.
    ''' </summary>
    Public Function INSERT2Supplier(ByVal BranchID As Integer, ByVal Name As String, ByVal ContactPerson As String, ByVal Address1 As String, _
            ByVal Address2 As String, ByVal Address3 As String, ByVal Telephone As String, ByVal MobileNo As String, _
            ByVal Email As String, ByVal Remarks As String, ByVal Fax As String, ByVal Picture() As Byte, ByVal ContactPerson2 As String, _
            ByVal Telephone2 As String, ByVal MobileNo2 As String, ByVal Email2 As String, ByVal Fax2 As String, ByVal GSTNo As String) As Object

        Dim BranchSql As SqlClient.SqlCommand
        Dim sqlupd As String

        ' sqlupd is still Nothing here, so the command starts with no text. The later assignment
        ' to CommandText is what gives it the INSERT.
        BranchSql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        ' Neither Status nor ID is in the column list, so the new row takes the table's default
        ' (or NULL) for them, and the new ID is not returned. The supplier shows in GetAllSupplier
        ' only if that Status ends up as 1.
        sqlupd = "INSERT INTO Supplier(" & _
                 "BranchID, " & _
                "Name, " & _
                "ContactPerson, " & _
                "Address1, " & _
                "Address2, " & _
                "Address3, " & _
                "Telephone, " & _
                "MobileNo, " & _
                "Email, " & _
                " Remarks, " & _
                "Fax, " & _
                "Picture, " & _
                "ContactPerson2, " & _
                "Telephone2, " & _
                "MobileNo2, " & _
                "Email2, " & _
                "Fax2,GSTNo) " & _
                 "VALUES ( " & _
                 "@BranchID, " & _
                 "@Name, " & _
                "@ContactPerson, " & _
                "@Address1, " & _
                "@Address2, " & _
                "@Address3, " & _
                "@Telephone, " & _
                "@MobileNo, " & _
                "@Email, " & _
                "@Remarks, " & _
                 "@Fax, " & _
                 "@Picture, " & _
                "@ContactPerson2, " & _
                "@Telephone2, " & _
                "@MobileNo2, " & _
                "@Email2, " & _
                "@Fax2, @GSTNo) "
        ' This must run before ExecuteNonQuery. Without it the command would still have the empty
        ' text it was created with.
        BranchSql.CommandText = sqlupd
        ' Each parameter's SQL type is inferred from its .NET value, for example int for BranchID
        ' and nvarchar for the string fields.
        BranchSql.Parameters.AddWithValue("@BranchID", BranchID)
        BranchSql.Parameters.AddWithValue("@Name", Name)
        BranchSql.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        BranchSql.Parameters.AddWithValue("@Address1", Address1)
        BranchSql.Parameters.AddWithValue("@Address2", Address2)
        BranchSql.Parameters.AddWithValue("@Address3", Address3)
        BranchSql.Parameters.AddWithValue("@Telephone", Telephone)
        BranchSql.Parameters.AddWithValue("@MobileNo", MobileNo)
        BranchSql.Parameters.AddWithValue("@Email", Email)
        BranchSql.Parameters.AddWithValue("@Fax", Fax)
        BranchSql.Parameters.AddWithValue("@ContactPerson2", ContactPerson2)
        BranchSql.Parameters.AddWithValue("@Telephone2", Telephone2)
        BranchSql.Parameters.AddWithValue("@MobileNo2", MobileNo2)
        BranchSql.Parameters.AddWithValue("@Email2", Email2)
        BranchSql.Parameters.AddWithValue("@Fax2", Fax2)
        BranchSql.Parameters.AddWithValue("@Remarks", Remarks)
        ' Picture is a byte array, so AddWithValue sends it as varbinary.
        BranchSql.Parameters.AddWithValue("@Picture", Picture)
        BranchSql.Parameters.AddWithValue("@GSTNo", GSTNo)
        ' Unlike Fill, ExecuteNonQuery does not open the connection, so gCnnPCE must already be
        ' open. A one-row insert reports 1 row affected, so the result is True.
        If BranchSql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Every listed column is overwritten, Picture included, so the caller must pass the current
    ''' picture to keep it. Status is left unchanged.
    ''' </summary>
    Public Function UPDATE2Supplier(ByVal ID As Integer, ByVal BranchID As Integer, ByVal Name As String, ByVal ContactPerson As String, ByVal Address1 As String, _
        ByVal Address2 As String, ByVal Address3 As String, ByVal Telephone As String, ByVal MobileNo As String, _
            ByVal Email As String, ByVal Remarks As String, ByVal Fax As String, ByVal Picture() As Byte, ByVal ContactPerson2 As String, _
            ByVal Telephone2 As String, ByVal MobileNo2 As String, ByVal Email2 As String, ByVal Fax2 As String, ByVal GSTNo As String) As Object

        Dim sqlupd As String
        ' As in the insert, the command is created before its text exists, and the text is
        ' supplied through CommandText once it is built.
        Dim BDTsql As SqlCommand = New SqlCommand(sqlupd, gCnnPCE)
        ' The SET values are parameters, but ID is concatenated into the WHERE clause. Being an
        ' Integer, it adds only digits: ID 7 ends the text with "WHERE ID = 7".
        sqlupd = "UPDATE Supplier SET BranchID= @BranchID, " & _
                                         "Name= @Name, " & _
                                         "ContactPerson= @ContactPerson, " & _
                                         "Address1= @Address1," & _
                                         "Address2= @Address2, " & _
                                         "Address3= @Address3, " & _
                                         "Telephone= @Telephone, " & _
                                         "MobileNo= @MobileNo, " & _
                                         "Email= @Email," & _
                                         "Remarks= @Remarks, " & _
                                         "Fax = @Fax, " & _
                                         "Picture = @Picture, " & _
                                         "ContactPerson2 = @ContactPerson2, " & _
                                         "Telephone2 = @Telephone2, " & _
                                         "MobileNo2 = @MobileNo2, " & _
                                         "Email2 = @Email2, " & _
                                         "Fax2 = @Fax2, " & _
                                         "GSTNo = @GSTNo" & _
                                         " WHERE ID = " & ID
        ' This assignment is what gives BDTsql its UPDATE text. Without it the command would run
        ' with no text.
        BDTsql.CommandText = sqlupd
        BDTsql.Parameters.AddWithValue("@BranchID", BranchID)
        BDTsql.Parameters.AddWithValue("@Name", Name)
        BDTsql.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        BDTsql.Parameters.AddWithValue("@Address1", Address1)
        BDTsql.Parameters.AddWithValue("@Address2", Address2)
        BDTsql.Parameters.AddWithValue("@Address3", Address3)
        BDTsql.Parameters.AddWithValue("@Telephone", Telephone)
        BDTsql.Parameters.AddWithValue("@MobileNo", MobileNo)
        BDTsql.Parameters.AddWithValue("@Email", Email)
        BDTsql.Parameters.AddWithValue("@Remarks", Remarks)
        BDTsql.Parameters.AddWithValue("@Fax", Fax)
        BDTsql.Parameters.AddWithValue("@Picture", Picture)
        BDTsql.Parameters.AddWithValue("@ContactPerson2", ContactPerson2)
        BDTsql.Parameters.AddWithValue("@Telephone2", Telephone2)
        BDTsql.Parameters.AddWithValue("@MobileNo2", MobileNo2)
        BDTsql.Parameters.AddWithValue("@Email2", Email2)
        BDTsql.Parameters.AddWithValue("@Fax2", Fax2)
        BDTsql.Parameters.AddWithValue("@GSTNo", GSTNo)
        ' An ID with no row affects 0 rows and gives False. An existing row gives True even if
        ' every value is unchanged, because SQL Server counts matched rows. There is no Status
        ' filter, so a soft-deleted supplier can still be updated, and it stays deleted.
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' This is a soft delete: GetAllSupplier stops listing the supplier, but GetSupplierDetail
    ''' still returns it.
    ''' </summary>
    Public Function DELETE(ByVal ID As Integer) As Boolean
        ' Nothing checks Status, so deleting an already deleted supplier matches the row again.
        ' For example, DELETE(5) twice returns True both times, and only an unknown ID returns
        ' False.
        Dim sqlupd As String = "UPDATE Supplier SET Status = 0 WHERE ID = " & ID
        Dim BDTsql As New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        ' As with the insert and the update, ExecuteNonQuery needs gCnnPCE to be open already.
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
