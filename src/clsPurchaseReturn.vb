' Stores purchase-return bills as a master row in TTMasterPurchaseReturn plus line rows in
' TTDetailPurchaseReturn, linked by MasterCode, and reads them back through
' TTMasterPurchaseReturnView and the detail table. All commands run on the shared gCnnPCE
' connection. Writes use ExecuteNonQuery, which needs that connection open, and report whether any
' row was affected. Detail inserts, deletes and lookups are keyed on MasterCode, while master
' updates target the numeric ID. Cancelling only flags the master row and stamps who did it and
' when; the detail rows stay in place.
Imports System.Data.SqlClient

Public Class clsPurchaseReturn
    ''' <summary>
    ''' BranchID is not a parameter: it is taken from moPublicValue.CurrBrandID at call time, so the
    ''' bill is filed under whatever branch is current then. Cancelled, EEDate and EditBy are not
    ''' set here and are left to the table.
    ''' </summary>
    Public Function INSERT2TTMaster(ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, ByVal TotalAmount As Decimal, ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, ByVal ItemCount As Integer, ByVal Remarks As String, ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, ByVal OrderNo As String, ByVal CourierNo As String, ByVal TTDate As Date, ByVal CreatedBy As String, ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal PaymentInfo As String, ByVal Term As String, ByVal CourierCompany As String, ByVal ContactName As String, ByVal ContactNo As String) As Boolean
        Dim cmd As SqlCommand
        Dim StrSql As String
        cmd = New SqlCommand(StrSql, gCnnPCE)

        ' The 27 columns map to the 27 placeholders in the same order, so a column added to one
        ' list must be added to the other and bound below. The pieces join without a space after
        ' the comma, which SQL accepts.
        StrSql = "INSERT INTO TTMasterPurchaseReturn(Category, MasterCode, CustomerID, UseCreditYeNo, UsedCreditAmount, TotalAmount, DiscountAmount, NetAmount, Deposit," & _
        "ReceivedAmount, ChangeAmount, ItemCount, Remarks, SalesPerson, OfficeUse, OrderNo, CourierNo, TTDate, CreatedBy, PaymentMethod, ChequeNo, PaymentInfo, Term, BranchID, CourierCompany, ContactName, ContactNo "
        StrSql = StrSql & ") VALUES ( @Category, @MasterCode, @CustomerID, @UseCreditYeNo, @UsedCreditAmount, @TotalAmount, @DiscountAmount, @NetAmount, @Deposit," & _
     "@ReceivedAmount, @ChangeAmount, @ItemCount, @Remarks, @SalesPerson, @OfficeUse, @OrderNo, @CourierNo, @TTDate, @CreatedBy, @PaymentMethod, @ChequeNo, @PaymentInfo, @Term, @BranchID, @CourierCompany, @ContactName, @ContactNo ) "
        cmd.CommandText = StrSql
        cmd.Parameters.AddWithValue("@Category", Category)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        cmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        cmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        cmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        cmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        cmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        cmd.Parameters.AddWithValue("@Deposit", Deposit)
        cmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        cmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        cmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        cmd.Parameters.AddWithValue("@Remarks", Remarks)
        cmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        cmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        cmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        cmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        cmd.Parameters.AddWithValue("@TTDate", TTDate)
        cmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        cmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        cmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        cmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        cmd.Parameters.AddWithValue("@Term", Term)
        cmd.Parameters.AddWithValue("@BranchID", moPublicValue.CurrBrandID)
        cmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        cmd.Parameters.AddWithValue("@ContactName", ContactName)
        cmd.Parameters.AddWithValue("@ContactNo", ContactNo)

        ' A failing insert raises a SqlException rather than returning False.
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Rewrites every listed column of the row with this ID, including TTDate and CreatedBy, so the
    ''' caller passes the existing values to keep them. BranchID and the cancel columns are left
    ''' untouched, and EEDate and EditBy record the edit.
    ''' </summary>
    Public Function UPDATE2TTMaster(ByVal ID As Integer, ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, ByVal TotalAmount As Decimal, ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, ByVal ItemCount As Integer, ByVal Remarks As String, ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, ByVal OrderNo As String, ByVal CourierNo As String, ByVal TTDate As Date, ByVal CreatedBy As String, ByVal EEDate As Date, ByVal EditBy As String, ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal PaymentInfo As String, ByVal Term As String, ByVal CourierCompany As String, ByVal ContactName As String, ByVal ContactNo As String)
        Dim cmd As SqlCommand
        Dim StrSql As String
        cmd = New SqlCommand(StrSql, gCnnPCE)

        ' ID is appended into the WHERE text as an integer, e.g. ID 12 gives WHERE ID = 12. The
        ' other values are bound by name below.
        StrSql = "UPDATE TTMasterPurchaseReturn SET Category= @Category, MasterCode= @MasterCode, CustomerID= @CustomerID, UseCreditYeNo= @UseCreditYeNo," & _
        "UsedCreditAmount= @UsedCreditAmount, TotalAmount= @TotalAmount, DiscountAmount= @DiscountAmount, NetAmount= @NetAmount, Deposit= @Deposit," & _
        "ReceivedAmount= @ReceivedAmount, ChangeAmount= @ChangeAmount, ItemCount= @ItemCount, Remarks= @Remarks, SalesPerson= @SalesPerson," & _
        "OfficeUse= @OfficeUse, OrderNo= @OrderNo, CourierNo= @CourierNo, TTDate= @TTDate, CreatedBy= @CreatedBy," & _
        "EEDate= @EEDate, EditBy= @EditBy, PaymentMethod= @PaymentMethod, ChequeNo= @ChequeNo, PaymentInfo= @PaymentInfo, Term = @Term, CourierCompany = @CourierCompany, ContactName = @ContactName, ContactNo = @ContactNo" & " WHERE ID = " & ID
        cmd.CommandText = StrSql
        cmd.Parameters.AddWithValue("@ID", ID)
        cmd.Parameters.AddWithValue("@Category", Category)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        cmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        cmd.Parameters.AddWithValue("@UseCreditYeNo", UseCreditYeNo)
        cmd.Parameters.AddWithValue("@UsedCreditAmount", UsedCreditAmount)
        cmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
        cmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        cmd.Parameters.AddWithValue("@NetAmount", NetAmount)
        cmd.Parameters.AddWithValue("@Deposit", Deposit)
        cmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        cmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        cmd.Parameters.AddWithValue("@ItemCount", ItemCount)
        cmd.Parameters.AddWithValue("@Remarks", Remarks)
        cmd.Parameters.AddWithValue("@SalesPerson", SalesPerson)
        cmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        cmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        cmd.Parameters.AddWithValue("@CourierNo", CourierNo)
        cmd.Parameters.AddWithValue("@TTDate", TTDate)
        cmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        cmd.Parameters.AddWithValue("@EEDate", EEDate)
        cmd.Parameters.AddWithValue("@EditBy", EditBy)
        cmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        cmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        cmd.Parameters.AddWithValue("@PaymentInfo", PaymentInfo)
        cmd.Parameters.AddWithValue("@Term", Term)
        cmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        cmd.Parameters.AddWithValue("@ContactName", ContactName)
        cmd.Parameters.AddWithValue("@ContactNo", ContactNo)

        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads through the view rather than the base table. An unknown MasterCode gives zero rows,
    ''' and a repeated one gives more than one row.
    ''' </summary>
    Public Function GetMasterDetailByMasterCode(ByVal MasterCode As String) As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet

        StrSql = "SELECT * FROM TTMasterPurchaseReturnView WHERE MasterCode = @MasterCode"

        cmd = New SqlCommand(StrSql, gCnnPCE)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        sda.Fill(ds, "MASTER")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Adds one line under MasterCode. SeqNo is stored exactly as given and fixes the order in
    ''' which GetTTDetail returns lines, so callers number the lines themselves.
    ''' </summary>
    Public Function INSERT2TTDetail(ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemDesc As String, ByVal ItemCategory As String, ByVal ItemCategoryID As Integer, ByVal ItemSerialNo As String, ByVal UnitPrice As Decimal, ByVal Quantity As Double, ByVal UOM As String, ByVal Discount As Decimal, ByVal SubTotal As Decimal, ByVal Point As Integer, ByVal Commision As Decimal, ByVal Profit As Decimal, ByVal WarrantyMonth As Integer, ByVal ItemBrand As String)
        Dim cmd As SqlCommand
        Dim StrSql As String
        cmd = New SqlCommand(StrSql, gCnnPCE)

        ' The 19 columns map to the 19 placeholders in the same order. Column names, including
        ' Commision, must match the table exactly.
        StrSql = "INSERT INTO TTDetailPurchaseReturn(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, ItemCategoryID, ItemSerialNo," & _
        "UnitPrice, Quantity, UOM, Discount, SubTotal, Point, Commision, Profit, WarrantyMonth, ItemBrand"
        StrSql = StrSql & ") VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, @ItemDesc, @ItemCategory, @ItemCategoryID, @ItemSerialNo," & _
     "@UnitPrice, @Quantity, @UOM, @Discount, @SubTotal, @Point, @Commision, @Profit, @WarrantyMonth, @ItemBrand) "
        cmd.CommandText = StrSql
        cmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        cmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        cmd.Parameters.AddWithValue("@ItemName", ItemName)
        cmd.Parameters.AddWithValue("@ItemDesc", ItemDesc)
        cmd.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        cmd.Parameters.AddWithValue("@ItemCategoryID", ItemCategoryID)
        cmd.Parameters.AddWithValue("@ItemSerialNo", ItemSerialNo)
        cmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        cmd.Parameters.AddWithValue("@Quantity", Quantity)
        cmd.Parameters.AddWithValue("@UOM", UOM)
        cmd.Parameters.AddWithValue("@Discount", Discount)
        cmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        cmd.Parameters.AddWithValue("@Point", Point)
        cmd.Parameters.AddWithValue("@Commision", Commision)
        cmd.Parameters.AddWithValue("@Profit", Profit)
        cmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        cmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Removes every detail line for the bill in one statement and reports nothing; finding no rows
    ''' is not an error. To replace a bill's lines, call this first and then INSERT2TTDetail for
    ''' each line; otherwise the old and new lines would both remain under the same MasterCode.
    ''' </summary>
    Public Sub DELETE2TTDetail(ByVal MasterCode As String)
        Dim cmd As SqlCommand, StrSql As String
        StrSql = "DELETE FROM TTDetailPurchaseReturn WHERE MasterCode = @MasterCode"
        cmd = New SqlCommand(StrSql, gCnnPCE)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Flags every master row with this MasterCode, stamping moPublicValue.CurrUserName and the
    ''' local time from Now. Detail rows are not changed. Returns False when no row matched.
    ''' </summary>
    Public Function CancelBill(ByVal MasterCode As String) As Boolean
        Dim cmd As SqlCommand, StrSql As String
        StrSql = "UPDATE TTMasterPurchaseReturn SET Cancelled = 1, CancellBy = @CancellBy, CCDate = @CCDate WHERE MasterCode = @MasterCode "
        cmd = New SqlCommand(StrSql, gCnnPCE)
        cmd.Parameters.AddWithValue("@CancellBy", moPublicValue.CurrUserName)
        cmd.Parameters.AddWithValue("@CCDate", Now)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        If cmd.ExecuteNonQuery = 0 Then

            Return False
        Else
            Dim memberfunc As New clsMemberFunc
            Dim sales As New clsSales
            Dim item As New clsItem
            Dim CustomerID As Integer
            Dim TotalAmount As Double
            Dim dtmaster As New DataTable
            Dim dtdetail As New DataTable
            ' These reads run only after the flag is written. If the view returns no row for this
            ' code, Rows(0) throws, so the method raises an exception even though the update has
            ' already been saved.
            dtmaster = GetMasterDetailByMasterCode(MasterCode)
            dtdetail = GetTTDetail(MasterCode)
            CustomerID = dtmaster.Rows(0)("CustomerID")
            TotalAmount = dtmaster.Rows(0)("NetAmount")
            Dim UsedCreditAmount As Double = dtmaster.Rows(0)("UsedCreditAmount")

            Return True
        End If
    End Function

    ''' <summary>
    ''' No Cancelled filter is applied, so cancelled bills are included; rows come oldest TTDate
    ''' first.
    ''' </summary>
    Public Function GetAllMasterDetail() As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet

        StrSql = "SELECT * FROM TTMasterPurchaseReturnView ORDER BY TTDate"

        cmd = New SqlCommand(StrSql, gCnnPCE)

        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        sda.Fill(ds, "MASTER")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Widens the range to whole days: DateFrom 14:30 becomes 00:00:00 of that day, and DateTo
    ''' 09:00 becomes 23:59:59 of its day. A TTDate with fractional seconds past 23:59:59 on the
    ''' last day falls outside the range, and DateFrom later than DateTo gives zero rows. Cancelled
    ''' bills are included, newest first.
    ''' </summary>
    Public Function GetAllMasteDetail_Month(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet
        Dim DTDateFrom As DateTime = New DateTime(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DTDateTo As DateTime = New DateTime(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        StrSql = "SELECT * FROM TTMasterPurchaseReturnView " & _
        "WHERE TTDate >= @DateFrom AND TTDate <= @DateTo " & _
        "ORDER BY TTDate DESC "
        cmd = New SqlCommand(StrSql, gCnnPCE)
        cmd.Parameters.AddWithValue("@DateFrom", DTDateFrom)
        cmd.Parameters.AddWithValue("@DateTo", DTDateTo)

        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        sda.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function

    Public Function GetTTDetail(ByVal MasterCode As String) As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet

        ' Lines come back in SeqNo order as given to INSERT2TTDetail; an unknown MasterCode gives
        ' zero rows.
        StrSql = "SELECT * FROM TTDetailPurchaseReturn WHERE MasterCode = @MasterCode ORDER BY SeqNo"

        cmd = New SqlCommand(StrSql, gCnnPCE)
        cmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        sda.Fill(ds, "DETAIL")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Finds the customer named CASH, compared under the database collation. Returns 0 when there
    ''' is none. With several matches it takes the first row, and without ORDER BY which row comes
    ''' first is not fixed.
    ''' </summary>
    Public Function GetCashID() As Integer
        Dim StrSql As String, cmd As SqlCommand
        Dim sda As SqlDataAdapter, ds As DataSet
        StrSql = "SELECT ID FROM Customer WHERE Name = @Name"
        cmd = New SqlCommand(StrSql, gCnnPCE)
        ds = New DataSet
        sda = New SqlDataAdapter(cmd)
        ' The parameter is added after the adapter is built, which works because the adapter holds
        ' this same command object and reads its parameters only when Fill runs.
        cmd.Parameters.AddWithValue("@Name", "CASH")
        sda.Fill(ds, "RECORDS")

        If ds.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Return ds.Tables(0).Rows(0)("ID")
        End If

    End Function

End Class
