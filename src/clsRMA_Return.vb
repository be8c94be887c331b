' Reads and writes return records kept in a master table (TTMasterReturn) and a detail table
' (TTDetailReturn), plus their views, through the shared connection gCnnPCE. A return is stored as
' one master row keyed by MasterCode, with detail rows that carry the same MasterCode and a SeqNo;
' the detail lookups and CancelBill find the lines through that code. Detail-row actions close a
' case or push a line's quantity and serial numbers back into stock through clsItem. Commands run
' with ExecuteNonQuery or ExecuteScalar need gCnnPCE already open, while the adapter Fill calls
' open and close it themselves when it is closed.
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' The class has no fields: every method builds its own SqlCommand on gCnnPCE, so an instance
''' carries no state between calls and can be created wherever it is needed.
''' </summary>
Public Class clsRMA_Return


#Region "RMA"
    ''' <summary>
    ''' Marks one detail row closed by setting Status to 1; returns True when at least one row
    ''' changed and False when no row has that ID.
    ''' </summary>
    Public Function CloseCase(ByVal ID As Integer) As Boolean
        Dim sSQL As String = "UPDATE TTDetailReturn SET Status = 1 WHERE ID = @ID"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@ID", ID)
        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Puts one detail line back into stock. It reads the line, passes its ItemID and Quantity to
    ''' clsItem, rolls back each listed serial number, and only then sets ReturnToStock to 1.
    ''' </summary>
    Public Function ReturnItemToStock(ByVal ID As Integer) As Boolean
        Dim sSQL As String = "SELECT * FROM TTDetailReturn WHERE ID = @ID"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@ID", ID)
        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "RECORDS")
        ' Rows(0) assumes the ID exists; an unknown ID leaves the table empty and this line throws
        ' before any stock is touched.
        Dim ItemID As Integer = oSet.Tables(0).Rows(0)("ItemID")
        ' The comma-separated serial list is read from the ItemDesc column, not from ItemSerialNo,
        ' so whatever that column holds is what gets rolled back.
        Dim ItemSerialNo As String = oSet.Tables(0).Rows(0)("ItemDesc")
        Dim Qty As Integer = oSet.Tables(0).Rows(0)("Quantity")

        Dim oItm As New clsItem
        oItm.UpdateItemStockBalance(ItemID, Qty)
        'Update Serial No
        If ItemSerialNo <> "" Then
            ' For example, "A1,B2" splits into two entries, and each one is passed separately to
            ' UPDATE_ITEM_SERIALNO_ROLLBACKNULL with the same ItemID.
            Dim strSerialNo() As String = ItemSerialNo.Split(",")
            For i As Integer = 0 To strSerialNo.Length - 1
                oItm.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(ItemID, strSerialNo(i))
            Next
        End If

        'Update TTDetailReturn
        sSQL = "UPDATE TTDetailReturn SET ReturnToStock = 1 WHERE ID = @ID"
        ' The same command object is reused, so the @ID parameter added above still applies and
        ' only the text needs to change.
        oCmd.CommandText = sSQL
        ' The flag is written last, so if a stock or serial call throws, the row is not marked as
        ' returned. When no row is updated, the function keeps its default value of False.
        If oCmd.ExecuteNonQuery > 0 Then
            ReturnItemToStock = True
        Else

        End If
    End Function


    ''' <summary>
    ''' Returns every row of the detail view with the oldest TTDate first; the table is empty when
    ''' there are none.
    ''' </summary>
    Public Function GetAllReplaceDetailRecords() As DataTable
        Dim sSQL As String = "SELECT * FROM TTDetailReturnView ORDER BY TTDate"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "RECORDS")
        Return oSet.Tables(0)
    End Function

    ''' <summary>
    ''' Filters the detail view by whole days. Both bounds are widened so that both end days are
    ''' included, and the rows come back newest first.
    ''' </summary>
    Public Function GetAllReplaceDetailRecordsByMonth(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        ' Any time of day is dropped. For example, a DateFrom at 14:20 becomes 00:00:00 of that
        ' same day, and a DateTo at 10:30 becomes 23:59:59 of its day.
        Dim _DateFrom As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim _DateTo As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        Dim sSQL As String = "SELECT * FROM TTDetailReturnView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo ORDER BY TTDate DESC"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", _DateFrom)
        oCmd.Parameters.AddWithValue("@DateTo", _DateTo)
        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "RECORDS")
        Return oSet.Tables(0)
    End Function

    ''' <summary>
    ''' Looks up a master's ID from its MasterCode. When no row matches, ExecuteScalar yields
    ''' Nothing, and the implicit conversion turns that into 0.
    ''' </summary>
    Public Function GetTTMasterIDByCode(ByVal Code As String) As Integer
        Dim sSQL As String = "SELECT ID FROM TTMasterReturn WHERE MasterCode = @Code"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Code", Code)
        Return oCmd.ExecuteScalar
    End Function

    ''' <summary>
    ''' Inserts one master return row and returns True when a row was written. Every value comes
    ''' from the arguments except BranchID, which is taken from moPublicValue.CurrBrandID at call
    ''' time.
    ''' </summary>
    Public Function INSERT2TTMaster(ByVal Category As String, ByVal MasterCode As String, _
                                        ByVal CustomerID As Integer, ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, _
                                        ByVal TotalAmount As Decimal, ByVal DiscountAmount As Decimal, _
                                        ByVal NetAmount As Decimal, ByVal Deposit As Decimal, ByVal ReceivedAmount As Decimal, _
                                        ByVal ChangeAmount As Decimal, ByVal ItemCount As Integer, ByVal Remarks As String, _
                                        ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, ByVal OrderNo As String, _
                                        ByVal CourierNo As String, ByVal TTDate As Date, ByVal CreatedBy As String, _
                                        ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal PaymentInfo As String, ByVal Term As String, _
                                        ByVal CourierCompany As String, ByVal ContactName As String, ByVal ContactNo As String) As Boolean

        Dim sSQL As String

        ' The command is created while sSQL is still Nothing; its real text is assigned to
        ' CommandText further down, before any parameter is added.
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)


        sSQL = "INSERT INTO TTMasterReturn(Category, MasterCode, CustomerID, UseCreditYeNo, " & _
        "UsedCreditAmount, TotalAmount, DiscountAmount, NetAmount, Deposit," & _
        "ReceivedAmount, ChangeAmount, ItemCount, Remarks, SalesPerson, OfficeUse," & _
        " OrderNo, CourierNo, TTDate, CreatedBy, PaymentMethod, ChequeNo, PaymentInfo, Term, BranchID, CourierCompany, ContactName, ContactNo ) VALUES " & _
        "( @Category, @MasterCode, @CustomerID, @UseCreditYeNo, " & _
        "@UsedCreditAmount, @TotalAmount, @DiscountAmount, @NetAmount, @Deposit," & _
        "@ReceivedAmount, @ChangeAmount, @ItemCount, @Remarks, @SalesPerson, @OfficeUse," & _
        " @OrderNo, @CourierNo, @TTDate, @CreatedBy, @PaymentMethod, @ChequeNo, @PaymentInfo, @Term, @BranchID, @CourierCompany, @ContactName, @ContactNo ) "

        oCmd.CommandText = sSQL
        ' AddWithValue infers each SQL type from the .NET type of the argument, so the Decimal,
        ' Integer, Date and String parameters are sent as those types.
        oCmd.Parameters.AddWithValue("@Category", Category)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        oCmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        oCmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        oCmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        oCmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        oCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        oCmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        oCmd.Parameters.AddWithValue("@Deposit", Deposit)
        oCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        oCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        oCmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        oCmd.Parameters.AddWithValue("@Remarks", Remarks)
        oCmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        oCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        oCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        oCmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        oCmd.Parameters.AddWithValue("@TTDate", TTDate)
        oCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        oCmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        oCmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        oCmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        oCmd.Parameters.AddWithValue("@Term", Term)
        oCmd.Parameters.AddWithValue("@BranchID", moPublicValue.CurrBrandID)
        oCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        oCmd.Parameters.AddWithValue("@ContactName", ContactName)
        oCmd.Parameters.AddWithValue("@ContactNo", ContactNo)

        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the master row with the given ID and returns True when a
    ''' row changed. BranchID and the cancel fields are not touched. The function declares no return
    ''' type, so callers receive the Boolean as an Object.
    ''' </summary>
    Public Function UPDATE2TTMaster(ByVal ID As Integer, ByVal Category As String, ByVal MasterCode As String, _
                                            ByVal CustomerID As Integer, ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, _
                                            ByVal TotalAmount As Decimal, ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, ByVal ReceivedAmount As Decimal, _
                                            ByVal ChangeAmount As Decimal, ByVal ItemCount As Integer, ByVal Remarks As String, _
                                            ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, ByVal OrderNo As String, _
                                            ByVal CourierNo As String, ByVal TTDate As Date, ByVal CreatedBy As String, ByVal EEDate As Date, ByVal EditBy As String, _
                                            ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal PaymentInfo As String, ByVal Term As String, ByVal CourierCompany As String, ByVal ContactName As String, ByVal ContactNo As String)
        Dim sSQL As String

        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)

        sSQL = "UPDATE TTMasterReturn SET Category= @Category, MasterCode= @MasterCode, CustomerID= @CustomerID, UseCreditYeNo= @UseCreditYeNo," & _
    "UsedCreditAmount= @UsedCreditAmount, TotalAmount= @TotalAmount, DiscountAmount= @DiscountAmount, NetAmount= @NetAmount, Deposit= @Deposit," & _
    "ReceivedAmount= @ReceivedAmount, ChangeAmount= @ChangeAmount, ItemCount= @ItemCount, Remarks= @Remarks, SalesPerson= @SalesPerson," & _
    "OfficeUse= @OfficeUse, OrderNo= @OrderNo, CourierNo= @CourierNo, TTDate= @TTDate, CreatedBy= @CreatedBy," & _
       "EEDate= @EEDate, EditBy= @EditBy, PaymentMethod= @PaymentMethod, ChequeNo= @ChequeNo, PaymentInfo= @PaymentInfo, Term = @Term, CourierCompany = @CourierCompany, ContactName = @ContactName, ContactNo = @ContactNo WHERE ID = @ID"

        oCmd.CommandText = sSQL
        ' SqlClient binds parameters by name, so adding @ID first, ahead of the SET values, does
        ' not affect how they map.
        oCmd.Parameters.AddWithValue("@ID", ID)
        oCmd.Parameters.AddWithValue("@Category", Category)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        oCmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        oCmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        oCmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        oCmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        oCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        oCmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        oCmd.Parameters.AddWithValue("@Deposit", Deposit)
        oCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        oCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        oCmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        oCmd.Parameters.AddWithValue("@Remarks", Remarks)
        oCmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        oCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        oCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        oCmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        oCmd.Parameters.AddWithValue("@TTDate", TTDate)
        oCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)

        oCmd.Parameters.AddWithValue("@EEDate", EEDate)
        oCmd.Parameters.AddWithValue("@EditBy", EditBy)
        oCmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        oCmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        oCmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        oCmd.Parameters.AddWithValue("@Term", Term)
        oCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        oCmd.Parameters.AddWithValue("@ContactName", ContactName)
        oCmd.Parameters.AddWithValue("@ContactNo", ContactNo)

        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the master view rows for one MasterCode; the table is empty when the code is
    ''' unknown, and callers that read Rows(0) rely on it existing.
    ''' </summary>
    Public Function GetMasterDetailByMasterCode(ByVal MasterCode As String) As DataTable

        Dim sSQL As String = "SELECT * FROM TTMasterReturnView WHERE MasterCode = @MasterCode"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "MASTER")
        Return oSet.Tables(0)

    End Function

    ''' <summary>
    ''' Returns every master view row with the oldest TTDate first.
    ''' </summary>
    Public Function GetAllMasterDetail() As DataTable
        Dim sSQL As String = "SELECT * FROM TTMasterReturnView ORDER BY TTDate"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "MASTER")
        Return oSet.Tables(0)
    End Function

    ''' <summary>
    ''' Same whole-day widening as the detail version: DateFrom is moved to 00:00:00 and DateTo to
    ''' 23:59:59, and the result is sorted newest first.
    ''' </summary>
    Public Function GetAllMasteDetail_Month(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim _DateFrom As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim _DateTo As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim sSQL As String = "SELECT * FROM TTMasterReturnView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo ORDER BY TTDate DESC "
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", _DateFrom)
        oCmd.Parameters.AddWithValue("@DateTo", _DateTo)
        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "RECORDS")
        Return oSet.Tables(0)
    End Function

    'TTDetail 
    Public Function GetTTDetail(ByVal MasterCode As String) As DataTable
        ' The lines of one return, in SeqNo order, which is the order in which INSERT2TTDetail
        ' callers numbered them.
        Dim sSQL As String = "SELECT * FROM TTDetailReturn WHERE MasterCode = @MasterCode ORDER BY SeqNo"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        Dim oAdapter As New SqlDataAdapter(oCmd)
        Dim oSet As New DataSet
        oAdapter.Fill(oSet, "DETAIL")
        Return oSet.Tables(0)
    End Function

    ''' <summary>
    ''' Finds the customer whose Name is exactly "CASH". It returns 0 when there is none and the
    ''' first row's ID when there are several.
    ''' </summary>
    Public Function GetCashID() As Integer
        Dim sSQL As String = "SELECT ID FROM Customer WHERE Name = @Name"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        Dim oDS As New DataSet
        Dim oAdapter As New SqlDataAdapter(oCmd)
        oCmd.Parameters.AddWithValue("@Name", "CASH")
        oAdapter.Fill(oDS, "RECORDS")
        If oDS.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Return oDS.Tables(0).Rows(0)("ID")
        End If
    End Function

    ''' <summary>
    ''' Inserts one detail line under a MasterCode. Quantity is a Double here, while
    ''' ReturnItemToStock later reads it into an Integer. Like UPDATE2TTMaster, the function
    ''' declares no return type, so its Boolean comes back as an Object.
    ''' </summary>
    Public Function INSERT2TTDetail(ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, _
                                         ByVal ItemName As String, ByVal ItemDesc As String, ByVal ItemCategory As String, _
                                         ByVal ItemCategoryID As Integer, ByVal ItemSerialNo As String, ByVal UnitPrice As Decimal, _
                                         ByVal Quantity As Double, ByVal UOM As String, ByVal Discount As Decimal, _
                                         ByVal SubTotal As Decimal, ByVal Point As Integer, ByVal Commision As Decimal, ByVal Profit As Decimal, ByVal WarrantyMonth As Integer, ByVal ItemBrand As String)
        Dim sSQL As String
        ' As in the master insert, the text is set after construction through CommandText.
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)

        sSQL = "INSERT INTO TTDetailReturn(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, ItemCategoryID, ItemSerialNo," & _
        "UnitPrice, Quantity, UOM, Discount, SubTotal, Point, Commision, Profit, WarrantyMonth, ItemBrand) VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, " & _
        "@ItemDesc, @ItemCategory, @ItemCategoryID, @ItemSerialNo,@UnitPrice, @Quantity, @UOM, @Discount, @SubTotal, @Point, @Commision, @Profit, @WarrantyMonth, @ItemBrand) "

        oCmd.CommandText = sSQL
        oCmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        oCmd.Parameters.AddWithValue("@ItemID", ItemID)
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        oCmd.Parameters.AddWithValue("@ItemName", ItemName)
        oCmd.Parameters.AddWithValue("@ItemDesc", ItemDesc)
        oCmd.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        oCmd.Parameters.AddWithValue("@ItemCategoryID", ItemCategoryID)
        oCmd.Parameters.AddWithValue("@ItemSerialNo", ItemSerialNo)
        oCmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        oCmd.Parameters.AddWithValue("@Quantity", Quantity)
        oCmd.Parameters.AddWithValue("@UOM", UOM)
        oCmd.Parameters.AddWithValue("@Discount", Discount)
        oCmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        oCmd.Parameters.AddWithValue("@Point", Point)
        oCmd.Parameters.AddWithValue("@Commision", Commision)
        oCmd.Parameters.AddWithValue("@Profit", Profit)
        oCmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        oCmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)

        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Removes every detail line of a MasterCode in one statement. Nothing is returned, so the
    ''' caller cannot tell whether any lines existed.
    ''' </summary>
    Public Sub DELETE2TTDetail(ByVal MasterCode As String)
        Dim sSQL As String = "DELETE FROM TTDetailReturn WHERE MasterCode = @MasterCode"
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        oCmd.ExecuteNonQuery()
    End Sub

    'End TTDetail


    Public Function CalculateCommision(ByVal Profit As Double, _
                                             ByVal SalesPersonID As Integer) As Double
        ' The percentage is read before the profit check, so the sales-person lookup runs even
        ' when the result will be 0.
        Dim oSalesPerson As New clsSalesPerson
        Dim CommisionPercent As Double = oSalesPerson.GetSalesPersonCommision(SalesPersonID, 0)
        ' A loss or break-even gives no commission. For example, a profit of -50 returns 0, and a
        ' profit of 200 at 5 percent returns 200 * 0.05 = 10.
        If Profit <= 0 Then Return 0

        Return Profit * (CommisionPercent / 100)
    End Function


    ''' <summary>
    ''' SellingPrice is treated as the line total, because only the cost is multiplied by Qty. For
    ''' example, a price of 500 for 2 units with a UnitCost of 150 gives 500 - 300 = 200. A negative
    ''' result is possible, and CalculateCommision then returns 0.
    ''' </summary>
    Public Function CalculateProfit(ByVal SellingPrice As Double, _
                                         ByVal Qty As Integer, _
                                         ByVal ItemID As Integer) As Double
        Dim oItm As New clsItem
        Dim tblItemDetail As New DataTable
        Dim ItmCost As Double
        Dim Cost As Double
        tblItemDetail = oItm.GetItemDetail(ItemID)
        ' This assumes GetItemDetail returns at least one row for the ItemID; if it does not,
        ' Rows(0) throws.
        ItmCost = tblItemDetail.Rows(0)("UnitCost")
        Cost = ItmCost * Qty
        Return SellingPrice - Cost
    End Function

    ''' <summary>
    ''' Cancels a return by MasterCode, recording the current user from moPublicValue and the
    ''' current time. It returns False when no master row matches.
    ''' </summary>
    Public Function CancelBill(ByVal MasterCode As String) As Boolean
        Dim sSQL As String = "UPDATE TTMasterReturn SET Cancelled = 1, CancellBy = @CancellBy, CCDate = @CCDate WHERE MasterCode = @MasterCode "
        Dim oCmd As New SqlCommand(sSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@CancellBy", moPublicValue.CurrUserName)
        oCmd.Parameters.AddWithValue("@CCDate", Now)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        ' The early exit also guarantees that the master lookup below finds a row, so reading
        ' Rows(0) there is backed by the successful update.
        If oCmd.ExecuteNonQuery() = 0 Then Return False

        Dim oMem As New clsMemberFunc
        Dim oSls As New clsSales
        Dim oItm As New clsItem
        Dim tblMaster As New DataTable
        Dim tblDetail As New DataTable
        Dim intCustomerID As Integer
        Dim dblNetAmount As Double
        Dim dblNewCreditAmount As Double
        Dim dblUsedCreditAmount As Double


        ' These reads run after the cancel flag is already saved, so an exception from here on
        ' still leaves the bill marked as cancelled.
        tblMaster = GetMasterDetailByMasterCode(MasterCode)
        tblDetail = GetTTDetail(MasterCode)


        ' The customer, net amount and used credit are read from the first master row; none of
        ' them is written back before the method returns True.
        intCustomerID = tblMaster.Rows(0)("CustomerID")
        dblNetAmount = tblMaster.Rows(0)("NetAmount")

        dblUsedCreditAmount = tblMaster.Rows(0)("UsedCreditAmount")

        Return True
    End Function
#End Region


End Class
