Imports System.Data.SqlClient
''' <summary>
''' One item's movements (receive, sale, adjustment, return to stock) in date order with the running
''' balance. Cancelled documents and quotations are left out, as RefreshUnitCostBalance leaves them
''' out when it rebuilds the balances.
''' </summary>
Public Class StockCard

    Private Sub StockCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        ' Only items with Status = 1 are offered, so an inactive item's card cannot be opened
        ' here.
        moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
    End Sub

    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        ' Choosing an item rebuilds the card at once, with no need to press Refresh.
        btnRefresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds the rows of one query (columns TTDate, DocNo, Type, Qty) to the card; a positive Qty is
    ''' stock in, a negative one stock out.
    ''' </summary>
    Private Sub AddMovements(ByVal dt As DataTable, ByVal SQL As String, ByVal ItemID As Integer, ByVal Sign As Integer)
        ' Every query passed in must use the @ItemID parameter. Fill opens the shared gCnnPCE
        ' connection itself if it is closed.
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        Dim src As New DataTable
        Dim adp As New SqlDataAdapter(cmd)
        adp.Fill(src)
        For Each r As DataRow In src.Rows
            ' Sign turns the stored quantity into a stock direction. For example, a sale line of 3
            ' with Sign -1 gives -3 (QtyIn 0, QtyOut 3), and an adjustment of -2 with Sign 1 gives
            ' QtyOut 2.
            Dim Qty As Double = Sign * CDbl(Nz(r("Qty"), 0))
            ' The values are positional in the card's column order: TTDate, Type, DocNo, QtyIn,
            ' QtyOut, Balance. Balance is set to 0 here and filled in after sorting.
            dt.Rows.Add(r("TTDate"), r("Type").ToString, r("DocNo").ToString, IIf(Qty > 0, Qty, 0), IIf(Qty < 0, -Qty, 0), 0)
        Next
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' With no item chosen, the grid keeps whatever card it last showed.
        If cboItem.EditValue Is Nothing OrElse IsDBNull(cboItem.EditValue) Then Exit Sub
        Dim ItemID As Integer = CInt(cboItem.EditValue)
        Dim dt As New DataTable
        dt.Columns.Add("TTDate", GetType(Date))
        dt.Columns.Add("Type", GetType(String))
        dt.Columns.Add("DocNo", GetType(String))
        dt.Columns.Add("QtyIn", GetType(Double))
        dt.Columns.Add("QtyOut", GetType(Double))
        dt.Columns.Add("Balance", GetType(Double))

        ' A receive whose Cancelled flag is NULL counts as not cancelled, the same as 0.
        AddMovements(dt, "SELECT m.TTDate, m.ReceiveCode AS DocNo, 'RECEIVE' AS Type, d.Qty FROM TTDetailReceive d INNER JOIN TTMasterReceive m ON d.MasterCode = m.ReceiveCode " & _
            "WHERE d.ItemID = @ItemID AND (m.Cancelled = 0 OR m.Cancelled IS NULL)", ItemID, 1)
        ' Every TTMaster category except QUOTATION counts as stock out, and the category text
        ' becomes the row's Type.
        AddMovements(dt, "SELECT m.TTDate, m.MasterCode AS DocNo, m.Category AS Type, d.Quantity AS Qty FROM TTDetail d INNER JOIN TTMaster m ON d.MasterCode = m.MasterCode " & _
            "WHERE d.ItemID = @ItemID AND (m.Cancelled = 0 OR m.Cancelled IS NULL) AND m.Category <> 'QUOTATION'", ItemID, -1)
        AddMovements(dt, "SELECT m.TTDate, m.AdjustmentCode AS DocNo, 'ADJUSTMENT' AS Type, d.Qty FROM TTDetailAdjustment d INNER JOIN TTMasterAdjustment m ON d.MasterCode = m.AdjustmentCode " & _
            "WHERE d.ItemID = @ItemID AND (m.Deleted = 0 OR m.Deleted IS NULL)", ItemID, 1)
        ' Returns and replacements count only for lines marked ReturnToStock = 1.
        AddMovements(dt, "SELECT m.TTDate, m.MasterCode AS DocNo, 'RETURN' AS Type, d.Quantity AS Qty FROM TTDetailReturn d INNER JOIN TTMasterReturn m ON d.MasterCode = m.MasterCode " & _
            "WHERE d.ItemID = @ItemID AND d.ReturnToStock = 1", ItemID, 1)
        AddMovements(dt, "SELECT m.TTDate, m.MasterCode AS DocNo, 'REPLACE RETURN' AS Type, d.Quantity AS Qty FROM TTDetailReplace d INNER JOIN TTMasterReplace m ON d.MasterCode = m.MasterCode " & _
            "WHERE d.ItemID = @ItemID AND d.ReturnToStock = 1", ItemID, 1)

        Dim dv As New DataView(dt)
        dv.Sort = "TTDate ASC"
        ' ToTable is needed because the running balance below walks the rows in table order, not
        ' view order.
        Dim dtCard As DataTable = dv.ToTable
        Dim cmd As New SqlCommand("SELECT BalanceQty FROM Items WHERE ID = @ItemID", gCnnPCE)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        ' Unlike Fill, ExecuteScalar does not open the connection, so gCnnPCE must already be open
        ' here. The item's stored BalanceQty is the end point the card must reach.
        Dim Balance As Double = CDbl(Nz(cmd.ExecuteScalar, 0))
        lblBalance.Text = "Balance : " & Balance
        ' Stock that no document explains (a balance keyed in with the item) opens the card.
        Dim Opening As Double = Balance
        ' Working backwards: Opening = Balance - sum(QtyIn - QtyOut). For example, a balance of 10
        ' with a receive of 8 and a sale of 3 gives 10 - (8 - 3) = 5.
        For Each r As DataRow In dtCard.Rows
            Opening -= r("QtyIn") - r("QtyOut")
        Next
        ' The OPENING row is added only when documents do not fully explain the balance. Its
        ' TTDate is left empty.
        If Opening <> 0 Then
            Dim r As DataRow = dtCard.NewRow
            r("Type") = "OPENING"
            r("DocNo") = ""
            r("QtyIn") = IIf(Opening > 0, Opening, 0)
            r("QtyOut") = IIf(Opening < 0, -Opening, 0)
            ' Inserting the row at position 0 places it before every movement, so the running
            ' total starts from it.
            dtCard.Rows.InsertAt(r, 0)
        End If
        Dim Running As Double = 0
        ' Because Opening was derived from BalanceQty, the last row's Balance equals BalanceQty.
        ' In the example above, the rows read 5, 13 and 10.
        For Each r As DataRow In dtCard.Rows
            Running += r("QtyIn") - r("QtyOut")
            r("Balance") = Running
        Next
        GridControl1.DataSource = dtCard
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
