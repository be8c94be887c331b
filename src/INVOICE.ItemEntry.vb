' Item entry on an invoice form. Choosing a category fills the item lookup and places up to eight
' brand links under it, and clicking a link narrows the lookup to that brand. Picking an item
' copies its price, cost, balance, GST code and picture into the entry fields. Adding to the list
' checks stock, serial number and selling price, then appends a row with GST to dtDetail. Up, Down
' and Delete find rows in dtDetail by ID, then either swap SeqNo values and rebind a sorted view,
' or remove the row and recalculate the totals.
Imports System.Data
Imports System.Math

Partial Public Class INVOICE
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Category value 1 lists every active item with no category filter, and any other value
    ''' filters by that category. When OS_HideZeroBalanceItem is on, items with no balance are left
    ''' out. The brand links are then rebuilt for the new category.
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged

        ' Under VB's loose Object comparison a value of 0 also equals Nothing, so a zero category
        ' exits here as well, with nothing reloaded.
        If cboCategory.EditValue = Nothing Then
            Exit Sub
        End If

        If cboCategory.EditValue = 1 Then
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        Else
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        End If

        ' One row per brand of the chosen category, read from the ItemBrand column of the result.
        Dim dtBrand As New DataTable
        Dim daItem As New clsItem
        dtBrand = daItem.GetItemBrand(cboCategory.EditValue)

        ' x holds the right-edge offset of the last link placed, relative to cboItem's left edge,
        ' so the next link starts Gap pixels after it.
        Dim x As Integer


        ' This runs before the row-count check, so it also happens when the new category has no
        ' brands.
        RemoveBrandLinks(Me)

        If dtBrand.Rows.Count = 0 Then Exit Sub

        ' Only the first eight brand rows get a link, and any further rows are ignored. All links
        ' sit 25 pixels below cboItem. For example, with widths 40 and 50 and Gap 5, link 1 is at
        ' offset 0 and x becomes 40. Link 2 is at 45 and x becomes 95. Link 3 is at 100.
        If dtBrand.Rows.Count > 0 Then
            Dim lnk01 As New LinkLabel
            lnk01.Name = "lnkBrand01"
            lnk01.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
            lnk01.Text = dtBrand.Rows(0)("ItemBrand").ToString
            lnk01.AutoSize = True
            Me.Controls.Add(lnk01)
            ' Every brand link shares Link_Click, which reads the clicked link's text through
            ' sender.
            AddHandler lnk01.Click, AddressOf Link_Click
            x = x + lnk01.Width
        End If
        If dtBrand.Rows.Count > 1 Then
            Dim lnk02 As New LinkLabel
            lnk02.Name = "lnkBrand02"
            lnk02.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk02.Text = dtBrand.Rows(1)("ItemBrand").ToString
            lnk02.AutoSize = True
            Me.Controls.Add(lnk02)
            AddHandler lnk02.Click, AddressOf Link_Click
            x = x + lnk02.Width + Gap
        End If
        If dtBrand.Rows.Count > 2 Then
            Dim lnk03 As New LinkLabel
            lnk03.Name = "lnkBrand03"
            lnk03.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk03.Text = dtBrand.Rows(2)("ItemBrand").ToString
            lnk03.AutoSize = True
            Me.Controls.Add(lnk03)
            AddHandler lnk03.Click, AddressOf Link_Click
            x = x + lnk03.Width + Gap
        End If
        If dtBrand.Rows.Count > 3 Then
            Dim lnk04 As New LinkLabel
            lnk04.Name = "lnkBrand04"
            lnk04.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk04.Text = dtBrand.Rows(3)("ItemBrand").ToString
            lnk04.AutoSize = True
            Me.Controls.Add(lnk04)
            AddHandler lnk04.Click, AddressOf Link_Click
            x = x + lnk04.Width + Gap
        End If
        If dtBrand.Rows.Count > 4 Then
            Dim lnk05 As New LinkLabel
            lnk05.Name = "lnkBrand05"
            lnk05.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk05.Text = dtBrand.Rows(4)("ItemBrand").ToString
            lnk05.AutoSize = True
            Me.Controls.Add(lnk05)
            AddHandler lnk05.Click, AddressOf Link_Click
            x = x + lnk05.Width + Gap
        End If
        If dtBrand.Rows.Count > 5 Then
            Dim lnk06 As New LinkLabel
            lnk06.Name = "lnkBrand06"
            lnk06.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk06.Text = dtBrand.Rows(5)("ItemBrand").ToString
            lnk06.AutoSize = True
            Me.Controls.Add(lnk06)
            AddHandler lnk06.Click, AddressOf Link_Click
            x = x + lnk06.Width + Gap
        End If
        If dtBrand.Rows.Count > 6 Then
            Dim lnk07 As New LinkLabel
            lnk07.Name = "lnkBrand07"
            lnk07.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk07.Text = dtBrand.Rows(6)("ItemBrand").ToString
            lnk07.AutoSize = True
            Me.Controls.Add(lnk07)
            AddHandler lnk07.Click, AddressOf Link_Click
            x = x + lnk07.Width + Gap
        End If
        If dtBrand.Rows.Count > 7 Then
            Dim lnk08 As New LinkLabel
            lnk08.Name = "lnkBrand08"
            lnk08.Location = New Point(cboItem.Location.X + x + Gap, cboItem.Location.Y + 25)
            lnk08.Text = dtBrand.Rows(7)("ItemBrand").ToString
            lnk08.AutoSize = True
            Me.Controls.Add(lnk08)
            AddHandler lnk08.Click, AddressOf Link_Click
            x = x + lnk08.Width + Gap
        End If

    End Sub

    ''' <summary>
    ''' This reloads the item lookup with items of the current category whose ItemBrand equals the
    ''' link text. Doubling single quotes keeps the brand inside the N'' literal. Unlike the
    ''' category handler, category 1 here still filters on Category = 1.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim selectedLink As LinkLabel = CType(sender, LinkLabel)
        Dim BrandName As String = selectedLink.Text

        If moOptionSetting.OS_HideZeroBalanceItem = True Then
            moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " AND ItemBrand = N'" & BrandName.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        Else
            moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " AND ItemBrand = N'" & BrandName.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        End If

    End Sub

    ''' <summary>
    ''' This copies the chosen item's stored values into the entry fields. Assigning them fires the
    ''' change handlers that recompute the subtotal.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged

        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If

        ' After the dialog closes, the lookup is reloaded across all categories, ignoring the
        ' current category and brand. The handler returns without filling any fields.
        If cboItem.EditValue = -7 Then
            '/ Add New Item
            Dim itm As New ItemDetail
            itm.Action = "ADD"
            itm.ShowDialog()

            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
            Exit Sub
        End If

        ' This daItem is not the local of the same name in the category handler. It resolves to a
        ' member declared outside this method.
        Dim dt As New DataTable
        dt = daItem.GetItemDetail(cboItem.EditValue)

        ' Rows(0) throws if the item detail query returns no rows.
        txtUnitPrice.Text = dt.Rows(0)("UnitPrice").ToString

        ' The discount is the unit price times the rate divided by 100, rounded to 2 places. For
        ' example, price 25 at rate 10 gives 2.5. A blank, non-numeric or zero rate gives 0.
        If IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
            txtDiscount.Text = Round(CDbl(txtUnitPrice.Text) * (CDbl(txtDiscountRate.Text) / 100), 2)
        Else
            txtDiscount.Text = 0
        End If

        ' Setting the quantity fires txtQty.EditValueChanged. The unit price and discount
        ' assignments above also fire CalculateSubTotal, so the subtotal is recomputed several
        ' times here.
        txtQty.Text = 1

        txtLastSellingPrice.Text = dt.Rows(0)("LastSellingPrice").ToString
        txtUnitCost.Text = dt.Rows(0)("UnitCost").ToString
        txtBalance.Text = dt.Rows(0)("BalanceQty").ToString
        txtCode.Text = dt.Rows(0)("ItemCode").ToString
        lblItemBrand.Text = dt.Rows(0)("ItemBrand").ToString
        ' A null NoStockControl counts as 0, which leaves the item under the balance check in
        ' btnAddToList.
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dt.Rows(0)("NoStockControl")), 0, dt.Rows(0)("NoStockControl"))
        txtRemarks.Text = dt.Rows(0)("Remarks").ToString
        txtGSTType.Text = dt.Rows(0)("SupplyGSTCode").ToString

        ' A null or unreadable Picture value throws here, and the catch clears the image.
        Try
            Dim imgByte() As Byte = dt.Rows(0)("Picture")
            Dim ms As New IO.MemoryStream(imgByte)
            PictureEdit1.Image = Image.FromStream(ms)
        Catch ex As Exception
            PictureEdit1.Image = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' One handler covers price, quantity and discount, so a change to any of them refreshes the
    ''' subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, _
        txtQty.EditValueChanged, txtDiscount.EditValueChanged

        CalculateSubTotal()

    End Sub

    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click

        txtBarcode.Focus()

    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click

        txtSerialNo.Focus()

    End Sub

    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click

        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If

        ' The serial text is later stored in the row's ItemDesc column.
        If txtSerialNo.Text.Length > 245 Then
            MsgBox("Serial No Or Item Desc Too Long, The Maximum is 250 Charater", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' This check is skipped only for items flagged as not needing stock control. CDbl throws
        ' if the quantity or balance text is not numeric.
        If chkNoNeedStockControl.Checked = False Then
            If CDbl(txtQty.Text) > CDbl(txtBalance.Text) Then
                MsgBox("Balance Not Enough", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' The check is case-insensitive, so any remark containing "$SERIAL" marks an item that
        ' needs a serial number.
        If txtRemarks.Text.ToUpper.Contains("$SERIAL") = True Then
            If txtSerialNo.Text = "" Then
                MsgBox("This Item Must Have Serial No", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' Selling below cost is allowed only after the user answers Yes.
        If CDbl(txtUnitPrice.Text) < CDbl(txtUnitCost.Text) Then
            If MsgBox("Your Selling Price Under Item Cost, Do You Still Want to Continue ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim rID As Integer = 0
        ' The row count before Rows.Add is the new row's index. SeqNo follows the highest
        ' existing SeqNo.
        Dim RowTotal As Integer = dtDetail.Rows.Count
        dtDetail.Rows.Add()
        dtDetail.Rows(RowTotal)("SeqNo") = NextSeqNo(dtDetail)
        dtDetail.Rows(RowTotal)("ItemID") = cboItem.EditValue
        dtDetail.Rows(RowTotal)("ItemCode") = txtCode.Text
        dtDetail.Rows(RowTotal)("ItemName") = cboItem.Text
        dtDetail.Rows(RowTotal)("ItemCategory") = cboCategory.Text
        dtDetail.Rows(RowTotal)("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(RowTotal)("UnitPrice") = txtUnitPrice.Text

        Dim dblUnitCost As Double
        dtDetail.Rows(RowTotal)("UnitCost") = txtUnitCost.Text
        dblUnitCost = CDbl(txtUnitCost.Text)

        dtDetail.Rows(RowTotal)("Quantity") = txtQty.Text
        dtDetail.Rows(RowTotal)("UOM") = cboUOM.Text
        dtDetail.Rows(RowTotal)("Discount") = txtDiscount.Text
        dtDetail.Rows(RowTotal)("SubTotal") = txtSubTotal.Text
        ' Point, commission, profit and warranty always start at zero for rows added here.
        dtDetail.Rows(RowTotal)("Point") = 0
        dtDetail.Rows(RowTotal)("Commision") = 0
        dtDetail.Rows(RowTotal)("Profit") = 0
        dtDetail.Rows(RowTotal)("WarrantyMonth") = 0
        dtDetail.Rows(RowTotal)("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)
        dtDetail.Rows(RowTotal)("ItemBrand") = lblItemBrand.Text

        ' A zero GST percent gives code T0 and no tax. Any other percent gives T6 at a fixed 6% of
        ' the subtotal, whatever percent was returned. The code prefixes ItemName so the grid
        ' shows it.
        If daGST.GetGSTPercent(txtGSTType.Text) = 0 Then
            dtDetail.Rows(RowTotal)("GSTCode") = "T0"
            dtDetail.Rows(RowTotal)("GSTAmount") = 0
            dtDetail.Rows(RowTotal)("SubTotalIncGST") = txtSubTotal.Text
            dtDetail.Rows(RowTotal)("ItemName") = "T0 " & cboItem.Text
        Else
            dtDetail.Rows(RowTotal)("GSTCode") = "T6"
            dtDetail.Rows(RowTotal)("GSTAmount") = Round(CDbl(txtSubTotal.Text) * 0.06, 2)
            ' String plus number is numeric addition under VB's loose typing. For example,
            ' subtotal "100" gives GSTAmount 6 and SubTotalIncGST 106.
            dtDetail.Rows(RowTotal)("SubTotalIncGST") = txtSubTotal.Text + dtDetail.Rows(RowTotal)("GSTAmount")
            dtDetail.Rows(RowTotal)("ItemName") = "T6 " & cboItem.Text
        End If

        ' The grid is refreshed first, then the net total is recalculated from the updated
        ' dtDetail.
        RefreshTTDetail()
        CalculateNetTotal()

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        ' The row handle of the selected row is turned into text and parsed back to an integer.
        Dim SelectedRow As Integer = CInt(moPublicFunction.ArrayToString(GridView1.GetSelectedRows))

        If SelectedRow = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Grid positions follow the sorted view, not dtDetail's order, so the two rows are matched
        ' in dtDetail by ID. This relies on ID identifying exactly one row.
        Dim MoveUpSeqNo As Integer = GridView1.GetRowCellValue(SelectedRow, GridView1.Columns("SeqNo"))
        Dim MoveDownSeqNo As Integer = GridView1.GetRowCellValue(SelectedRow - 1, GridView1.Columns("SeqNo"))
        Dim MoveUpID As Integer = GridView1.GetRowCellValue(SelectedRow, GridView1.Columns("ID"))
        Dim MoveDownID As Integer = GridView1.GetRowCellValue(SelectedRow - 1, GridView1.Columns("ID"))

        ' For example, if the selected row has SeqNo 7 and the row above has SeqNo 5, they swap to
        ' 5 and 7. After re-sorting, the selected row moves up one place.
        For Each aRow As DataRow In dtDetail.Rows
            If aRow("ID") = MoveUpID Then
                aRow("SeqNo") = MoveDownSeqNo
            End If
            If aRow("ID") = MoveDownID Then
                aRow("SeqNo") = MoveUpSeqNo
            End If
        Next

        'Re Sort
        Dim dvDetail As New DataView(dtDetail)
        dvDetail.Sort = "SeqNo ASC"
        ' The grid is bound to a new sorted view here, while add and delete refresh through
        ' RefreshTTDetail instead.
        GridControl1.DataSource = dvDetail

        ' Focus follows the moved row to its new position.
        GridView1.FocusedRowHandle = SelectedRow - 1

    End Sub

    ''' <summary>
    ''' This mirrors btnUp_Click, swapping SeqNo with the row below instead.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim SelectedRow As Integer = CInt(moPublicFunction.ArrayToString(GridView1.GetSelectedRows))

        If SelectedRow = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim MoveUpSeqNo As Integer = GridView1.GetRowCellValue(SelectedRow, GridView1.Columns("SeqNo"))
        Dim MoveDownSeqNo As Integer = GridView1.GetRowCellValue(SelectedRow + 1, GridView1.Columns("SeqNo"))
        Dim MoveUpID As Integer = GridView1.GetRowCellValue(SelectedRow, GridView1.Columns("ID"))
        Dim MoveDownID As Integer = GridView1.GetRowCellValue(SelectedRow + 1, GridView1.Columns("ID"))

        For Each aRow As DataRow In dtDetail.Rows
            If aRow("ID") = MoveUpID Then
                aRow("SeqNo") = MoveDownSeqNo
            End If
            If aRow("ID") = MoveDownID Then
                aRow("SeqNo") = MoveUpSeqNo
            End If
        Next

        'Re Sort
        Dim dvDetail As New DataView(dtDetail)
        dvDetail.Sort = "SeqNo ASC"
        GridControl1.DataSource = dvDetail

        GridView1.FocusedRowHandle = SelectedRow + 1

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If GridView1.RowCount < 1 Then
            Exit Sub
        End If
        ' Like the move handlers, this reads the single selected row's handle and matches the row
        ' in dtDetail by ID.
        Dim SelectedRow As Integer = CInt(moPublicFunction.ArrayToString(GridView1.GetSelectedRows))
        Dim MasterID As Integer = GridView1.GetRowCellValue(SelectedRow, GridView1.Columns("ID"))
        For Each aRow As DataRow In dtDetail.Rows
            If aRow("ID") = MasterID Then
                ' A row not yet accepted is removed from the collection at once, which would break
                ' the For Each. Exit For stops before that happens.
                aRow.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges drops rows marked deleted, so later loops reading aRow("ID") never meet a
        ' deleted row.
        dtDetail.AcceptChanges()
        RefreshTTDetail()
        CalculateNetTotal()

    End Sub

    ''' <summary>
    ''' After a new item is added, the category lookup is reloaded.
    ''' </summary>
    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click

        Dim itm As New ItemDetail
        itm.Action = "ADD"
        itm.ShowDialog()

        Dim sSql As String = "SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName"
        moPublicFunction.LoadDataToLookUpEdit(sSql, "ID", "CategoryName", "Category", cboCategory)
        ' Setting Nothing and then 1 makes EditValueChanged fire even when the category was
        ' already 1, so the item list and brand links rebuild.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1

    End Sub


    ''' <summary>
    ''' This returns True only when the received amount is filled in and numeric. Otherwise it shows
    ''' a message and returns False.
    ''' </summary>
    Private Function DataValidate() As Boolean

        '/ Checking ReceivedAmount
        If txtReceivedAmount.Text = "" Or Not IsNumeric(txtReceivedAmount.Text) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True

    End Function

End Class
