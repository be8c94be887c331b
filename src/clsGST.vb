' Reads and maintains GST data over the shared connection gCnnPCE. Two report queries return
' purchase lines from goods receipts and supply lines from sales for a date range. Both expose
' DocType, RefNo, RefDate, Name, Value and GSTCode2, so their tables can be read by the same
' column names. Rate lookups read GSTSetting by code or by ID, and the insert, update and
' soft-delete methods maintain its rows. Neither the rate lookups nor the supply join check
' GSTSetting.Status, so a setting marked deleted still supplies its rate.
Imports System.Data.SqlClient

Public Class clsGST

    Public Function GetPurchaseData(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable

        ' The range is widened to whole days: DateFrom is cut back to 00:00:00 and DateTo is
        ' pushed to 23:59:59. A DateTo with any time of day therefore covers that whole day up to
        ' its last whole second; a TTDate with a fraction past 23:59:59 falls outside.
        Dim DateStart As New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DateEnd As New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        Dim SQLStr As String
        SQLStr = ""
        SQLStr &= " SELECT     dbo.TTDetailReceive.ID, dbo.TTDetailReceive.SeqNo, dbo.TTDetailReceive.MasterCode, dbo.TTDetailReceive.ItemID, dbo.TTDetailReceive.ItemCode, dbo.TTDetailReceive.ItemName,"
        SQLStr &= " dbo.TTDetailReceive.Qty, dbo.TTDetailReceive.Location, dbo.TTDetailReceive.SerialNo, dbo.TTDetailReceive.UnitCost, dbo.TTDetailReceive.SubTotal, dbo.TTDetailReceive.SubTotalIncGST,"
        SQLStr &= " dbo.TTDetailReceive.SoldYesNo, dbo.TTDetailReceive.BillNo, dbo.TTDetailReceive.BillDate, dbo.TTDetailReceive.WarrantyExpireDate, dbo.TTDetailReceive.SerialNoFrom,"
        SQLStr &= " dbo.TTDetailReceive.SerialNoTo, dbo.TTDetailReceive.GSTCode AS GSTCode2, dbo.TTDetailReceive.GSTAmount, 'Purchase' AS DocType, dbo.TTDetailReceive.BillNo AS RefNo,"
        ' Value is the line SubTotal and RefNo is the BillNo; every row carries the constant label
        ' 'Purchase'.
        SQLStr &= " dbo.TTMasterReceive.TTDate AS RefDate, dbo.Supplier.Name, dbo.TTDetailReceive.SubTotal AS Value"
        ' The INNER JOINs keep only detail lines whose receipt exists and whose receipt's
        ' SupplierID matches a Supplier.
        SQLStr &= " FROM         dbo.TTDetailReceive INNER JOIN"
        SQLStr &= " dbo.TTMasterReceive ON dbo.TTDetailReceive.MasterCode = dbo.TTMasterReceive.ReceiveCode INNER JOIN"
        SQLStr &= " dbo.Supplier ON dbo.TTMasterReceive.SupplierID = dbo.Supplier.ID"
        SQLStr &= " WHERE TTMasterReceive.TTDate >= @DateFrom AND TTMasterReceive.TTDate <= @DateTo"

        Dim SQLCmd As SqlCommand
        SQLCmd = New SqlCommand(SQLStr, gCnnPCE)

        Dim DA As New SqlDataAdapter(SQLCmd)

        ' The parameters are added after the adapter is built; Fill later runs this same command
        ' with them.
        SQLCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        SQLCmd.Parameters.AddWithValue("@DateTo", DateEnd)

        Dim DS As New DataSet
        DA.Fill(DS, "PurchaseData")

        Return DS.Tables(0)

    End Function

    Public Function GetSupplyData(ByVal DateFrom As Date, ByVal DateTo As Date) As DataTable

        ' Applies the same whole-day widening as GetPurchaseData.
        Dim DateStart As New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DateEnd As New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)

        Dim SQLStr As String
        SQLStr = ""
        SQLStr &= " SELECT     dbo.TTDetail.ID, dbo.TTDetail.SeqNo, dbo.TTDetail.MasterCode, dbo.TTDetail.ItemID, dbo.TTDetail.ItemCode, dbo.TTDetail.ItemName, dbo.TTDetail.ItemDesc, dbo.TTDetail.ItemCategory,"
        SQLStr &= " dbo.TTDetail.ItemCategoryID, dbo.TTDetail.ItemSerialNo, dbo.TTDetail.UnitPrice, dbo.TTDetail.Quantity, dbo.TTDetail.UOM, dbo.TTDetail.Discount, dbo.TTDetail.SubTotal,"
        SQLStr &= " dbo.TTDetail.SubTotalIncGST, dbo.TTDetail.Point, dbo.TTDetail.Commision, dbo.TTDetail.Profit, dbo.TTDetail.WarrantyMonth, dbo.TTDetail.SerialNoFrom, dbo.TTDetail.SerialNoTo,"
        ' Two GST codes come back: GSTCode from the sale line itself, and GSTCode2 from the
        ' GSTSetting row that the item's SupplyGST points at.
        SQLStr &= " dbo.TTDetail.ItemBrand, dbo.TTDetail.UnitCost, dbo.TTDetail.PushMoney, dbo.TTDetail.GSTAmount, dbo.TTDetail.GSTCode, dbo.Customer.Name, dbo.GSTSetting.GSTCode AS GSTCode2,"
        SQLStr &= " dbo.TTMaster.TTDate AS RefDate, 'Supply' AS DocType, dbo.TTDetail.SubTotal AS Value, dbo.TTDetail.MasterCode AS RefNo"
        SQLStr &= " FROM         dbo.TTDetail INNER JOIN"
        SQLStr &= " dbo.TTMaster ON dbo.TTDetail.MasterCode = dbo.TTMaster.MasterCode INNER JOIN"
        SQLStr &= " dbo.Customer ON dbo.TTMaster.CustomerID = dbo.Customer.ID INNER JOIN"
        ' The INNER JOINs drop any sale line whose item is missing or whose SupplyGST has no
        ' GSTSetting row. The Customer join likewise drops sales without a matching customer.
        SQLStr &= " dbo.Items ON dbo.TTDetail.ItemID = dbo.Items.ID INNER JOIN"
        SQLStr &= " dbo.GSTSetting ON dbo.Items.SupplyGST = dbo.GSTSetting.ID"
        SQLStr &= " WHERE TTMaster.TTDate >= @DateFrom AND TTMaster.TTDate <= @DateTo"

        Dim SQLCmd As SqlCommand
        SQLCmd = New SqlCommand(SQLStr, gCnnPCE)

        Dim DA As New SqlDataAdapter(SQLCmd)

        SQLCmd.Parameters.AddWithValue("@DateFrom", DateStart)
        SQLCmd.Parameters.AddWithValue("@DateTo", DateEnd)

        Dim DS As New DataSet
        DA.Fill(DS, "SupplyData")

        Return DS.Tables(0)

    End Function

    ''' <summary>
    ''' Returns the Rate for this code. With no match, ExecuteScalar gives Nothing and the Double
    ''' result is 0, while a NULL Rate raises a cast error. If several rows share the code, the
    ''' first row read is used.
    ''' </summary>
    Public Function GetGSTPercent(ByVal GSTCode As String) As Double

        Dim SQLStr As String
        SQLStr = "SELECT Rate FROM GSTSetting WHERE GSTCode = @GSTCode"

        Dim SQLCmd As SqlCommand
        SQLCmd = New SqlCommand(SQLStr, gCnnPCE)
        SQLCmd.Parameters.AddWithValue("@GSTCode", GSTCode)

        Return SQLCmd.ExecuteScalar

    End Function

    ''' <summary>
    ''' Same lookup as GetGSTPercent but keyed on ID; an unknown ID yields 0.
    ''' </summary>
    Public Function GetGSTPercentByID(ByVal ID As Integer) As Double

        Dim SQLStr As String
        SQLStr = "SELECT Rate FROM GSTSetting WHERE ID = @ID"

        Dim SQLCmd As SqlCommand
        SQLCmd = New SqlCommand(SQLStr, gCnnPCE)
        SQLCmd.Parameters.AddWithValue("@ID", ID)

        Return SQLCmd.ExecuteScalar

    End Function

    ''' <summary>
    ''' Adds a setting. Status is not in the column list, so it takes the table's value for omitted
    ''' columns. SQL errors surface as SqlException rather than False.
    ''' </summary>
    Public Function INSERT2GSTSetting(ByVal Category As String, _
                                       ByVal TaxCode As String, _
                                       ByVal GSTCode As String, _
                                       ByVal Description As String, _
                                       ByVal Rate As Decimal) As Boolean

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)
        sqlStr = "INSERT INTO GSTSetting(Category, TaxCode, GSTCode, Description, Rate) VALUES ( @Category, @TaxCode, @GSTCode, @Description, @Rate) "
        SQLInsertCmd.CommandText = sqlStr

        SQLInsertCmd.Parameters.AddWithValue("@Category", Category)
        SQLInsertCmd.Parameters.AddWithValue("@TaxCode", TaxCode)
        SQLInsertCmd.Parameters.AddWithValue("@GSTCode", GSTCode)
        SQLInsertCmd.Parameters.AddWithValue("@Description", Description)
        SQLInsertCmd.Parameters.AddWithValue("@Rate", Rate)

        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Rewrites all five fields of the setting with this ID and leaves Status alone; False means no
    ''' row had that ID.
    ''' </summary>
    Public Function UPDATE2GSTSetting(ByVal ID As Integer, _
                                       ByVal Category As String, _
                                       ByVal TaxCode As String, _
                                       ByVal GSTCode As String, _
                                       ByVal Description As String, _
                                       ByVal Rate As Decimal) As Boolean

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)


        sqlStr = "UPDATE GSTSetting SET Category= @Category, TaxCode= @TaxCode, GSTCode= @GSTCode, Description= @Description, Rate= @Rate WHERE ID = @ID"
        SQLInsertCmd.CommandText = sqlStr

        SQLInsertCmd.Parameters.AddWithValue("@Category", Category)
        SQLInsertCmd.Parameters.AddWithValue("@TaxCode", TaxCode)
        SQLInsertCmd.Parameters.AddWithValue("@GSTCode", GSTCode)
        SQLInsertCmd.Parameters.AddWithValue("@Description", Description)
        SQLInsertCmd.Parameters.AddWithValue("@Rate", Rate)
        SQLInsertCmd.Parameters.AddWithValue("@ID", ID)


        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Soft delete: Status becomes 0 but the row remains, and GetGSTPercent, GetGSTPercentByID and
    ''' GetSupplyData still read it.
    ''' </summary>
    Public Function DELETE2GSTSetting(ByVal ID As Integer) As Boolean

        Dim sqlStr As String
        Dim SQLInsertCmd As SqlCommand
        SQLInsertCmd = New SqlCommand(sqlStr, gCnnPCE)
        sqlStr = "UPDATE GSTSetting SET  Status = 0  WHERE ID = @ID"

        SQLInsertCmd.CommandText = sqlStr
        SQLInsertCmd.Parameters.AddWithValue("@ID", ID)

        If SQLInsertCmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
