' Reads and writes stock receipt and stock adjustment records in SQL Server through the shared
' connection gCnnPCE, each method building one parameterized command. A receipt is stored as one
' header row keyed by ReceiveCode plus detail lines whose MasterCode holds that code, and
' adjustments use the same header and line split. Inserting, editing or deleting lines here leaves
' item balances alone. In this class only CancelTTReceive changes them: it flags the header, reads
' the lines back through GetReceiveTTDetail and subtracts each quantity. The report queries read
' views and filter by a date window plus an item code, brand or category.
Imports System.Data.SqlClient

''' <summary>
''' Holds no state of its own, and every command runs on gCnnPCE. Methods that call ExecuteScalar or
''' ExecuteNonQuery need that connection already open. The methods that use SqlDataAdapter.Fill open
''' and close it themselves when it is closed.
''' </summary>
Public Class clsStock

#Region "Check"
    ''' <summary>
    ''' Counts active items (Status = 1) whose balance is below their reorder level. Items with a
    ''' level of 0 are left out, so an item with balance 2 and level 0 is not counted. COUNT always
    ''' yields a number, which is converted from the scalar Object to Integer on return.
    ''' </summary>
    Public Function GetReOrderItem() As Integer
        Dim SQL As String = "SELECT COUNT(ID) FROM Items WHERE BalanceQty < ReOrderLevel AND ReOrderLevel <> 0 AND Status = 1"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Return Cmd.ExecuteScalar
    End Function
    ''' <summary>
    ''' Looks up the unit cost recorded when a given serial number of an item was received, and
    ''' returns -1 when no line matches. With several matches the first row is used, and because the
    ''' query has no ORDER BY the server decides which row that is. Lines of cancelled receipts are
    ''' not filtered out here.
    ''' </summary>
    Public Function GetReceiveCostBySerialNo(ByVal ItemID As Integer, ByVal SerialNo As String) As Double
        Dim SQL As String = "SELECT * FROM TTDetailReceive WHERE ItemID = @ItemID AND SerialNo = @SerialNo"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@ItemID", ItemID)
        Cmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        Dim Ada As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Ada.Fill(Dts, "RECORDS")
        If Dts.Tables(0).Rows.Count = 0 Then
            Return -1
        Else
            Return Dts.Tables(0).Rows(0).Item("UnitCost")
        End If
    End Function
#End Region

