' Customer data access over the shared SqlConnection gCnnPCE. List and detail queries return
' DataTables filled by a SqlDataAdapter, scalar lookups return a discount rate or an existence
' flag, and insert, update and delete commands write the Customer table. Deletion is soft:
' DeleteCustomer sets Status to 0, and the listings and the Check...Exist methods consider only
' Status 1 rows, while the lookups by ID or card number read Customer without that filter.
' ExecuteScalar and ExecuteNonQuery need gCnnPCE already open, whereas Fill opens a closed
' connection itself and closes it again afterward.
Imports System.Data
Imports System.Data.SqlClient

Public Class clsCustomer

    ''' <summary>
    ''' Reads the view CustomerListView, not the Customer table, limited to active rows with
    ''' Category 4 and sorted by Name.
    ''' </summary>
    Public Function GetAllCustomer_StudentOnly() As DataTable

        Dim strSQL As String

        strSQL = "SELECT * FROM CustomerListView WHERE Status = 1 AND Category = 4 ORDER BY Name"


        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)

        Dim SQLAdapter As New SqlDataAdapter(sqlCmd)

        Dim RecQTMaster As New DataSet()
        SQLAdapter.Fill(RecQTMaster, "RECORDS")

        Return RecQTMaster.Tables(0)
    End Function

    ''' <summary>
    ''' Returns every active customer with its branch name. The LEFT OUTER JOIN keeps customers
    ''' whose BranchID matches no Branch row, giving them a NULL BranchName.
    ''' </summary>
    Public Function GetAllCustomer() As DataTable

        Dim strSQL As String
        strSQL += " SELECT     dbo.Customer.ID, dbo.Customer.Category, dbo.Customer.Name, dbo.Customer.ContactPerson, dbo.Customer.BranchID, dbo.Customer.Address1, dbo.Customer.Address2, dbo.Customer.Address3, dbo.Customer.GSTNo, "
        strSQL += " dbo.Customer.DOB, dbo.Customer.Sex, dbo.Customer.Telephone, dbo.Customer.MobileNo, dbo.Customer.Email, dbo.Customer.Point, dbo.Customer.Credit, dbo.Customer.Remarks,"
        ' The CASE maps Category 1 to 'Individual' and 2 to 'Company'. It has no ELSE, so any
        ' other category, such as 4, gets NULL in strCategory.
        strSQL += " dbo.Customer.Status, dbo.Branch.BranchName, CASE WHEN Category = '1' THEN 'Individual' WHEN Category = '2' THEN 'Company' END AS strCategory, dbo.Customer.MemberCardNo,"
        ' BirthMonth is 0 when DOB falls in year 1900 and otherwise the month number, so a DOB in
        ' month 7 of any other year yields 7. A NULL DOB fails the YEAR test and yields NULL. DOB
        ' is selected a second time here, so the filled table holds two DOB columns, the second
        ' renamed DOB1 by the adapter.
        strSQL += " dbo.Customer.FaxNo, dbo.Customer.NRIC, dbo.Customer.CustomerCategory, dbo.Customer.BelongTo, CASE WHEN YEAR(DOB) = 1900 THEN 0 ELSE MONTH(DOB) END AS BirthMonth, dbo.Customer.DOB "
        strSQL += " FROM         dbo.Customer LEFT OUTER JOIN"
        strSQL += " dbo.Branch ON dbo.Customer.BranchID = dbo.Branch.ID"
        strSQL += " WHERE Customer.Status = 1 ORDER BY Customer.Name "

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)

        Dim SQLAdapter As New SqlDataAdapter(sqlCmd)

        Dim RecQTMaster As New DataSet()
        ' Fill names the table RECORDS; it is the only table in the new DataSet, so Tables(0)
        ' returns it.
        SQLAdapter.Fill(RecQTMaster, "RECORDS")

        Return RecQTMaster.Tables(0)

    End Function

    ''' <summary>
    ''' Looks up the discount of the customer's category by matching Customer.CustomerCategory to
    ''' Category_Customer.CategoryName as text. ISNULL turns a NULL Discount into 0. When the
    ''' customer is missing or its category name has no match, no row comes back: ExecuteScalar
    ''' returns Nothing and the Double result becomes 0. If several categories share the name, the
    ''' first row read is used.
    ''' </summary>
    Public Function GetCustomerDiscountRate(ByVal ID As Integer) As Double

        Dim strSQL As String

        strSQL = "SELECT ISNULL(dbo.Category_Customer.Discount,0) FROM  dbo.Customer INNER JOIN "
        strSQL &= "  dbo.Category_Customer ON dbo.Customer.CustomerCategory  =  dbo.Category_Customer.CategoryName "
        strSQL &= " WHERE Customer.ID = @ID"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@ID", ID)

        Return sqlCmd.ExecuteScalar

    End Function


    ''' <summary>
    ''' Returns all columns of the customer with this ID regardless of Status, so a soft-deleted
    ''' customer is still found. An unknown ID gives an empty table.
    ''' </summary>
    Public Function GetCustomerDetail(ByVal ID As Integer) As DataTable

        Dim strSQL As String

        strSQL = "SELECT * FROM Customer WHERE ID = @ID"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@ID", ID)

        Dim SQLAdapter As New SqlDataAdapter(sqlCmd)

        Dim RecQTMaster As New DataSet()
        SQLAdapter.Fill(RecQTMaster, "RECORDS")

        Return RecQTMaster.Tables(0)

    End Function

    ''' <summary>
    ''' Matches on MemberCardNo without a Status filter, so the table can hold inactive rows and, if
    ''' a card number repeats, more than one row.
    ''' </summary>
    Public Function GetCustomerDetailByMemberCardNo(ByVal MemberCardNo As String) As DataTable

        Dim strSQL As String

        strSQL = "SELECT * FROM Customer WHERE MemberCardNo = @MemberCardNo"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)

        Dim SQLAdapter As New SqlDataAdapter(sqlCmd)

        ' Adding the parameter after the adapter is built still works because the adapter holds
        ' this same command object and reads its parameters only when Fill runs.
        sqlCmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)

        Dim RecQTMaster As New DataSet()
        SQLAdapter.Fill(RecQTMaster, "RECORDS")

        Return RecQTMaster.Tables(0)

    End Function

    ''' <summary>
    ''' Returns the customer's non-cancelled transactions from TTMasterView, oldest TTDate first.
    ''' </summary>
    Public Function GetCustomerTransaction(ByVal ID As Integer) As DataTable

        Dim strSQL As String

        strSQL = "SELECT * FROM TTMasterView WHERE Cancelled = 0 AND CustomerID = @ID ORDER BY TTDate"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@ID", ID)

        Dim SQLAdapter As New SqlDataAdapter(sqlCmd)

        Dim RecQTMaster As New DataSet()
        SQLAdapter.Fill(RecQTMaster, "RECORDS")

        Return RecQTMaster.Tables(0)

    End Function

    ''' <summary>
    ''' Counts only active customers with this NRIC, so a number held only by soft-deleted rows
    ''' reports False and can be entered again. SQL equality never matches NULL, so rows with a NULL
    ''' NRIC are never counted.
    ''' </summary>
    Public Function CheckICNoExist(ByVal ICNo As String) As Boolean
        Dim strSQL As String

        strSQL = "SELECT COUNT(ID) FROM Customer WHERE Status = 1 AND NRIC = @NRIC"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@NRIC", ICNo)

        ' COUNT always returns one row, so ExecuteScalar is never Nothing here; the boxed count is
        ' compared late-bound against 0.
        If sqlCmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Same active-only count as CheckICNoExist, keyed on MobileNo instead.
    ''' </summary>
    Public Function CheckMobileNoExist(ByVal MobileNo As String) As Boolean
        Dim strSQL As String

        strSQL = "SELECT COUNT(ID) FROM Customer WHERE Status = 1 AND MobileNo = @MobileNo"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@MobileNo", MobileNo)

        If sqlCmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Same active-only count keyed on MemberCardNo. GetCustomerDetailByMemberCardNo, by contrast,
    ''' also sees inactive rows with that card number.
    ''' </summary>
    Public Function CheckCardNoExist(ByVal MemberCardNo As String) As Boolean
        Dim strSQL As String

        strSQL = "SELECT COUNT(ID) FROM Customer WHERE Status = 1 AND MemberCardNo = @MemberCardNo"

        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)

        If sqlCmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Inserts one customer and reports whether the server counted an affected row. Database errors
    ''' are raised as SqlException from ExecuteNonQuery rather than returning False. Status is not
    ''' in the column list, so the new row takes whatever the table supplies for omitted columns.
    ''' Credit is typed Integer here, whereas UPDATE2Customer accepts a Decimal.
    ''' </summary>
    Public Function INSERT2Customer(ByVal Category As Integer, _
                                    ByVal MemberCardNo As String, _
                                    ByVal Name As String, _
                                    ByVal ContactPerson As String, _
                                    ByVal BranchID As Integer, _
                                    ByVal Address1 As String, _
                                    ByVal Address2 As String, _
                                    ByVal Address3 As String, _
                                    ByVal Address4 As String, _
                                    ByVal DOB As DateTime, _
                                    ByVal Sex As String, _
                                    ByVal Telephone As String, _
                                    ByVal MobileNo As String, _
                                    ByVal Email As String, _
                                    ByVal Picture As Byte(), _
                                    ByVal Point As Integer, _
                                    ByVal Credit As Integer, _
                                    ByVal Remarks As String, _
                                    ByVal FaxNo As String, _
                                    ByVal NRIC As String, _
                                    ByVal CustomerCategory As String, _
                                    ByVal BelongTo As Integer, _
                                    ByVal GSTNo As String) As Boolean

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        ' The command is created before sqlStr holds any text. CommandText is assigned just below
        ' and must be set before ExecuteNonQuery runs.
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)
        sqlStr = "INSERT INTO Customer(Category, MemberCardNo, Name, ContactPerson, BranchID, Address1, Address2, Address3,Address4, DOB,Sex, Telephone, MobileNo, Email, Picture, Point, Credit, Remarks, FaxNo, NRIC, CustomerCategory, BelongTo, GSTNo) " & _
        "VALUES ( @Category, @MemberCardNo, @Name, @ContactPerson, @BranchID, @Address1, @Address2, @Address3, @Address4,@DOB,@Sex, @Telephone, @MobileNo, @Email, @Picture, @Point, @Credit, @Remarks, @FaxNo, @NRIC, @CustomerCategory, @BelongTo, @GSTNo) "
        SQLInsertCmd.CommandText = sqlStr

        SQLInsertCmd.Parameters.AddWithValue("@Category", Category)
        SQLInsertCmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        SQLInsertCmd.Parameters.AddWithValue("@Name", Name)
        SQLInsertCmd.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        SQLInsertCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLInsertCmd.Parameters.AddWithValue("@Address1", Address1)
        SQLInsertCmd.Parameters.AddWithValue("@Address2", Address2)
        SQLInsertCmd.Parameters.AddWithValue("@Address3", Address3)
        SQLInsertCmd.Parameters.AddWithValue("@Address4", Address4)
        ' A DOB in year 1900 is listed by GetAllCustomer with BirthMonth 0.
        SQLInsertCmd.Parameters.AddWithValue("@DOB", DOB)
        SQLInsertCmd.Parameters.AddWithValue("@Sex", Sex)
        SQLInsertCmd.Parameters.AddWithValue("@Telephone", Telephone)
        SQLInsertCmd.Parameters.AddWithValue("@MobileNo", MobileNo)
        SQLInsertCmd.Parameters.AddWithValue("@Email", Email)
        ' AddWithValue infers the parameter type from the argument, so the byte array is sent as
        ' binary data.
        SQLInsertCmd.Parameters.AddWithValue("@Picture", Picture)
        SQLInsertCmd.Parameters.AddWithValue("@Point", Point)

        SQLInsertCmd.Parameters.AddWithValue("@Credit", Credit)
        SQLInsertCmd.Parameters.AddWithValue("@Remarks", Remarks)
        SQLInsertCmd.Parameters.AddWithValue("@FaxNo", FaxNo)
        SQLInsertCmd.Parameters.AddWithValue("@NRIC", NRIC)
        SQLInsertCmd.Parameters.AddWithValue("@CustomerCategory", CustomerCategory)
        SQLInsertCmd.Parameters.AddWithValue("@BelongTo", BelongTo)
        SQLInsertCmd.Parameters.AddWithValue("@GSTNo", GSTNo)

        ' An INSERT with one VALUES row affects one row and gives True. The False branch covers a
        ' count of 0 or less, such as -1 when the server suppresses row counts.
        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same insert as INSERT2Customer, except that the caller supplies the ID value and GSTNo is
    ''' not written. That column takes the table's value for omitted columns.
    ''' </summary>
    Public Function INSERT2Customer_WITH_ID(ByVal ID As Integer, ByVal Category As Integer, _
                                            ByVal MemberCardNo As String, _
                                            ByVal Name As String, _
                                            ByVal ContactPerson As String, _
                                            ByVal BranchID As Integer, _
                                            ByVal Address1 As String, _
                                            ByVal Address2 As String, _
                                            ByVal Address3 As String, _
                                            ByVal Address4 As String, _
                                            ByVal DOB As DateTime, _
                                            ByVal Sex As String, _
                                            ByVal Telephone As String, _
                                            ByVal MobileNo As String, _
                                            ByVal Email As String, _
                                            ByVal Picture As Byte(), _
                                            ByVal Point As Integer, _
                                            ByVal Credit As Integer, _
                                            ByVal Remarks As String, _
                                            ByVal FaxNo As String, _
                                            ByVal NRIC As String, _
                                            ByVal CustomerCategory As String, _
                                            ByVal BelongTo As Integer) As Boolean

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)
        sqlStr = "INSERT INTO Customer(ID, Category, MemberCardNo, Name, ContactPerson, BranchID, Address1, Address2, Address3, Address4, DOB,Sex, Telephone, MobileNo, Email, Picture, Point, Credit, Remarks, FaxNo, NRIC, CustomerCategory, BelongTo) " & _
        "VALUES ( @ID, @Category, @MemberCardNo, @Name, @ContactPerson, @BranchID, @Address1, @Address2, @Address3, @Address4, @DOB,@Sex, @Telephone, @MobileNo, @Email, @Picture, @Point, @Credit, @Remarks, @FaxNo, @NRIC, @CustomerCategory, @BelongTo) "
        SQLInsertCmd.CommandText = sqlStr

        SQLInsertCmd.Parameters.AddWithValue("@ID", ID)
        SQLInsertCmd.Parameters.AddWithValue("@Category", Category)
        SQLInsertCmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        SQLInsertCmd.Parameters.AddWithValue("@Name", Name)
        SQLInsertCmd.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        SQLInsertCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLInsertCmd.Parameters.AddWithValue("@Address1", Address1)
        SQLInsertCmd.Parameters.AddWithValue("@Address2", Address2)
        SQLInsertCmd.Parameters.AddWithValue("@Address3", Address3)
        SQLInsertCmd.Parameters.AddWithValue("@Address4", Address4)
        SQLInsertCmd.Parameters.AddWithValue("@DOB", DOB)
        SQLInsertCmd.Parameters.AddWithValue("@Sex", Sex)
        SQLInsertCmd.Parameters.AddWithValue("@Telephone", Telephone)
        SQLInsertCmd.Parameters.AddWithValue("@MobileNo", MobileNo)
        SQLInsertCmd.Parameters.AddWithValue("@Email", Email)
        SQLInsertCmd.Parameters.AddWithValue("@Picture", Picture)
        SQLInsertCmd.Parameters.AddWithValue("@Point", Point)

        SQLInsertCmd.Parameters.AddWithValue("@Credit", Credit)
        SQLInsertCmd.Parameters.AddWithValue("@Remarks", Remarks)
        SQLInsertCmd.Parameters.AddWithValue("@FaxNo", FaxNo)
        SQLInsertCmd.Parameters.AddWithValue("@NRIC", NRIC)
        SQLInsertCmd.Parameters.AddWithValue("@CustomerCategory", CustomerCategory)
        SQLInsertCmd.Parameters.AddWithValue("@BelongTo", BelongTo)

        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Inserts a customer like INSERT2Customer, without GSTNo, and returns the new row's identity
    ''' value, or 0 when no row was reported as inserted. For example, if the server generates ID 42
    ''' for the new row, 42 is returned.
    ''' </summary>
    Public Function INSERT2Customer_ReturnCustomerID(ByVal Category As Integer, _
                                                     ByVal MemberCardNo As String, _
                                                     ByVal Name As String, _
                                                     ByVal ContactPerson As String, _
                                                     ByVal BranchID As Integer, _
                                                     ByVal Address1 As String, _
                                                     ByVal Address2 As String, _
                                                     ByVal Address3 As String, _
                                                     ByVal Address4 As String, _
                                                     ByVal DOB As DateTime, _
                                                     ByVal Sex As String, _
                                                     ByVal Telephone As String, _
                                                     ByVal MobileNo As String, _
                                                     ByVal Email As String, _
                                                     ByVal Picture As Byte(), _
                                                     ByVal Point As Integer, _
                                                     ByVal Credit As Integer, _
                                                     ByVal Remarks As String, _
                                                     ByVal FaxNo As String, _
                                                     ByVal NRIC As String, _
                                                     ByVal CustomerCategory As String, _
                                                     ByVal BelongTo As Integer) As Integer

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        ' CommandText is filled in below before the first execution. The same command object is
        ' later reused for the identity query.
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)
        sqlStr = "INSERT INTO Customer(Category, MemberCardNo, Name, ContactPerson, BranchID, Address1, Address2, Address3, Address4, DOB,Sex, Telephone, MobileNo, Email, Picture, Point, Credit, Remarks, FaxNo, NRIC, CustomerCategory, BelongTo) " & _
        "VALUES ( @Category, @MemberCardNo, @Name, @ContactPerson, @BranchID, @Address1, @Address2, @Address3, @Address4, @DOB,@Sex, @Telephone, @MobileNo, @Email, @Picture, @Point, @Credit, @Remarks, @FaxNo, @NRIC, @CustomerCategory, @BelongTo) "
        SQLInsertCmd.CommandText = sqlStr

        SQLInsertCmd.Parameters.AddWithValue("@Category", Category)
        SQLInsertCmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        SQLInsertCmd.Parameters.AddWithValue("@Name", Name)
        SQLInsertCmd.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        SQLInsertCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLInsertCmd.Parameters.AddWithValue("@Address1", Address1)
        SQLInsertCmd.Parameters.AddWithValue("@Address2", Address2)
        SQLInsertCmd.Parameters.AddWithValue("@Address3", Address3)
        SQLInsertCmd.Parameters.AddWithValue("@Address4", Address4)
        SQLInsertCmd.Parameters.AddWithValue("@DOB", DOB)
        SQLInsertCmd.Parameters.AddWithValue("@Sex", Sex)
        SQLInsertCmd.Parameters.AddWithValue("@Telephone", Telephone)
        SQLInsertCmd.Parameters.AddWithValue("@MobileNo", MobileNo)
        SQLInsertCmd.Parameters.AddWithValue("@Email", Email)
        SQLInsertCmd.Parameters.AddWithValue("@Picture", Picture)

        SQLInsertCmd.Parameters.AddWithValue("@Point", Point)

        SQLInsertCmd.Parameters.AddWithValue("@Credit", Credit)
        SQLInsertCmd.Parameters.AddWithValue("@Remarks", Remarks)
        SQLInsertCmd.Parameters.AddWithValue("@FaxNo", FaxNo)
        SQLInsertCmd.Parameters.AddWithValue("@NRIC", NRIC)
        SQLInsertCmd.Parameters.AddWithValue("@CustomerCategory", CustomerCategory)
        SQLInsertCmd.Parameters.AddWithValue("@BelongTo", BelongTo)

        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            ' The same command is reused. Its earlier parameters stay attached, but this statement
            ' does not refer to them. @@IDENTITY returns this connection's last identity, a numeric
            ' value, which is converted to Integer on return.
            sqlStr = "SELECT @@IDENTITY"
            SQLInsertCmd.CommandText = sqlStr

            ' Running this after a failed or skipped insert would return an earlier identity,
            ' which is why it sits only inside the success branch and after the insert.
            Return SQLInsertCmd.ExecuteScalar
        Else
            ' 0 is the no-insert result; a real new ID comes only from the branch above.
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Overwrites every editable column of the customer with this ID, including Picture, so callers
    ''' must pass the current values of fields they do not mean to change. Status is not touched, so
    ''' updating a soft-deleted customer leaves it out of the active listings. Returns False when no
    ''' row has this ID.
    ''' </summary>
    Public Function UPDATE2Customer(ByVal ID As Integer, _
                                            ByVal Category As Integer, _
                                            ByVal MemberCardNo As String, _
                                            ByVal Name As String, _
                                            ByVal ContactPerson As String, _
                                            ByVal BranchID As Integer, _
                                            ByVal Address1 As String, _
                                            ByVal Address2 As String, _
                                            ByVal Address3 As String, _
                                            ByVal Address4 As String, _
                                            ByVal DOB As DateTime, _
                                            ByVal Sex As String, _
                                            ByVal Telephone As String, _
                                            ByVal MobileNo As String, _
                                            ByVal Email As String, _
                                            ByVal Picture As Byte(), _
                                            ByVal Point As Integer, _
                                            ByVal Credit As Decimal, _
                                            ByVal Remarks As String, _
                                             ByVal FaxNo As String, _
                                            ByVal NRIC As String, _
                                            ByVal CustomerCategory As String, _
                                            ByVal BelongTo As Integer, _
                                            ByVal GSTNo As String) As Boolean

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)


        sqlStr = "UPDATE Customer SET Category= @Category, MemberCardNo= @MemberCardNo, Name= @Name, ContactPerson= @ContactPerson," & _
        "BranchID= @BranchID, Address1= @Address1, Address2= @Address2, Address3= @Address3, Address4= @Address4, DOB= @DOB,Sex= @Sex, " & _
        "Telephone= @Telephone, MobileNo= @MobileNo, Email= @Email, Picture= @Picture," & _
        "Point= @Point, Credit= @Credit, Remarks= @Remarks, FaxNo = @FaxNo, NRIC = @NRIC, CustomerCategory = @CustomerCategory, BelongTo = @BelongTo, GSTNo = @GSTNo WHERE ID = @ID"
        SQLInsertCmd.CommandText = sqlStr

        SQLInsertCmd.Parameters.AddWithValue("@Category", Category)
        SQLInsertCmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        SQLInsertCmd.Parameters.AddWithValue("@Name", Name)
        SQLInsertCmd.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        SQLInsertCmd.Parameters.AddWithValue("@BranchID", BranchID)
        SQLInsertCmd.Parameters.AddWithValue("@Address1", Address1)
        SQLInsertCmd.Parameters.AddWithValue("@Address2", Address2)
        SQLInsertCmd.Parameters.AddWithValue("@Address3", Address3)
        SQLInsertCmd.Parameters.AddWithValue("@Address4", Address4)
        SQLInsertCmd.Parameters.AddWithValue("@DOB", DOB)
        SQLInsertCmd.Parameters.AddWithValue("@Sex", Sex)
        SQLInsertCmd.Parameters.AddWithValue("@Telephone", Telephone)
        SQLInsertCmd.Parameters.AddWithValue("@MobileNo", MobileNo)
        SQLInsertCmd.Parameters.AddWithValue("@Email", Email)
        SQLInsertCmd.Parameters.AddWithValue("@Picture", Picture)
        SQLInsertCmd.Parameters.AddWithValue("@Point", Point)

        SQLInsertCmd.Parameters.AddWithValue("@Credit", Credit)
        SQLInsertCmd.Parameters.AddWithValue("@Remarks", Remarks)
        SQLInsertCmd.Parameters.AddWithValue("@FaxNo", FaxNo)
        SQLInsertCmd.Parameters.AddWithValue("@NRIC", NRIC)
        SQLInsertCmd.Parameters.AddWithValue("@CustomerCategory", CustomerCategory)
        SQLInsertCmd.Parameters.AddWithValue("@BelongTo", BelongTo)
        SQLInsertCmd.Parameters.AddWithValue("@GSTNo", GSTNo)
        ' SqlClient binds parameters by name, so adding @ID last still matches the WHERE clause at
        ' the end of the statement.
        SQLInsertCmd.Parameters.AddWithValue("@ID", ID)

        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Soft delete: the row stays in Customer with Status 0. It disappears from GetAllCustomer and
    ''' the Check...Exist counts, while GetCustomerDetail still returns it. A row already at Status
    ''' 0 still matches by ID, so repeating the call also returns True.
    ''' </summary>
    Public Function DeleteCustomer(ByVal ID As Integer) As Boolean
        Dim strSQL As String

        strSQL = "UPDATE Customer SET Status = 0 WHERE ID = @ID"


        Dim sqlCmd As SqlCommand

        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@ID", ID)

        If sqlCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
