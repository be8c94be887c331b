''' <summary>
''' Records customer payments against bills and keeps each bill's received total on TTMaster.
''' Payment rows in TTDetailPayment are inserted, updated by ID or by bill number, read back and
''' deleted here. The received total is changed by separate methods, either overwritten or increased
''' by a delta; no method here changes both a payment row and the total. Reports join payments to
''' TTMaster and Customer, and lookups by code and by date read TTDetailPaymentView. Writes need
''' gCnnPCE to be open.
''' </summary>
Public Class clsPayment

    ''' <summary>
    ''' Overwrites ReceivedAmount with Amount instead of adding to it. An unknown invoice updates
    ''' nothing, and because this is a Sub, nothing is reported back.
    ''' </summary>
    Sub UpdateInvoiceReceivedPaymentAmount_Direct(ByVal InvoiceNo As String, ByVal Amount As Double)
        Dim sSQL As String = "UPDATE TTMaster SET ReceivedAmount = @Amount WHERE MasterCode = @InvoiceNo"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@Amount", Amount)
        sqlCmmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
        ' ExecuteNonQuery needs gCnnPCE open; the returned row count is discarded.
        sqlCmmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Adds Amount to ReceivedAmount, so a negative Amount subtracts. For example, 300 received
    ''' plus 200 stores 500.
    ''' </summary>
    Sub UpdateInvoiceReceivedPaymentAmount(ByVal InvoiceNo As String, ByVal Amount As Double)

        Dim sSQL As String = "SELECT ReceivedAmount FROM TTMaster WHERE MasterCode = @InvoiceNo"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sqlCmmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
        ' An unknown invoice reads as Nothing and so becomes 0; a NULL ReceivedAmount makes this
        ' conversion throw.
        Dim dCurrentAmount As Double = sqlCmmd.ExecuteScalar

        dCurrentAmount += Amount

        sSQL = "UPDATE TTMaster SET ReceivedAmount = @Amount WHERE MasterCode = @InvoiceNo"
        sqlCmmd.CommandText = sSQL
        ' Clear removes the @InvoiceNo added for the read. Adding it again without clearing would
        ' send the same parameter name twice.
        sqlCmmd.Parameters.Clear()
        sqlCmmd.Parameters.AddWithValue("@Amount", dCurrentAmount)
        sqlCmmd.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
        sqlCmmd.ExecuteNonQuery()
    End Sub

    Function GetBillNoByCustomerID(ByVal CustomerID As Integer) As DataTable
        ' Only MasterCode is returned, sorted on that column; a customer with no bills gives an
        ' empty table.
        Dim sSQL As String = "SELECT MasterCode FROM TTMaster WHERE CustomerID = " & CustomerID & " ORDER BY MasterCode"
        Dim sqlCmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

    Function GetAll() As DataTable
        Dim sSql As String

        ' sSql starts as Nothing, which VB string concatenation treats as empty, so the first +=
        ' yields just the text.
        sSql += " SELECT     dbo.TTDetailPayment.ID, dbo.TTDetailPayment.Code, dbo.TTDetailPayment.BillNo, dbo.TTDetailPayment.BillID, dbo.TTDetailPayment.PaymentMethod, dbo.TTDetailPayment.Amount,"
        sSql += " dbo.TTDetailPayment.ChequeNo, dbo.TTDetailPayment.BankName, dbo.TTDetailPayment.TTDate, dbo.TTDetailPayment.CustomerID, dbo.Customer.Name AS CustomerName, dbo.TTMaster.NetAmount "
        ' Left outer joins keep payments whose customer or bill is missing, with CustomerName and
        ' NetAmount NULL. Here the customer comes from the payment row itself.
        sSql += " FROM         dbo.TTDetailPayment LEFT OUTER JOIN"
        sSql += " dbo.Customer ON dbo.TTDetailPayment.CustomerID = dbo.Customer.ID LEFT OUTER JOIN"
        sSql += " dbo.TTMaster ON dbo.TTDetailPayment.BillID = dbo.TTMaster.ID"
        sSql += " ORDER BY TTDetailPayment.TTDate DESC "

        Dim sqlCmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

    Function GetAll_DateRange(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        ' With the comparisons below, the window runs from 00:00:00 on DateFrom inclusive to
        ' before 23:59:59 on DateTo. Rows stamped in that last boundary second are left out.
        Dim dFrom As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim dTo As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        Dim sSql As String

        ' Inner joins drop payments that lack a bill, or whose bill lacks a customer. Name comes
        ' from the bill's CustomerID rather than the payment's, and it is not renamed as it is in
        ' GetAll.
        sSql += " SELECT     dbo.TTDetailPayment.ID, dbo.TTDetailPayment.Code, dbo.TTDetailPayment.BillNo, dbo.TTDetailPayment.BillID, dbo.TTDetailPayment.PaymentMethod, dbo.TTDetailPayment.Amount,"
        sSql += " dbo.TTDetailPayment.ChequeNo, dbo.TTDetailPayment.BankName, dbo.TTDetailPayment.TTDate, dbo.TTDetailPayment.CustomerID, dbo.Customer.Name, dbo.TTMaster.TotalAmount,"
        ' Each row's Amount lands in exactly one column: a CASH payment of 80 gives CASHAMOUNT 80
        ' and OTHERAMOUNT 0, and a cheque of 80 gives the reverse. A NULL PaymentMethod fails both
        ' CASE tests, giving 0 in each.
        sSql += " dbo.TTMaster.DiscountAmount, dbo.TTMaster.NetAmount, dbo.TTMaster.Deposit, CASE WHEN TTDetailPayment.PaymentMethod = 'CASH' THEN Amount ELSE 0 END AS CASHAMOUNT,"
        sSql += " CASE WHEN TTDetailPayment.PaymentMethod <> 'CASH' THEN Amount ELSE 0 END AS OTHERAMOUNT"
        sSql += " FROM         dbo.TTDetailPayment INNER JOIN"
        sSql += " dbo.TTMaster ON dbo.TTDetailPayment.BillID = dbo.TTMaster.ID INNER JOIN"
        sSql += " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID"
        sSql += " WHERE TTDetailPayment.TTDate >= @DateFrom AND TTDetailPayment.TTDate < @DateTo ORDER BY TTDetailPayment.TTDate DESC "

        Dim sqlCmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@DateFrom", dFrom)
        sqlCmd.Parameters.AddWithValue("@DateTo", dTo)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

    Function GetPaymentRecordByID(ByVal ID As Integer) As DataTable
        ' Returns an empty table when no payment has this ID.
        Dim sSQL As String = "SELECT * FROM TTDetailPayment WHERE ID = " & ID
        Dim sqlCmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)

        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)

    End Function

    Function GetPaymentRecordByCode(ByVal Code As String) As DataTable
        ' Reads TTDetailPaymentView rather than the table, so the columns returned are the view's.
        Dim sSQL As String = "SELECT * FROM TTDetailPaymentView WHERE Code = @Code"
        Dim sqlCmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@Code", Code)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)

    End Function

    Function GetPaymentRecordByBillNo(ByVal BillNo As String) As DataTable
        ' Returns every payment recorded against this bill number, in no set order.
        Dim sSQL As String = "SELECT * FROM TTDetailPayment WHERE BillNo = @BillNo"
        Dim sqlCmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@BillNo", BillNo)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)

    End Function

    Function GetPaymentRecordByMonth(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        ' Any range works despite the name: DateFrom is cut back to midnight and DateTo is pushed
        ' forward to 23:59:59.
        Dim dFrom As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim dTo As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        ' Unlike GetAll_DateRange, the upper bound here is inclusive, so 23:59:59 itself counts,
        ' but a later stamp within that second, such as 23:59:59.5, does not. Only view rows with
        ' Status 1 are returned.
        Dim sSQL As String = "SELECT * FROM TTDetailPaymentView WHERE Status = 1 AND  TTDate >= @DateFrom AND TTDate <= @DateTo ORDER BY TTDate DESC"
        Dim sqlCmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sqlCmd.Parameters.AddWithValue("@DateFrom", dFrom)
        sqlCmd.Parameters.AddWithValue("@DateTo", dTo)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)

    End Function

    ''' <summary>
    ''' Writes one payment row, and only the row count is checked, so True means the row was
    ''' inserted. TTMaster.ReceivedAmount is not touched here.
    ''' </summary>
    Function INSERT2TTDetailPayment(ByVal Code As String, _
                               ByVal BillNo As String, _
                               ByVal BillID As Integer, _
                               ByVal PaymentMethod As String, _
                               ByVal Amount As Decimal, _
                               ByVal ChequeNo As String, _
                               ByVal BankName As String, _
                               ByVal TTDate As Date, _
                               ByVal CustomerID As Integer) As Boolean
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sSQL = "INSERT INTO TTDetailPayment(Code, BillNo, BillID, PaymentMethod, Amount, ChequeNo, BankName, TTDate, CustomerID) VALUES ( @Code, @BillNo, @BillID, @PaymentMethod, @Amount, @ChequeNo, @BankName, @TTDate, @CustomerID) "
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@Code", Code)
        sqlCmmd.Parameters.AddWithValue("@BillNo", BillNo)
        sqlCmmd.Parameters.AddWithValue("@BillID", BillID)
        sqlCmmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        sqlCmmd.Parameters.AddWithValue("@Amount", Amount)
        sqlCmmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        sqlCmmd.Parameters.AddWithValue("@BankName", BankName)
        sqlCmmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function UPDATE2TTDetailPayment(ByVal ID As Integer, ByVal Code As String, _
                            ByVal BillNo As String, _
                            ByVal BillID As Integer, _
                               ByVal PaymentMethod As String, _
                               ByVal Amount As Decimal, _
                               ByVal ChequeNo As String, _
                               ByVal BankName As String, _
                               ByVal TTDate As Date, _
                               ByVal CustomerID As Integer) As Boolean
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        ' The row is chosen by ID, and every column in the SET list is replaced with the
        ' arguments.
        sSQL = "UPDATE TTDetailPayment SET BillNo= @BillNo, BillID= @BillID, PaymentMethod= @PaymentMethod,Amount= @Amount, ChequeNo= @ChequeNo, BankName= @BankName, TTDate= @TTDate, CustomerID = @CustomerID  WHERE ID = " & ID
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@BillNo", BillNo)
        sqlCmmd.Parameters.AddWithValue("@BillID", BillID)
        sqlCmmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        sqlCmmd.Parameters.AddWithValue("@Amount", Amount)
        sqlCmmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        sqlCmmd.Parameters.AddWithValue("@BankName", BankName)
        sqlCmmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function UPDATE2TTDetailPaymentByBillNo(ByVal BillNo As String, _
                               ByVal PaymentMethod As String, _
                               ByVal Amount As Decimal, _
                               ByVal ChequeNo As String, _
                               ByVal BankName As String, _
                               ByVal TTDate As Date, _
                               ByVal CustomerID As Integer) As Boolean
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        ' Every payment row with this BillNo gets the same method, amount, cheque, bank, date and
        ' customer. Setting BillNo to itself leaves it as it is, and BillID is not changed.
        sSQL = "UPDATE TTDetailPayment SET BillNo= @BillNo, PaymentMethod= @PaymentMethod,Amount= @Amount, ChequeNo= @ChequeNo, BankName= @BankName, TTDate= @TTDate, CustomerID = @CustomerID  WHERE BillNo = @BillNo"
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@BillNo", BillNo)
        sqlCmmd.Parameters.AddWithValue("@PaymentMethod", PaymentMethod)
        sqlCmmd.Parameters.AddWithValue("@Amount", Amount)
        sqlCmmd.Parameters.AddWithValue("@ChequeNo", ChequeNo)
        sqlCmmd.Parameters.AddWithValue("@BankName", BankName)
        sqlCmmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        ' Returns True when at least one row matched, however many there were.
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function Delete2Payment(ByVal ID As Integer) As Boolean
        ' Deletes by ID only and leaves ReceivedAmount on TTMaster as it is;
        ' UpdateInvoiceReceivedPaymentAmount with a negative Amount is what lowers that total.
        Dim sSQL As String = "DELETE FROM TTDetailPayment WHERE ID = " & ID
        Dim sqlCmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)

        If sqlCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
