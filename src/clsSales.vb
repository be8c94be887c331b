' Reads and writes sales bills in SQL Server: a master row in TTMaster per bill, keyed by
' MasterCode, with its item lines in TTDetail under the same MasterCode. Insert, update, cancel
' and flag methods write rows directly. Read methods fill a DataSet and return its first table,
' filtering by category, date range, item or transfer flags. Every command runs on the shared
' global connection gCnnPCE, and some methods also read globals such as CurrUserName and
' CurrBrandID. Helpers for commission, push money and profit combine sales-person rates, item cost
' and stock cost with the bill amounts. CancelBill ties these together: it flags the bill, then
' reverses member points, credit and stock.
Imports System.Data.SqlClient

''' <summary>
''' Holds no fields of its own; all state comes from module-level globals. Commands that call
''' ExecuteNonQuery or ExecuteScalar need gCnnPCE to be open already. SqlDataAdapter.Fill opens a
''' closed connection itself and closes it again afterwards.
''' </summary>
Public Class clsSales

    ''' <summary>
    ''' DataTable.Compute sums SubTotal over the in-memory rows whose GSTAmount is above zero, with
    ''' no database call. For example, rows (SubTotal 100, GSTAmount 6) and (SubTotal 50, GSTAmount
    ''' 0) give 100 here and 50 from GetT0Amount. The two results cover the T6Amount and T0Amount
    ''' values that INSERT2TTMaster and UPDATE2TTMaster write.
    ''' </summary>
    Public Function GetT6Amount(ByVal dt As DataTable) As Double
        Dim tmp As Object = dt.Compute("Sum(SubTotal)", "GSTAmount > 0 ")
        ' Compute returns DBNull when no row passes the filter. Returning Nothing from a Double
        ' function yields 0, so an empty or all-zero-GST table gives 0.
        If IsDBNull(tmp) Then
            Return Nothing
        Else
            ' The sum is converted to Decimal and then widened back to Double by the return type.
            Return CDec(tmp)
        End If
    End Function

    ''' <summary>
    ''' Counterpart of GetT6Amount that sums SubTotal only over rows whose GSTAmount is exactly
    ''' zero. As there, no matching rows gives 0.
    ''' </summary>
    Public Function GetT0Amount(ByVal dt As DataTable) As Double
        Dim tmp As Object = dt.Compute("Sum(SubTotal)", "GSTAmount = 0 ")
        If IsDBNull(tmp) Then
            Return Nothing
        Else
            Return CDec(tmp)
        End If
    End Function

    ''' <summary>
    ''' Returns ID and Name of sales persons with Status = 1, ordered by name. DISTINCT only removes
    ''' rows identical in both columns. Fill opens and closes the connection on its own when it is
    ''' closed.
    ''' </summary>
    Public Function GetSalesPerson() As DataTable
        Dim strSQL As String = ""
        strSQL = "SELECT DISTINCT ID, Name FROM SalesPerson WHERE Status = 1 ORDER BY Name"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)

        Dim oDs As New DataSet
        Dim oDa As New SqlDataAdapter(oCmd)
        oDa.Fill(oDs, "SALESPERSON")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Sets TransferToSO to 1 for every TTMaster row with this MasterCode. This removes the bill
    ''' from GetAllMasteDetail_Quotation_TransferMode and GetAllTransactionDetail_TransferMode,
    ''' which only list rows where the flag is 0. The function sets no return value, so callers get
    ''' Nothing.
    ''' </summary>
    Public Function UpdateTransferToSO(ByVal MasterCode As String)
        Dim strSQL As String = ""
        strSQL = "UPDATE TTMaster SET TransferToSO = 1 WHERE MasterCode = @MasterCode"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        oCmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' ExecuteScalar reads NetAmount from the first matching row. When no row has this ID it
    ''' returns Nothing, which CDbl turns into 0. A NULL NetAmount comes back as DBNull, which CDbl
    ''' cannot convert.
    ''' </summary>
    Public Function GET_Sales_Amount_ByBillID(ByVal ID As Integer) As Double
        Dim strSQL As String = ""
        strSQL = "SELECT NetAmount FROM TTMaster WHERE ID = " & ID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Return CDbl(oCmd.ExecuteScalar)

    End Function

#Region "Sales"
    ''' <summary>
    ''' Looks up the numeric ID for a bill code. If several rows share the code, ExecuteScalar gives
    ''' the first one returned. If none matches, CInt(Nothing) returns 0, so 0 means not found.
    ''' </summary>
    Public Function GetTTMasterIDByCode(ByVal Code As String) As Integer
        Dim strSQL As String = ""
        strSQL = "SELECT ID FROM TTMaster WHERE MasterCode = @Code"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Code", Code)

        Return CInt(oCmd.ExecuteScalar)
    End Function
    ''' <summary>
    ''' Writes one TTMaster row from the given values and returns True when the insert affected at
    ''' least one row. BranchID is taken from the global CurrBrandID, not from a parameter.
    ''' Cancellation, commission, push-money and transfer columns are not part of the insert.
    ''' </summary>
    Public Function INSERT2TTMaster(ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, _
                ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, ByVal TotalAmount As Decimal, _
                ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, _
                ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, ByVal ItemCount As Integer, _
                ByVal Remarks As String, ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, _
                ByVal OrderNo As String, ByVal CourierNo As String, _
                ByVal TTDate As Date, ByVal CreatedBy As String, ByVal PaymentMethod As String, _
                ByVal ChequeNo As String, ByVal PaymentInfo As String, ByVal Term As String, _
                ByVal CourierCompany As String, ByVal RoundedAmount As Double, ByVal GSTAmount As Double, _
                ByVal TaxAmount As Double, ByVal TableNo As String, ByVal Remark1 As String, ByVal Remark2 As String, ByVal Remark3 As String, ByVal RoundingAdj As Double, ByVal T6Amount As Double, ByVal T0Amount As Double) As Boolean
        Dim strSQL As String

        ' The command is built while strSQL is still Nothing; the real text is set through
        ' CommandText below, before any parameter is added or the command runs.
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        strSQL = "INSERT INTO TTMaster(Category, MasterCode, CustomerID, UseCreditYeNo, UsedCreditAmount, " & _
                "TotalAmount, DiscountAmount, NetAmount, Deposit,ReceivedAmount, " & _
                "ChangeAmount, ItemCount, " & _
                "Remarks, SalesPerson, OfficeUse, OrderNo, CourierNo, " & _
                "TTDate, CreatedBy, PaymentMethod, ChequeNo, PaymentInfo, Term, BranchID, CourierCompany, Remark1, Remark2, Remark3, RoundedAmount, GSTAmount, TaxAmount, TableNo, RoundingAdj, T6Amount, T0Amount ) VALUES ( " & _
                "@Category, @MasterCode, @CustomerID, @UseCreditYeNo, @UsedCreditAmount, " & _
                "@TotalAmount, @DiscountAmount, @NetAmount, @Deposit,@ReceivedAmount, " & _
                "@ChangeAmount, @ItemCount, " & _
                "@Remarks, @SalesPerson, @OfficeUse, @OrderNo, @CourierNo, " & _
                "@TTDate, @CreatedBy, @PaymentMethod, @ChequeNo, @PaymentInfo, @Term, @BranchID, @CourierCompany, @Remark1, @Remark2, @Remark3, @RoundedAmount, @GSTAmount, @TaxAmount, @TableNo, @RoundingAdj, @T6Amount, @T0Amount  ) "

        oCmd.CommandText = strSQL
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
        ' This is the only column whose value comes from shared state rather than the argument
        ' list.
        oCmd.Parameters.AddWithValue("@BranchID", CurrBrandID)
        oCmd.Parameters.AddWithValue("@CourierCompany", CourierCompany)
        oCmd.Parameters.AddWithValue("@Remark1", Remark1)
        oCmd.Parameters.AddWithValue("@Remark2", Remark2)
        oCmd.Parameters.AddWithValue("@Remark3", Remark3)
        oCmd.Parameters.AddWithValue("@RoundedAmount", RoundedAmount)
        oCmd.Parameters.AddWithValue("@GSTAmount", GSTAmount)
        oCmd.Parameters.AddWithValue("@TaxAmount", TaxAmount)
        oCmd.Parameters.AddWithValue("@TableNo", TableNo)
        oCmd.Parameters.AddWithValue("@RoundingAdj", RoundingAdj)
        oCmd.Parameters.AddWithValue("@T6Amount", T6Amount)
        oCmd.Parameters.AddWithValue("@T0Amount", T0Amount)

        ' A failed insert, such as a constraint violation, raises an exception from
        ' ExecuteNonQuery rather than returning False. False only appears if the statement affects
        ' no rows.
        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Stores commission, push money and rate for one bill by numeric ID. UPDATE2TTMaster does not
    ''' touch these three columns, so they keep their values when the rest of the bill is rewritten.
    ''' GetAllMasteDetail_WithoutCancelled later reads them back and adds Commision and PushMoney
    ''' together.
    ''' </summary>
    Public Function UPDATE2TTMaster_Commision(ByVal ID As Integer, ByVal Commision As Double, ByVal PushMoney As Double, ByVal CommisionRate As Double)
        Dim strSQL As String

        strSQL = "UPDATE TTMaster SET Commision = @Commision, PushMoney = @PushMoney, CommisionRate = @CommisionRate WHERE ID = " & ID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Commision", Commision)
        oCmd.Parameters.AddWithValue("@PushMoney", PushMoney)
        oCmd.Parameters.AddWithValue("@CommisionRate", CommisionRate)
        oCmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Overwrites every listed TTMaster column of the row with this ID, including CreatedBy and
    ''' TTDate. Callers must pass the existing values for any field they want to keep. BranchID,
    ''' cancellation, commission and transfer columns are left unchanged. It returns True when at
    ''' least one row was updated.
    ''' </summary>
    Public Function UPDATE2TTMaster(ByVal ID As Integer, ByVal Category As String, ByVal MasterCode As String, ByVal CustomerID As Integer, _
                ByVal UseCreditYeNo As Integer, ByVal UsedCreditAmount As Decimal, ByVal TotalAmount As Decimal, _
                ByVal DiscountAmount As Decimal, ByVal NetAmount As Decimal, ByVal Deposit As Decimal, _
                ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, ByVal ItemCount As Integer, _
                ByVal Remarks As String, ByVal SalesPerson As Integer, ByVal OfficeUse As Integer, _
                ByVal OrderNo As String, ByVal CourierNo As String, ByVal TTDate As Date, _
                ByVal CreatedBy As String, ByVal EEDate As Date, ByVal EditBy As String, _
                ByVal PaymentMethod As String, ByVal ChequeNo As String, _
                ByVal PaymentInfo As String, ByVal Term As String, ByVal CourierCompany As String, ByVal RoundedAmount As Double, ByVal GSTAmount As Double, _
                ByVal TaxAmount As Double, ByVal TableNo As String, ByVal Remark1 As String, ByVal Remark2 As String, ByVal Remark3 As String, ByVal RoundingAdj As Double, ByVal T6Amount As Double, ByVal T0Amount As Double)
        Dim strSQL As String

        ' As in INSERT2TTMaster, the command starts with no text and gets the statement through
        ' CommandText before it runs.
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        strSQL = "UPDATE TTMaster SET Category= @Category, MasterCode= @MasterCode, CustomerID= @CustomerID, UseCreditYeNo= @UseCreditYeNo," & _
                "UsedCreditAmount= @UsedCreditAmount, TotalAmount= @TotalAmount, DiscountAmount= @DiscountAmount, NetAmount= @NetAmount, Deposit= @Deposit,ReceivedAmount= @ReceivedAmount, ChangeAmount= @ChangeAmount, ItemCount= @ItemCount, Remarks= @Remarks, SalesPerson= @SalesPerson," & _
                "OfficeUse= @OfficeUse, OrderNo= @OrderNo, CourierNo= @CourierNo, TTDate= @TTDate, CreatedBy= @CreatedBy," & _
                "EEDate= @EEDate, EditBy= @EditBy, PaymentMethod= @PaymentMethod, ChequeNo= @ChequeNo," & _
                "PaymentInfo= @PaymentInfo, Term = @Term, CourierCompany = @CourierCompany, Remark1 = @Remark1, Remark2 = @Remark2, Remark3 = @Remark3, RoundedAmount = @RoundedAmount, GSTAmount = @GSTAmount, TaxAmount = @TaxAmount, TableNo = @TableNo, RoundingAdj = @RoundingAdj, T6Amount = @T6Amount, T0Amount = @T0Amount  " & _
                "WHERE ID = " & ID

        oCmd.CommandText = strSQL
        ' The WHERE clause gets the ID from the concatenated string, so this @ID parameter has no
        ' placeholder in the statement text.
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
        oCmd.Parameters.AddWithValue("@Remark1", Remark1)
        oCmd.Parameters.AddWithValue("@Remark2", Remark2)
        oCmd.Parameters.AddWithValue("@Remark3", Remark3)
        oCmd.Parameters.AddWithValue("@RoundedAmount", RoundedAmount)
        oCmd.Parameters.AddWithValue("@GSTAmount", GSTAmount)
        oCmd.Parameters.AddWithValue("@TaxAmount", TaxAmount)
        oCmd.Parameters.AddWithValue("@TableNo", TableNo)
        oCmd.Parameters.AddWithValue("@RoundingAdj", RoundingAdj)
        oCmd.Parameters.AddWithValue("@T6Amount", T6Amount)
        oCmd.Parameters.AddWithValue("@T0Amount", T0Amount)


        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the full header of one bill, adding the customer's name and member card number and
    ''' the sales person's name. The INNER JOIN on Customer means a bill whose CustomerID has no
    ''' Customer row returns no rows. The LEFT JOIN means a bill with no matching sales person still
    ''' returns, with SalesPersonName as NULL. CancelBill reads Rows(0) of this result, so it needs
    ''' at least one row.
    ''' </summary>
    Public Function GetMasterDetail(ByVal MasterCode As String) As DataTable
        Dim strSQL As String
        ' strSQL starts as Nothing; VB string concatenation treats Nothing as an empty string, so
        ' the first += builds the statement from scratch.
        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount," & _
" dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks," & _
" dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy," & _
" dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo, dbo.Customer.MemberCardNo," & _
" dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany, dbo.TTMaster.Remark1, dbo.TTMaster.Remark2, dbo.TTMaster.Remark3, " & _
"dbo.TTMaster.RoundingAdj,TTMaster.T6Amount, TTMaster.T0Amount "

        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID "
        strSQL += " WHERE MasterCode = @MasterCode "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "MASTER")

        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Lists every row of the CashBillListView view, newest TTDate first, with no filter applied
    ''' here.
    ''' </summary>
    Public Function GetAllMasteDetail_CashBill() As DataTable
        Dim strSQL As String

        strSQL = "SELECT * FROM CashBillListView ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Lists all bills whose Category is exactly 'SALES ORDER', newest first. Cancelled bills are
    ''' included; the Cancelled column is returned for the caller to filter.
    ''' </summary>
    Public Function GetAllMasteDetail_SalesOrder() As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = N'SALES ORDER')"
        strSQL += " ORDER BY TTDate DESC"

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Same columns as GetAllMasteDetail_SalesOrder plus MemberCardNo, narrowed to one ID. If that
    ''' ID belongs to a bill of another category, the result is an empty table rather than an error.
    ''' </summary>
    Public Function GetAllMasteDetail_SalesOrder_ID(ByVal ID As Integer) As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.Customer.MemberCardNo, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = N'SALES ORDER') AND TTMaster.ID = " & ID
        strSQL += " ORDER BY TTDate DESC"

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function


    ''' <summary>
    ''' General form of the sales-order list with the category passed as a parameter. Matching uses
    ''' SQL Server's equality on Category, so it follows the column's collation, for example for
    ''' letter case.
    ''' </summary>
    Public Function GetAllMasteDetail_CATEGORY(ByVal Category As String) As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = @Category)"
        strSQL += " ORDER BY TTDate DESC"

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Category", Category)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Category list limited to whole days from DateFrom through DateTo; any time of day in the
    ''' inputs is discarded.
    ''' </summary>
    Public Function GetAllMasteDetail_CATEGORY_DateRange(ByVal Category As String, ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim strSQL As String
        ' The range starts at 00:00:00 and is compared with >=, so a bill stamped at exactly
        ' midnight on DateFrom is included. The end at 23:59:59 with <= leaves out any time later
        ' in that final second.
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DateEnd As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany"
        strSQL += " FROM  dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = @Category)"
        strSQL += " AND TTDate >= @StartDate AND TTDate <= @EndDate "
        strSQL += " ORDER BY TTDate DESC"

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Category", Category)
        oCmd.Parameters.AddWithValue("@StartDate", DateStart)
        oCmd.Parameters.AddWithValue("@EndDate", DateEnd)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Sales orders whose TTDate falls within the whole days of DateFrom through DateTo, both
    ''' inclusive. It uses the same midnight and 23:59:59 bounds as
    ''' GetAllMasteDetail_CATEGORY_DateRange.
    ''' </summary>
    Public Function GetAllMasteDetail_SalesOrder_Month(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim strSQL As String
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DateEnd As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        strSQL = ""

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = N'SALES ORDER') AND TTMaster.TTDate >= @DateFrom AND TTMaster.TTDate <= @DateTo "
        strSQL += " ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        oCmd.Parameters.AddWithValue("@DateTo", DateEnd)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Date-bounded version of GetAllMasteDetail_CashBill that reads the same view with the same
    ''' inclusive day bounds.
    ''' </summary>
    Public Function GetAllMasteDetail_CashBill_Month(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim strSQL As String
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DateEnd As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        strSQL = "SELECT * FROM CashBillListView WHERE TTDate >= @DateFrom AND TTDate <= @DateTo ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        oCmd.Parameters.AddWithValue("@DateTo", DateEnd)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Returns one row per bill line with customer, sales person and item flags, for non-cancelled
    ''' bills in the period. Lines are left out when their item has a nonzero NoCalculateMe (NULL
    ''' counts as 0), when their ItemID has no Items row, or when the bill is a quotation or sales
    ''' order.
    ''' </summary>
    Public Function GetAllTransactionDetail_WithoutCancelled(ByVal DateFrom As Date, ByVal dateTo As Date) As DataTable
        Dim strSQL As String
        ' The start time is 00:00:01 and the query uses strict > and <. A bill stamped at or
        ' before 00:00:01 on DateFrom is therefore left out, and so is any bill stamped from
        ' 23:59:59 onward on DateTo. The same bounds apply in the other _WithoutCancelled readers.
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim DateEnd As Date = New Date(dateTo.Year, dateTo.Month, dateTo.Day, 23, 59, 59)

        strSQL += " SELECT     dbo.TTDetail.ID, dbo.TTDetail.SeqNo, dbo.TTDetail.MasterCode, dbo.TTDetail.ItemID, dbo.TTDetail.ItemCode, dbo.TTDetail.ItemName, dbo.TTDetail.ItemDesc, dbo.TTDetail.ItemCategory,"
        strSQL += " dbo.TTDetail.ItemCategoryID, dbo.TTDetail.ItemSerialNo, dbo.TTDetail.UnitPrice, dbo.TTDetail.Quantity, dbo.TTDetail.UOM, dbo.TTDetail.Discount, dbo.TTDetail.SubTotal, dbo.TTDetail.Point,"
        strSQL += " dbo.TTDetail.Commision, dbo.TTDetail.Profit, dbo.TTDetail.WarrantyMonth, dbo.Customer.Name AS CustomerName, dbo.Customer.MemberCardNo, dbo.TTMaster.TTDate, dbo.TTMaster.Cancelled,"
        strSQL += " dbo.TTDetail.ItemBrand, dbo.SalesPerson.Name AS SalesPersonName, dbo.Items.NoCalculateMe, dbo.TTMaster.Category, dbo.TTDetail.UnitCost, dbo.TTMaster.SalesPerson,"
        strSQL += " dbo.TTMaster.CustomerID"
        strSQL += " FROM         dbo.TTDetail INNER JOIN"
        strSQL += " dbo.TTMaster ON dbo.TTDetail.MasterCode = dbo.TTMaster.MasterCode INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        strSQL += " dbo.Items ON dbo.TTDetail.ItemID = dbo.Items.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        ' TTDetail joins TTMaster on MasterCode, not ID, so each line picks up the header fields
        ' of every master row sharing that code.
        strSQL += " WHERE ISNULL(NoCalculateMe,0) = 0 AND TTDate > @DateFrom AND TTDate < @DateTo AND Cancelled = 0  AND TTMaster.Category <> 'QUOTATION' AND TTMaster.Category <> 'SALES ORDER' ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        oCmd.Parameters.AddWithValue("@DateTo", DateEnd)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Lists every line of every non-cancelled bill still flagged TransferToSO = 0, across all
    ''' categories and dates. The query has no ORDER BY, so the database decides row order.
    ''' UpdateTransferToSO is what takes a bill's lines out of this list.
    ''' </summary>
    Public Function GetAllTransactionDetail_TransferMode() As DataTable
        Dim strSQL As String


        strSQL += " SELECT     dbo.TTDetail.ID, dbo.TTDetail.SeqNo, dbo.TTDetail.MasterCode, dbo.TTDetail.ItemID, dbo.TTDetail.ItemCode, dbo.TTDetail.ItemName, dbo.TTDetail.ItemDesc, dbo.TTDetail.ItemCategory,"
        strSQL += " dbo.TTDetail.ItemCategoryID, dbo.TTDetail.ItemSerialNo, dbo.TTDetail.UnitPrice, dbo.TTDetail.Quantity, dbo.TTDetail.UOM, dbo.TTDetail.Discount, dbo.TTDetail.SubTotal, dbo.TTDetail.Point,"
        strSQL += " dbo.TTDetail.Commision, dbo.TTDetail.Profit, dbo.TTDetail.WarrantyMonth, dbo.Customer.Name AS CustomerName, dbo.Customer.MemberCardNo, dbo.TTMaster.TTDate, dbo.TTMaster.Cancelled,"
        strSQL += " dbo.TTDetail.ItemBrand, dbo.SalesPerson.Name AS SalesPersonName, dbo.Items.NoCalculateMe, dbo.TTMaster.Category, dbo.TTDetail.UnitCost, dbo.TTMaster.TransferToSO,"
        strSQL += " dbo.TTMaster.TransferToCBIV"
        strSQL += " FROM         dbo.TTDetail INNER JOIN"
        strSQL += " dbo.TTMaster ON dbo.TTDetail.MasterCode = dbo.TTMaster.MasterCode INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        strSQL += " dbo.Items ON dbo.TTDetail.ItemID = dbo.Items.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE Cancelled = 0 AND TransferToSO = 0"

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Reads TTDetailView for one exact ItemCode with the same strict time bounds and exclusions as
    ''' GetAllTransactionDetail_WithoutCancelled. No category filter is applied here.
    ''' </summary>
    Public Function GetAllTransactionDetailByItemCode_WithoutCancelled(ByVal DateFrom As Date, ByVal dateTo As Date, ByVal ItemCode As String) As DataTable
        Dim strSQL As String
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim DateEnd As Date = New Date(dateTo.Year, dateTo.Month, dateTo.Day, 23, 59, 59)

        strSQL = "SELECT * FROM TTDetailView WHERE ISNULL(NoCalculateMe,0) = 0 AND TTDate > @DateFrom AND TTDate < @DateTo AND Cancelled = 0 AND ItemCode = @ItemCode ORDER BY TTDate DESC "
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        oCmd.Parameters.AddWithValue("@DateTo", DateEnd)
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Same as the ItemCode reader but filters on the ItemCategory text of each line.
    ''' </summary>
    Public Function GetAllTransactionDetailByItemCategory_WithoutCancelled(ByVal DateFrom As Date, ByVal dateTo As Date, ByVal ItemCategory As String) As DataTable
        Dim strSQL As String
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim DateEnd As Date = New Date(dateTo.Year, dateTo.Month, dateTo.Day, 23, 59, 59)

        strSQL = "SELECT * FROM TTDetailView WHERE ISNULL(NoCalculateMe,0) = 0 AND TTDate > @DateFrom AND TTDate < @DateTo AND Cancelled = 0 AND ItemCategory = @ItemCategory ORDER BY TTDate DESC "
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        oCmd.Parameters.AddWithValue("@DateTo", DateEnd)
        oCmd.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function


    ''' <summary>
    ''' Bill headers for the period with commission data, excluding cancelled bills and the
    ''' categories QUOTATION, SALES ORDER and LOAN OUT. TotalCommision is Commision plus PushMoney
    ''' computed in SQL, so it is NULL when either column is NULL. For example, 30 and 20 give 50.
    ''' </summary>
    Public Function GetAllMasteDetail_WithoutCancelled(ByVal DateFrom As Date, ByVal dateTo As Date) As DataTable
        Dim strSQL As String
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim DateEnd As Date = New Date(dateTo.Year, dateTo.Month, dateTo.Day, 23, 59, 59)

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount, dbo.TTMaster.CommisionRate,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo, dbo.Customer.MemberCardNo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName, dbo.TTMaster.Term, dbo.TTMaster.CourierCompany, dbo.TTMaster.Commision, dbo.TTMaster.PushMoney,"
        strSQL += " dbo.TTMaster.RevNo, dbo.TTMaster.Commision + dbo.TTMaster.PushMoney AS TotalCommision"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE  TTMaster.TTDate > @DateFrom AND TTMaster.TTDate < @DateTo AND Cancelled = 0 AND TTMaster.Category <> 'QUOTATION' AND TTMaster.Category <> 'SALES ORDER' AND TTMaster.Category <> 'LOAN OUT' ORDER BY TTMaster.TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        oCmd.Parameters.AddWithValue("@DateTo", DateEnd)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Lists every row of InvoiceListView, newest first, with no filter applied here.
    ''' </summary>
    Public Function GetAllMasteDetail_Invoice() As DataTable
        Dim strSQL As String

        strSQL = "SELECT * FROM InvoiceListView ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Date-bounded version of GetAllMasteDetail_Invoice over whole days.
    ''' </summary>
    Public Function GetAllMasteDetail_Invoice_Monthly(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim strSQL As String
        Dim DateStart As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DateEnd As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        ' Inclusive bounds, starting at 00:00:00 on DateFrom, so a midnight invoice on the first
        ' day is included.
        strSQL = "SELECT * FROM InvoiceListView WHERE TTDate >= @StartDate AND TTDate <= @EndDate ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@StartDate", DateStart)
        oCmd.Parameters.AddWithValue("@EndDate", DateEnd)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Quotations not yet flagged TransferToSO and not cancelled. Unlike the other header lists,
    ''' this one INNER JOINs SalesPerson, so a quotation whose SalesPerson has no matching row is
    ''' not listed. UpdateTransferToSO removes a quotation from this list.
    ''' </summary>
    Public Function GetAllMasteDetail_Quotation_TransferMode() As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = N'QUOTATION') AND TransferToSO = 0 AND Cancelled = 0 "
        strSQL += " ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Non-cancelled sales orders whose TransferToCBIV flag is still 0. It uses the same INNER JOIN
    ''' on SalesPerson, so sales orders without a matching sales person are left out.
    ''' </summary>
    Public Function GetAllMasteDetail_SalesOrder_TransferMode() As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE     (dbo.TTMaster.Category = N'SALES ORDER') AND TransferToCBIV = 0 AND Cancelled = 0 "
        strSQL += " ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function


    ''' <summary>
    ''' Uses the same SELECT as the quotation transfer list but with WHERE ID = -1. It returns a
    ''' table with that column layout and, as long as no TTMaster row has ID -1, no rows.
    ''' </summary>
    Public Function GetAllMasteDetail_Quotation_TransferMode_Dummy() As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE TTMaster.ID = -1 "
        strSQL += " ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Empty-result twin of GetAllMasteDetail_SalesOrder_TransferMode, built the same way with
    ''' WHERE ID = -1.
    ''' </summary>
    Public Function GetAllMasteDetail_SalesOrder_TransferMode_Dummy() As DataTable
        Dim strSQL As String

        strSQL += " SELECT     dbo.TTMaster.ID, dbo.TTMaster.Category, dbo.TTMaster.MasterCode, dbo.TTMaster.CustomerID, dbo.TTMaster.UseCreditYeNo, dbo.TTMaster.UsedCreditAmount, dbo.TTMaster.TotalAmount,"
        strSQL += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, dbo.TTMaster.ReceivedAmount, dbo.TTMaster.ChangeAmount, dbo.TTMaster.ItemCount, dbo.TTMaster.Remarks,"
        strSQL += " dbo.TTMaster.SalesPerson, dbo.TTMaster.OfficeUse, dbo.TTMaster.OrderNo, dbo.TTMaster.CourierNo, dbo.TTMaster.TTDate, dbo.TTMaster.CreatedBy, dbo.TTMaster.EEDate, dbo.TTMaster.EditBy,"
        strSQL += " dbo.TTMaster.Cancelled, dbo.TTMaster.CancellBy, dbo.TTMaster.CCDate, dbo.TTMaster.PaymentMethod, dbo.TTMaster.ChequeNo, dbo.TTMaster.PaymentInfo,"
        strSQL += " dbo.Customer.Name AS CustomerName, dbo.SalesPerson.Name AS SalesPersonName"
        strSQL += " FROM         dbo.TTMaster INNER JOIN"
        strSQL += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        strSQL += " dbo.SalesPerson ON dbo.TTMaster.SalesPerson = dbo.SalesPerson.ID"
        strSQL += " WHERE TTMaster.ID = -1 "
        strSQL += " ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function


    ''' <summary>
    ''' Lists every row of QuotationListView, newest first, with no filter applied here.
    ''' </summary>
    Public Function GetAllMasteDetail_Quotation() As DataTable
        Dim strSQL As String

        strSQL = "SELECT * FROM QuotationListView ORDER BY TTDate DESC "

        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet()
        oDa.Fill(oDs, "RECORDS")
        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Returns all TTDetail lines of one bill in SeqNo order, with every column of the table.
    ''' CancelBill uses this result to find the items and quantities to roll back.
    ''' </summary>
    Public Function GetTTDetail(ByVal MasterCode As String) As DataTable
        Dim strSQL As String

        strSQL = "SELECT * FROM TTDetail WHERE MasterCode = @MasterCode ORDER BY SeqNo"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet
        oDa.Fill(oDs, "DETAIL")

        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Same query as GetTTDetail but against TTDetail_Order, so order lines are read from a
    ''' separate source keyed by the same MasterCode.
    ''' </summary>
    Public Function GetTTDetail_Order(ByVal MasterCode As String) As DataTable
        Dim strSQL As String

        strSQL = "SELECT * FROM TTDetail_Order WHERE MasterCode = @MasterCode ORDER BY SeqNo"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim oDs As New DataSet
        oDa.Fill(oDs, "DETAIL")

        Return oDs.Tables(0)
    End Function

    ''' <summary>
    ''' Counts TTMaster rows whose MasterCode contains the given text anywhere. The base bill itself
    ''' is counted. For example, "SO100" matches "SO100" and "SO100-R1", giving 2, but also matches
    ''' "SO1000". An empty code matches every row with a non-NULL MasterCode.
    ''' </summary>
    Public Function GetRevisionCOunt(ByVal MasterCode As String) As Integer
        Dim strSQL As String

        strSQL = "SELECT COUNT(ID) FROM TTMaster WHERE MasterCode LIKE '%' + @MasterCode + '%'"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Return CInt(oCmd.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Finds the customer named exactly CASH and returns its ID from the first row. With no such
    ''' customer, Return Nothing from an Integer function gives 0.
    ''' </summary>
    Public Function GetCashID() As Integer
        Dim strSQL As String
        strSQL = "SELECT ID FROM Customer WHERE Name = @Name"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDs As New DataSet
        Dim oDa As New SqlDataAdapter(oCmd)
        oCmd.Parameters.AddWithValue("@Name", "CASH")
        oDa.Fill(oDs, "RECORDS")
        If oDs.Tables(0).Rows.Count = 0 Then
            Return Nothing
        Else
            Return oDs.Tables(0).Rows(0)("ID")
        End If
    End Function

    ''' <summary>
    ''' Maps the logged-in user to a sales person by comparing the SalesPerson Name column with the
    ''' global CurrUserName. It returns 0 when no name matches and the first row's ID when several
    ''' match.
    ''' </summary>
    Public Function GetSalesPersonIDByUserID() As Integer
        Dim strSQL As String
        strSQL = "SELECT * FROM SalesPerson WHERE Name = @Name"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Name", CurrUserName)
        Dim oDs As New DataSet
        Dim oDa As New SqlDataAdapter(oCmd)
        oDa.Fill(oDs, "RECORDS")
        If oDs.Tables(0).Rows.Count = 0 Then
            Return Nothing
        Else
            Return oDs.Tables(0).Rows(0)("ID")
        End If
    End Function

    ''' <summary>
    ''' Writes one detail line of a bill under MasterCode. SeqNo is stored as given and is the order
    ''' GetTTDetail reads lines back in, so callers should give each line of a bill its own number.
    ''' The function has no declared type, so True or False comes back as Object.
    ''' </summary>
    Public Function INSERT2TTDetail(ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, _
                    ByVal ItemCode As String, ByVal ItemName As String, _
                    ByVal ItemDesc As String, ByVal ItemCategory As String, _
                    ByVal ItemCategoryID As Integer, ByVal ItemSerialNo As String, ByVal UnitPrice As Decimal, ByVal Quantity As Double, _
                    ByVal UOM As String, ByVal Discount As Decimal, ByVal SubTotal As Decimal, ByVal Point As Integer, _
                    ByVal Commision As Decimal, ByVal Profit As Decimal, ByVal WarrantyMonth As Integer, _
                    ByVal ItemBrand As String, ByVal UnitCost As Decimal, ByVal GSTAmount As Double, ByVal GSTCode As String, ByVal SubTotalIncGST As Double)
        Dim strSQL As String

        ' The command text is filled in after construction, before parameters are added and the
        ' insert runs.
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        strSQL = "INSERT INTO TTDetail(SeqNo, MasterCode, ItemID, ItemCode, ItemName, " & _
                "ItemDesc, ItemCategory, ItemCategoryID, ItemSerialNo,UnitPrice, Quantity, " & _
                "UOM, Discount, SubTotal, Point, Commision, Profit, WarrantyMonth, ItemBrand, UnitCost, GSTAmount, GSTCode, SubTotalIncGST) VALUES ( " & _
                "@SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, " & _
                "@ItemDesc, @ItemCategory, @ItemCategoryID, @ItemSerialNo,@UnitPrice, @Quantity, " & _
                "@UOM, @Discount, @SubTotal, @Point, @Commision, @Profit, @WarrantyMonth, @ItemBrand, @UnitCost, @GSTAmount, @GSTCode, @SubTotalIncGST) "

        oCmd.CommandText = strSQL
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
        oCmd.Parameters.AddWithValue("@UnitCost", UnitCost)
        oCmd.Parameters.AddWithValue("@GSTAmount", GSTAmount)
        oCmd.Parameters.AddWithValue("@GSTCode", GSTCode)
        oCmd.Parameters.AddWithValue("@SubTotalIncGST", SubTotalIncGST)

        If oCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes every TTDetail line of the bill in one statement, and nothing happens if there are
    ''' none. INSERT2TTDetail then adds lines one at a time, so together they replace a bill's lines
    ''' as a set. TTMaster is not touched.
    ''' </summary>
    Public Sub DELETE2TTDetail(ByVal MasterCode As String)
        Dim strSQL As String

        strSQL = "DELETE FROM TTDetail WHERE MasterCode = @MasterCode"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        oCmd.ExecuteNonQuery()
    End Sub
#End Region

    ''' <summary>
    ''' Returns Profit times the rate percentage, so a profit of 200 at rate 5 gives 10. The rate
    ''' comes from GetSalesPersonCommision with a fixed second argument of 0. The rate is fetched
    ''' before the profit check, so the lookup runs even when the result will be 0.
    ''' </summary>
    Public Function CalculatePushMoney(ByVal Profit As Double, ByVal SalesPersonID As Integer) As Double
        Dim oSalesPerson As New clsSalesPerson
        Dim CommisionRate As Double = 0
        CommisionRate = oSalesPerson.GetSalesPersonCommision(SalesPersonID, 0)
        ' Zero or negative profit yields no push money, regardless of the rate.
        If Profit <= 0 Then Return 0
        Return Profit * (CommisionRate / 100)
    End Function


    ''' <summary>
    ''' Like CalculatePushMoney, but passes the actual Profit as the second argument to
    ''' GetSalesPersonCommision instead of 0. The returned rate is then applied to the same profit
    ''' as a percentage.
    ''' </summary>
    Public Function CalculateSalesCommision(ByVal Profit As Double, ByVal SalesPersonID As Integer) As Double
        Dim oSalesPerson As New clsSalesPerson
        Dim CommisionRate As Double = 0
        CommisionRate = oSalesPerson.GetSalesPersonCommision(SalesPersonID, Profit)
        If Profit <= 0 Then Return 0
        Return Profit * (CommisionRate / 100)
    End Function


    ''' <summary>
    ''' Uses the sales person's rate from GetSalesPersonTempCommision and writes it back through the
    ''' ByRef CommisionRate before the amount check. The caller therefore receives the rate even
    ''' when the amount is zero or negative and 0 is returned. For example, an amount of 1000 at
    ''' rate 3 gives 30.
    ''' </summary>
    Public Function CalculateSalesCommisionByTempRate(ByVal Amount As Double, ByVal SalesPersonID As Integer, ByRef CommisionRate As Double) As Double
        Dim oSalesPerson As New clsSalesPerson
        CommisionRate = oSalesPerson.GetSalesPersonTempCommision(SalesPersonID)
        If Amount <= 0 Then Return 0
        Return Amount * (CommisionRate / 100)
    End Function

    ''' <summary>
    ''' Returns a fixed amount, not a percentage. Among the sales person's CommisionManager rows
    ''' with Category 2 whose Amount threshold is strictly below SalesAmount, it returns the largest
    ''' Commision. For example, with rows (1000, 50) and (5000, 200), sales of 6000 give 200, sales
    ''' of 3000 give 50, and sales of exactly 1000 give 0.
    ''' </summary>
    Public Function CalculateSalesPushMoney(ByVal SalesAmount As Double, ByVal SalesPersonID As Integer) As Double
        Dim strSql As String = "SELECT COUNT(ID) FROM CommisionManager WHERE SalesPersonID = " & SalesPersonID
        Dim oCmd As New SqlCommand(strSql, gCnnPCE)
        ' ExecuteScalar returns the count as Object and it is compared late-bound. A sales person
        ' with no CommisionManager rows at all skips the second query and gets 0.
        If oCmd.ExecuteScalar > 0 Then
            strSql = "SELECT ISNULL(MAX(Commision),0) FROM CommisionManager WHERE Category = 2 AND @Amount > Amount AND SalesPersonID = " & SalesPersonID
            oCmd.CommandText = strSql
            ' The same command object is reused, so its parameters are cleared before @Amount is
            ' added for the new text.
            oCmd.Parameters.Clear()
            oCmd.Parameters.AddWithValue("@Amount", SalesAmount)
            ' ISNULL turns the no-threshold-passed case into 0 instead of NULL.
            Return oCmd.ExecuteScalar
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Same calculation as CalculatePushMoney: the rate is looked up with a second argument of 0
    ''' and applied as a percentage to a positive profit.
    ''' </summary>
    Public Function CalculateCommision(ByVal Profit As Double, ByVal SalesPersonID As Integer) As Double
        Dim oSalesPerson As New clsSalesPerson
        Dim CommisionRate As Double = 0
        CommisionRate = oSalesPerson.GetSalesPersonCommision(SalesPersonID, 0)
        If Profit <= 0 Then Return 0
        Return Profit * (CommisionRate / 100)
    End Function



#Region "Items Bought"
    ''' <summary>
    ''' Returns SellingPrice minus unit cost times Qty, so SellingPrice is treated as the total for
    ''' all units. For example, selling 2 units for 300 at a unit cost of 100 gives 100. The unit
    ''' cost used is handed back through ByRef returnUnitCost. GetItemDetail must return at least
    ''' one row, because Rows(0) is read in every branch.
    ''' </summary>
    Public Function CalculateProfit(ByVal SellingPrice As Double, ByVal Qty As Integer, ByVal ItemID As Integer, ByVal SerialNo As String, ByRef returnUnitCost As Decimal, Optional ByVal TTUnitCost As Double = 0) As Double
        Dim oItem As New clsItem
        Dim oStock As New clsStock
        Dim dt As New DataTable
        dt = oItem.GetItemDetail(ItemID)
        Dim UnitCost1 As Double
        Dim TotalCost1 As Double
        ' The per-serial receive cost is used only when a serial number is given and the global
        ' OS_FollowActualReceivePrice is True. Every other case uses the item's UnitCost column.
        If SerialNo <> "" Then
            If OS_FollowActualReceivePrice = True Then
                Dim ReceiveCost As Double = oStock.GetReceiveCostBySerialNo(ItemID, SerialNo)
                ' GetReceiveCostBySerialNo signals a missing receive cost with -1, and the item's
                ' standard UnitCost replaces it.
                If ReceiveCost = -1 Then
                    ReceiveCost = dt.Rows(0)("UnitCost")
                End If
                UnitCost1 = ReceiveCost
                TotalCost1 = ReceiveCost * Qty
            Else
                UnitCost1 = dt.Rows(0)("UnitCost")
                TotalCost1 = UnitCost1 * Qty
            End If
        Else
            UnitCost1 = dt.Rows(0)("UnitCost")
            TotalCost1 = UnitCost1 * Qty
        End If

        returnUnitCost = UnitCost1
        Return SellingPrice - TotalCost1
    End Function
#End Region

#Region "Cancel Bill"
    ''' <summary>
    ''' Marks the bill as cancelled with the current user and time, then reverses its effect on
    ''' member points, member credit and stock. It returns False, with nothing else changed, when no
    ''' TTMaster row has this MasterCode.
    ''' </summary>
    Public Function CancelBill(ByVal MasterCode As String) As Boolean
        Dim strSQL As String
        strSQL = "UPDATE TTMaster SET Cancelled = 1, CancellBy = @CancellBy, CCDate = @CCDate WHERE MasterCode = @MasterCode "
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@CancellBy", CurrUserName)
        oCmd.Parameters.AddWithValue("@CCDate", Now)
        oCmd.Parameters.AddWithValue("@MasterCode", MasterCode)

        ' The flag is written before any reversal. The later calls are separate commands with no
        ' enclosing transaction, so an exception after this point leaves the bill cancelled with
        ' only some reversals applied.
        If oCmd.ExecuteNonQuery = 0 Then
            Return False
        End If
        '================================ manage member point

        Dim oMember As New clsMemberFunc
        Dim oSales As New clsSales
        Dim oItem As New clsItem
        Dim dtMaster, dtDetail As New DataTable

        ' Both tables are re-read from the database after the flag is set, using a second clsSales
        ' instance on the same global connection.
        dtMaster = oSales.GetMasterDetail(MasterCode)
        dtDetail = oSales.GetTTDetail(MasterCode)

        Dim CustomerID As Integer
        Dim NetAmount As Double
        Dim TotalUsedCredit As Double
        ' Rows(0) needs the bill to have a Customer row, since GetMasterDetail inner-joins
        ' Customer.
        CustomerID = dtMaster.Rows(0)("CustomerID")
        NetAmount = dtMaster.Rows(0)("NetAmount")
        TotalUsedCredit = dtMaster.Rows(0)("UsedCreditAmount")

        ' Points are reduced by net amount plus used credit, rounded by CInt, which rounds halves
        ' to the even integer. For example, 120.5 plus 0 gives -120, while 121.5 gives -122. The
        ' used credit is then handed back to the member's credit.
        oMember.UpdateMemberPoint(CustomerID, CInt(-(NetAmount + TotalUsedCredit)))
        oMember.UpdateMemberCredit(CustomerID, TotalUsedCredit)

        '================================ manage Stock
        Dim ItemID As Integer
        Dim Qty As Double
        Dim SerialNo As String
        For i As Integer = 0 To dtDetail.Rows.Count - 1
            ItemID = dtDetail.Rows(i)("ItemID")
            Qty = dtDetail.Rows(i)("Quantity")
            ' ItemDesc is treated as a comma-separated list of serial numbers for the line.
            SerialNo = dtDetail.Rows(i)("ItemDesc")

            ' The line quantity is passed to UpdateItemStockBalance after CInt rounding, so 2.5
            ' becomes 2.
            oItem.UpdateItemStockBalance(ItemID, CInt(Qty))
            ' Each piece of the split is passed on as is, without trimming. An empty ItemDesc
            ' still yields one empty string, so the serial rollback is called once with "".
            Dim SerialNos() As String = SerialNo.Split(",")
            For ii As Integer = 0 To SerialNos.Length - 1
                oItem.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(ItemID, SerialNos(ii))
            Next
        Next
        Return True
    End Function
#End Region

End Class
