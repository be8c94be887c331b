' Reads and writes repair transaction records in SQL Server: one master row per transaction in
' TTMasterRepair keyed by MasterCode, detail lines in TTDetailRepair that carry the same
' MasterCode, and several views used for listing. Each method builds its own command on the shared
' connection moNetwork.gCnnPCE. The DataAdapter reads open that connection themselves if it is
' closed, but the ExecuteNonQuery and ExecuteScalar methods need it already open. Writes report
' success as "at least one row affected". Two helpers derive a line's profit from the item's unit
' cost, and a commission from that profit using the sales person's rate.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class clsRMA
    ''' <summary>
    ''' Marks one detail row as closed by setting Status to 1. Returns True only if a row with that
    ''' ID existed, so a missing ID gives False rather than an error.
    ''' </summary>
    Function CloseCase(ByVal ID As Integer) As Boolean
        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String = "UPDATE TTDetailRepair SET Status = 1 WHERE ID = " & ID

        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        If sqlCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns only repair-view rows, oldest TTDate first, as the single table of a fresh DataSet.
    ''' </summary>
    Function GetAllRepairDetailRecords() As DataTable
        Dim strSQL As String = "SELECT * FROM TTDetailRepairView ORDER BY TTDate"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "RECORDS")

        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' Merges the repair, replace and return views into one table. The same command and adapter are
    ''' reused, and only the SQL text changes between fills.
    ''' </summary>
    Function GetAllRMADetailRecords() As DataTable
        Dim strSQL As String = "SELECT * FROM TTDetailRepairView"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "RECORDS")

        strSQL = "SELECT * FROM TTDetailReplaceView"
        objSqlCmd.CommandText = strSQL
        objSqlAdapter.SelectCommand = objSqlCmd
        ' Filling the existing "RECORDS" table appends rows instead of creating a second table.
        ' Under the adapter's default schema handling, columns seen for the first time are added,
        ' so rows from earlier views hold DBNull in them.
        objSqlAdapter.Fill(objDts, "RECORDS")

        strSQL = "SELECT * FROM TTDetailReturnView"
        objSqlCmd.CommandText = strSQL
        objSqlAdapter.SelectCommand = objSqlCmd
        objSqlAdapter.Fill(objDts, "RECORDS")

        ' Rows come grouped in fill order (repair, replace, return). No ORDER BY is given, so
        ' order within each group is whatever the server returns.
        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' Same three-view merge as GetAllRepairDetailRecords' sibling, limited to TTDate values within
    ''' the whole days from DateFrom to DateTo.
    ''' </summary>
    Function GetAllRepairDetailRecordsByMonth(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        ' Time parts are discarded so whole days are covered. For example, DateFrom 3 Jan 14:30
        ' and DateTo 5 Jan 09:00 give the range 3 Jan 00:00:00 to 5 Jan 23:59:59.
        Dim dt As DateTime = New DateTime(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim dt1 As DateTime = New DateTime(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim strSQL As String = "SELECT * FROM TTDetailRepairView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        objSqlCmd.Parameters.AddWithValue("@DateFrom", dt)
        objSqlCmd.Parameters.AddWithValue("@DateTo", dt1)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "RECORDS")

        ' The two date parameters stay attached to the reused command, so the replace and return
        ' queries are filtered by the same range without being added again.
        strSQL = "SELECT * FROM TTDetailReplaceView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo"
        objSqlCmd.CommandText = strSQL
        objSqlAdapter.SelectCommand = objSqlCmd
        objSqlAdapter.Fill(objDts, "RECORDS")

        strSQL = "SELECT * FROM TTDetailReturnView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo"
        objSqlCmd.CommandText = strSQL
        objSqlAdapter.SelectCommand = objSqlCmd
        objSqlAdapter.Fill(objDts, "RECORDS")

        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' Returns the master ID for a MasterCode. When no row matches, ExecuteScalar yields Nothing,
    ''' which converts to 0 for the Integer result. With several matches, the first value returned
    ''' is used.
    ''' </summary>
    Function GetTTMasterIDByCode(ByVal Code As String) As Integer
        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String = _
            "SELECT ID FROM TTMasterRepair WHERE MasterCode = @Code"
        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@Code", Code)
        Return sqlCmd.ExecuteScalar
    End Function
    'TT MASTER
    Function INSERT2TTMaster( _
                ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, _
                ByVal UseCreditYeNo As Integer, _
                        ByVal UsedCreditAmount As Decimal, _
                        ByVal TotalAmount As Decimal, _
                        ByVal DiscountAmount As Decimal, _
                        ByVal NetAmount As Decimal, _
                        ByVal Deposit As Decimal, _
                        ByVal ReceivedAmount As Decimal, _
                        ByVal ChangeAmount As Decimal, _
                        ByVal ItemCount As Integer, _
                        ByVal Remarks As String, _
                        ByVal SalesPerson As Integer, _
                        ByVal OfficeUse As Integer, _
                        ByVal OrderNo As String, _
                        ByVal CourierNo As String, _
                        ByVal TTDate As Date, _
                        ByVal CreatedBy As String, _
                        ByVal PaymentMethod As String, _
                        ByVal ChequeNo As String, _
                        ByVal PaymentInfo As String, _
                        ByVal Term As String, _
                        ByVal CourierCompany As String, _
                        ByVal ContactName As String, _
                        ByVal ContactNo As String) As Boolean

        ' The command is created while strSQL is still unset. The real text is assigned to
        ' CommandText before execution, so that assignment must stay ahead of ExecuteNonQuery.
        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String


        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        ' Every column except BranchID comes from a parameter. Parameter names must match the @
        ' placeholders exactly, or execution fails for the undefined name.
        strSQL = _
            "INSERT INTO TTMasterRepair" & _
            "(Category, MasterCode, CustomerID, UseCreditYeNo, UsedCreditAmount, TotalAmount, DiscountAmount, NetAmount, Deposit," & _
            "ReceivedAmount, ChangeAmount, ItemCount, Remarks, SalesPerson, OfficeUse, OrderNo, CourierNo, TTDate, CreatedBy, PaymentMethod, ChequeNo, PaymentInfo, Term, BranchID, CourierCompany, ContactName, ContactNo ) " & _
            "VALUES ( @Category, @MasterCode, @CustomerID, @UseCreditYeNo, @UsedCreditAmount, @TotalAmount, @DiscountAmount, @NetAmount, @Deposit," & _
            "@ReceivedAmount, @ChangeAmount, @ItemCount, @Remarks, @SalesPerson, @OfficeUse, @OrderNo, @CourierNo, @TTDate, @CreatedBy, @PaymentMethod, @ChequeNo, @PaymentInfo, @Term, @BranchID, @CourierCompany, @ContactName, @ContactNo ) "

        sqlCmd.CommandText = strSQL

        sqlCmd.Parameters.AddWithValue("@Category", Category)
        sqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        sqlCmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        sqlCmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        sqlCmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        sqlCmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        sqlCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        sqlCmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        sqlCmd.Parameters.AddWithValue("@Deposit", Deposit)
        sqlCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        sqlCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        sqlCmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        sqlCmd.Parameters.AddWithValue("@Remarks", Remarks)
        sqlCmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        sqlCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        sqlCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        sqlCmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        sqlCmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        sqlCmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        sqlCmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        sqlCmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        sqlCmd.Parameters.AddWithValue("@Term", Term)
        ' The branch is not passed in by the caller; it is taken from the current session value
        ' moPublicValue.CurrBrandID at insert time.
        sqlCmd.Parameters.AddWithValue("@BranchID", moPublicValue.CurrBrandID)
        sqlCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        sqlCmd.Parameters.AddWithValue("@ContactName", ContactName)
        sqlCmd.Parameters.AddWithValue("@ContactNo", ContactNo)
        ' True when the row was inserted. A failed insert, such as a constraint violation, raises
        ' an exception instead of returning False.
        If sqlCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' No return type is declared, so the Boolean is returned as Object. Every listed column is
    ''' overwritten, including TTDate and CreatedBy, so callers must pass the existing values to
    ''' keep them. BranchID is left unchanged.
    ''' </summary>
    Function UPDATE2TTMaster(ByVal ID As Integer, _
                ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, _
                ByVal UseCreditYeNo As Integer, _
                        ByVal UsedCreditAmount As Decimal, _
                        ByVal TotalAmount As Decimal, _
                        ByVal DiscountAmount As Decimal, _
                        ByVal NetAmount As Decimal, _
                        ByVal Deposit As Decimal, _
                        ByVal ReceivedAmount As Decimal, _
                        ByVal ChangeAmount As Decimal, _
                        ByVal ItemCount As Integer, _
                        ByVal Remarks As String, _
                        ByVal SalesPerson As Integer, _
                        ByVal OfficeUse As Integer, _
                        ByVal OrderNo As String, _
                        ByVal CourierNo As String, _
                        ByVal TTDate As Date, _
                        ByVal CreatedBy As String, _
                        ByVal EEDate As Date, _
                        ByVal EditBy As String, _
                        ByVal PaymentMethod As String, _
                        ByVal ChequeNo As String, _
                        ByVal PaymentInfo As String, _
                         ByVal Term As String, _
                        ByVal CourierCompany As String, _
                        ByVal ContactName As String, _
                        ByVal ContactNo As String)

        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String

        'MASTER
        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        ' The target row is chosen by ID written into the statement text. The other values travel
        ' as parameters.
        strSQL = _
            "UPDATE TTMasterRepair SET" & _
            " Category= @Category, MasterCode= @MasterCode, CustomerID= @CustomerID, UseCreditYeNo= @UseCreditYeNo," & _
            "UsedCreditAmount= @UsedCreditAmount, TotalAmount= @TotalAmount, DiscountAmount= @DiscountAmount, NetAmount= @NetAmount, Deposit= @Deposit," & _
            "ReceivedAmount= @ReceivedAmount, ChangeAmount= @ChangeAmount, ItemCount= @ItemCount, Remarks= @Remarks, SalesPerson= @SalesPerson," & _
            "OfficeUse= @OfficeUse, OrderNo= @OrderNo, CourierNo= @CourierNo, TTDate= @TTDate, CreatedBy= @CreatedBy," & _
            "EEDate= @EEDate, EditBy= @EditBy, PaymentMethod= @PaymentMethod, ChequeNo= @ChequeNo, PaymentInfo= @PaymentInfo, Term = @Term, " & _
            "CourierCompany = @CourierCompany, " & _
            "ContactName = @ContactName, " & _
            "ContactNo = @ContactNo " & _
            "WHERE ID = " & ID

        sqlCmd.CommandText = strSQL

        sqlCmd.Parameters.AddWithValue("@ID", ID)
        sqlCmd.Parameters.AddWithValue("@Category", Category)
        sqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        sqlCmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        sqlCmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        sqlCmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        sqlCmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        sqlCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        sqlCmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        sqlCmd.Parameters.AddWithValue("@Deposit", Deposit)
        sqlCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        sqlCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        sqlCmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        sqlCmd.Parameters.AddWithValue("@Remarks", Remarks)
        sqlCmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        sqlCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        sqlCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        sqlCmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        sqlCmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        sqlCmd.Parameters.AddWithValue("@EEDate", EEDate)
        sqlCmd.Parameters.AddWithValue("@EditBy", EditBy)
        sqlCmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        sqlCmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        sqlCmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        sqlCmd.Parameters.AddWithValue("@Term", Term)
        sqlCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        sqlCmd.Parameters.AddWithValue("@ContactName", ContactName)
        sqlCmd.Parameters.AddWithValue("@ContactNo", ContactNo)

        ' False means no row had that ID, so nothing was changed.
        If sqlCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Reads the master view for one code. If nothing matches, the result is an empty table with
    ''' the view's columns, not Nothing.
    ''' </summary>
    Function GetMasterDetailByMasterCode(ByVal MasterCode As String) As DataTable
        Dim strSQL As String = "SELECT * FROM TTMasterRepairView WHERE MasterCode = @MasterCode"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        objSqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "MASTER")

        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' All master rows from the view, oldest first.
    ''' </summary>
    Function GetAllMasterDetail() As DataTable
        Dim strSQL As String = "SELECT * FROM TTMasterRepairView ORDER BY TTDate"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "MASTER")

        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' Covers whole days as in GetAllRepairDetailRecordsByMonth, but returns master rows with the
    ''' newest TTDate first.
    ''' </summary>
    Function GetAllMasteDetail_Month(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim dt As DateTime = New DateTime(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim dt1 As DateTime = New DateTime(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim strSQL As String = "SELECT * FROM TTMasterRepairView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo ORDER BY TTDate DESC "
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        objSqlCmd.Parameters.AddWithValue("@DateFrom", dt)
        objSqlCmd.Parameters.AddWithValue("@DateTo", dt1)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "RECORDS")
        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' Reads the raw detail lines of one master code in SeqNo order, which is the order
    ''' INSERT2TTDetail numbered them.
    ''' </summary>
    Function GetTTDetail(ByVal MasterCode As String) As DataTable
        Dim strSQL As String = "SELECT * FROM TTDetailRepair WHERE MasterCode = @MasterCode ORDER BY SeqNo"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        objSqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        Dim objDts As New DataSet
        objSqlAdapter.Fill(objDts, "DETAIL")

        Return objDts.Tables(0)
    End Function

    ''' <summary>
    ''' Finds the customer record named "CASH" and returns its ID, or 0 when no such customer
    ''' exists.
    ''' </summary>
    Function GetCashID() As Integer
        Dim strSQL = "SELECT ID FROM Customer WHERE Name = @Name"
        Dim objSqlCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        Dim objDts As New DataSet
        ' The adapter keeps a reference to the command, so the parameter added afterwards is still
        ' present when Fill runs.
        Dim objSqlAdapter As New SqlClient.SqlDataAdapter(objSqlCmd)
        objSqlCmd.Parameters.AddWithValue("@Name", "CASH")
        objSqlAdapter.Fill(objDts, "RECORDS")

        If objDts.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            ' If several customers share the name, the first row returned is used. The Object
            ' value converts implicitly to Integer.
            Return objDts.Tables(0).Rows(0).Item("ID")
        End If

    End Function

    ''' <summary>
    ''' Inserts one detail line under MasterCode. No return type is declared, so callers receive the
    ''' Boolean as Object. As in INSERT2TTMaster, CommandText is set only after the command is
    ''' created.
    ''' </summary>
    Function INSERT2TTDetail(ByVal SeqNo As Integer, ByVal MasterCode As String, _
                             ByVal ItemID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemDesc As String, _
                             ByVal ItemCategory As String, ByVal ItemCategoryID As Integer, ByVal ItemSerialNo As String, _
                             ByVal UnitPrice As Decimal, ByVal Quantity As Double, ByVal UOM As String, _
                             ByVal Discount As Decimal, ByVal SubTotal As Decimal, ByVal Point As Integer, _
                             ByVal Commision As Decimal, _
                            ByVal Profit As Decimal, ByVal WarrantyMonth As Integer, ByVal ItemBrand As String)

        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String

        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        strSQL = _
            "INSERT INTO TTDetailRepair" & _
            "(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, ItemCategoryID, ItemSerialNo," & _
            "UnitPrice, Quantity, UOM, Discount, SubTotal, Point, Commision, Profit, WarrantyMonth, ItemBrand) " & _
            "VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, @ItemDesc, @ItemCategory, @ItemCategoryID, @ItemSerialNo," & _
            "@UnitPrice, @Quantity, @UOM, @Discount, @SubTotal, @Point, @Commision, @Profit, @WarrantyMonth, @ItemBrand) "

        sqlCmd.CommandText = strSQL
        sqlCmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        sqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        sqlCmd.Parameters.AddWithValue("@ItemID", ItemID)
        sqlCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        sqlCmd.Parameters.AddWithValue("@ItemName", ItemName)
        sqlCmd.Parameters.AddWithValue("@ItemDesc", ItemDesc)
        sqlCmd.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        sqlCmd.Parameters.AddWithValue("@ItemCategoryID", ItemCategoryID)
        sqlCmd.Parameters.AddWithValue("@ItemSerialNo", ItemSerialNo)
        sqlCmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        sqlCmd.Parameters.AddWithValue("@Quantity", Quantity)
        sqlCmd.Parameters.AddWithValue("@UOM", UOM)
        sqlCmd.Parameters.AddWithValue("@Discount", Discount)
        sqlCmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        sqlCmd.Parameters.AddWithValue("@Point", Point)
        sqlCmd.Parameters.AddWithValue("@Commision", Commision)
        sqlCmd.Parameters.AddWithValue("@Profit", Profit)
        sqlCmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        sqlCmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)

        If sqlCmd.ExecuteNonQuery > 0 Then
            Return True

        Else
            Return False

        End If


    End Function

    ''' <summary>
    ''' Removes every detail line with this MasterCode. The affected-row count is discarded, so an
    ''' unknown code passes silently.
    ''' </summary>
    Sub DELETE2TTDetail(ByVal MasterCode As String)
        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String = _
            "DELETE FROM TTDetailRepair WHERE MasterCode = @MasterCode"

        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        sqlCmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Commission is a percentage of profit at the rate stored for the sales person. For example,
    ''' profit 200 at rate 5 gives 200 * 0.05 = 10.
    ''' </summary>
    Function CalculateCommision(ByVal Profit As Double, ByVal SalesPersonID As Integer) As Double
        Dim Rate As Double
        Dim objSalesPerson As New clsSalesPerson

        Rate = objSalesPerson.GetSalesPersonCommision(SalesPersonID, 0)
        Dim Value As Double
        ' A zero or negative profit earns no commission, whatever the rate.
        If Profit <= 0 Then
            Value = 0
        Else
            Value = Profit * (Rate / 100)
        End If
        Return Value
    End Function

    ''' <summary>
    ''' SellingPrice is compared against the cost of the whole quantity, so it is treated as the
    ''' line total rather than a unit price.
    ''' </summary>
    Function CalculateProfit(ByVal SellingPrice As Double, ByVal Qty As Integer, ByVal ItemID As Integer) As Double
        Dim objItem As New clsItem
        Dim dts As New DataTable
        Dim CostPrice As Double
        Dim ValueCostPerPrice As Double

        dts = objItem.GetItemDetail(ItemID)
        ' Only the first detail row's UnitCost is used. An ItemID with no detail row makes Rows(0)
        ' throw.
        ValueCostPerPrice = dts.Rows(0)("UnitCost")
        ' For example, unit cost 40 and Qty 3 give cost 120, and a selling price of 150 yields
        ' profit 30. A loss comes back negative.
        CostPrice = ValueCostPerPrice * Qty
        Return SellingPrice - CostPrice

    End Function

    ''' <summary>
    ''' Flags every master row with this code as cancelled and records who cancelled it and when.
    ''' The detail lines are left untouched.
    ''' </summary>
    Function CancelBill(ByVal MasterCode As String) As Boolean
        Dim sqlCmd As SqlClient.SqlCommand
        Dim strSQL As String = _
            "UPDATE TTMasterRepair SET Cancelled = 1, " & _
            "CancellBy = @CancellBy, " & _
            "CCDate = @CCDate " & _
            "WHERE MasterCode = @MasterCode "

        sqlCmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        ' The cancelling user comes from the session value, not from a parameter.
        sqlCmd.Parameters.AddWithValue("@CancellBy", moPublicValue.CurrUserName)
        ' The timestamp is the local clock of the machine running this code, not the database
        ' server's time.
        sqlCmd.Parameters.AddWithValue("@CCDate", Now)
        sqlCmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        ' Zero rows affected means the code was not found, so False is returned.
        If sqlCmd.ExecuteNonQuery = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

End Class