#Region "Receive"
    ''' <summary>
    ''' Adds one receipt header and returns True when the insert affected a row. ReceiveCode is the
    ''' value that detail lines carry as MasterCode and that CancelTTReceive matches on.
    ''' </summary>
    Public Function INSERT2TTMasterReceive(ByVal ReceiveCode As String, ByVal SupplierID As Integer, ByVal TTDate As Date, ByVal OrderNo As String, ByVal CreatedBy As String, ByVal SerialType As Integer) As Boolean
        Dim Cmd As SqlClient.SqlCommand
        Dim SQL As String
        Cmd = New SqlClient.SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO TTMasterReceive(ReceiveCode, SupplierID, TTDate, OrderNo, CreatedBy, SerialType) VALUES ( @ReceiveCode, @SupplierID, @TTDate, @OrderNo, @CreatedBy, @SerialType) "
        ' The command was created with no text, so the text is set here, before any parameter is
        ' added or the command is run.
        Cmd.CommandText = SQL
        Cmd.Parameters.AddWithValue("@ReceiveCode", ReceiveCode)
        Cmd.Parameters.AddWithValue("@SupplierID", SupplierID)
        Cmd.Parameters.AddWithValue("@TTDate", TTDate)
        Cmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        Cmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        Cmd.Parameters.AddWithValue("@SerialType", SerialType)
        Dim Result As Integer = Cmd.ExecuteNonQuery
        If Result > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Rewrites the editable header fields of the receipt with this ID, leaving SerialType and
    ''' Cancelled untouched. Returns False when no row has that ID.
    ''' </summary>
    Public Function UPDATE2TTMasterReceive(ByVal ID As Integer, ByVal ReceiveCode As String, ByVal SupplierID As Integer, ByVal TTDate As Date, ByVal OrderNo As String, ByVal CreatedBy As String) As Boolean
        Dim Cmd As SqlClient.SqlCommand
        Dim SQL As String
        Cmd = New SqlClient.SqlCommand(SQL, gCnnPCE)
        SQL = "UPDATE TTMasterReceive SET ReceiveCode= @ReceiveCode, SupplierID= @SupplierID, TTDate= @TTDate, OrderNo= @OrderNo,CreatedBy= @CreatedBy WHERE ID = " & ID
        Cmd.CommandText = SQL
        Cmd.Parameters.AddWithValue("@ReceiveCode", ReceiveCode)
        Cmd.Parameters.AddWithValue("@SupplierID", SupplierID)
        Cmd.Parameters.AddWithValue("@TTDate", TTDate)
        Cmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        Cmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        Dim Result As Integer = Cmd.ExecuteNonQuery
        If Result > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Returns True when any line of a non-cancelled receipt in TTReceiveView carries this serial
    ''' number, whatever the item.
    ''' </summary>
    Public Function CheckExistSerialNo(ByVal SerialNo As String) As Boolean
        Dim SQL As String = "SELECT * FROM TTReceiveView WHERE SerialNo = @SerialNo AND Cancelled = 0"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        ' Adding the parameter after the adapter is built still works, because the adapter holds
        ' this same command object and only runs it inside Fill.
        Cmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "RECORDS")
        If Dts.Tables(0).Rows.Count = 0 Then
            Return False
        Else : Return True
        End If
    End Function
    ''' <summary>
    ''' Writes one receipt line. MasterCode must equal the header's ReceiveCode, or
    ''' GetReceiveTTDetail and CancelTTReceive will not find the line. The amounts are stored
    ''' exactly as passed, with none computed here, and item balances are not changed.
    ''' </summary>
    Public Sub INSERT2TTDetailReceive(ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal Qty As Integer, ByVal Location As String, ByVal SerialNo As String, ByVal UnitCost As Decimal, ByVal SubTotal As Decimal, ByVal SubTotalIncGST As Double, ByVal GSTAmount As Double, ByVal GSTCode As String)
        Dim Cmd As SqlClient.SqlCommand
        Dim SQL As String
        Cmd = New SqlClient.SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO TTDetailReceive(SeqNo, MasterCode, ItemID, ItemCode, ItemName, Qty, Location, SerialNo, UnitCost,SubTotal, SubTotalIncGST, GSTAmount, GSTCode ) VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, @Qty, @Location, @SerialNo, @UnitCost,@SubTotal, @SubTotalIncGST, @GSTAmount, @GSTCode ) "
        Cmd.CommandText = SQL
        Cmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        Cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Cmd.Parameters.AddWithValue("@ItemID", ItemID)
        Cmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        Cmd.Parameters.AddWithValue("@ItemName", ItemName)
        Cmd.Parameters.AddWithValue("@Qty", Qty)
        Cmd.Parameters.AddWithValue("@Location", Location)
        Cmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        Cmd.Parameters.AddWithValue("@UnitCost", UnitCost)
        Cmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        Cmd.Parameters.AddWithValue("@SubTotalIncGST", SubTotalIncGST)
        Cmd.Parameters.AddWithValue("@GSTAmount", GSTAmount)
        Cmd.Parameters.AddWithValue("@GSTCode", GSTCode)
        Cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Removes every line of the receipt, while the header row and item balances stay as they are.
    ''' </summary>
    Public Sub DeleteReceiveDetail(ByVal MasterCode As String)
        Dim SQL As String = "DELETE FROM TTDetailReceive WHERE MasterCode = @MasterCode"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Cmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Marks the receipt cancelled and then takes its quantities back out of stock. A receipt that
    ''' is already cancelled is not updated again, so its quantities are subtracted only once.
    ''' </summary>
    Public Function CancelTTReceive(ByVal MasterCode As String) As Boolean
        Dim SQL As String = "UPDATE TTMasterReceive SET Cancelled = 1 WHERE ReceiveCode = @ReceiveCode AND Cancelled = 0"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@ReceiveCode", MasterCode)
        Dim Result As Integer = Cmd.ExecuteNonQuery
        ' Stock is reversed only if a master row with this code, not yet cancelled, was found. With
        ' no match, nothing is changed and False is returned.
        If Result > 0 Then
            '' Minus stock
            Dim cItem As New SYVARO.clsItem
            Dim table As New DataTable
            ' Lines are read after the header update, by the same code, so a second cancel never
            ' reaches this point and never reverses a line twice. A receipt with no lines still
            ' returns True with nothing reversed.
            table = GetReceiveTTDetail(MasterCode)
            For i As Integer = 0 To table.Rows.Count - 1
                Dim ItemID As Integer = table.Rows(i).Item("ItemID")
                Dim Qty As Integer = table.Rows(i).Item("Qty")
                ' Negating the quantity means a line received with Qty 5 passes -5 to both
                ' updates: the balance update first, then the cost update with the line's
                ' UnitCost. These calls are not wrapped in a transaction here, so an exception
                ' partway leaves the header cancelled and the earlier lines already reversed.
                cItem.UpdateItemStockBalance(ItemID, -Qty)
                cItem.UpdateItemUnitCost_Balance(ItemID, -Qty, table.Rows(i).Item("UnitCost"))
            Next
            Return True
        Else : Return False
        End If
    End Function
