''' <summary>
''' Stores and looks up quantity-break unit prices in ItemPriceLadder, one row per item and quantity
''' threshold. GetItemUnitPrice reads every tier of one item and picks a single price from them. The
''' insert and update methods each write one tier through gCnnPCE, which must already be open
''' because ExecuteNonQuery does not open it.
''' </summary>
Public Class clsItemLadderPrice

    Function GetItemUnitPrice(ByVal ItemID As Integer, ByVal Qty As Double) As Double
        Dim sSQL As String = "SELECT * FROM ItemPriceLadder WHERE ItemID = " & ItemID & " ORDER BY Quantity DESC"
        Dim sqlCmmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        Dim sqlAdp As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sqlCmmd)
        Dim ds As DataSet = New DataSet
        sqlAdp.Fill(ds, "RECORDS")

        Dim bFound As Boolean = False
        Dim dPrice As Double = 0
        ' Tiers arrive largest Quantity first, so the first tier strictly below Qty wins. With
        ' tiers 1, 10 and 50, Qty 10 skips 50, then skips 10 because it is not greater, and takes
        ' the price of tier 1. Qty 60 takes the price of tier 50.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            If Qty > ds.Tables(0).Rows(i).Item("Quantity") Then
                bFound = True
                dPrice = ds.Tables(0).Rows(i).Item("UnitPrice")
                Exit For
            End If
        Next
        ' When no tier is below Qty, including when the item has no rows at all, the result is 0.
        If bFound = False Then
            dPrice = 0
        End If
        Return dPrice
    End Function

    Function INSERT2ItemPriceLadder(ByVal ItemID As Integer, _
                                 ByVal Quantity As Double, _
                                ByVal UnitPrice As Decimal) As Boolean
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sSQL = "INSERT INTO ItemPriceLadder(ItemID, Quantity, UnitPrice) VALUES ( @ItemID, @Quantity, @UnitPrice) "
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@ItemID", ItemID)
        sqlCmmd.Parameters.AddWithValue("@Quantity", Quantity)
        sqlCmmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)

        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function UPDATE2ItemPriceLadder(ByVal ID As Integer, ByVal ItemID As Integer, _
                                    ByVal Quantity As Double, _
                                  ByVal UnitPrice As Decimal) As Boolean
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        ' The row is chosen by ID alone, so passing a different ItemID moves this tier to another
        ' item.
        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sSQL = "UPDATE ItemPriceLadder SET ItemID= @ItemID, Quantity= @Quantity, UnitPrice= @UnitPrice WHERE ID = " & ID

        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@ItemID", ItemID)
        sqlCmmd.Parameters.AddWithValue("@Quantity", Quantity)
        sqlCmmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)


        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
