' Data access for the item catalogue: each method builds a SQL statement and runs it on the shared
' connection gCnnPCE. It returns a scalar, a DataTable filled through a fresh DataSet, or a
' Boolean from the affected-row count, and the two Subs return nothing. Reads cover single items
' by ID, barcode, item code or serial number, active items per category, categories, brands and
' items below their reorder level. Writes insert, edit and soft-delete items. Stock changes read
' BalanceQty and then write it back, and UpdateItemUnitCost_Balance expects BalanceQty to still
' hold the pre-receipt quantity. Calls to ExecuteScalar and ExecuteNonQuery need gCnnPCE already
' open, while SqlDataAdapter.Fill opens and closes a closed connection itself.
Imports System.Data.SqlClient
Public Class clsItem
    ''' <summary>
    ''' Returns the Barcode for this ID. When no row matches, ExecuteScalar yields Nothing, which
    ''' comes back as a Nothing string.
    ''' </summary>
    Function GetItemBarcodeByID(ByVal ID As Integer) As String
        Dim strSQL As String = "SELECT Barcode FROM Items WHERE ID = @ID"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@ID", ID)
        Return oCmd.ExecuteScalar()
    End Function
    ''' <summary>
    ''' Returns UnitPrice for the ID. An unknown ID gives Nothing, which converts to 0, while a NULL
    ''' price comes back as DBNull and fails the conversion to Double.
    ''' </summary>
    Function GetItemUnitPriceByID(ByVal ID As Integer) As Double
        Dim strSQL As String = "SELECT UnitPrice FROM Items WHERE ID = @ID"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@ID", ID)
        Return oCmd.ExecuteScalar()
    End Function
    Function GetItemIDByBarCode(ByVal Barcode As String) As Integer
        ' For an unknown barcode there is no row, so ExecuteScalar returns Nothing and the
        ' function returns 0; ISNULL only affects a row whose ID is NULL. If two items share a
        ' barcode, the first row returned decides the ID.
        Dim strSQL As String = "SELECT ISNULL(ID,0)  FROM Items WHERE Barcode = @Barcode"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Barcode", Barcode)
        Return oCmd.ExecuteScalar()
    End Function
    Function GetItemBrand(ByVal CategoryID As Integer) As DataTable
        ' Lists distinct brand names among active items of one category. CategoryID is appended as
        ' text, so 5 produces "... AND Category = 5".
        Dim strSQL As String = "SELECT DISTINCT ItemBrand FROM Items WHERE Status = 1 AND Category = " & CategoryID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        ' Fill loads the result into a new table named RECORDS, and Tables(0) is that table. An
        ' empty result therefore gives a table with columns but no rows, never Nothing.
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetAllShortageItem() As DataTable
        ' A row counts as a shortage when its balance is below its reorder level, and items with
        ' ReOrderLevel 0 are never listed. So a balance of -2 with level 0 is left out, while a
        ' balance of 3 with level 5 is included; items whose Status is not 1 are excluded.
        Dim strSQL As String = "SELECT * FROM ItemView WHERE BalanceQty < ReOrderLevel AND ReOrderLevel <> 0 AND Status = 1"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemCategory() As DataTable
        ' Returns active categories sorted by name. GetItemCategory_WithoutCategory_ALL differs
        ' only by dropping the category named ALL.
        Dim strSQL As String = "SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemCategoryIDByCategoryName(ByVal CategoryName As String) As Integer
        ' Finds an active category's ID by exact name. An unmatched or inactive name returns no
        ' row, so Nothing converts to 0.
        Dim strSQL As String = "SELECT ISNULL(ID ,0) FROM Category_Item WHERE Status = 1 AND CategoryName = @CategoryName"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@CategoryName", CategoryName)
        Return oCmd.ExecuteScalar()
    End Function

    Function GetItemCategory_WithoutCategory_ALL() As DataTable
        ' Same list as GetItemCategory but without the category literally named ALL, for places
        ' where a real category has to be picked.
        Dim strSQL As String = "SELECT * FROM Category_Item WHERE  CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemDetail(ByVal ID As Integer) As DataTable
        Dim strSQL As String
        ' strSQL starts as Nothing, which VB concatenates as an empty string. The query returns
        ' the full Items row plus the purchase and supply GST codes. Both GST joins are INNER, so
        ' an item whose PurchseGST or SupplyGST matches no GSTSetting row yields an empty table.
        ' There is no Status filter, so soft-deleted items are still returned.
        strSQL = strSQL & " SELECT     dbo.Items.*, dbo.GSTSetting.GSTCode AS PurchaseGSTCode, GSTSetting_1.GSTCode AS SupplyGSTCode"
        strSQL = strSQL & " FROM         dbo.Items INNER JOIN"
        strSQL = strSQL & " dbo.GSTSetting ON dbo.Items.PurchseGST = dbo.GSTSetting.ID INNER JOIN"
        strSQL = strSQL & " dbo.GSTSetting AS GSTSetting_1 ON dbo.Items.SupplyGST = GSTSetting_1.ID"
        strSQL = strSQL & " WHERE Items.ID = " & ID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemCost(ByVal ID As Integer) As Double
        ' Returns the stored UnitCost, the value UpdateItemUnitCost_Balance maintains as a
        ' weighted average. An unknown ID gives 0 through the Nothing conversion.
        Dim strSQL As String = "SELECT UnitCost FROM Items WHERE ID = " & ID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Return oCmd.ExecuteScalar()
    End Function

    Function GetItemDetailView(ByVal ID As Integer) As DataTable
        Dim strSQL As String
        ' Same column list as GetAllItem but for one ID and without the GST joins, so only a
        ' missing category can drop the item. TotalStockValue is BalanceQty × UnitCost, for
        ' example 10 × 2.50 = 25.00, and no Status filter applies.
        strSQL = strSQL & " SELECT     dbo.Category_Item.CategoryName, dbo.Items.ID, dbo.Items.Category, dbo.Items.ItemCode, dbo.Items.Barcode, dbo.Items.ItemName, dbo.Items.UnitCost, dbo.Items.UnitPrice, dbo.Items.UnitPoint,"
        strSQL = strSQL & " dbo.Items.LastSellingPrice, dbo.Items.BalanceQty, dbo.Items.WarrantyMonth, dbo.Items.Status, dbo.Items.CreatedDate, dbo.Items.CreatedBy, dbo.Items.Remarks,"
        strSQL = strSQL & " dbo.Items.BalanceQty * dbo.Items.UnitCost AS TotalStockValue, dbo.Items.ReOrderLevel, dbo.Items.ItemBrand, dbo.Items.NoStockControl, dbo.Items.NoCalculateMe, dbo.Items.Location,"
        strSQL = strSQL & " dbo.Items.PurchseGST, dbo.Items.SupplyGST"
        strSQL = strSQL & " FROM         dbo.Category_Item INNER JOIN"
        strSQL = strSQL & " dbo.Items ON dbo.Category_Item.ID = dbo.Items.Category"
        strSQL = strSQL & " WHERE Items.ID = " & ID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemDetail_Timer() As DataTable
        Dim strSQL As String
        ' Fetches the ItemView row whose ItemCode is the literal TIMER, with no Status filter. If
        ' no such item exists, the table is empty.
        strSQL = "SELECT * FROM ItemView WHERE ItemCode = 'TIMER'"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function getItemNameByID(ByVal ItemID As Integer) As String
        ' Reads the whole row and returns ItemName. Rows(0) raises an exception when no item has
        ' this ID, and a NULL name becomes an empty string through ToString.
        Dim strSQL As String = "SELECT * FROM Items WHERE ID = " & ItemID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0).Rows(0)("ItemName").ToString
    End Function
    Function getItemCodeByID(ByVal ItemID As Integer) As String
        ' Same pattern as getItemNameByID, returning ItemCode, with the same no-row exception and
        ' NULL-to-empty behaviour.
        Dim strSQL As String = "SELECT * FROM Items WHERE ID = " & ItemID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0).Rows(0)("ItemCode").ToString
    End Function
    Function GetAllItem() As DataTable
        Dim strSQL As String
        ' Returns active items with category name, stock value and both GST codes. GSTSetting_1
        ' supplies SupplyCode and dbo.GSTSetting supplies PurchaseCode. Every join is INNER, so an
        ' item with no matching category or GST row is not listed.
        strSQL = strSQL & " SELECT     dbo.Category_Item.CategoryName, dbo.Items.ID, dbo.Items.Category, dbo.Items.ItemCode, dbo.Items.Barcode, dbo.Items.ItemName, dbo.Items.UnitCost, dbo.Items.UnitPrice, dbo.Items.UnitPoint,"
        strSQL = strSQL & " dbo.Items.LastSellingPrice, dbo.Items.BalanceQty, dbo.Items.WarrantyMonth, dbo.Items.Status, dbo.Items.CreatedDate, dbo.Items.CreatedBy, dbo.Items.Remarks,"
        strSQL = strSQL & " dbo.Items.BalanceQty * dbo.Items.UnitCost AS TotalStockValue, dbo.Items.ReOrderLevel, dbo.Items.ItemBrand, dbo.Items.NoStockControl, dbo.Items.NoCalculateMe, dbo.Items.Location,"
        strSQL = strSQL & " dbo.Items.SeqNo, dbo.Items.Margin,  dbo.GSTSetting.GSTCode AS PurchaseCode, GSTSetting_1.GSTCode AS SupplyCode"
        strSQL = strSQL & " FROM         dbo.Category_Item INNER JOIN"
        strSQL = strSQL & " dbo.Items ON dbo.Category_Item.ID = dbo.Items.Category INNER JOIN"
        strSQL = strSQL & " dbo.GSTSetting AS GSTSetting_1 ON dbo.Items.SupplyGST = GSTSetting_1.ID INNER JOIN"
        strSQL = strSQL & " dbo.GSTSetting ON dbo.Items.PurchseGST = dbo.GSTSetting.ID"
        strSQL = strSQL & " WHERE Items.Status = 1 "
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetAllItemByCategory(ByVal ID As Integer) As DataTable
        Dim strSQL As String
        ' Same query as GetAllItem, limited to one category through the @Category parameter.
        strSQL = strSQL & " SELECT     dbo.Category_Item.CategoryName, dbo.Items.ID, dbo.Items.Category, dbo.Items.ItemCode, dbo.Items.Barcode, dbo.Items.ItemName, dbo.Items.UnitCost, dbo.Items.UnitPrice, dbo.Items.UnitPoint,"
        strSQL = strSQL & " dbo.Items.LastSellingPrice, dbo.Items.BalanceQty, dbo.Items.WarrantyMonth, dbo.Items.Status, dbo.Items.CreatedDate, dbo.Items.CreatedBy, dbo.Items.Remarks,"
        strSQL = strSQL & " dbo.Items.BalanceQty * dbo.Items.UnitCost AS TotalStockValue, dbo.Items.ReOrderLevel, dbo.Items.ItemBrand, dbo.Items.NoStockControl, dbo.Items.NoCalculateMe, dbo.Items.Location,"
        strSQL = strSQL & " dbo.Items.SeqNo, dbo.Items.Margin,  dbo.GSTSetting.GSTCode AS PurchaseCode, GSTSetting_1.GSTCode AS SupplyCode"
        strSQL = strSQL & " FROM         dbo.Category_Item INNER JOIN"
        strSQL = strSQL & " dbo.Items ON dbo.Category_Item.ID = dbo.Items.Category INNER JOIN"
        strSQL = strSQL & " dbo.GSTSetting AS GSTSetting_1 ON dbo.Items.SupplyGST = GSTSetting_1.ID INNER JOIN"
        strSQL = strSQL & " dbo.GSTSetting ON dbo.Items.PurchseGST = dbo.GSTSetting.ID"
        strSQL = strSQL & " WHERE Items.Status = 1 AND Items.Category = @Category"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Category", ID)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetAllShortageItemByCategory(ByVal ID As Integer) As DataTable
        ' Same shortage rule as GetAllShortageItem, applied to a single category.
        Dim strSQL As String = "SELECT * FROM ItemView WHERE Category = @Category AND BalanceQty < ReOrderLevel AND ReOrderLevel <> 0 AND Status = 1"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oAdap As New SqlDataAdapter(oCmd)
        ' The adapter holds a reference to oCmd, so a parameter added after the adapter is created
        ' is still sent when Fill runs.
        oCmd.Parameters.AddWithValue("@Category", ID)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function DeleteItem(ByVal ID As Integer) As Boolean
        Dim strSQL As String
        ' Soft delete: the row stays and Status becomes 0, which hides it from the queries here
        ' that filter on Status = 1. ID-based lookups such as GetItemDetail still find it. An
        ' unknown ID affects no row and returns False.
        strSQL = "UPDATE Items SET Status = 0 WHERE ID = " & ID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' The caller supplies the ID. PurchseGST and SupplyGST are not written, so they take whatever
    ''' the table supplies for omitted columns. GetItemDetail and GetAllItem, whose GST joins are
    ''' INNER, show such a row only if those values match GSTSetting IDs.
    ''' </summary>
    Function INSERT2Items_Import(ByVal ID As Integer, ByVal Category As Integer, ByVal ItemCode As String, ByVal Barcode As String, ByVal ItemName As String, ByVal UnitCost As Decimal, ByVal UnitPrice As Decimal, ByVal UnitPoint As Integer, ByVal LastSellingPrice As Decimal, ByVal Remarks As String, ByVal Picture() As Byte, ByVal BalanceQty As Integer, ByVal WarrantyMonth As Integer, ByVal Status As Integer, ByVal CreatedDate As Date, ByVal CreatedBy As String, ByVal ReOrderLevel As Integer, ByVal ItemBrand As String, ByVal NoCalculateMe As Boolean, ByVal NoStockControl As Boolean) As Boolean
        Dim strSQL As String
        ' The command is created with no text and gets CommandText before any parameter is added
        ' or the command runs.
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        strSQL = "INSERT INTO Items(ID, Category, ItemCode, Barcode, ItemName, UnitCost, UnitPrice, UnitPoint, LastSellingPrice, Remarks,Picture, BalanceQty, WarrantyMonth, Status, CreatedDate, CreatedBy, ReOrderLevel, ItemBrand, NoCalculateMe, NoStockControl) VALUES ( @ID, @Category, @ItemCode, @Barcode, @ItemName, @UnitCost, @UnitPrice, @UnitPoint, @LastSellingPrice, @Remarks,@Picture, @BalanceQty, @WarrantyMonth, @Status, @CreatedDate, @CreatedBy, @ReOrderLevel, @ItemBrand, @NoCalculateMe, @NoStockControl) "
        oCmd.CommandText = strSQL
        ' AddWithValue infers each SQL type from the .NET value: Decimal to decimal, Date to
        ' datetime, Boolean to bit 1 or 0, and Byte() to varbinary. Each name must match a
        ' placeholder in the text exactly.
        oCmd.Parameters.AddWithValue("@ID", ID)
        oCmd.Parameters.AddWithValue("@Category", Category)
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        oCmd.Parameters.AddWithValue("@Barcode", Barcode)
        oCmd.Parameters.AddWithValue("@ItemName", ItemName)
        oCmd.Parameters.AddWithValue("@UnitCost", UnitCost)
        oCmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        oCmd.Parameters.AddWithValue("@UnitPoint", UnitPoint)
        oCmd.Parameters.AddWithValue("@LastSellingPrice", LastSellingPrice)
        oCmd.Parameters.AddWithValue("@Remarks", Remarks)
        oCmd.Parameters.AddWithValue("@Picture", Picture)
        oCmd.Parameters.AddWithValue("@BalanceQty", BalanceQty)
        oCmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        oCmd.Parameters.AddWithValue("@Status", Status)
        oCmd.Parameters.AddWithValue("@CreatedDate", CreatedDate)
        oCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        oCmd.Parameters.AddWithValue("@ReOrderLevel", ReOrderLevel)
        oCmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)
        oCmd.Parameters.AddWithValue("@NoCalculateMe", NoCalculateMe)
        oCmd.Parameters.AddWithValue("@NoStockControl", NoStockControl)

        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    Function INSERT2Items(ByVal Category As Integer, ByVal ItemCode As String, ByVal Barcode As String, ByVal ItemName As String, ByVal UnitCost As Decimal, ByVal UnitPrice As Decimal, ByVal UnitPoint As Integer, ByVal LastSellingPrice As Decimal, ByVal Remarks As String, ByVal Picture() As Byte, ByVal BalanceQty As Integer, ByVal WarrantyMonth As Integer, ByVal Status As Integer, ByVal CreatedDate As Date, ByVal CreatedBy As String, ByVal ReOrderLevel As Integer, ByVal ItemBrand As String, ByVal NoCalculateMe As Boolean, ByVal NoStockControl As Boolean, ByVal PurchaseGST As Integer, ByVal SupplyGST As Integer) As Boolean
        Dim strSQL As String
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        strSQL = "INSERT INTO Items(Category, ItemCode, Barcode, ItemName, UnitCost, UnitPrice, UnitPoint, LastSellingPrice, Remarks,Picture, BalanceQty, WarrantyMonth, Status, CreatedDate, CreatedBy, ReOrderLevel, ItemBrand, NoCalculateMe, NoStockControl, PurchseGST, SupplyGST) VALUES ( @Category, @ItemCode, @Barcode, @ItemName, @UnitCost, @UnitPrice, @UnitPoint, @LastSellingPrice, @Remarks,@Picture, @BalanceQty, @WarrantyMonth, @Status, @CreatedDate, @CreatedBy, @ReOrderLevel, @ItemBrand, @NoCalculateMe, @NoStockControl, @PurchseGST, @SupplyGST) "
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@Category", Category)
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        oCmd.Parameters.AddWithValue("@Barcode", Barcode)
        oCmd.Parameters.AddWithValue("@ItemName", ItemName)
        oCmd.Parameters.AddWithValue("@UnitCost", UnitCost)
        oCmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        oCmd.Parameters.AddWithValue("@UnitPoint", UnitPoint)
        oCmd.Parameters.AddWithValue("@LastSellingPrice", LastSellingPrice)
        oCmd.Parameters.AddWithValue("@Remarks", Remarks)
        oCmd.Parameters.AddWithValue("@Picture", Picture)
        oCmd.Parameters.AddWithValue("@BalanceQty", BalanceQty)
        oCmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        oCmd.Parameters.AddWithValue("@Status", Status)
        oCmd.Parameters.AddWithValue("@CreatedDate", CreatedDate)
        oCmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        oCmd.Parameters.AddWithValue("@ReOrderLevel", ReOrderLevel)
        oCmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)
        oCmd.Parameters.AddWithValue("@NoCalculateMe", NoCalculateMe)
        oCmd.Parameters.AddWithValue("@NoStockControl", NoStockControl)
        oCmd.Parameters.AddWithValue("@PurchseGST", PurchaseGST)
        oCmd.Parameters.AddWithValue("@SupplyGST", SupplyGST)

        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    Function UPDATE2Items(ByVal ID As Integer, ByVal Category As Integer, ByVal ItemCode As String, ByVal Barcode As String, ByVal ItemName As String, ByVal UnitCost As Decimal, ByVal UnitPrice As Decimal, ByVal UnitPoint As Integer, ByVal LastSellingPrice As Decimal, ByVal Remarks As String, ByVal Picture() As Byte, ByVal BalanceQty As Integer, ByVal WarrantyMonth As Integer, ByVal ReOrderLevel As Integer, ByVal ItemBrand As String, ByVal NoCalculateMe As Boolean, ByVal NoStockControl As Boolean, ByVal PurchaseGST As Integer, ByVal SupplyGST As Integer) As Boolean
        Dim strSQL As String
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        ' Overwrites every editable column of one item. Status, CreatedDate and CreatedBy are not
        ' in the SET list, so an edit keeps them. The ID is appended as text while the other
        ' values travel as parameters, and False means no row had this ID.
        strSQL = "UPDATE Items SET Category= @Category, ItemCode= @ItemCode, Barcode= @Barcode, ItemName= @ItemName,UnitCost= @UnitCost, UnitPrice= @UnitPrice, UnitPoint= @UnitPoint, LastSellingPrice= @LastSellingPrice, Remarks= @Remarks,Picture= @Picture, BalanceQty= @BalanceQty,WarrantyMonth= @WarrantyMonth, ReOrderLevel = @ReOrderLevel, ItemBrand = @ItemBrand, NoCalculateMe = @NoCalculateMe, NoStockControl = @NoStockControl, PurchseGST = @PurchseGST, SupplyGST = @SupplyGST WHERE ID = " & ID
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@Category", Category)
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        oCmd.Parameters.AddWithValue("@Barcode", Barcode)
        oCmd.Parameters.AddWithValue("@ItemName", ItemName)
        oCmd.Parameters.AddWithValue("@UnitCost", UnitCost)
        oCmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        oCmd.Parameters.AddWithValue("@UnitPoint", UnitPoint)
        oCmd.Parameters.AddWithValue("@LastSellingPrice", LastSellingPrice)
        oCmd.Parameters.AddWithValue("@Remarks", Remarks)
        oCmd.Parameters.AddWithValue("@Picture", Picture)
        oCmd.Parameters.AddWithValue("@BalanceQty", BalanceQty)
        oCmd.Parameters.AddWithValue("@WarrantyMonth", WarrantyMonth)
        oCmd.Parameters.AddWithValue("@ReOrderLevel", ReOrderLevel)
        oCmd.Parameters.AddWithValue("@ItemBrand", ItemBrand)
        oCmd.Parameters.AddWithValue("@NoCalculateMe", NoCalculateMe)
        oCmd.Parameters.AddWithValue("@NoStockControl", NoStockControl)
        oCmd.Parameters.AddWithValue("@PurchseGST", PurchaseGST)
        oCmd.Parameters.AddWithValue("@SupplyGST", SupplyGST)
        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    Sub UpdateItemStockBalance(ByVal ItemID As Integer, ByVal Quantity As Integer)
        Dim OldBalanceQty As Integer
        Dim NewBalanceQty As Integer
        ' Adjusts BalanceQty by a signed amount: the current value is read, Quantity is added and
        ' the sum is written back, so 12 with Quantity -3 stores 9. An unknown ID reads as 0, and
        ' the UPDATE then matches no row.
        Dim strSQL As String = "SELECT BalanceQty FROM Items WHERE ID = " & ItemID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        OldBalanceQty = oCmd.ExecuteScalar()
        NewBalanceQty = OldBalanceQty + Quantity
        strSQL = "UPDATE Items SET BalanceQty = @NewBalanceQty WHERE ID = " & ItemID
        oCmd.CommandText = strSQL
        ' The first SELECT on this reused command had no parameters, so @NewBalanceQty is the only
        ' one in the collection when the UPDATE runs.
        oCmd.Parameters.AddWithValue("@NewBalanceQty", NewBalanceQty)
        oCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Recomputes UnitCost as a weighted average of the stock on hand and the incoming quantity. It
    ''' reads BalanceQty but never writes it, so it has to run while BalanceQty still holds the
    ''' pre-receipt quantity, before RECEIVE_ITEM or UpdateItemStockBalance adds the same Quantity.
    ''' </summary>
    Sub UpdateItemUnitCost_Balance(ByVal ItemID As Integer, ByVal Quantity As Integer, ByVal UnitCost As Double)
        Dim strSQL As String
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)

        Dim OldBalance As Integer
        Dim NewBalance As Decimal
        Dim OldUnitCost As Decimal

        strSQL = "SELECT UnitCost FROM Items WHERE ID = " & ItemID
        oCmd.CommandText = strSQL
        ' A NULL UnitCost or BalanceQty comes back as DBNull and fails the conversion to Decimal
        ' or Integer. A missing item reads as 0 for both.
        OldUnitCost = oCmd.ExecuteScalar()

        strSQL = "SELECT BalanceQty FROM Items WHERE ID = " & ItemID
        oCmd.CommandText = strSQL
        OldBalance = oCmd.ExecuteScalar()

        ' The zero-total case is checked first so the division is never by zero. Dividing by 1
        ' stores the remaining total value: 4 on hand at 3.00 with Quantity -4 at 3.00 gives 12 -
        ' 12 = 0. With OldBalance 0 and Quantity 0 this branch also wins and stores 0.
        If OldBalance + Quantity = 0 Then
            NewBalance = ((OldBalance * OldUnitCost) + (Quantity * UnitCost)) / 1
        ElseIf OldBalance = 0 Then
            NewBalance = UnitCost
        Else
            ' For example, 10 on hand at 2.00 plus 5 at 2.60 gives (20 + 13) / 15 = 2.20. Quantity
            ' × UnitCost is a Double, so the sum is computed in Double and converted to Decimal
            ' when assigned.
            NewBalance = ((OldBalance * OldUnitCost) + (Quantity * UnitCost)) / (OldBalance + Quantity)
        End If
        strSQL = "UPDATE Items SET UnitCost = @NewBalance WHERE ID = " & ItemID
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@NewBalance", NewBalance)
        oCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same read-add-write as UpdateItemStockBalance, but it reports whether the UPDATE touched a
    ''' row, so an unknown ItemID returns False.
    ''' </summary>
    Function RECEIVE_ITEM(ByVal ItemID As Integer, ByVal Quantity As Integer) As Boolean
        Dim OldBalanceQty As Integer
        Dim NewBalanceQty As Integer
        Dim strSQL As String = "SELECT BalanceQty FROM Items WHERE ID = " & ItemID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        OldBalanceQty = oCmd.ExecuteScalar()
        NewBalanceQty = OldBalanceQty + Quantity
        strSQL = "UPDATE Items SET BalanceQty = @NewBalanceQty WHERE ID = " & ItemID
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@NewBalanceQty", NewBalanceQty)
        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Receives one serialised unit: BalanceQty rises by exactly 1, then the serial is recorded in
    ''' ItemsSerialNo with the local time from Now. The balance update's row count is not checked;
    ''' the Boolean reflects only the INSERT.
    ''' </summary>
    Function RECEIVE_ITEM_BY_SERIALNO(ByVal ItemID As Integer, ByVal SerialNo As String, ByVal ReceiveCode As String) As Boolean
        Dim OldBalanceQty As Integer
        Dim NewBalanceQty As Integer
        Dim strSQL As String
        strSQL = "SELECT BalanceQty FROM Items WHERE ID = " & ItemID
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        OldBalanceQty = oCmd.ExecuteScalar()
        NewBalanceQty = OldBalanceQty + 1
        strSQL = "UPDATE Items SET BalanceQty = @NewBalanceQty WHERE ID = " & ItemID
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@NewBalanceQty", NewBalanceQty)
        oCmd.ExecuteNonQuery()

        strSQL = "INSERT INTO ItemsSerialNo (SerialNo, ItemID, ReceiveCode, ReceiveDate) VALUES (@SerialNo, @ItemID, @ReceiveCode, @ReceiveDate)"
        oCmd.CommandText = strSQL
        ' @NewBalanceQty is still in the parameter collection from the UPDATE. The INSERT text
        ' does not reference it, and the four new parameters are added alongside it.
        oCmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        oCmd.Parameters.AddWithValue("@ItemID", ItemID)
        oCmd.Parameters.AddWithValue("@ReceiveCode", ReceiveCode)
        oCmd.Parameters.AddWithValue("@ReceiveDate", Now)
        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    Function UPDATE_ITEM_SERIALNO(ByVal ItemID As Integer, ByVal SerialNo As String, ByVal BillNo As String, ByVal BillDate As Date) As Boolean
        Dim strSQL As String
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        ' Stamps the bill number and date on one serial of an item and sets SoldYesNo to 1.
        ' SoldYesNo is the flag GetItemBySerialNo (0) and GetItemBySerialNo_SOLD (1) filter on.
        strSQL = "UPDATE TTDetailReceive SET BillNo = @BillNo, BillDate = @BillDate, SoldYesNo = 1 WHERE ItemID = @ItemID AND SerialNo = @SerialNo "
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        oCmd.Parameters.AddWithValue("@ItemID", ItemID)
        oCmd.Parameters.AddWithValue("@BillNo", BillNo)
        oCmd.Parameters.AddWithValue("@BillDate", BillDate)
        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    Function UPDATE_ITEM_SERIALNO_ROLLBACKNULL(ByVal ItemID As Integer, ByVal SerialNo As String) As Boolean
        Dim strSQL As String
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        ' Undoes UPDATE_ITEM_SERIALNO for one serial: the bill fields return to NULL and SoldYesNo
        ' to 0, so GetItemBySerialNo finds it again. It returns False when no row matches the item
        ' and serial pair.
        strSQL = "UPDATE TTDetailReceive SET BillNo = NULL, BillDate = NULL, SoldYesNo = 0  WHERE ItemID = @ItemID AND SerialNo = @SerialNo"
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        oCmd.Parameters.AddWithValue("@ItemID", ItemID)
        If oCmd.ExecuteNonQuery > 0 Then Return True Else Return False
    End Function

    Function GetItemByBarcode(ByVal Barcode As String) As DataTable
        Dim strSQL As String
        ' Looks up an active item by barcode, with both GST codes returned as PurGST and SupGST.
        ' The GST joins are LEFT OUTER, so unlike GetAllItem an item whose GST IDs match nothing
        ' still appears, with NULL codes. Several active items sharing a barcode all come back as
        ' rows.
        strSQL = strSQL & " SELECT     dbo.Category_Item.CategoryName, dbo.Items.ID, dbo.Items.Category, dbo.Items.ItemCode, dbo.Items.Barcode, dbo.Items.ItemName, dbo.Items.UnitCost, dbo.Items.UnitPrice, dbo.Items.UnitPoint,"
        strSQL = strSQL & " dbo.Items.LastSellingPrice, dbo.Items.BalanceQty, dbo.Items.WarrantyMonth, dbo.Items.Status, dbo.Items.CreatedDate, dbo.Items.CreatedBy, dbo.Items.Remarks,"
        strSQL = strSQL & " dbo.Items.BalanceQty * dbo.Items.UnitCost AS TotalStockValue, dbo.Items.ReOrderLevel, dbo.Items.ItemBrand, dbo.Items.NoStockControl, dbo.Items.NoCalculateMe, dbo.Items.Location,"
        strSQL = strSQL & " dbo.Items.SupplyGST, dbo.Items.PurchseGST, dbo.GSTSetting.GSTCode AS PurGST, GSTSetting_1.GSTCode AS SupGST "
        strSQL = strSQL & " FROM         dbo.Category_Item INNER JOIN"
        strSQL = strSQL & " dbo.Items ON dbo.Category_Item.ID = dbo.Items.Category LEFT OUTER JOIN"
        strSQL = strSQL & " dbo.GSTSetting AS GSTSetting_1 ON dbo.Items.SupplyGST = GSTSetting_1.ID LEFT OUTER JOIN"
        strSQL = strSQL & " dbo.GSTSetting ON dbo.Items.PurchseGST = dbo.GSTSetting.ID"
        strSQL = strSQL & " WHERE Items.Barcode = @Barcode  AND Items.Status = 1"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@Barcode", Barcode)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemBySerialNo(ByVal SerialNo As String) As DataTable
        Dim strSQL As String
        Dim ItemCode As String

        ' This is a two-step lookup: the unsold serial's ItemCode is read from TTDetailReceive,
        ' then the active item with that code is fetched. The link is by ItemCode, not by item ID.
        strSQL = "SELECT ItemCode FROM TTDetailReceive WHERE SerialNo = @SerialNo AND SoldYesNo = 0"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        ' ExecuteScalar runs twice when the serial exists, once for the test and once for the
        ' value. When no unsold row matches, ItemCode becomes the string "-1" and the item query
        ' searches for that code. A row whose ItemCode is NULL returns DBNull rather than Nothing
        ' and fails the conversion to String.
        If oCmd.ExecuteScalar Is Nothing Then
            ItemCode = -1
        Else
            ItemCode = oCmd.ExecuteScalar()
        End If

        ' The GST tables are joined but none of their columns is selected, so the result carries
        ' only the raw PurchseGST and SupplyGST IDs.
        strSQL = " SELECT     dbo.Category_Item.CategoryName, dbo.Items.ID, dbo.Items.Category, dbo.Items.ItemCode, dbo.Items.Barcode, dbo.Items.ItemName, dbo.Items.UnitCost, dbo.Items.UnitPrice, dbo.Items.UnitPoint,"
        strSQL = strSQL & " dbo.Items.LastSellingPrice, dbo.Items.BalanceQty, dbo.Items.WarrantyMonth, dbo.Items.Status, dbo.Items.CreatedDate, dbo.Items.CreatedBy, dbo.Items.Remarks,"
        strSQL = strSQL & " dbo.Items.BalanceQty * dbo.Items.UnitCost AS TotalStockValue, dbo.Items.ReOrderLevel, dbo.Items.ItemBrand, dbo.Items.NoStockControl, dbo.Items.NoCalculateMe, dbo.Items.Location,"
        strSQL = strSQL & " dbo.Items.PurchseGST, dbo.Items.SupplyGST"
        strSQL = strSQL & " FROM         dbo.Category_Item INNER JOIN"
        strSQL = strSQL & " dbo.Items ON dbo.Category_Item.ID = dbo.Items.Category LEFT OUTER JOIN"
        strSQL = strSQL & " dbo.GSTSetting AS GSTSetting_1 ON dbo.Items.SupplyGST = GSTSetting_1.ID LEFT OUTER JOIN"
        strSQL = strSQL & " dbo.GSTSetting ON dbo.Items.PurchseGST = dbo.GSTSetting.ID"
        strSQL = strSQL & " WHERE Items.ItemCode = @ItemCode  AND Items.Status = 1"
        ' oCmd keeps @SerialNo from the first query; the item query text references only
        ' @ItemCode.
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)

        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemBySerialNo_SOLD(ByVal SerialNo As String) As DataTable
        Dim strSQL As String
        Dim ItemCode As String

        ' Mirrors GetItemBySerialNo for sold serials (SoldYesNo = 1) and returns the matching
        ' active item's ItemView row. It uses the same "-1" fallback when the serial is unknown or
        ' not yet sold.
        strSQL = "SELECT ItemCode FROM TTDetailReceive WHERE SerialNo = @SerialNo AND SoldYesNo = 1"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        If oCmd.ExecuteScalar Is Nothing Then
            ItemCode = -1
        Else
            ItemCode = oCmd.ExecuteScalar()
        End If

        strSQL = "SELECT * FROM ItemView WHERE ItemCode = @ItemCode AND Status = 1"
        oCmd.CommandText = strSQL
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)

        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function

    Function GetItemByItemCode(ByVal ItemCode As String) As DataTable
        Dim strSQL As String
        ' Looks up active items by code and includes the Picture column, which the column-listed
        ' queries such as GetAllItem leave out. The GST joins are LEFT OUTER as in
        ' GetItemByBarcode, and every active item sharing the code becomes a row.
        strSQL = strSQL & " SELECT     dbo.Category_Item.CategoryName, dbo.Items.ID, dbo.Items.Category, dbo.Items.ItemCode, dbo.Items.Barcode, dbo.Items.ItemName, dbo.Items.UnitCost, dbo.Items.UnitPrice, dbo.Items.UnitPoint,"
        strSQL = strSQL & " dbo.Items.LastSellingPrice, dbo.Items.BalanceQty, dbo.Items.WarrantyMonth, dbo.Items.Status, dbo.Items.CreatedDate, dbo.Items.CreatedBy, dbo.Items.Remarks,"
        strSQL = strSQL & " dbo.Items.BalanceQty * dbo.Items.UnitCost AS TotalStockValue, dbo.Items.ReOrderLevel, dbo.Items.ItemBrand, dbo.Items.NoStockControl, dbo.Items.NoCalculateMe, dbo.Items.Location, Items.Picture, "
        strSQL = strSQL & " dbo.Items.SupplyGST, dbo.Items.PurchseGST, dbo.GSTSetting.GSTCode AS PurGST, GSTSetting_1.GSTCode AS SupGST"
        strSQL = strSQL & " FROM         dbo.Category_Item INNER JOIN"
        strSQL = strSQL & " dbo.Items ON dbo.Category_Item.ID = dbo.Items.Category LEFT OUTER JOIN"
        strSQL = strSQL & " dbo.GSTSetting AS GSTSetting_1 ON dbo.Items.SupplyGST = GSTSetting_1.ID LEFT OUTER JOIN"
        strSQL = strSQL & " dbo.GSTSetting ON dbo.Items.PurchseGST = dbo.GSTSetting.ID"
        strSQL = strSQL & " WHERE Items.ItemCode = @ItemCode AND Items.Status = 1"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        oCmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        Dim oAdap As New SqlDataAdapter(oCmd)
        Dim oData As New DataSet
        oAdap.Fill(oData, "RECORDS")
        Return oData.Tables(0)
    End Function
End Class
