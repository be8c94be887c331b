' Manages the item lines of a cash bill held in the in-memory table dtDetail, which feeds
' GridView1. Adding an item validates the entry, appends a row with GST worked out, then calls
' RefreshTTDetail and CalculateNetTotal so the grid and totals follow the table. Deleting does the
' same after removing a row. Moving a line up or down swaps the SeqNo values of two rows matched
' by ID, then rebinds the grid to a view sorted by SeqNo. DataValidate separately checks that the
' received amount is numeric.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Partial Public Class CASHBILL
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        ' With no item selected there is nothing to add, so no row is created.
        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If

        ' Serial text longer than 245 characters is rejected before any row is touched.
        If txtSerialNo.Text.Length > 245 Then
            MsgBox("Serial No Or Item Desc Too Long, The Maximum is 250 Charater", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The quantity is checked against the shown balance only when stock control applies. For
        ' example, a quantity of 5 against a balance of 3 stops the add.
        If chkNoNeedStockControl.Checked = False Then
            If CDbl(txtQty.Text) > CDbl(txtBalance.Text) Then
                MsgBox("Balance Not Enough", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' A remark containing "$SERIAL", in any letter case, marks an item that cannot be added
        ' without a serial number.
        If txtRemarks.Text.ToUpper.Contains("$SERIAL") Then
            If txtSerialNo.Text = "" Then
                MsgBox("This Item Must Have Serial No", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' A price below cost is allowed only if the user answers Yes. Answering No leaves dtDetail
        ' unchanged.
        If CDbl(txtUnitPrice.Text) < CDbl(txtUnitCost.Text) Then
            If MsgBox("Your Selling Price Under Item Cost, Do You Still Want to Continue ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        


        Dim intRow As Integer
        Dim intItemID As Integer = 0

        ' intRow is the count taken before Add, so it indexes the new row. The new row gets a
        ' SeqNo one above the highest SeqNo already in the table.
        intRow = dtDetail.Rows.Count

        dtDetail.Rows.Add()

        dtDetail.Rows(intRow).Item("SeqNo") = NextSeqNo(dtDetail)
        dtDetail.Rows(intRow).Item("ItemID") = cboItem.EditValue
        dtDetail.Rows(intRow).Item("ItemCode") = txtCode.Text
        dtDetail.Rows(intRow).Item("ItemCategory") = cboCategory.Text
        dtDetail.Rows(intRow).Item("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(intRow).Item("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(intRow).Item("Quantity") = txtQty.Text
        dtDetail.Rows(intRow).Item("UOM") = cboUOM.Text
        dtDetail.Rows(intRow).Item("Discount") = txtDiscount.Text
        dtDetail.Rows(intRow).Item("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(intRow).Item("Point") = 0
        dtDetail.Rows(intRow).Item("Commision") = 0
        dtDetail.Rows(intRow).Item("Profit") = 0
        dtDetail.Rows(intRow).Item("WarrantyMonth") = 0
        dtDetail.Rows(intRow).Item("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)
        dtDetail.Rows(intRow).Item("ItemBrand") = lblItemBrand.Text
        dtDetail.Rows(intRow).Item("GSTCode") = txtGSTType.Text
        ' A zero GST percent for the item's type gives code T0 with no tax. Any other percent
        ' gives code T6 at a fixed 6%, and the code is also put in front of the item name.
        If daGST.GetGSTPercent(txtGSTType.Text) = 0 Then
            dtDetail.Rows(intRow).Item("GSTCode") = "T0"
            dtDetail.Rows(intRow).Item("GSTAmount") = 0
            dtDetail.Rows(intRow).Item("SubTotalIncGST") = txtSubTotal.Text
            dtDetail.Rows(intRow).Item("ItemName") = "T0 " & cboItem.Text
        Else
            dtDetail.Rows(intRow).Item("GSTCode") = "T6"
            ' For example, a subtotal of 100.00 gives a GSTAmount of 6.00 and a SubTotalIncGST of
            ' 106. The subtotal text is added as a number to the stored amount.
            dtDetail.Rows(intRow).Item("GSTAmount") = Math.Round((CDbl(txtSubTotal.Text) * 0.06), 2)
            dtDetail.Rows(intRow).Item("SubTotalIncGST") = txtSubTotal.Text + dtDetail.Rows(intRow).Item("GSTAmount")
            dtDetail.Rows(intRow).Item("ItemName") = "T6 " & cboItem.Text
        End If

        ' The serial box is cleared after the refresh so the next line does not reuse the same
        ' serial.
        RefreshTTDetail()
        CalculateNetTotal()
        txtSerialNo.Text = ""


    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim intRow As Integer
        Dim intID As Integer
        Dim intID2 As Integer
        Dim intSeqNo As Integer
        Dim intSeqNo2 As Integer

        ' The result of moPublicFunction.ArrayToString over the selected rows is used as the grid
        ' row handle, and handle 0 is the top row.
        intRow = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        If intRow = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The SeqNo and ID values of the selected row and the row above are read from the grid.
        ' The matching rows in dtDetail then take each other's SeqNo. For example, SeqNo 3 and 2
        ' become 2 and 3.
        intSeqNo = GridView1.GetRowCellValue(intRow, GridView1.Columns("SeqNo"))
        intSeqNo2 = GridView1.GetRowCellValue(intRow - 1, GridView1.Columns("SeqNo"))
        intID = GridView1.GetRowCellValue(intRow, GridView1.Columns("ID"))
        intID2 = GridView1.GetRowCellValue(intRow - 1, GridView1.Columns("ID"))

        For Each dr As DataRow In dtDetail.Rows
            If dr("ID") = intID Then
                dr("SeqNo") = intSeqNo2
            End If
            If dr("ID") = intID2 Then
                dr("SeqNo") = intSeqNo
            End If
        Next
        ' The grid is bound to a new view sorted by SeqNo so the swap shows at once, and focus
        ' follows the moved row.
        Dim dvDetail As New DataView(dtDetail)

        dvDetail.Sort = "SeqNo ASC"
        GridControl1.DataSource = dvDetail
        GridView1.FocusedRowHandle = intRow - 1
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim intRow As Integer
        Dim intID As Integer
        Dim intID2 As Integer
        Dim intSeqNo As Integer
        Dim intSeqNo2 As Integer

        intRow = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        ' The last row in the grid cannot move down.
        If intRow = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        intSeqNo = GridView1.GetRowCellValue(intRow, GridView1.Columns("SeqNo"))
        intSeqNo2 = GridView1.GetRowCellValue(intRow + 1, GridView1.Columns("SeqNo"))
        intID = CInt(GridView1.GetRowCellValue(intRow, GridView1.Columns("ID")))
        intID2 = CInt(GridView1.GetRowCellValue(intRow + 1, GridView1.Columns("ID")))

        For Each dr As DataRow In dtDetail.Rows
            If dr("ID") = intID Then
                dr("SeqNo") = intSeqNo2
            End If
            If dr("ID") = intID2 Then
                dr("SeqNo") = intSeqNo
            End If
        Next
        Dim dvDetail As New DataView(dtDetail)

        dvDetail.Sort = "SeqNo ASC"
        GridControl1.DataSource = dvDetail
        GridView1.FocusedRowHandle = intRow + 1
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim intRow As Integer
        Dim intID As Integer
        If GridView1.RowCount < 1 Then
            Exit Sub
        Else
            intRow = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
            intID = GridView1.GetRowCellValue(intRow, GridView1.Columns("ID"))
            ' Only the first row with the selected ID is deleted, and the loop stops right after
            ' changing the table it is walking.
            For Each dr As DataRow In dtDetail.Rows
                If dr("ID") = intID Then
                    dr.Delete()
                    Exit For
                End If
            Next
            ' AcceptChanges removes the deleted row from dtDetail.Rows, so the row count that
            ' btnAddToList uses as the new row index stays in step.
            dtDetail.AcceptChanges()

        End If
        RefreshTTDetail()

        CalculateNetTotal()
    End Sub

    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click
        Dim ItemDetail As New ItemDetail

        ItemDetail.Action = "ADD"
        ' The category list is reloaded after the modal editor closes so that newly added
        ' categories appear. Setting EditValue to Nothing first makes the value change even if it
        ' was already 1.
        ItemDetail.ShowDialog()

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1
    End Sub

    Private Function DataValidate() As Boolean
        ' An empty or non-numeric received amount fails, and the user is told why.
        If txtReceivedAmount.Text = "" Or Not IsNumeric(txtReceivedAmount.Text) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

End Class
