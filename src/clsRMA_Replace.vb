''' <summary>
''' Data access for replacement transactions, kept in a master table (TTMasterReplace, one row per
''' MasterCode) and a detail table (TTDetailReplace, line items linked by MasterCode and ordered by
''' SeqNo), plus views of both. All SQL here runs on the shared connection gCnnPCE: the adapter Fill
''' reads open and close it themselves if it is closed, but the ExecuteNonQuery and ExecuteScalar
''' calls need it already open. Most writes report success as "at least one row affected", and the
''' table-returning reads hand back the first table of a fresh DataSet. Stock balances, serial
''' numbers, item cost and commission rates come from clsItem and clsSalesPerson. CancelBill flags
''' the bill first and then reuses this class's own master and detail reads.
''' </summary>
Public Class clsRMA_Replace
    ''' <summary>
    ''' Marks one detail line as closed by setting Status to 1. Returns True only when a row with
    ''' that ID exists. The ID is an Integer, so only digits can reach the concatenated SQL.
    ''' </summary>
    Public Function CloseCase(ByVal ID As Integer) As Boolean
        Dim sSQL As String
        Dim lCmd As SqlClient.SqlCommand
        Dim lCnt As Integer
        sSQL = "UPDATE TTDetailReplace SET Status = 1 WHERE ID = " & ID
        lCmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        lCnt = lCmd.ExecuteNonQuery()
        If lCnt > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reverses a single detail line. It loads the line by ID, passes its item and quantity to
    ''' clsItem, rolls back each serial number listed in ItemDesc, and then flags the line with
    ''' ReturnToStock = 1.
    ''' </summary>
    Public Function ReturnItemToStock(ByVal ID As Integer) As Boolean
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        Dim lItemID As Integer
        Dim lQty As Integer
        Dim lItemSerialNo As String
        Dim lobjItem As clsItem
        lsSQL = "SELECT * FROM TTDetailReplace WHERE ID = " & ID
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ' An ID with no matching row leaves the table empty, and Rows(0) below then throws before
        ' anything has been changed.
        ldadp.Fill(lds, "RECORDS")
        lItemID = lds.Tables(0).Rows(0)("ItemID")
        ' The serial numbers are read from the ItemDesc column, not from ItemSerialNo, as a
        ' comma-separated list.
        lItemSerialNo = lds.Tables(0).Rows(0)("ItemDesc")
        lQty = lds.Tables(0).Rows(0)("Quantity")
        lobjItem = New clsItem
        ' The stock update is issued before the serial rollback and before the flag. If a later
        ' step throws, the stock change is already done and the line is not marked as returned.
        lobjItem.UpdateItemStockBalance(lItemID, lQty)

        If lItemSerialNo <> "" Then
            Dim strs() As String
            ' A value of "A1,B2" yields two calls, for "A1" and "B2". A trailing comma yields an
            ' empty last element, which is passed on like any other. Spaces after the commas are
            ' kept.
            strs = lItemSerialNo.Split(",")
            For i As Integer = 0 To strs.Length - 1
                lobjItem.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(lItemID, strs(i))
            Next
        End If

        lsSQL = "UPDATE TTDetailReplace SET ReturnToStock = 1 WHERE ID = " & ID
        ' The same command object is reused with new text. It still targets gCnnPCE, and it has no
        ' parameters to clear because both statements are concatenated.
        lcmd.CommandText = lsSQL
        ' If no row is updated, the function returns without an assignment, so the caller receives
        ' the Boolean default False.
        If lcmd.ExecuteNonQuery > 0 Then
            ReturnItemToStock = True
        Else
        End If
    End Function
    Public Function GetAllReplaceDetailRecords() As DataTable
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        ' Returns every detail row from the view, oldest TTDate first, with no date or branch
        ' filter.
        lsSQL = "SELECT * FROM TTDetailReplaceView ORDER BY TTDate"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ldadp.Fill(lds, "RECORDS")
        Return lds.Tables(0)
    End Function
    Public Function GetAllReplaceDetailRecordsByMonth(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        ' The range is widened to whole days. For example, DateFrom 5 Mar 14:30 becomes 5 Mar
        ' 00:00:00, and DateTo 10 Mar 08:00 becomes 10 Mar 23:59:59, so both end days are fully
        ' included.
        Dim lDateFrom As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim lDateTo As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        lsSQL = "SELECT * FROM TTDetailReplaceView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo " & _
                "ORDER BY TTDate DESC"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lcmd.Parameters.AddWithValue("@DateFrom", lDateFrom)
        lcmd.Parameters.AddWithValue("@DateTo", lDateTo)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ldadp.Fill(lds, "RECORDS")
        Return lds.Tables(0)
    End Function
    Public Function GetTTMasterIDByCode(ByVal Code As String) As Integer
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim lID As Integer
        lsSQL = "SELECT ID FROM TTMasterReplace WHERE MasterCode = @Code"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lcmd.Parameters.AddWithValue("@Code", Code)
        ' ExecuteScalar returns Nothing when no master has this code, and the implicit conversion
        ' turns that into 0. If several rows match, the first row's ID is used.
        lID = lcmd.ExecuteScalar
        Return lID
    End Function
    ''' <summary>
    ''' Inserts one master row. The return is True when the insert affected a row; a failed insert
    ''' throws instead of returning False.
    ''' </summary>
    Public Function INSERT2TTMaster _
             (ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, _
              ByVal TotalAmount As Decimal, ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, _
              ByVal ItemCount As Integer, ByVal Remarks As String, _
              ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, ByVal OrderNo As String, ByVal CourierNo As String, ByVal TTDate As Date, ByVal CreatedBy As String, _
              ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal PaymentInfo As String, _
              ByVal Term As String, ByVal CourierCompany As String, ByVal ContactName As String, ByVal ContactNo As String) As Boolean
        Dim lsSQL As String
        ' The command is created while lsSQL is still Nothing. The real statement is attached
        ' through CommandText further down, before any parameter is added or the command is
        ' executed.
        Dim lCmd As New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        Dim lCnt As Integer
        lsSQL = "INSERT INTO TTMasterReplace(Category, MasterCode, CustomerID, UseCreditYeNo, UsedCreditAmount, " & _
                "TotalAmount, DiscountAmount, NetAmount, Deposit,ReceivedAmount, ChangeAmount, ItemCount, Remarks, SalesPerson, " & _
                "OfficeUse, OrderNo, CourierNo, TTDate, CreatedBy, PaymentMethod, ChequeNo, PaymentInfo, Term, BranchID, CourierCompany, ContactName, ContactNo " & _
                ") VALUES ( @Category, @MasterCode, @CustomerID, @UseCreditYeNo, @UsedCreditAmount, " & _
                "@TotalAmount, @DiscountAmount, @NetAmount, @Deposit,@ReceivedAmount, @ChangeAmount, @ItemCount, @Remarks, @SalesPerson, " & _
                "@OfficeUse, @OrderNo, @CourierNo, @TTDate, @CreatedBy, @PaymentMethod, @ChequeNo, @PaymentInfo, @Term, @BranchID, @CourierCompany, @ContactName, @ContactNo " & _
                ") "
        lCmd.CommandText = lsSQL
        lCmd.Parameters.AddWithValue("@Category", Category)
        lCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        lCmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        lCmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        lCmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        lCmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        lCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        lCmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        lCmd.Parameters.AddWithValue("@Deposit", Deposit)
        lCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        lCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        lCmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        lCmd.Parameters.AddWithValue("@Remarks", Remarks)
        lCmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        lCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        lCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        lCmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        lCmd.Parameters.AddWithValue("@TTDate", TTDate)
        lCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        lCmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        lCmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        lCmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        lCmd.Parameters.AddWithValue("@Term", Term)
        ' BranchID is not a parameter of this method. It always comes from the current session
        ' value moPublicValue.CurrBrandID.
        lCmd.Parameters.AddWithValue("@BranchID", moPublicValue.CurrBrandID)
        lCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        lCmd.Parameters.AddWithValue("@ContactName", ContactName)
        lCmd.Parameters.AddWithValue("@ContactNo", ContactNo)
        lCnt = lCmd.ExecuteNonQuery
        If lCnt > 0 Then
            INSERT2TTMaster = True
        Else
            INSERT2TTMaster = False
        End If
    End Function
    ''' <summary>
    ''' Overwrites every listed column of the master row whose ID matches, including TTDate and
    ''' CreatedBy. A caller editing a bill must pass the original values of those two to keep them.
    ''' No return type is declared, so the Boolean result comes back as Object.
    ''' </summary>
    Public Function UPDATE2TTMaster _
       (ByVal ID As Integer, ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, _
        ByVal TotalAmount As Decimal, ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, _
        ByVal ItemCount As Integer, ByVal Remarks As String, _
        ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, ByVal OrderNo As String, ByVal CourierNo As String, ByVal TTDate As Date, ByVal CreatedBy As String, _
        ByVal EEDate As Date, ByVal EditBy As String, _
        ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal PaymentInfo As String, ByVal Term As String, ByVal CourierCompany As String, _
        ByVal ContactName As String, ByVal ContactNo As String)

        Dim lsSQL As String
        Dim lCmd As New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        Dim lCnt As Integer
        lsSQL = "UPDATE TTMasterReplace SET Category= @Category, MasterCode= @MasterCode, CustomerID= @CustomerID, " & _
                "UseCreditYeNo= @UseCreditYeNo,UsedCreditAmount= @UsedCreditAmount, TotalAmount= @TotalAmount, " & _
                "DiscountAmount= @DiscountAmount, NetAmount= @NetAmount, Deposit= @Deposit,ReceivedAmount= @ReceivedAmount, " & _
                "ChangeAmount= @ChangeAmount, ItemCount= @ItemCount, Remarks= @Remarks, SalesPerson= @SalesPerson," & _
                "OfficeUse= @OfficeUse, OrderNo= @OrderNo, CourierNo= @CourierNo, TTDate= @TTDate, CreatedBy= @CreatedBy," & _
                "EEDate= @EEDate, EditBy= @EditBy, PaymentMethod= @PaymentMethod, ChequeNo= @ChequeNo, PaymentInfo= @PaymentInfo, " & _
                "Term = @Term, " & _
                "CourierCompany = @CourierCompany, ContactName = @ContactName, ContactNo = @ContactNo " & _
                "WHERE ID = " & ID
        lCmd.CommandText = lsSQL
        lCmd.Parameters.AddWithValue("@ID", ID)
        lCmd.Parameters.AddWithValue("@Category", Category)
        lCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        lCmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        lCmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        lCmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        lCmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        lCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        lCmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        lCmd.Parameters.AddWithValue("@Deposit", Deposit)
        lCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        lCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        lCmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        lCmd.Parameters.AddWithValue("@Remarks", Remarks)
        lCmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        lCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        lCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        lCmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        lCmd.Parameters.AddWithValue("@TTDate", TTDate)
        lCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        ' EEDate and EditBy are written only by this update; the insert does not set them.
        lCmd.Parameters.AddWithValue("@EEDate", EEDate)
        lCmd.Parameters.AddWithValue("@EditBy", EditBy)
        lCmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        lCmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        lCmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        lCmd.Parameters.AddWithValue("@Term", Term)
        lCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        lCmd.Parameters.AddWithValue("@ContactName", ContactName)
        lCmd.Parameters.AddWithValue("@ContactNo", ContactNo)
        lCnt = lCmd.ExecuteNonQuery
        If lCnt > 0 Then
            UPDATE2TTMaster = True
        Else
            UPDATE2TTMaster = False
        End If

    End Function
    ''' <summary>
    ''' Returns the view rows for one master code. The table is empty when the code is unknown,
    ''' which callers that read Rows(0) must allow for.
    ''' </summary>
    Public Function GetMasterDetailByMasterCode(ByVal MasterCode As String) As DataTable
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        lsSQL = "SELECT * FROM TTMasterReplaceView WHERE MasterCode = @MasterCode"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lcmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ldadp.Fill(lds, "MASTER")
        Return lds.Tables(0)
    End Function
    Public Function GetAllMasterDetail() As DataTable
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        ' Returns every master row from the view, oldest first, across all branches and including
        ' cancelled bills.
        lsSQL = "SELECT * FROM TTMasterReplaceView ORDER BY TTDate"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ldadp.Fill(lds, "MASTER")
        Return lds.Tables(0)
    End Function
    Public Function GetAllMasteDetail_Month(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        ' Same whole-day widening as GetAllReplaceDetailRecordsByMonth, applied to the master
        ' view, also sorted newest first.
        Dim lDateFrom As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim lDateTo As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        lsSQL = "SELECT * FROM TTMasterReplaceView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo " & _
                "ORDER BY TTDate DESC "
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lcmd.Parameters.AddWithValue("@DateFrom", lDateFrom)
        lcmd.Parameters.AddWithValue("@DateTo", lDateTo)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ldadp.Fill(lds, "RECORDS")
        Return lds.Tables(0)
    End Function
    Public Function GetTTDetail(ByVal MasterCode As String) As DataTable
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim ldadp As SqlClient.SqlDataAdapter
        Dim lds As DataSet
        ' Lines come back in SeqNo order, which is the order in which INSERT2TTDetail was given
        ' them.
        lsSQL = "SELECT * FROM TTDetailReplace WHERE MasterCode = @MasterCode ORDER BY SeqNo"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lcmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        lds = New DataSet
        ldadp.Fill(lds, "DETAIL")
        Return lds.Tables(0)
    End Function
    ''' <summary>
    ''' Finds the customer record named exactly "CASH". Returns 0 when there is none and the first
    ''' row's ID when there are several.
    ''' </summary>
    Public Function GetCashID() As Integer
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim lCustomerID As Integer
        Dim lds As DataSet
        Dim ldadp As SqlClient.SqlDataAdapter
        lsSQL = "SELECT ID FROM Customer WHERE Name = @Name"
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lds = New DataSet
        ldadp = New SqlClient.SqlDataAdapter(lcmd)
        ' The parameter is added after the adapter is built. This still works because the adapter
        ' holds the same command object, and Fill runs it only later.
        lcmd.Parameters.AddWithValue("@Name", "CASH")
        ldadp.Fill(lds, "RECORDS")
        If lds.Tables(0).Rows.Count = 0 Then
            GetCashID = 0
        Else
            GetCashID = lds.Tables(0).Rows(0)("ID")
        End If
    End Function
    ''' <summary>
    ''' Inserts one detail line tied to its master by MasterCode. No return type is declared, so the
    ''' True or False result comes back as Object.
    ''' </summary>
    Public Function INSERT2TTDetail _
            (ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, _
             ByVal ItemName As String, ByVal ItemDesc As String, ByVal ItemCategory As String, ByVal ItemCategoryID As Integer, _
             ByVal ItemSerialNo As String, ByVal UnitPrice As Decimal, ByVal Quantity As Double, _
             ByVal UOM As String, ByVal Discount As Decimal, ByVal SubTotal As Decimal, _
             ByVal Point As Integer, ByVal Commision As Decimal, ByVal Profit As Decimal, ByVal WarrantyMonth As Integer, ByVal ItemBrand As String)
        Dim lsSQL As String
        ' As in INSERT2TTMaster, the SQL text is set through CommandText after the command is
        ' constructed.
        Dim lCmd As New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        Dim lCnt As Integer
        lsSQL = "INSERT INTO TTDetailReplace(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, " & _
                "ItemCategoryID, ItemSerialNo,UnitPrice, Quantity, " & _
                "UOM, Discount, SubTotal, Point, Commision, Profit, WarrantyMonth, ItemBrand" & _
                ") VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, @ItemDesc, @ItemCategory, " & _
                "@ItemCategoryID, @ItemSerialNo,@UnitPrice, @Quantity, " & _
                "@UOM, @Discount, @SubTotal, @Point, @Commision, @Profit, @WarrantyMonth, @ItemBrand" & _
                ") "
        lCmd.CommandText = lsSQL
        lCmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        lCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        lCmd.Parameters.AddWithValue("@ItemID", ItemID)
        lCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        lCmd.Parameters.AddWithValue("@ItemName", ItemName)
        lCmd.Parameters.AddWithValue("@ItemDesc", ItemDesc)
        lCmd.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        lCmd.Parameters.AddWithValue("@ItemCategoryID", ItemCategoryID)
        lCmd.Parameters.AddWithValue("@ItemSerialNo", ItemSerialNo)
        lCmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        ' Quantity is a Double here, while ReturnItemToStock reads it back into an Integer, so
        ' fractional quantities are rounded on that path.
        lCmd.Parameters.AddWithValue("@Quantity", Quantity)
        lCmd.Parameters.AddWithValue("@UOM", UOM)
        lCmd.Parameters.AddWithValue("@Discount", Discount)
        lCmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        lCmd.Parameters.AddWithValue("@Point", Point)
        lCmd.Parameters.AddWithValue("@Commision", Commision)
        lCmd.Parameters.AddWithValue("@Profit", Profit)
        lCmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        lCmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)
        lCnt = lCmd.ExecuteNonQuery
        If lCnt > 0 Then
            INSERT2TTDetail = True
        Else
            INSERT2TTDetail = False
        End If
    End Function
    ''' <summary>
    ''' Removes all detail lines of a master code in one statement. Zero matches is not an error,
    ''' and nothing is returned to say how many rows were deleted.
    ''' </summary>
    Public Sub DELETE2TTDetail(ByVal MasterCode As String)
        Dim lsSQL As String
        Dim lCmd As SqlClient.SqlCommand
        lsSQL = "DELETE FROM TTDetailReplace WHERE MasterCode = @MasterCode"
        lCmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        lCmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Commission is a percentage of profit. For example, a profit of 200 with a rate of 5 gives
    ''' 200 * 5 / 100 = 10.
    ''' </summary>
    Public Function CalculateCommision(ByVal Profit As Double, ByVal SalesPersonID As Integer) As Double
        Dim lCommisionPercent As Double
        Dim lobjSalesPerson As New clsSalesPerson
        ' The rate is looked up even when the profit turns out to be non-positive.
        lCommisionPercent = lobjSalesPerson.GetSalesPersonCommision(SalesPersonID, 0)
        ' Zero or negative profit always yields 0 commission, never a negative one.
        If Profit <= 0 Then
            Return 0
        Else
            Return (Profit) * (lCommisionPercent / 100)
        End If
    End Function
    ''' <summary>
    ''' SellingPrice is treated as the line total, not a unit price. For example, selling 150 for 3
    ''' units costing 40 each gives 150 - 3 * 40 = 30.
    ''' </summary>
    Public Function CalculateProfit(ByVal SellingPrice As Double, ByVal Qty As Integer, ByVal ItemID As Integer) As Double
        Dim lobjItem As New clsItem
        Dim ldt As New DataTable
        ldt = lobjItem.GetItemDetail(ItemID)
        ' Rows(0) throws if GetItemDetail returns no row for the item. The cost used is the item's
        ' current UnitCost, not a cost stored on the bill.
        Dim lUnitCost As Double = ldt.Rows(0)("UnitCost")
        Dim lTotalCost As Double
        ' The result can be negative. CalculateCommision turns a negative profit into zero
        ' commission.
        lTotalCost = lUnitCost * Qty
        CalculateProfit = SellingPrice - lTotalCost
    End Function
    ''' <summary>
    ''' Marks a bill as cancelled and records who cancelled it and when. The method then loads the
    ''' bill's master and detail data through this class's own read methods.
    ''' </summary>
    Public Function CancelBill(ByVal MasterCode As String) As Boolean
        Dim lsSQL As String
        Dim lcmd As SqlClient.SqlCommand
        Dim lCnt As Integer
        Dim lCustomerID As Integer
        Dim lNetAmount As Double
        Dim lUsedCreditAmount As Double
        Dim ldtTTDetail, ldtMaster As DataTable
        Dim lobjClsMember As clsMemberFunc
        Dim lobjSales As clsSales
        Dim lobjItem As clsItem

        ' Cancellation is a flag on the master row. No rows are deleted from either table.
        lsSQL = "UPDATE TTMasterReplace SET Cancelled = 1, CancellBy = @CancellBy, CCDate = @CCDate WHERE MasterCode = @MasterCode "
        lcmd = New SqlClient.SqlCommand(lsSQL, gCnnPCE)
        lcmd.Parameters.AddWithValue("@CancellBy", moPublicValue.CurrUserName)
        ' The timestamp comes from the local machine clock (Now), not from the database server.
        lcmd.Parameters.AddWithValue("@CCDate", Now)
        lcmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        lCnt = lcmd.ExecuteNonQuery
        ' An unknown MasterCode changes nothing and returns False before any other object is
        ' created.
        If lCnt = 0 Then
            Return False
        End If

        lobjClsMember = New clsMemberFunc
        lobjSales = New clsSales
        lobjItem = New clsItem

        ldtMaster = New DataTable
        ldtTTDetail = New DataTable
        ldtMaster = Me.GetMasterDetailByMasterCode(MasterCode)
        ldtTTDetail = Me.GetTTDetail(MasterCode)
        lCustomerID = ldtMaster.Rows(0)("CustomerID")
        lNetAmount = ldtMaster.Rows(0)("NetAmount")
        ' The cancel flag is already committed when these reads run. An empty master table
        ' makes Rows(0) throw after the bill is marked cancelled.
        lUsedCreditAmount = ldtMaster.Rows(0)("UsedCreditAmount")
        ' The result depends only on whether the cancel update matched a row.
        Return True


    End Function

End Class
