''' <summary>
''' Reads and writes rows of the ServicesRecords table over the shared connection gCnnPCE. Each read
''' method builds a SELECT, fills a new DataSet through a SqlDataAdapter and returns the first
''' table. Insert, update and delete each run one parameterised statement with ExecuteNonQuery and
''' turn the affected-row count into a Boolean. No method opens, closes or disposes the connection,
''' and none catches errors, so SQL failures reach the caller. Fill opens a closed connection by
''' itself, but the three write methods need gCnnPCE to be open already.
''' </summary>
Public Class clsService
    ''' <summary>
    ''' Lists only rows whose Category is 'SERVICE', newest CreatedDate first; with no match the
    ''' caller gets an empty table, not Nothing.
    ''' </summary>
    Public Function GETALLServiceRecords() As DataTable
        Dim CMDString As String = ""

        CMDString = "SELECT * FROM ServicesRecords WHERE Category = 'SERVICE' ORDER BY CreatedDate DESC"

        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)

        Dim DA As New SqlClient.SqlDataAdapter(CMD)
        Dim DS As New DataSet
        DA.Fill(DS, "RECORDS")
        ' Tables(0) is the "RECORDS" table filled just above, because the DataSet is new and holds
        ' no other table.
        Return DS.Tables(0)
    End Function

    ''' <summary>
    ''' Same as the service list but for 'MAINTENANCE' rows; rows of any other Category appear only
    ''' through the date, ID or code lookups.
    ''' </summary>
    Public Function GETALLMaintainRecords() As DataTable
        Dim CMDString As String = ""

        CMDString = "SELECT * FROM ServicesRecords WHERE Category = 'MAINTENANCE' ORDER BY CreatedDate DESC"

        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)

        Dim DA As New SqlClient.SqlDataAdapter(CMD)
        Dim DS As New DataSet
        DA.Fill(DS, "RECORDS")
        Return DS.Tables(0)
    End Function

    ''' <summary>
    ''' Returns rows of any category created on whole calendar days from DateFrom through DateTo.
    ''' </summary>
    Public Function GETALLServiceRecordsByDate(ByVal DateFrom As DateTime, ByVal DateTo As DateTime) As DataTable
        Dim CMDString As String = ""
        ' The time of day passed in is dropped. DateFrom 5 March 14:30 becomes 5 March 00:00:00,
        ' and DateTo 7 March 09:00 becomes 8 March 00:00:00, so whole days are covered.
        Dim cFROMDate As New DateTime(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        ' If DateFrom falls after DateTo the range is empty: DateFrom 8 March and DateTo 7 March
        ' give 8 March 00:00 to 8 March 00:00, and no row can meet both bounds. Passing the same
        ' day twice gives exactly that one day.
        Dim cToDate As DateTime = New DateTime(DateTo.Year, DateTo.Month, DateTo.Day, 0, 0, 0).AddDays(1)
        ' The lower bound is inclusive and the upper bound exclusive, so every instant of both days is included.
        ' Unlike the other lists, this query has no Category filter and returns both categories.
        CMDString = "SELECT * FROM ServicesRecords WHERE CreatedDate >= @DateFrom AND CreatedDate < @DateTo ORDER BY CreatedDate DESC"

        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)
        ' The bounds go in as typed DateTime parameters rather than text, so the machine's date
        ' format never reaches the SQL.
        CMD.Parameters.AddWithValue("@DateFrom", cFROMDate)
        CMD.Parameters.AddWithValue("@DateTo", cToDate)

        Dim DA As New SqlClient.SqlDataAdapter(CMD)
        Dim DS As New DataSet
        DA.Fill(DS, "RECORDS")
        Return DS.Tables(0)
    End Function


    ''' <summary>
    ''' The returned table holds the rows with this ID and is empty when none has it, so reading
    ''' Rows(0) needs Rows.Count checked first.
    ''' </summary>
    Public Function GETServiceRecordsByID(ByVal ID As Integer) As DataTable
        Dim CMDString As String = ""

        CMDString = "SELECT * FROM ServicesRecords WHERE ID = @ID"

        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)
        CMD.Parameters.AddWithValue("@ID", ID)

        Dim DA As New SqlClient.SqlDataAdapter(CMD)
        Dim DS As New DataSet
        DA.Fill(DS, "RECORDS")
        Return DS.Tables(0)
    End Function

    ''' <summary>
    ''' Matches ServiceCode exactly and returns every row carrying it, so the table may hold several
    ''' rows or none.
    ''' </summary>
    Public Function GETServiceRecordsByCode(ByVal Code As String) As DataTable
        Dim CMDString As String = ""

        CMDString = "SELECT * FROM ServicesRecords WHERE ServiceCode = @Code"

        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)
        CMD.Parameters.AddWithValue("@Code", Code)
        Dim DA As New SqlClient.SqlDataAdapter(CMD)
        Dim DS As New DataSet
        DA.Fill(DS, "RECORDS")
        Return DS.Tables(0)
    End Function

    ''' <summary>
    ''' Adds one row; Category and ServiceCode are written only here, because the update method sets
    ''' neither column.
    ''' </summary>
    Public Function INSERT2ServicesRecords(ByVal Category As String, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal ContactPerson As String, ByVal Telephone As String, ByVal FaxNo As String, ByVal MobileNo As String, ByVal ServiceCategory As String, ByVal ServiceDesc As String, ByVal CreatedDate As Date, ByVal ServiceDate As Date, ByVal ServiceHour As Double, ByVal ServiceCharge As Decimal, ByVal ServiceBy As String, ByVal ServiceCode As String, ByVal CloseDate As Date, ByVal ReScheduleDate As Date, ByVal ActionDesc As String, ByVal CaseStatus As String, ByVal EmailYesNo As Boolean, ByVal Email As String, ByVal AutoRenewal As String, ByVal CustomerEmail As String) As Boolean
        Dim CMDString As String
        ' The command is created while CMDString has no value yet; the SQL reaches it through
        ' CommandText below, before any parameter is added or the command runs.
        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)
        CMDString = "INSERT INTO ServicesRecords(Category, CustomerID, CustomerName, Address1, Address2, Address3, ContactPerson, Telephone, FaxNo, MobileNo,ServiceCategory, ServiceDesc, CreatedDate, ServiceDate, ServiceHour, ServiceCharge, ServiceBy, ServiceCode, CloseDate, ReScheduleDate, ActionDesc, CaseStatus, EmailYesNo, Email, AutoRenewal, CustomerEmail) VALUES ( @Category, @CustomerID, @CustomerName, @Address1, @Address2, @Address3, @ContactPerson, @Telephone, @FaxNo, @MobileNo,@ServiceCategory, @ServiceDesc, @CreatedDate, @ServiceDate, @ServiceHour, @ServiceCharge, @ServiceBy, @ServiceCode, @CloseDate, @ReScheduleDate, @ActionDesc, @CaseStatus, @EmailYesNo, @Email, @AutoRenewal, @CustomerEmail) "
        CMD.CommandText = CMDString

        CMD.Parameters.AddWithValue("@Category", Category)
        CMD.Parameters.AddWithValue("@CustomerID", CustomerID)
        CMD.Parameters.AddWithValue("@CustomerName", CustomerName)
        CMD.Parameters.AddWithValue("@Address1", Address1)
        CMD.Parameters.AddWithValue("@Address2", Address2)
        CMD.Parameters.AddWithValue("@Address3", Address3)
        CMD.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        CMD.Parameters.AddWithValue("@Telephone", Telephone)
        CMD.Parameters.AddWithValue("@FaxNo", FaxNo)
        CMD.Parameters.AddWithValue("@MobileNo", MobileNo)
        CMD.Parameters.AddWithValue("@ServiceCategory", ServiceCategory)
        CMD.Parameters.AddWithValue("@ServiceDesc", ServiceDesc)
        CMD.Parameters.AddWithValue("@CreatedDate", CreatedDate)
        CMD.Parameters.AddWithValue("@ServiceDate", ServiceDate)
        CMD.Parameters.AddWithValue("@ServiceHour", ServiceHour)
        CMD.Parameters.AddWithValue("@ServiceCharge", ServiceCharge)
        CMD.Parameters.AddWithValue("@ServiceBy", ServiceBy)
        CMD.Parameters.AddWithValue("@ServiceCode", ServiceCode)
        ' Any date in the year 2099 is stored as NULL whatever its month and day: 1 January 2099
        ' and 31 December 2099 both become NULL, while 31 December 2098 is stored as given. IIf
        ' evaluates both branches and returns Object, which AddWithValue accepts in either case.
        CMD.Parameters.AddWithValue("@CloseDate", IIf(CloseDate.Year = 2099, DBNull.Value, CloseDate))
        CMD.Parameters.AddWithValue("@ReScheduleDate", IIf(ReScheduleDate.Year = 2099, DBNull.Value, ReScheduleDate))
        CMD.Parameters.AddWithValue("@ActionDesc", ActionDesc)
        CMD.Parameters.AddWithValue("@CaseStatus", CaseStatus)
        CMD.Parameters.AddWithValue("@EmailYesNo", EmailYesNo)
        CMD.Parameters.AddWithValue("@Email", Email)
        CMD.Parameters.AddWithValue("@AutoRenewal", AutoRenewal)
        CMD.Parameters.AddWithValue("@CustomerEmail", CustomerEmail)
        Dim nRecordAffected As Integer
        ' ExecuteNonQuery needs gCnnPCE open; unlike Fill it does not open the connection by
        ' itself.
        nRecordAffected = CMD.ExecuteNonQuery()
        ' A successful insert reports one affected row, so True means the row was added; a
        ' rejected insert raises an exception here rather than returning False.
        If nRecordAffected > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Overwrites every column of the row with this ID except ID, Category and ServiceCode, so
    ''' callers must pass the current values of fields they do not mean to change.
    ''' </summary>
    Public Function UPDATE2ServicesRecords(ByVal ID As Integer, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal ContactPerson As String, ByVal Telephone As String, ByVal FaxNo As String, ByVal MobileNo As String, ByVal ServiceCategory As String, ByVal ServiceDesc As String, ByVal CreatedDate As Date, ByVal ServiceDate As Date, ByVal ServiceHour As Double, ByVal ServiceCharge As Decimal, ByVal ServiceBy As String, ByVal CloseDate As Date, ByVal ReScheduleDate As Date, ByVal ActionDesc As String, ByVal CaseStatus As String, ByVal EmailYesNo As Boolean, ByVal Email As String, ByVal AutoRenewal As String, ByVal CustomerEmail As String) As Boolean
        Dim CMDString As String
        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)
        CMDString = "UPDATE ServicesRecords SET CustomerID= @CustomerID, CustomerName= @CustomerName, Address1= @Address1, Address2= @Address2,Address3= @Address3, ContactPerson= @ContactPerson, Telephone= @Telephone, FaxNo= @FaxNo, MobileNo= @MobileNo,ServiceCategory= @ServiceCategory, ServiceDesc= @ServiceDesc, CreatedDate= @CreatedDate, ServiceDate= @ServiceDate, ServiceHour= @ServiceHour,ServiceCharge= @ServiceCharge, ServiceBy= @ServiceBy, CloseDate = @CloseDate, ReScheduleDate = @ReScheduleDate, ActionDesc = @ActionDesc, CaseStatus = @CaseStatus, EmailYesNo = @EmailYesNo, Email = @Email, AutoRenewal = @AutoRenewal, CustomerEmail = @CustomerEmail  WHERE ID = @ID"
        CMD.CommandText = CMDString
        CMD.Parameters.AddWithValue("@CustomerID", CustomerID)
        CMD.Parameters.AddWithValue("@CustomerName", CustomerName)
        CMD.Parameters.AddWithValue("@Address1", Address1)
        CMD.Parameters.AddWithValue("@Address2", Address2)
        CMD.Parameters.AddWithValue("@Address3", Address3)
        CMD.Parameters.AddWithValue("@ContactPerson", ContactPerson)
        CMD.Parameters.AddWithValue("@Telephone", Telephone)
        CMD.Parameters.AddWithValue("@FaxNo", FaxNo)
        CMD.Parameters.AddWithValue("@MobileNo", MobileNo)
        CMD.Parameters.AddWithValue("@ServiceCategory", ServiceCategory)
        CMD.Parameters.AddWithValue("@ServiceDesc", ServiceDesc)
        CMD.Parameters.AddWithValue("@CreatedDate", CreatedDate)
        CMD.Parameters.AddWithValue("@ServiceDate", ServiceDate)
        CMD.Parameters.AddWithValue("@ServiceHour", ServiceHour)
        CMD.Parameters.AddWithValue("@ServiceCharge", ServiceCharge)
        CMD.Parameters.AddWithValue("@ServiceBy", ServiceBy)
        ' The same 2099 rule as the insert applies, so passing a 2099 date here sets a stored date
        ' back to NULL.
        CMD.Parameters.AddWithValue("@CloseDate", IIf(CloseDate.Year = 2099, DBNull.Value, CloseDate))
        CMD.Parameters.AddWithValue("@ReScheduleDate", IIf(ReScheduleDate.Year = 2099, DBNull.Value, ReScheduleDate))
        CMD.Parameters.AddWithValue("@ActionDesc", ActionDesc)
        CMD.Parameters.AddWithValue("@CaseStatus", CaseStatus)
        CMD.Parameters.AddWithValue("@EmailYesNo", EmailYesNo)
        CMD.Parameters.AddWithValue("@Email", Email)
        CMD.Parameters.AddWithValue("@AutoRenewal", AutoRenewal)
        CMD.Parameters.AddWithValue("@CustomerEmail", CustomerEmail)
        ' @ID is added last, but SqlClient binds parameters by name, so its position in the
        ' collection does not matter.
        CMD.Parameters.AddWithValue("@ID", ID)
        Dim nRecordAffected As Integer
        nRecordAffected = CMD.ExecuteNonQuery()
        ' False means no row had this ID, so nothing was changed.
        If nRecordAffected > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Removes the rows with the given ID and returns False when none has it.
    ''' </summary>
    Public Function DELETE2ServicesRecords(ByVal ID As Integer) As Boolean
        Dim CMDString As String = "DELETE FROM ServicesRecords WHERE ID = @ID"
        Dim CMD As New SqlClient.SqlCommand(CMDString, gCnnPCE)
        CMD.Parameters.AddWithValue("@ID", ID)
        Dim nRecordAffected As Integer
        ' As with the other writes, the connection must already be open, and a failure from the
        ' database is raised, not turned into False.
        nRecordAffected = CMD.ExecuteNonQuery()
        If nRecordAffected > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


End Class
