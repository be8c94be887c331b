' Hands out sequential document numbers from counters kept in the single row ID = 1 of the Code
' table, and writes item lines to the TTDetail table. Each kind of document has a pair of methods.
' A GetNew function reads a counter, adds one and formats the result, often behind a prefix such
' as "RPR-", and writes nothing back. The matching Update sub reads the same counter again and
' stores it plus one. Repeated Get calls therefore return the same number until the Update runs.
' All commands use the shared connection gCnnPCE, which must already be open because ExecuteScalar
' and ExecuteNonQuery need an open connection.
Imports System.Data.SqlClient
Public Class clsCode
    ''' <summary>
    ''' Five-digit zero padding used by the service, top-up and prefixed codes. Format pads short
    ''' numbers but never cuts long ones, so 7 gives "00007" and 123456 stays "123456".
    ''' </summary>
    Dim strFormat1 As String = "00000"
    Dim strInitialCashBill As String = "C"
    ''' <summary>
    ''' ISNULL maps a NULL counter to 0, so the first school fee code is "000000001". ExecuteScalar
    ''' returns an Object, so the 1 is added before CInt converts the sum. The nine-digit pattern
    ''' turns 41 + 1 into "000000042".
    ''' </summary>
    Public Function GetNewSchoolFeeCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_SchoolFee,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, "000000000")
    End Function
    ''' <summary>
    ''' Commits the number that GetNewSchoolFeeCode previewed by re-reading the counter and writing
    ''' it back plus one, so a stored 41 becomes 42. The read and the write are two separate
    ''' commands on one connection, and the new value is placed into the UPDATE text as a number.
    ''' </summary>
    Sub UpdateSchoolFeeCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_SchoolFee,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_SchoolFee = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Registration numbers follow the same nine-digit, no-prefix scheme over MasterCode_RegNo,
    ''' with NULL treated as 0.
    ''' </summary>
    Public Function GetNewRegCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_RegNo,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, "000000000")
    End Function
    ''' <summary>
    ''' Advances MasterCode_RegNo by one. Call it after the number from GetNewRegCode has been used,
    ''' or the next Get returns the same number again.
    ''' </summary>
    Sub UpdateRegCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_RegNo,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_RegNo = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Payment codes are nine digits with no prefix, read from MasterCode_Payment, where NULL
    ''' counts as 0.
    ''' </summary>
    Public Function GetNewPaymentCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_Payment,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, "000000000")
    End Function
    ''' <summary>
    ''' Advances MasterCode_Payment by one, re-reading the stored value rather than taking the
    ''' previewed code as input.
    ''' </summary>
    Sub UpdatePaymentCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_Payment,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Payment = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Member card numbers are nine digits with no prefix, read from MasterCode_MemberCardNo, where
    ''' NULL counts as 0.
    ''' </summary>
    Public Function GetNewMemberCardNo() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_MemberCardNo,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, "000000000")
    End Function
    ''' <summary>
    ''' Advances MasterCode_MemberCardNo by one, which makes the next GetNewMemberCardNo call return
    ''' the following number.
    ''' </summary>
    Sub UpdateMemberCardNo()
        Dim Sql As String = "SELECT ISNULL(MasterCode_MemberCardNo,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_MemberCardNo = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Serial numbers are nine digits read from MasterCode_ReceiveSerialNo, a counter separate from
    ''' MasterCode_Receive used by the receive codes.
    ''' </summary>
    Public Function GetNewSerialNo() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_ReceiveSerialNo,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, "000000000")
    End Function
    ''' <summary>
    ''' Advances MasterCode_ReceiveSerialNo by one.
    ''' </summary>
    Sub UpdateSerialNo()
        Dim Sql As String = "SELECT ISNULL(MasterCode_ReceiveSerialNo,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_ReceiveSerialNo = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Service codes switch to the five-digit pattern with no prefix, so a stored 41 yields
    ''' "00042".
    ''' </summary>
    Public Function GetNewServiceCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_Service,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Service by one.
    ''' </summary>
    Sub UpdateServiceCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_Service,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Service = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Prefixes the five-digit number with "RPR-". With MasterCode_Repair at 41 this returns
    ''' "RPR-00042". After UpdateRepairCode stores 42, the next call gives "RPR-00043".
    ''' </summary>
    Public Function GetNewRepairCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_Repair,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "RPR-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Repair by one.
    ''' </summary>
    Sub UpdateRepairCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_Repair,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Repair = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Uses the "RPC-" prefix over its own counter, MasterCode_Replace, so repair and replace
    ''' numbers run independently.
    ''' </summary>
    Public Function GetNewReplaceCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_Replace,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "RPC-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Replace by one.
    ''' </summary>
    Sub UpdateReplaceCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_Replace,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Replace = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Uses the "PRET-" prefix over MasterCode_PurchaseReturn, a counter separate from the "RET-"
    ''' series.
    ''' </summary>
    Public Function GetNewPurchaseReturnCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_PurchaseReturn,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "PRET-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_PurchaseReturn by one.
    ''' </summary>
    Sub UpdatePurchaseReturnCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_PurchaseReturn,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_PurchaseReturn = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Uses the "RET-" prefix over MasterCode_Return.
    ''' </summary>
    Public Function GetNewReturnCode() As String
        Dim Sql As String = "SELECT ISNULL(MasterCode_Return,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "RET-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Return by one.
    ''' </summary>
    Sub UpdateReturnCode()
        Dim Sql As String = "SELECT ISNULL(MasterCode_Return,0) FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Return = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' From here on the SELECT has no ISNULL, so a NULL counter is not mapped to 0 as it is above.
    ''' Top-up codes are five digits with no prefix.
    ''' </summary>
    Public Function GetNewTopupCode() As String
        Dim Sql As String = "SELECT TOPUPCode FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances TOPUPCode by one, reading the column the same way as GetNewTopupCode.
    ''' </summary>
    Sub UpdateTopupCode()
        Dim Sql As String = "SELECT TOPUPCode FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET TOPUPCode = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Uses the "ADJ-" prefix, so a stored 9 gives "ADJ-00010".
    ''' </summary>
    Public Function GetNewAdjustmentCode() As String
        Dim Sql As String = "SELECT MasterCode_Adjustment FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "ADJ-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Adjustment by one. This is the commit step for GetNewAdjustmentCode even
    ''' though the method name is spelled differently.
    ''' </summary>
    Sub UpdateAdjutsmentCode()
        Dim Sql As String = "SELECT MasterCode_Adjustment FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Adjustment = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Reads MasterCode_SalesOrder with an "SO-" prefix. GetNewOrderCode reads the same column with
    ''' a "PG-" prefix, and both Update subs for these series increment it. A number committed
    ''' through one series is therefore skipped by the other.
    ''' </summary>
    Public Function GetNewSalesOrderCode() As String
        Dim Sql As String = "SELECT MasterCode_SalesOrder FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "SO-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Keeps no stored counter. The number is the count of TTMaster rows in category LOAN OUT plus
    ''' one, so 0 rows give "LO-00001" and 4 rows give "LO-00005". If rows are deleted the count
    ''' drops and an earlier number can come back. The function has no declared return type, so it
    ''' returns Object. Any category other than the exact text "LOAN OUT" returns the string "ERROR"
    ''' instead of a code.
    ''' </summary>
    Public Function GetNewCodeByCategory(ByVal Category As String)
        Select Case Category
            Case "LOAN OUT"
                Dim sql As String = "SELECT COUNT(ID) FROM TTMaster WHERE Category = 'LOAN OUT'"
                Dim dm As New SqlCommand(sql, gCnnPCE)
                Dim intOldCode As Integer = CInt(dm.ExecuteScalar + 1)
                Return "LO-" & Format(intOldCode, strFormat1)
            Case Else
                Return "ERROR"
        End Select
    End Function
    ''' <summary>
    ''' Advances MasterCode_SalesOrder, which the "SO-" and "PG-" series share, by one.
    ''' </summary>
    Sub UpdateSalesOrderCode()
        Dim Sql As String = "SELECT MasterCode_SalesOrder FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_SalesOrder = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Cash bill codes use a literal "C-" prefix, so a stored 99 gives "C-00100".
    ''' </summary>
    Public Function GetNewCashBillCode() As String
        Dim Sql As String = "SELECT MasterCode_CashBill FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "C-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_CashBill by one.
    ''' </summary>
    Sub UpdateCashBillCode()
        Dim Sql As String = "SELECT MasterCode_CashBill FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_CashBill = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Invoice codes use the "I-" prefix over MasterCode_Invoice.
    ''' </summary>
    Public Function GetNewInvoiceCode() As String
        Dim Sql As String = "SELECT MasterCode_Invoice FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "I-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Invoice by one.
    ''' </summary>
    Sub UpdateInvoiceCode()
        Dim Sql As String = "SELECT MasterCode_Invoice FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Invoice = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Reads the shared MasterCode_SalesOrder counter but prefixes "PG-". With the counter at 5,
    ''' both this method and GetNewSalesOrderCode preview number 6.
    ''' </summary>
    Public Function GetNewOrderCode() As String
        Dim Sql As String = "SELECT MasterCode_SalesOrder FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "PG-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Increments the same column as UpdateSalesOrderCode, so after one call the next preview from
    ''' either series moves up by one.
    ''' </summary>
    Sub UpdateOrderCode()
        Dim Sql As String = "SELECT MasterCode_SalesOrder FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_SalesOrder = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Receive codes use the "R-" prefix over MasterCode_Receive.
    ''' </summary>
    Public Function GetNewReceiveCode() As String
        Dim Sql As String = "SELECT MasterCode_Receive FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "R-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Receive by one.
    ''' </summary>
    Sub UpdateReceiveCode()
        Dim Sql As String = "SELECT MasterCode_Receive FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Receive = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Add-point codes use the "AP-" prefix over MasterCode_AddPoint.
    ''' </summary>
    Public Function GetNewAddPointCode() As String
        Dim Sql As String = "SELECT MasterCode_AddPoint FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "AP-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_AddPoint by one.
    ''' </summary>
    Sub UpdateAddPointCode()
        Dim Sql As String = "SELECT MasterCode_AddPoint FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_AddPoint = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Quotation codes use the "Q-" prefix over MasterCode_Quotation.
    ''' </summary>
    Public Function GetNewQuotationCode() As String
        Dim Sql As String = "SELECT MasterCode_Quotation FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "Q-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Quotation by one.
    ''' </summary>
    Sub UpdateQuotationCode()
        Dim Sql As String = "SELECT MasterCode_Quotation FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Quotation = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Uses the "RD-" prefix over MasterCode_Redem.
    ''' </summary>
    Public Function GetNewRedemCode() As String
        Dim Sql As String = "SELECT MasterCode_Redem FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim strCode As Integer = CInt(Dm.ExecuteScalar() + 1)
        Return "RD-" & Format(strCode, strFormat1)
    End Function
    ''' <summary>
    ''' Advances MasterCode_Redem by one.
    ''' </summary>
    Sub UpdateRedemCode()
        Dim Sql As String = "SELECT MasterCode_Redem FROM Code WHERE ID = 1"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dim intOldCode As Integer = CInt(Dm.ExecuteScalar())
        Dim intNewCode As Integer = intOldCode + 1
        Sql = "UPDATE Code SET MasterCode_Redem = " & intNewCode & " WHERE ID = 1"
        Dm.CommandText = Sql
        Dm.ExecuteNonQuery()
    End Sub
    'ITEM TRANSFER2
    Public Function INSERT2TTDetail(ByVal ID As Integer, ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemDesc As String, ByVal ItemCategory As String, ByVal ItemCategoryID As Integer, ByVal UnitPrice As Decimal, ByVal Quantity As Double, ByVal Discount As Decimal, ByVal SubTotal As Decimal, ByVal Point As Integer, ByVal Commision As Decimal, ByVal Profit As Decimal, ByVal WarrantyMonth As Integer) As Boolean
        ' The command is created before its text is set, and CommandText is assigned once the
        ' INSERT string is built. The parameters are named to match the placeholders in that
        ' string, and the detail row is tied to its document only through MasterCode.
        Dim Sql As String
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Sql = "INSERT INTO TTDetail(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, ItemCategoryID, UnitPrice,Quantity, Discount, SubTotal, Point, Commision, Profit, WarrantyMonth) VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, @ItemDesc, @ItemCategory, @ItemCategoryID, @UnitPrice,@Quantity, @Discount, @SubTotal, @Point, @Commision, @Profit, @WarrantyMonth) "
        Dm.CommandText = Sql
        Dm.Parameters.AddWithValue("@SeqNo", SeqNo)
        Dm.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dm.Parameters.AddWithValue("@ItemID", ItemID)
        Dm.Parameters.AddWithValue("@ItemCode", ItemCode)
        Dm.Parameters.AddWithValue("@ItemName", ItemName)
        Dm.Parameters.AddWithValue("@ItemDesc", ItemDesc)
        Dm.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        Dm.Parameters.AddWithValue("@ItemCategoryID", ItemCategoryID)
        Dm.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        Dm.Parameters.AddWithValue("@Quantity", Quantity)
        Dm.Parameters.AddWithValue("@Discount", Discount)
        Dm.Parameters.AddWithValue("@SubTotal", SubTotal)
        Dm.Parameters.AddWithValue("@Point", Point)
        Dm.Parameters.AddWithValue("@Commision", Commision)
        Dm.Parameters.AddWithValue("@Profit", Profit)
        Dm.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        ' Returns True once at least one row is inserted. Database errors surface as exceptions
        ' rather than as False.
        If Dm.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UPDATE2TTDetail(ByVal ID As Integer, ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal ItemDesc As String, ByVal ItemCategory As String, ByVal ItemCategoryID As Integer, ByVal UnitPrice As Decimal, ByVal Quantity As Double, ByVal Discount As Decimal, ByVal SubTotal As Decimal, ByVal Point As Integer, ByVal Commision As Decimal, ByVal Profit As Decimal, ByVal WarrantyMonth As Integer) As Boolean
        ' Overwrites every listed column of one TTDetail row, so callers must pass the full set of
        ' values, not just the changed ones.
        Dim Sql As String
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        ' The target row is chosen by the ID argument, which is joined into the WHERE text as a
        ' number. The other values travel as named parameters.
        Sql = "UPDATE TTDetail SET SeqNo= @SeqNo, MasterCode= @MasterCode, ItemID= @ItemID, ItemCode= @ItemCode,ItemName= @ItemName, ItemDesc= @ItemDesc, ItemCategory= @ItemCategory, ItemCategoryID= @ItemCategoryID, UnitPrice= @UnitPrice,Quantity= @Quantity, Discount= @Discount, SubTotal= @SubTotal, Point= @Point, Commision= @Commision,Profit= @Profit, WarrantyMonth= @WarrantyMonth WHERE ID = " & ID
        Dm.CommandText = Sql
        Dm.Parameters.AddWithValue("@ID", ID)
        Dm.Parameters.AddWithValue("@SeqNo", SeqNo)
        Dm.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dm.Parameters.AddWithValue("@ItemID", ItemID)
        Dm.Parameters.AddWithValue("@ItemCode", ItemCode)
        Dm.Parameters.AddWithValue("@ItemName", ItemName)
        Dm.Parameters.AddWithValue("@ItemDesc", ItemDesc)
        Dm.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        Dm.Parameters.AddWithValue("@ItemCategoryID", ItemCategoryID)
        Dm.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        Dm.Parameters.AddWithValue("@Quantity", Quantity)
        Dm.Parameters.AddWithValue("@Discount", Discount)
        Dm.Parameters.AddWithValue("@SubTotal", SubTotal)
        Dm.Parameters.AddWithValue("@Point", Point)
        Dm.Parameters.AddWithValue("@Commision", Commision)
        Dm.Parameters.AddWithValue("@Profit", Profit)
        Dm.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        ' Returns False when no row has that ID, because zero rows are affected in that case.
        If Dm.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Removes every detail line that carries the given master code, for example all lines of one
    ''' transfer before they are written again.
    ''' </summary>
    Public Function DeleteTTDetail(ByVal MasterCode As String) As Boolean
        Dim Sql As String = "DELETE FROM TTDetail WHERE MasterCode = @MasterCode"
        Dim Dm As New SqlCommand(Sql, gCnnPCE)
        Dm.Parameters.AddWithValue("@MasterCode", MasterCode)
        ' Returns False when no line matched, including when the document simply had no lines, so
        ' False does not by itself mean failure.
        If Dm.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
