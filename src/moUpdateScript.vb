' Brings an existing SQL Server database up to the schema the application expects, then records
' the new version. VersionControl compares the stored database version with CurrentDBVersion_int
' and, when it is lower, runs a long fixed sequence of steps over the shared connection
' moNetwork.gCnnPCE. These steps create missing tables and their seed rows, add missing columns,
' rebuild a view and insert missing lookup rows. Each guarded step first probes the database
' (schema metadata for tables, a one-row select for columns, a count or lookup for rows), so a
' second run skips whatever already exists. UpdateDBVerionInt runs only after every step succeeds;
' the connection must already be open, and no transaction is used, so a failure midway keeps the
' changes made before it.
Imports System.Data
Imports System.Data.SqlClient
''' <summary>
''' VersionControl is the routine callers use; UpdateDBVerionInt is private and is reached only from
''' the end of VersionControl, after all schema steps have run.
''' </summary>
Module moUpdateScript
    ''' <summary>
    ''' Target schema level. The string literal is converted to Integer when the module initializes,
    ''' so the comparison in VersionControl is numeric: a stored 3205 triggers the update, while
    ''' 3206 or higher skips it. A successful run writes this value to Version.DBVersion_int, so the
    ''' next call sees equality and does nothing. Raise it whenever a step is appended below,
    ''' otherwise databases already at the old number never run the new step.
    ''' </summary>
    Public CurrentDBVersion_int As Integer = "3206" '20201220
    ''' <summary>
    ''' Written to Version.EXEVersion_int by UpdateDBVerionInt only; nothing in this module compares
    ''' it, so changing it alone never causes the update to run.
    ''' </summary>
    Public CurrentEXEVersion_int As Integer = 2000  'last changes date  20210211
    ''' <summary>
    ''' Stored in Version.EXEVersion_str next to the integer versions; as text it plays no part in
    ''' deciding whether the update runs.
    ''' </summary>
    Public CurrentExeVersion_str As String = "1.0.0"
    ''' <summary>
    ''' Runs every schema step in a fixed order on the shared connection and finishes by recording
    ''' the version. Some steps depend on earlier ones: the TTDetailPayment column probe needs that
    ''' table to exist, and the CustomerListView definition needs Customer.BelongTo to be added
    ''' first. No exception is caught here, so a failing statement ends the routine before the
    ''' version is recorded and passes the error to the caller.
    ''' </summary>
    Sub VersionControl()
        Dim WrvSqlCmd As String
        ' getDBVersion_int is read once. When it is at or above the target, the empty Then branch
        ' turns the call into a no-op, so all the work lives in the Else branch.
        If getDBVersion_int() >= CurrentDBVersion_int Then
        Else

            ' One command object serves every statement below. Its CommandText is replaced before
            ' each execution, and it is also the adapter's select command, so the text must be set
            ' before every Fill as well as before every ExecuteNonQuery or ExecuteScalar. It is
            ' given no transaction, so each statement takes effect as soon as it runs, and earlier
            ' changes stay if a later statement fails.
            Dim WrvCmd10 As New SqlClient.SqlCommand("", moNetwork.gCnnPCE)
            ' Built on the same command object as above. Fill runs over the already open shared
            ' connection and leaves it open for the statements that follow.
            Dim WrvDA10 As New SqlClient.SqlDataAdapter(WrvCmd10)
            ' Collects one DataTable per probed table name. Each name is filled only once, so a
            ' table's column list shows the database as it was before any ALTER below, and it is
            ' never refreshed during the run.
            Dim WrvDS10 As New DataSet

            ' The Tables schema collection takes four restrictions (catalog, owner, table name,
            ' table type). An array with upper bound 3 has exactly those four slots, and any slot
            ' left Nothing does not filter.
            Dim CheckingRestriction(3) As String
            ' Slot 2 holds the table name. The owner slot is left empty, so a table of this name
            ' under any owner counts as present.
            CheckingRestriction(2) = "Teacher"
            ' GetSchema reads the server's metadata rather than the table itself, so it works when
            ' the table is absent and simply returns zero rows in that case.
            Dim WrvDT As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction)
            ' Zero rows means the table does not exist. When it does exist, the whole block is
            ' skipped, so editing the column list in this CREATE statement never changes databases
            ' that already have the table; such changes need their own column check further down.
            If WrvDT.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[Teacher] ("
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [TCategory] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [TName] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [TContactNo] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [TAddress] [nvarchar](250) NULL,"
                WrvSqlCmd &= " [TEmail] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [TPicture] [image] NULL,"
                WrvSqlCmd &= " [Commision] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [Remarks] [nvarchar](max) NULL,"
                WrvSqlCmd &= " [Status] [int] NULL,"
                WrvSqlCmd &= " [TTDate] [datetime] NULL"
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' Each table check uses its own restriction array and result table, so the checks are
            ' independent and can be reordered, except where a later step reads the table.
            Dim CheckingRestriction8(3) As String
            CheckingRestriction8(2) = "TTDetailPayment"
            Dim WrvDT8 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction8)
            If WrvDT8.Rows.Count = 0 Then
                ' TTDetailPayment is created with CustomerID already in place, so the column probe
                ' further down finds it and skips its ALTER on a freshly built database.
                WrvSqlCmd = "CREATE TABLE [dbo].[TTDetailPayment]( "
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [Code] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [BillNo] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [BillID] [int] NULL, "
                WrvSqlCmd &= " [PaymentMethod] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [Amount] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [ChequeNo] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [BankName] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [TTDate] [datetime] NULL, "
                WrvSqlCmd &= " [CustomerID] [int] NULL"
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' Adds the CustomerID default as a separate statement after the table exists. No
                ' constraint name is given, so the server generates one. Rows inserted without
                ' CustomerID get 0.
                WrvSqlCmd = "ALTER TABLE [dbo].[TTDetailPayment] ADD  DEFAULT ((0)) FOR [CustomerID]"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            Dim CheckingRestriction2(3) As String
            CheckingRestriction2(2) = "TTDetail_Order"
            Dim WrvDT2 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction2)
            ' Only a newly created TTDetail_Order gets this full column list; nothing in this
            ' routine checks the columns of an existing TTDetail_Order table.
            If WrvDT2.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[TTDetail_Order]( "
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [SeqNo] [int] NULL, "
                WrvSqlCmd &= " [MasterCode] [nvarchar](20) NULL,"
                WrvSqlCmd &= " [ItemID] [int] NULL, "
                WrvSqlCmd &= " [ItemCode] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [ItemName] [nvarchar](150) NULL,"
                WrvSqlCmd &= " [ItemDesc] [nvarchar](max) NULL,"
                WrvSqlCmd &= " [ItemCategory] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [ItemCategoryID] [int] NULL, "
                WrvSqlCmd &= " [ItemSerialNo] [nvarchar](50) NULL,"
                WrvSqlCmd &= " [UnitPrice] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [Quantity] [float] NULL,"
                WrvSqlCmd &= " [UOM] [nvarchar](20) NULL,"
                WrvSqlCmd &= " [Discount] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [SubTotal] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [Point] [int] NULL,"
                WrvSqlCmd &= " [Commision] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [Profit] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [WarrantyMonth] [int] NULL,"
                WrvSqlCmd &= " [SerialNoFrom] [bigint] NULL,"
                WrvSqlCmd &= " [SerialNoTo] [bigint] NULL,"
                WrvSqlCmd &= " [ItemBrand] [nvarchar](150) NULL,"
                WrvSqlCmd &= " [UnitCost] [numeric](18, 2) NULL,"
                WrvSqlCmd &= " [PushMoney] [numeric](18, 2) NULL" '--20210209
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' The two constraint names are fixed, and a constraint name must be unique within
                ' its schema, so these statements can succeed only once. The table-existence guard
                ' keeps them from running again.
                WrvSqlCmd = "ALTER TABLE [dbo].[TTDetail_Order] ADD  CONSTRAINT [DF_TTDetail_Order_SerialNoFrom]  DEFAULT ((0)) FOR [SerialNoFrom]"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "ALTER TABLE [dbo].[TTDetail_Order] ADD  CONSTRAINT [DF_TTDetail_Order_SerialNoTo]  DEFAULT ((0)) FOR [SerialNoTo]"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            Dim CheckingRestriction5(3) As String
            CheckingRestriction5(2) = "Category_PaymentMethod"
            Dim WrvDT5 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction5)
            ' Seed rows are inserted only in the branch that creates the table, so an existing
            ' Category_PaymentMethod, even an empty one, is never reseeded.
            If WrvDT5.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[Category_PaymentMethod]( "
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [CategoryName] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [Status] [int] NULL "
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' The Status default is added before the inserts below. Each seeded row supplies
                ' only CategoryName, so the rows get Status 1 from this default.
                WrvSqlCmd = "ALTER TABLE [dbo].[Category_PaymentMethod] ADD  CONSTRAINT [DF_Category_PaymentMethod_Status]  DEFAULT ((1)) FOR [Status]"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()


                ' Six rows are seeded. ID comes from the identity starting at 1, so in a new table
                ' they receive IDs 1 to 6 in insert order.
                WrvSqlCmd = "INSERT INTO Category_PaymentMethod (CategoryName)VALUES('CASH')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO Category_PaymentMethod (CategoryName)VALUES('CREDIT CARD')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO Category_PaymentMethod (CategoryName)VALUES('CHEAQUE')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO Category_PaymentMethod (CategoryName)VALUES('ONLINE BANKING')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO Category_PaymentMethod (CategoryName)VALUES('OTHER')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO Category_PaymentMethod (CategoryName)VALUES('DEBIT CARD')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()


            End If

            ' This probe requires TTDetailPayment to exist, which the block above guarantees. TOP
            ' 1 keeps the read small, yet the filled DataTable still carries every column of the
            ' table even when no row comes back.
            WrvSqlCmd = "SELECT TOP 1 * FROM TTDetailPayment"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "TTDetailPayment")
            ' Covers databases whose TTDetailPayment was built without CustomerID. Adding a
            ' nullable column with a default leaves existing rows NULL, and only rows inserted
            ' later get 0.
            If WrvDS10.Tables("TTDetailPayment").Columns.Contains("CustomerID") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetailPayment ADD CustomerID Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' Customer is not created anywhere here, so it must already exist; otherwise Fill
            ' raises an error and the version is not recorded.
            WrvSqlCmd = "SELECT TOP 1 * FROM Customer"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Customer")
            ' BelongTo has to be added before the view is created below, because the view selects
            ' Customer.BelongTo.
            If WrvDS10.Tables("Customer").Columns.Contains("BelongTo") = False Then
                WrvSqlCmd = "ALTER TABLE Customer ADD BelongTo Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            ' GSTNo is read from the same snapshot as BelongTo. The ALTER above does not change
            ' the snapshot, so this check is unaffected by it.
            If WrvDS10.Tables("Customer").Columns.Contains("GSTNo") = False Then
                WrvSqlCmd = "ALTER TABLE Customer ADD GSTNo nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' Drops CustomerListView through the sysobjects catalog, but only when it exists as a
            ' view. The CREATE that follows therefore succeeds, and the view definition is rebuilt
            ' on every run of this branch, unlike the guarded steps.
            WrvSqlCmd = "if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[CustomerListView]') and OBJECTPROPERTY(id, N'IsView') = 1) drop view CustomerListView"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvCmd10.ExecuteNonQuery()

            ' CREATE VIEW must be the first statement in its batch, which is why the drop above is
            ' sent as a separate command.
            WrvSqlCmd = "CREATE VIEW [dbo].[CustomerListView] AS "
            WrvSqlCmd &= "SELECT     dbo.Customer.ID, dbo.Customer.Category, dbo.Customer.Name, dbo.Customer.ContactPerson, dbo.Customer.BranchID, dbo.Customer.Address1, dbo.Customer.Address2, dbo.Customer.Address3, "
            WrvSqlCmd &= "dbo.Customer.DOB, dbo.Customer.Sex, dbo.Customer.Telephone, dbo.Customer.MobileNo, dbo.Customer.Email, dbo.Customer.Point, dbo.Customer.Credit, dbo.Customer.Remarks, "
            ' strCategory maps Category '1' to Individual and '2' to Company. Any other value, for
            ' example '3' or NULL, yields NULL because the CASE has no ELSE.
            WrvSqlCmd &= "dbo.Customer.Status, dbo.Branch.BranchName, CASE WHEN Category = '1' THEN 'Individual' WHEN Category = '2' THEN 'Company' END AS strCategory, dbo.Customer.MemberCardNo, "
            ' CustomerCategory is not added anywhere in this routine, so the view depends on it
            ' already being in Customer.
            WrvSqlCmd &= "dbo.Customer.FaxNo, dbo.Customer.NRIC, dbo.Customer.CustomerCategory, dbo.Customer.BelongTo "
            ' The left outer join keeps customers whose BranchID matches no Branch row; for them
            ' BranchName is NULL.
            WrvSqlCmd &= " FROM         dbo.Customer LEFT OUTER JOIN "                          '--20200720 Customer Category
            WrvSqlCmd &= " dbo.Branch ON dbo.Customer.BranchID = dbo.Branch.ID "
            WrvCmd10.CommandText = WrvSqlCmd
            WrvCmd10.ExecuteNonQuery()

            ' Category_Customer must already exist, since only its column is checked here.
            WrvSqlCmd = "SELECT TOP 1 * FROM Category_Customer"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Category_Customer")
            ' The new Discount column is an integer defaulting to 0, so fractional values cannot
            ' be stored in it. Existing rows keep NULL because no backfill follows.
            If WrvDS10.Tables("Category_Customer").Columns.Contains("Discount") = False Then
                WrvSqlCmd = "ALTER TABLE Category_Customer ADD Discount Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            Dim CheckingRestriction6(3) As String
            CheckingRestriction6(2) = "TTMasterRegister"
            Dim WrvDT6 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction6)
            If WrvDT6.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[TTMasterRegister]("
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [MasterCode] [nvarchar](30) NULL, "
                WrvSqlCmd &= " [StudentID] [int] NULL, "
                WrvSqlCmd &= " [RegisterFee] [numeric](18, 2) NULL, "
                WrvSqlCmd &= " [Deposit] [numeric](18, 2) NULL, "
                WrvSqlCmd &= " [OtherFee] [numeric](18, 2) NULL, "
                WrvSqlCmd &= " [TTDate] [datetime] NULL, "
                WrvSqlCmd &= " [Remarks] [nvarchar](max) NULL, "
                ' This default is declared inline in the column definition, so the server names
                ' the constraint. A register row inserted without Status gets 1.
                WrvSqlCmd &= " [Status] [int] DEFAULT 1 "
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' TTDetailRegister is created without defaults, so every column except ID is NULL
            ' unless the inserting code supplies it.
            Dim CheckingRestriction7(3) As String
            CheckingRestriction7(2) = "TTDetailRegister"
            Dim WrvDT7 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction7)
            If WrvDT7.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[TTDetailRegister]("
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [RegCode] [nvarchar](20) NULL, "
                WrvSqlCmd &= " [StudentID] [int] NULL, "
                WrvSqlCmd &= " [SubjectID] [int] NULL, "
                WrvSqlCmd &= " [TeacherID] [int] NULL, "
                WrvSqlCmd &= " [Category] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [SubjectName] [nvarchar](100) NULL, "
                WrvSqlCmd &= " [Grade] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [TeacherName] [nvarchar](50) NULL, "
                WrvSqlCmd &= " [FeePerMonth] [numeric](18, 2) NULL, "
                WrvSqlCmd &= " [TTDate] [datetime] NULL,"
                WrvSqlCmd &= " [DateFrom] [datetime] NULL,"
                WrvSqlCmd &= " [DateTo] [datetime] NULL,"
                WrvSqlCmd &= " [MonthCount] [float] NULL,"
                WrvSqlCmd &= " [PaymentDay] [int] NULL"
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' Code must already exist. All three counters below are read from this single
            ' snapshot.
            WrvSqlCmd = "SELECT TOP 1 * FROM Code"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Code")
            ' The three counter columns default to 0 for new rows. Existing Code rows keep NULL in
            ' them because no UPDATE follows, unlike the OptionSetting and Items columns below.
            If WrvDS10.Tables("Code").Columns.Contains("MasterCode_RegNo") = False Then
                WrvSqlCmd = "ALTER TABLE Code ADD MasterCode_RegNo Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Code").Columns.Contains("MasterCode_SchoolFee") = False Then
                WrvSqlCmd = "ALTER TABLE Code ADD MasterCode_SchoolFee Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Code").Columns.Contains("MasterCode_Payment") = False Then
                WrvSqlCmd = "ALTER TABLE Code ADD MasterCode_Payment Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            '========================================================================================  
            WrvSqlCmd = "SELECT TOP 1 * FROM ThirdParty WHERE ID = 3"
            ' The row is looked up by its fixed ID rather than by name, so any row with ID 3
            ' counts as present, whatever its ThirdPartyName.
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "ThirdParty")
            If WrvDS10.Tables("ThirdParty").Rows.Count = 0 Then
                ' The ID is supplied explicitly so the lookup above finds this row on the next
                ' run. Active is 0, so the entry is added switched off.
                WrvSqlCmd = "INSERT INTO ThirdParty (ID, ThirdPartyName, Active) VALUES (3,'GMail',0)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            '========================================================================================
            WrvSqlCmd = "SELECT TOP 1 * FROM OptionSetting"
            ' OptionSetting must already exist. Each column below is checked against this one
            ' snapshot.
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "OptionSetting")
            If WrvDS10.Tables("OptionSetting").Columns.Contains("OS_DefaultPaymentDate") = False Then
                ' The column is nvarchar(20) with a numeric default, so the server stores the
                ' default as the text '0' in new rows.
                WrvSqlCmd = "ALTER TABLE OptionSetting ADD OS_DefaultPaymentDate nvarchar(20) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("OptionSetting").Columns.Contains("OS_Tax") = False Then
                WrvSqlCmd = "ALTER TABLE OptionSetting ADD OS_Tax Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("OptionSetting").Columns.Contains("OS_GST") = False Then
                WrvSqlCmd = "ALTER TABLE OptionSetting ADD OS_GST Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            ' Each settings column from here on is added and then backfilled in the same branch,
            ' so the backfill runs only once, when the column first appears.
            If WrvDS10.Tables("OptionSetting").Columns.Contains("OS_DefultPurchaseTax") = False Then
                WrvSqlCmd = "ALTER TABLE OptionSetting ADD OS_DefultPurchaseTax Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' Adding a nullable column with a default leaves existing rows NULL, so the
                ' settings row with ID 1 is set explicitly. Any other OptionSetting rows stay
                ' NULL.
                WrvSqlCmd = "UPDATE OptionSetting SET OS_DefultPurchaseTax = 0 WHERE ID = 1"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("OptionSetting").Columns.Contains("OS_DefaultSupplyTax") = False Then
                WrvSqlCmd = "ALTER TABLE OptionSetting ADD OS_DefaultSupplyTax Int DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "UPDATE OptionSetting SET OS_DefaultSupplyTax = 0 WHERE ID = 1"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("OptionSetting").Columns.Contains("OS_CommisionType") = False Then
                WrvSqlCmd = "ALTER TABLE OptionSetting ADD OS_CommisionType Int DEFAULT 1"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' The backfill uses 1, matching the column default, so row ID 1 and any rows
                ' inserted later agree.
                WrvSqlCmd = "UPDATE OptionSetting SET OS_CommisionType = 1 WHERE ID = 1"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' Each report category is checked by its fixed CategoryID and inserted only when the
            ' count is 0. Reruns never duplicate a category, and an existing row with the same ID
            ' keeps whatever name it has.
            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 36"
            WrvCmd10.CommandText = WrvSqlCmd
            ' ExecuteScalar returns the COUNT as a boxed integer, which Visual Basic compares with
            ' 0 through late binding. 0 means no row has this ID, and 1 or more skips the insert.
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (36, 'Register Form')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 37"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (37, 'School Fee')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 38"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (38, 'Loan Out')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 39"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (39, 'Collection')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 40" '20200820
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (40, 'Sales Commision')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            ' IDs 36 to 46 are handled one check-and-insert pair at a time in ascending order;
            ' adding a report category means adding another pair with its own ID.
            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 41"

            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (41, 'Daily Payment Received')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 42"

            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (42, 'Service Records Report')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 43"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (43, 'GST-03 FORM')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 44"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (44, 'GST-GAF')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 45"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (45, 'GST-Transaction Listing')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT COUNT(CategoryID) FROM Category_Report WHERE CategoryID = 46"
            WrvCmd10.CommandText = WrvSqlCmd
            If WrvCmd10.ExecuteScalar = 0 Then
                WrvSqlCmd = "INSERT INTO Category_Report (CategoryID, CategoryName) VALUES (46, 'GST-Summary')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            ' Every Supplier column below is nullable with no default, so existing suppliers get
            ' NULL in each one added.
            WrvSqlCmd = "SELECT TOP 1 * FROM Supplier"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Supplier")
            If WrvDS10.Tables("Supplier").Columns.Contains("Fax") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD Fax nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("Supplier").Columns.Contains("Picture") = False Then
                ' Picture uses the image type, matching the TPicture column created in Teacher
                ' above.
                WrvSqlCmd = "ALTER TABLE Supplier ADD Picture image"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Supplier").Columns.Contains("ContactPerson2") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD ContactPerson2 nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Supplier").Columns.Contains("MobileNo2") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD MobileNo2 nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Supplier").Columns.Contains("Telephone2") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD Telephone2 nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Supplier").Columns.Contains("Email2") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD Email2 nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Supplier").Columns.Contains("Fax2") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD Fax2 nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("Supplier").Columns.Contains("GSTNo") = False Then
                WrvSqlCmd = "ALTER TABLE Supplier ADD GSTNo nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' TTMaster is probed once; all the column checks down to TableNo read this snapshot,
            ' so adding a column here never affects a later check.
            WrvSqlCmd = "SELECT TOP 1 * FROM TTMaster"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "TTMaster")
            If WrvDS10.Tables("TTMaster").Columns.Contains("Remark1") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD Remark1 nvarchar(250)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTMaster").Columns.Contains("Remark2") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD Remark2 nvarchar(MAX)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTMaster").Columns.Contains("Remark3") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD Remark3 nvarchar(MAX)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("TransferToSO") = False Then
                ' The two transfer columns are integers defaulting to 0 for new rows; existing
                ' rows stay NULL.
                WrvSqlCmd = "ALTER TABLE TTMaster ADD TransferToSO Integer DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If
            If WrvDS10.Tables("TTMaster").Columns.Contains("TransferToCBIV") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD TransferToCBIV Integer DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("RevNo") = False Then 'for customization usable only , version on top reset no
                WrvSqlCmd = "ALTER TABLE TTMaster ADD RevNo Integer DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            '===================================================Starting 20210101
            If WrvDS10.Tables("TTMaster").Columns.Contains("PushMoney") = False Then 'Add PushMoney 20201226
                ' Amount columns use numeric(18,2): up to 16 digits before the point and 2 after.
                ' Values with more decimals are rounded on storage, so 12.345 becomes 12.35.
                WrvSqlCmd = "ALTER TABLE TTMaster ADD PushMoney Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("Commision") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD Commision Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTMaster").Columns.Contains("CommisionRate") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD CommisionRate Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("RoundedAmount") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD RoundedAmount Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("GSTAmount") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD GSTAmount Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("TaxAmount") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD TaxAmount Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTMaster").Columns.Contains("T6Amount") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD T6Amount Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTMaster").Columns.Contains("T0Amount") = False Then
                WrvSqlCmd = "ALTER TABLE TTMaster ADD T0Amount Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            'Starting 20201203
            If WrvDS10.Tables("TTMaster").Columns.Contains("RoundingAdj") = False Then '用於F&B的Round Number
                ' Added with the same type and default as the other TTMaster amount columns.
                WrvSqlCmd = "ALTER TABLE TTMaster ADD RoundingAdj Numeric(18,2) DEFAULT 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTMaster").Columns.Contains("TableNo") = False Then
                ' TableNo is text with no default, so existing and new rows hold NULL until code
                ' writes it.
                WrvSqlCmd = "ALTER TABLE TTMaster ADD TableNo nvarchar(20)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' Orders must already exist. The four additions below are nullable and have no
            ' default.
            WrvSqlCmd = "SELECT TOP 1 * FROM Orders"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Orders")
            If WrvDS10.Tables("Orders").Columns.Contains("TransferDate") = False Then
                WrvSqlCmd = "ALTER TABLE Orders ADD TransferDate DateTime"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("Orders").Columns.Contains("PriceOther") = False Then
                WrvSqlCmd = "ALTER TABLE Orders ADD PriceOther numeric(18, 2)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            If WrvDS10.Tables("Orders").Columns.Contains("OtherCode") = False Then
                WrvSqlCmd = "ALTER TABLE Orders ADD OtherCode nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            If WrvDS10.Tables("Orders").Columns.Contains("OTHERITEM") = False Then
                WrvSqlCmd = "ALTER TABLE Orders ADD OTHERITEM nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            ' CompanyProfile columns added below are plain text. The nvarchar(MAX) ones take long
            ' terms text, and the registration numbers are limited to 20 characters.
            WrvSqlCmd = "SELECT TOP 1 * FROM CompanyProfile"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "CompanyProfile")
            If WrvDS10.Tables("CompanyProfile").Columns.Contains("TermCondition") = False Then '20201024
                WrvSqlCmd = "ALTER TABLE CompanyProfile ADD TermCondition nvarchar(MAX)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("CompanyProfile").Columns.Contains("TermCondition2") = False Then '20201024
                WrvSqlCmd = "ALTER TABLE CompanyProfile ADD TermCondition2 nvarchar(MAX)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("CompanyProfile").Columns.Contains("TermConditionSuper") = False Then '20201220
                WrvSqlCmd = "ALTER TABLE CompanyProfile ADD TermConditionSuper nvarchar(MAX)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("CompanyProfile").Columns.Contains("RegNo") = False Then '20201223
                WrvSqlCmd = "ALTER TABLE CompanyProfile ADD RegNo nvarchar(20)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            '--20210201
            If WrvDS10.Tables("CompanyProfile").Columns.Contains("GSTRegNo") = False Then
                WrvSqlCmd = "ALTER TABLE CompanyProfile ADD GSTRegNo nvarchar(20)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If


            ' ServicesRecords must already exist. Its three new columns are nullable text with no
            ' default.
            WrvSqlCmd = "SELECT TOP 1 * FROM ServicesRecords"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "ServicesRecords")
            If WrvDS10.Tables("ServicesRecords").Columns.Contains("AutoRenewal") = False Then
                WrvSqlCmd = "ALTER TABLE ServicesRecords ADD AutoRenewal nvarchar(10)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("ServicesRecords").Columns.Contains("CustomerEmail") = False Then
                WrvSqlCmd = "ALTER TABLE ServicesRecords ADD CustomerEmail nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("ServicesRecords").Columns.Contains("Category") = False Then
                WrvSqlCmd = "ALTER TABLE ServicesRecords ADD Category nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            WrvSqlCmd = "SELECT TOP 1 * FROM Category_Item"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Category_Item")
            If WrvDS10.Tables("Category_Item").Columns.Contains("ShowInFnB") = False Then
                ' ShowInFnB here is a bit defaulting to 0, and existing categories stay NULL. The
                ' Categoy_ItemDesc table created below instead uses an int defaulting to 1.
                WrvSqlCmd = "ALTER TABLE Category_Item ADD ShowInFnB Bit Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If


            ' Items must already exist. SeqNo, Margin and the two tax columns default to 0, but
            ' only SeqNo is backfilled.
            WrvSqlCmd = "SELECT TOP 1 * FROM Items"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "Items") 'Starting 20201208
            If WrvDS10.Tables("Items").Columns.Contains("SeqNo") = False Then
                WrvSqlCmd = "ALTER TABLE Items ADD SeqNo Int Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' Sets SeqNo to 0 on every existing item, because adding the column leaves old
                ' rows NULL. This runs only in the branch where the column was just added, so
                ' sequence values set afterwards are never reset by a later run.
                WrvSqlCmd = "UPDATE Items SET SeqNo = 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("Items").Columns.Contains("Location") = False Then '--no need cater all choice in system be parent choice 2020221
                WrvSqlCmd = "ALTER TABLE Items ADD Location nvarchar(50)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("Items").Columns.Contains("Margin") = False Then
                WrvSqlCmd = "ALTER TABLE Items ADD Margin Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            ' The column name is matched exactly as written, both in the check and in the ALTER,
            ' so any code reading it must use the same spelling.
            If WrvDS10.Tables("Items").Columns.Contains("PurchseGST") = False Then
                WrvSqlCmd = "ALTER TABLE Items ADD PurchseGST Int Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("Items").Columns.Contains("SupplyGST") = False Then
                WrvSqlCmd = "ALTER TABLE Items ADD SupplyGST Int Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            '==============================================================
            WrvSqlCmd = "SELECT TOP 1 * FROM TTDetail"
            ' TTDetail must already exist. Its four columns below are read from this one snapshot.
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "TTDetail")
            If WrvDS10.Tables("TTDetail").Columns.Contains("PushMoney") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetail ADD PushMoney Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' Backfills PushMoney to 0 for every existing detail row. The three GST columns
                ' added after it get no backfill and stay NULL on old rows.
                WrvSqlCmd = "UPDATE TTDetail SET PushMoney = 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTDetail").Columns.Contains("SubTotalIncGST") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetail ADD SubTotalIncGST Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTDetail").Columns.Contains("GSTAmount") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetail ADD GSTAmount Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTDetail").Columns.Contains("GSTCode") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetail ADD GSTCode nvarchar(20)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' TTDetailReceive gets the same three GST columns as TTDetail, with matching types, so
            ' the two tables stay in step.
            WrvSqlCmd = "SELECT TOP 1 * FROM TTDetailReceive"
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "TTDetailReceive")
            If WrvDS10.Tables("TTDetailReceive").Columns.Contains("SubTotalIncGST") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetailReceive ADD SubTotalIncGST Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            If WrvDS10.Tables("TTDetailReceive").Columns.Contains("GSTAmount") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetailReceive ADD GSTAmount Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            If WrvDS10.Tables("TTDetailReceive").Columns.Contains("GSTCode") = False Then
                WrvSqlCmd = "ALTER TABLE TTDetailReceive ADD GSTCode nvarchar(20)"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            ' SalesPerson must already exist. TempCommision defaults to 0 for new rows, and
            ' existing rows stay NULL.
            WrvSqlCmd = "SELECT TOP 1 * FROM SalesPerson" '--20210208
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "SalesPerson")
            If WrvDS10.Tables("SalesPerson").Columns.Contains("TempCommision") = False Then
                WrvSqlCmd = "ALTER TABLE SalesPerson ADD TempCommision Numeric(18,2) Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If
            ' TableList must already exist. Both columns below are backfilled right after they are
            ' added.
            WrvSqlCmd = "SELECT TOP 1 * FROM TableList" '--20210209
            WrvCmd10.CommandText = WrvSqlCmd
            WrvDA10.SelectCommand = WrvCmd10
            WrvDA10.Fill(WrvDS10, "TableList")
            If WrvDS10.Tables("TableList").Columns.Contains("Active") = False Then
                WrvSqlCmd = "ALTER TABLE TableList ADD Active Int Default 1" '--20210211
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' Marks every existing table entry as active, matching the default of 1 that new
                ' rows receive.
                WrvSqlCmd = "UPDATE TableList SET Active = 1"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If

            If WrvDS10.Tables("TableList").Columns.Contains("SeqNo") = False Then
                WrvSqlCmd = "ALTER TABLE TableList ADD SeqNo Int Default 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                ' Sets SeqNo to 0 on all existing rows. This runs only when the column is first
                ' added, so later ordering values survive reruns.
                WrvSqlCmd = "UPDATE TableList SET SeqNo = 0"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()
            End If

            Dim CheckingRestriction1(3) As String
            ' The existence check and the CREATE below use the same name string, so the two must
            ' be changed together.
            CheckingRestriction1(2) = "Categoy_ItemDesc"
            Dim WrvDT1 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction1)
            If WrvDT1.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[Categoy_ItemDesc]( "
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [CategoryName] [nvarchar](50) NULL, "
                ' Both int columns default to 1 inline, so a row inserted with only CategoryName
                ' gets 1 in ShowInFnB and Status.
                WrvSqlCmd &= " [ShowInFnB] [int] NULL Default 1 , "
                WrvSqlCmd &= " [Status] [int]  NULL Default 1 "
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If

            Dim CheckingRestriction3(3) As String
            CheckingRestriction3(2) = "CommisionManager"
            Dim WrvDT3 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction3)
            If WrvDT3.Rows.Count = 0 Then
                ' CommisionManager is created without defaults or seed rows; its contents come
                ' from elsewhere in the application.
                WrvSqlCmd = "CREATE TABLE [dbo].[CommisionManager]( "
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL, "
                WrvSqlCmd &= " [Category] [int] NULL, "
                WrvSqlCmd &= " [SalesPersonID] [int] NULL, "
                WrvSqlCmd &= " [Amount] [numeric](18, 2) NULL, "
                WrvSqlCmd &= " [Commision] [numeric](18, 2) NULL "
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If
            '-------------20210214
            Dim CheckingRestriction4(3) As String
            ' GSTSetting follows the same pattern as Category_PaymentMethod: create, add a named
            ' Status default, then seed, all only when the table is missing.
            CheckingRestriction4(2) = "GSTSetting"
            Dim WrvDT4 As DataTable = moNetwork.gCnnPCE.GetSchema("Tables", CheckingRestriction4)
            If WrvDT4.Rows.Count = 0 Then
                WrvSqlCmd = "CREATE TABLE [dbo].[GSTSetting]("
                WrvSqlCmd &= "[ID] [int] IDENTITY(1,1) NOT NULL,"
                WrvSqlCmd &= " [Category] [nvarchar](20) NULL, "
                WrvSqlCmd &= " [TaxCode] [nvarchar](20) NULL, "
                WrvSqlCmd &= " [GSTCode] [nvarchar](20) NULL, "
                WrvSqlCmd &= " [Description] [nvarchar](150) NULL,"
                WrvSqlCmd &= " [Rate] [numeric](18, 2) NULL, "
                WrvSqlCmd &= " [Status] [int] NULL "
                WrvSqlCmd &= " )"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()


                ' The Status default is added before the seed inserts, so each seeded row, which
                ' omits Status, gets 1. The fixed constraint name means this statement can succeed
                ' only once, and the existence guard ensures it runs only once.
                WrvSqlCmd = "ALTER TABLE [dbo].[GSTSetting] ADD  CONSTRAINT [DF_GSTSetting_Status]  DEFAULT ((1)) FOR [Status]"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()


                ' Seven rows are seeded, four Purchase and three Supply. Rate is given as text and
                ' converted by the server to numeric(18,2), so '6.00' becomes 6.00 and '0' becomes
                ' 0.00. TaxCode is never supplied and stays NULL.
                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Purchase','TX','Standard Rated Purchase','6.00')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Supply','SR','Standard Rated Supplies With GST Charged','6.00')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Supply','ES','Incidental Exempt Supplies','0')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Purchase','NR','Purchase From Non GST-Register Suppllier With No GST Incurred','0')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Purchase','ZP','Purchase From GST-Register Suppllier With No GST Incurred','0')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Purchase','EP','Purchase Exempted From GST','0')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

                WrvSqlCmd = "INSERT INTO GSTSetting (Category, GSTCode, Description, Rate)VALUES('Supply','ZRL','Local Supply of Zero Rated Supplies','0')"
                WrvCmd10.CommandText = WrvSqlCmd
                WrvCmd10.ExecuteNonQuery()

            End If


            ' Reached only when every statement above has run without an exception. Recording the
            ' target version here makes the next VersionControl call stop at its first comparison.
            UpdateDBVerionInt()
        End If

    End Sub
    ''' <summary>
    ''' Stores the three version constants in the Version table and then tells the user the update
    ''' has ended. It assumes the shared connection is still open from VersionControl.
    ''' </summary>
    Private Sub UpdateDBVerionInt()
        ' The UPDATE has no WHERE clause, so it changes every row in Version. With no rows in the
        ' table, it changes nothing.
        Dim WrvSqlCmd As String = "UPDATE Version SET DBVersion_int = @DBVersion_int, EXEVersion_str = @EXEVersion_str, EXEVersion_int = @EXEVersion_int"
        Dim WrvCmd As New SqlClient.SqlCommand(WrvSqlCmd, moNetwork.gCnnPCE)
        ' The values are passed as typed parameters instead of being joined into the SQL text.
        WrvCmd.Parameters.Add("@DBVersion_int", SqlDbType.Int).Value = CurrentDBVersion_int
        ' No size is set for the NVarChar parameter, so the provider sizes it from the value;
        ' "1.0.0" is sent with length 5.
        WrvCmd.Parameters.Add("@EXEVersion_str", SqlDbType.NVarChar).Value = CurrentExeVersion_str
        WrvCmd.Parameters.Add("@EXEVersion_int", SqlDbType.Int).Value = CurrentEXEVersion_int
        WrvCmd.ExecuteNonQuery()
        ' MsgBox is modal, so VersionControl returns to its caller only after the user dismisses
        ' this message.
        MsgBox("Database Update Finish", MsgBoxStyle.Information)
    End Sub
End Module