#End Region

#Region "GET"

    ''' <summary>
    ''' No return type is declared, so the compile-time type is Object, though the value is always
    ''' the filled DataTable, and CancelTTReceive assigns it to a DataTable. An unknown code gives
    ''' an empty table, which makes the cancel loop do nothing.
    ''' </summary>
    Public Function GetReceiveTTDetail(ByVal MasterCode As String)
        Dim SQL As String = "SELECT * FROM TTDetailReceive WHERE MasterCode = @MasterCode"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTDetail")
        Return Dts.Tables(0)
    End Function
    ''' <summary>
    ''' Reads from TTMasterReceiveView rather than the base table, and returns an empty table when
    ''' the code is not found.
    ''' </summary>
    Public Function GetReceiveTTMaster(ByVal ReceiveCode As String) As DataTable
        Dim SQL As String = "SELECT * FROM TTMasterReceiveView WHERE ReceiveCode = @ReceiveCode"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@ReceiveCode", ReceiveCode)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function
    Public Function GetALLReceiveTTMaster() As DataTable
        ' Returns every receipt header, newest TTDate first, cancelled receipts included.
        Dim SQL As String = "SELECT * FROM TTMasterReceiveView ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function
    Public Function GetALLReceiveTTMaster_DateRange(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        ' The start bound is inclusive and the end bound exclusive. For 1 Mar to 3 Mar, rows match
        ' when stamped at or after 1 Mar 00:00:00 and before 3 Mar 23:59:59.
        Dim StartDate As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim EndDate As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String = "SELECT * FROM TTMasterReceiveView WHERE TTDate >= @StartDate AND TTDate < @EndDate ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        ' Only the date parts of the arguments are kept, so a DateFrom of 1 Mar 14:30 still opens
        ' the window at 1 Mar 00:00:00.
        Cmd.Parameters.AddWithValue("@StartDate", StartDate)
        Cmd.Parameters.AddWithValue("@EndDate", EndDate)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function

    ''' <summary>
    ''' Returns the receipt lines of one item code within the window, newest first. Both bounds are
    ''' strict: for 1 Mar to 3 Mar, TTDate must be after 1 Mar 00:00:01 and before 3 Mar 23:59:59. A
    ''' line stamped 1 Mar 00:00:00 is therefore not returned, and lines of cancelled receipts are
    ''' included.
    ''' </summary>
    Public Function GetALLReceiveTTDetailByItem_DateRange(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ItemCode As String) As DataTable
        Dim StartDate As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim EndDate As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String = "SELECT * FROM TTReceiveView WHERE TTDate > @StartDate AND TTDate < @EndDate AND ItemCode = @ItemCode ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@StartDate", StartDate)
        Cmd.Parameters.AddWithValue("@EndDate", EndDate)
        Cmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function

    ''' <summary>
    ''' Uses the same strict window and ordering as the item-code query but filters on ItemBrand,
    ''' and lines of cancelled receipts are included.
    ''' </summary>
    Public Function GetALLReceiveTTDetailByItemBrand_DateRange(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ItemBrand As String) As DataTable
        Dim StartDate As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim EndDate As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String = "SELECT * FROM TTReceiveView WHERE TTDate > @StartDate AND TTDate < @EndDate AND ItemBrand = @ItemBrand ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@StartDate", StartDate)
        Cmd.Parameters.AddWithValue("@EndDate", EndDate)
        Cmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function

    ''' <summary>
    ''' Uses the same strict window and ordering as the item-code query but filters on ItemCategory,
    ''' and lines of cancelled receipts are included.
    ''' </summary>
    Public Function GetALLReceiveTTDetailByItemCategory_DateRange(ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ItemCategory As String) As DataTable
        Dim StartDate As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim EndDate As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String = "SELECT * FROM TTReceiveView WHERE TTDate > @StartDate AND TTDate < @EndDate AND ItemCategory = @ItemCategory ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@StartDate", StartDate)
        Cmd.Parameters.AddWithValue("@EndDate", EndDate)
        Cmd.Parameters.AddWithValue("@ItemCategory", ItemCategory)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function
    ''' <summary>
    ''' Covers all items within the same strict window as the item, brand and category queries.
    ''' Unlike them, it keeps only lines whose receipt has Cancelled = 0.
    ''' </summary>
    Public Function GetALLReceiveTTDetailBy_DateRange(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable
        Dim StartDate As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 1)
        Dim EndDate As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String = "SELECT * FROM TTReceiveView WHERE TTDate > @StartDate AND TTDate < @EndDate AND Cancelled = 0 ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@StartDate", StartDate)
        Cmd.Parameters.AddWithValue("@EndDate", EndDate)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function
#End Region

#Region "Stock Adjustment"
    ''' <summary>
    ''' Adds an adjustment header and returns True when a row was inserted. No return type is
    ''' declared, so the Boolean comes back as Object. Deleted is stored as passed.
    ''' </summary>
    Public Function INSERT2TTMasterAdjustment(ByVal AdjustmentCode As String, ByVal TTDate As Date, ByVal Remarks As String, ByVal CreatedBy As String, ByVal Deleted As Integer)
        Dim Cmd As SqlClient.SqlCommand
        Dim SQL As String
        Cmd = New SqlClient.SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO TTMasterAdjustment(AdjustmentCode, TTDate, Remarks, CreatedBy, Deleted) VALUES ( @AdjustmentCode, @TTDate, @Remarks, @CreatedBy, @Deleted) "
        Cmd.CommandText = SQL
        Cmd.Parameters.AddWithValue("@AdjustmentCode", AdjustmentCode)
        Cmd.Parameters.AddWithValue("@TTDate", TTDate)
        Cmd.Parameters.AddWithValue("@Remarks", Remarks)
        Cmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        Cmd.Parameters.AddWithValue("@Deleted", Deleted)
        Dim Result As Integer = Cmd.ExecuteNonQuery
        If Result > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Changes only the date and remarks of the adjustment with this ID, so the code, creator and
    ''' Deleted stay as inserted. Returns False when no row has that ID.
    ''' </summary>
    Public Function UPDATE2TTMasterAdjustment(ByVal ID As Integer, ByVal TTDate As Date, ByVal Remarks As String)
        Dim Cmd As SqlClient.SqlCommand
        Dim SQL As String
        Cmd = New SqlClient.SqlCommand(SQL, gCnnPCE)
        SQL = "UPDATE TTMasterAdjustment SET TTDate= @TTDate, Remarks= @Remarks  WHERE ID = " & ID
        Cmd.CommandText = SQL
        Cmd.Parameters.AddWithValue("@TTDate", TTDate)
        Cmd.Parameters.AddWithValue("@Remarks", Remarks)
        Dim Result As Integer = Cmd.ExecuteNonQuery
        If Result > 0 Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Writes one adjustment line under MasterCode, the key that GetAdjustmentTTDetail and
    ''' DELETE2AdjustmentDetail select on. Amounts are stored as passed and item balances are not
    ''' changed.
    ''' </summary>
    Public Function INSERT2TTDetailAdjustment(ByVal SeqNo As Integer, ByVal MasterCode As String, ByVal ItemID As Integer, ByVal ItemCode As String, ByVal ItemName As String, ByVal Qty As Integer, ByVal UnitCost As Decimal, ByVal SubTotal As Decimal)
        Dim Cmd As SqlClient.SqlCommand
        Dim SQL As String, Result As Object
        Cmd = New SqlClient.SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO TTDetailAdjustment(SeqNo, MasterCode, ItemID, ItemCode, ItemName, Qty, UnitCost, SubTotal) VALUES ( @SeqNo, @MasterCode, @ItemID, @ItemCode, @ItemName, @Qty, @UnitCost, @SubTotal) "
        Cmd.CommandText = SQL
        Cmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        Cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Cmd.Parameters.AddWithValue("@ItemID", ItemID)
        Cmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        Cmd.Parameters.AddWithValue("@ItemName", ItemName)
        Cmd.Parameters.AddWithValue("@Qty", Qty)
        Cmd.Parameters.AddWithValue("@UnitCost", UnitCost)
        Cmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        Cmd.ExecuteNonQuery()
        Return Result
    End Function
    ''' <summary>
    ''' Reads the base table directly, unlike the receipt getters, which use a view. Returns an
    ''' empty table when the code is unknown.
    ''' </summary>
    Public Function GetAdjustmentTTMaster(ByVal AdjustmentCode As String) As DataTable
        Dim SQL As String = "SELECT * FROM TTMasterAdjustment WHERE AdjustmentCode = @AdjustmentCode"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@AdjustmentCode", AdjustmentCode)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function
    Public Function GetALLAdjustmentTTMaster() As DataTable
        ' Returns all adjustment headers, newest first, with no filter on Deleted.
        Dim SQL As String = "SELECT * FROM TTMasterAdjustment ORDER BY TTDate DESC"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "TTMaster")
        Return Dts.Tables(0)
    End Function
    Public Function GetAdjustmentTTDetail(ByVal MasterCode As String) As DataTable
        ' Returns all lines with this MasterCode in no set order, since the query has no ORDER BY.
        Dim SQL As String = "SELECT * FROM TTDetailAdjustment WHERE MasterCode = @MasterCode"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim Adapter As New SqlClient.SqlDataAdapter(Cmd)
        Dim Dts As New DataSet
        Adapter.Fill(Dts, "RECORDS")
        Return Dts.Tables(0)
    End Function
    ''' <summary>
    ''' Returns False when the adjustment had no lines, so False alone does not signal an error; a
    ''' failing command throws instead.
    ''' </summary>
    Public Function DELETE2AdjustmentDetail(ByVal MasterCode As String) As Boolean
        Dim SQL As String = "DELETE FROM TTDetailAdjustment WHERE MasterCode = @MasterCode"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim Result As Integer = Cmd.ExecuteNonQuery
        If Result > 0 Then Return True Else Return False
    End Function
#End Region
End Class
