' Drives item entry for the RMAPurchaseReturn form, with all steps sharing the dtDetail table that
' backs GridControl1. On load, Action picks one of three setups: an empty detail table for ADD,
' the stored master and detail for EDIT, or detail rows copied from dtOrder for PASS. A category
' change reloads the item lookup and builds up to eight brand links under cboItem. A brand click
' narrows the item list, and an item pick fills the price fields that feed CalculateSubTotal. Add
' to list appends the entered line to dtDetail, and Up and Down reorder lines by swapping SeqNo
' values and rebinding a sorted view.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Partial Public Class RMAPurchaseReturn
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub RMAPurchaseReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the lookups and detail are set up, so the saved grid layout is in place
        ' before any data is bound.
        Call loadLayout(GridControl1, Filename)

        cboDate.DateTime = Now
        ' Leaves room in the row indicator for the 1-based numbers drawn by
        ' GridView1_CustomDrawRowIndicator.
        GridView1.IndicatorWidth = 30

        ' The supplier list is loaded into cboCustomer, so in ADD and EDIT the customer box holds
        ' supplier IDs.
        Call LoadDataToLookUpEdit("SELECT * FROM Supplier WHERE Status = 1 ORDER BY Name", "ID", "Name", "Supplier", cboCustomer)
        Call LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        Call LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

        cboDate.DateTime = Now
        ' Setting the value raises cboCategory_EditValueChanged, which loads the unfiltered item
        ' list and the brand links for category 1.
        cboCategory.EditValue = 1
        cboSalesPerson.EditValue = 1
        lblCredit.Text = 0

        If Action = "ADD" Then
            ' Passing -1 instead of a master code gives a detail table with the expected columns
            ' for a new entry.
            dtDetail = daRMA.GetTTDetail(-1)
            ' ID is the key that btnUp_Click and btnDown_Click match rows on, so each added row
            ' needs a distinct auto-numbered ID.
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            Me.txtMasterCode.Text = "<<New Code>>"

            'Get Cash Customer
            Me.cboCustomer.EditValue = daRMA.GetCashID()
        ElseIf Action = "EDIT" Then
            ' Fills the header controls first; the detail rows are fetched separately just after.
            Call LoadDetail()

            dtDetail = daRMA.GetTTDetail(Me.MasterCode)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            ' DataTable.Copy gives an independent snapshot of the rows as loaded, which grid edits
            ' to dtDetail do not change.
            dtTempDetail = dtDetail.Copy

            GridControl1.DataSource = dtDetail

            btnPrint.Enabled = True

            ' A cancelled record can still be opened and printed, but saving is blocked.
            If Cancelled = "1" Then
                btnSave.Enabled = False
            End If
        ElseIf Action = "PASS" Then
            ' Replaces the supplier list in cboCustomer with customers, so the member ID set next
            ' can be found in the lookup.
            Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

            dtDetail = daRMA.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            Me.txtMasterCode.Text = "<<New Code>>"

            ' Only the first dtPax row is read, so dtPax must hold at least one row.
            Me.cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0)("MemberCardNo").ToString)
            For i As Integer = 0 To dtOrder.Rows.Count - 1

                ' Rows are addressed by index i right after Add, which assumes the table held no
                ' rows before the loop, so row i is the one just added.
                dtDetail.Rows.Add()

                ' SeqNo is 1-based in source order: the third order line gets SeqNo 3.
                dtDetail.Rows(i)("SeqNo") = i + 1

                dtDetail.Rows(i)("ItemID") = dtOrder.Rows(i)("ItemID")
                dtDetail.Rows(i)("ItemCode") = dtOrder.Rows(i)("ItemCode")
                dtDetail.Rows(i)("ItemName") = dtOrder.Rows(i)("ItemName")
                dtDetail.Rows(i)("ItemDesc") = dtOrder.Rows(i)("ItemDesc")
                dtDetail.Rows(i)("ItemCategory") = dtOrder.Rows(i)("ItemCategoryName")
                dtDetail.Rows(i)("ItemCategoryID") = dtOrder.Rows(i)("ItemCategoryID")
                dtDetail.Rows(i)("ItemSerialNo") = ""
                dtDetail.Rows(i)("UnitPrice") = dtOrder.Rows(i)("UnitPrice")
                dtDetail.Rows(i)("Quantity") = dtOrder.Rows(i)("ItemQty")
                dtDetail.Rows(i)("UOM") = "Units"
                dtDetail.Rows(i)("Discount") = 0
                dtDetail.Rows(i)("SubTotal") = dtOrder.Rows(i)("SubTotal")
                dtDetail.Rows(i)("Point") = 0
                dtDetail.Rows(i)("Commision") = 0
                dtDetail.Rows(i)("Profit") = 0
                dtDetail.Rows(i)("WarrantyMonth") = 0
            Next

            GridControl1.DataSource = dtDetail
            ' Reads the grid column summary after binding, so the net total is the sum of the
            ' copied SubTotal values.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        End If
    End Sub

    Private Sub LoadDetail()
        Try
            ' Every field below reads row 0; if the master code returns no row, the exception goes
            ' to the Catch, and the fields after the failing line keep their previous values.
            dtMaster = daRMA.GetMasterDetailByMasterCode(Me.MasterCode)

            ' Holds the same DataTable object as dtMaster, not a copy.
            dtTempMaster = dtMaster

            lblCategory.Text = dtMaster.Rows(0)("Category")

            txtMasterCode.Text = dtMaster.Rows(0)("MasterCode").ToString
            cboCustomer.EditValue = dtMaster.Rows(0)("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0)("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0)("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0)("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0)("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0)("NetAmount").ToString

            ' These two fields are assigned with ToString, so a DBNull here becomes an empty
            ' text.
            cboPaymentMethod.Text = dtMaster.Rows(0)("PaymentMethod").ToString
            txtChequeNo.Text = dtMaster.Rows(0)("ChequeNo").ToString

            txtReceivedAmount.Text = dtMaster.Rows(0)("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0)("PaymentInfo").ToString
            ' Assigned without ToString, so the check editors receive the raw column values,
            ' DBNull included.
            chkUseCredit.EditValue = dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString

            txtCourierNo.Text = dtMaster.Rows(0)("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0)("CourierCompany").ToString
            txtContactName.Text = dtMaster.Rows(0)("ContactName").ToString
            txtContactNo.Text = dtMaster.Rows(0)("ContactNo").ToString
            txtRepairRemark.Text = dtMaster.Rows(0)("Remarks").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Negative handles, such as group or new-item rows, keep their default indicator; data
        ' rows show handle plus one, so handle 0 shows "1".
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        ' Skips the reload while the category is cleared.
        If cboCategory.EditValue = Nothing Then Exit Sub

        ' Category 1 lists items of every category; any other value adds a Category filter.
        If cboCategory.EditValue = 1 Then
            ' With the option on, items with no balance left are dropped from the list.
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        Else
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
            Else
                Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
            End If
        End If

        Dim dtItem As New DataTable
        Dim oldItem As New clsItem
        ' Fetches the brands for the chosen category; each row's ItemBrand becomes one link label.
        dtItem = oldItem.GetItemBrand(cboCategory.EditValue)

        ' Each category change adds fresh LinkLabel controls to Me.Controls, so earlier links are
        ' removed first.
        RemoveBrandLinks(Me)

        ' With no brands, no links are shown.
        If dtItem.Rows.Count = 0 Then Exit Sub

        ' Running width of the links placed so far, used to put each new link to the right of the
        ' previous ones.
        Dim totalOffset As Integer

        If dtItem.Rows.Count > 0 Then
            Dim link01 As New LinkLabel

            link01.Name = "lnkBrand01"
            ' Links sit on one row 25 pixels below cboItem, starting at its left edge.
            link01.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
            link01.Text = dtItem.Rows(0)("ItemBrand").ToString
            link01.AutoSize = True
            Me.Controls.Add(link01)
            AddHandler link01.Click, AddressOf Link_Click

            totalOffset += link01.Width
        End If

        If dtItem.Rows.Count > 1 Then
            Dim link02 As New LinkLabel

            link02.Name = "lnkBrand02"
            ' Trace with widths 40 and 50 and Gap 10: link01 sits at X, link02 at X+50, and
            ' totalOffset becomes 100, which puts link03 at X+110.
            link02.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link02.Text = dtItem.Rows(1)("ItemBrand").ToString
            link02.AutoSize = True
            Me.Controls.Add(link02)
            AddHandler link02.Click, AddressOf Link_Click

            totalOffset += link02.Width + Gap
        End If

        If dtItem.Rows.Count > 2 Then
            Dim link03 As New LinkLabel

            link03.Name = "lnkBrand03"
            link03.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link03.Text = dtItem.Rows(2)("ItemBrand").ToString
            link03.AutoSize = True
            Me.Controls.Add(link03)
            AddHandler link03.Click, AddressOf Link_Click

            totalOffset += link03.Width + Gap
        End If

        If dtItem.Rows.Count > 3 Then
            Dim link04 As New LinkLabel

            link04.Name = "lnkBrand04"
            link04.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link04.Text = dtItem.Rows(3)("ItemBrand").ToString
            link04.AutoSize = True
            Me.Controls.Add(link04)
            AddHandler link04.Click, AddressOf Link_Click

            totalOffset += link04.Width + Gap
        End If

        ' Only the first eight brand rows get a link; rows past index 7 are not shown.
        If dtItem.Rows.Count > 4 Then
            Dim link05 As New LinkLabel

            link05.Name = "lnkBrand05"
            link05.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link05.Text = dtItem.Rows(4)("ItemBrand").ToString
            link05.AutoSize = True
            Me.Controls.Add(link05)
            AddHandler link05.Click, AddressOf Link_Click

            totalOffset += link05.Width + Gap
        End If

        If dtItem.Rows.Count > 5 Then
            Dim link06 As New LinkLabel

            link06.Name = "lnkBrand06"
            link06.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link06.Text = dtItem.Rows(5)("ItemBrand").ToString
            link06.AutoSize = True
            Me.Controls.Add(link06)
            AddHandler link06.Click, AddressOf Link_Click

            totalOffset += link06.Width + Gap
        End If

        If dtItem.Rows.Count > 6 Then
            Dim link07 As New LinkLabel

            link07.Name = "lnkBrand07"
            link07.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link07.Text = dtItem.Rows(6)("ItemBrand").ToString
            link07.AutoSize = True
            Me.Controls.Add(link07)
            AddHandler link07.Click, AddressOf Link_Click

            totalOffset += link07.Width + Gap
        End If

        If dtItem.Rows.Count > 7 Then
            Dim link08 As New LinkLabel

            link08.Name = "lnkBrand08"
            link08.Location = New Point(cboItem.Location.X + totalOffset + Gap, cboItem.Location.Y + 25)
            link08.Text = dtItem.Rows(7)("ItemBrand").ToString
            link08.AutoSize = True
            Me.Controls.Add(link08)
            AddHandler link08.Click, AddressOf Link_Click

            totalOffset += link08.Width + Gap
        End If


    End Sub

    Private Sub Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lnk As LinkLabel
        Dim lnkvalue As String

        ' The sender is the clicked brand link, and its text is the brand value matched in the
        ' query.
        lnk = sender
        lnkvalue = lnk.Text

        ' Unlike the category handler, this always filters by the current category, including
        ' category 1.
        If moOptionSetting.OS_HideZeroBalanceItem = True Then
            ' Single quotes in the brand are doubled to keep the SQL string literal intact, so A'B
            ' is sent as 'A''B'.
            Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & lnkvalue.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        Else
            Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & lnkvalue.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        End If
    End Sub

    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        ' Skips the lookup while no item is chosen.
        If cboItem.EditValue = Nothing Then Exit Sub

        Dim dtItem As New DataTable
        ' Only row 0 of the item detail is read below, so the chosen ID must return a row.
        dtItem = daItem.GetItemDetail(cboItem.EditValue)

        ' Changing price, quantity and discount fires txtUnitPrice_EditValueChanged, so the
        ' subtotal is recalculated with these defaults of price 0, quantity 1 and discount 0.
        txtUnitPrice.Text = 0
        txtQty.Text = 1
        txtDiscount.Text = 0
        txtLastSellingPrice.Text = dtItem.Rows(0)("LastSellingPrice").ToString
        txtUnitCost.Text = dtItem.Rows(0)("UnitCost").ToString
        txtUnitCost.Text = 0
        txtBalance.Text = dtItem.Rows(0)("BalanceQty").ToString
        txtCode.Text = dtItem.Rows(0)("ItemCode").ToString
        ' A null NoStockControl is shown as 0 (unchecked).
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dtItem.Rows(0)("NoStockControl")) = True, 0, dtItem.Rows(0)("NoStockControl"))
        ' A missing or unreadable picture clears the image.
        Try
            Dim bytes() As Byte = CType(dtItem.Rows(0)("Picture"), Byte())
            Dim ms As New MemoryStream(bytes)

            PictureEdit1.Image = Image.FromStream(ms)
        Catch ex As Exception
            PictureEdit1.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' One handler covers price, discount and quantity, so an edit to any of them recomputes the
    ''' subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        Call CalculateSubTotal()
    End Sub

    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        txtBarcode.Focus()
    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub

    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        ' Nothing is added while no item is selected.
        If cboItem.EditValue = Nothing Then Exit Sub

        ' The row count before Add is the index of the row about to be added.
        Dim i As Integer = dtDetail.Rows.Count

        dtDetail.Rows.Add()

        ' NextSeqNo works out the new row's SeqNo from the rows already in dtDetail.
        dtDetail.Rows(i)("SeqNo") = NextSeqNo(dtDetail)

        dtDetail.Rows(i)("ItemID") = cboItem.EditValue
        dtDetail.Rows(i)("ItemCode") = txtCode.Text
        dtDetail.Rows(i)("ItemName") = cboItem.Text
        dtDetail.Rows(i)("ItemDesc") = ""
        dtDetail.Rows(i)("ItemCategory") = cboCategory.Text
        dtDetail.Rows(i)("ItemCategoryID") = cboCategory.EditValue
        ' The text box values go straight into the row, so they must convert to the detail
        ' columns' types, or the assignment throws.
        dtDetail.Rows(i)("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(i)("Quantity") = txtQty.Text
        dtDetail.Rows(i)("UOM") = cboUOM.Text
        dtDetail.Rows(i)("Discount") = txtDiscount.Text
        dtDetail.Rows(i)("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(i)("Point") = 0
        dtDetail.Rows(i)("Commision") = 0
        dtDetail.Rows(i)("Profit") = 0
        dtDetail.Rows(i)("WarrantyMonth") = 0

        ' ItemDesc ends up holding the serial number text, or an empty string when none was typed.
        dtDetail.Rows(i)("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)

        dtDetail.Rows(i)("ItemBrand") = 0
        ' The detail view is refreshed before the net total is recalculated from it.
        Call RefreshTTDetail()
        Call CalculateNetTotal()

        ' Clears the serial number so the next added line does not reuse it.
        txtSerialNo.Text = ""
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' An empty grid has no row to move.
        If GridView1.RowCount = 0 Then Exit Sub
        ' The selected row handle is used as a row position, where 0 is the top row.
        Dim SelectRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        If SelectRowHandle = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' SeqNo and ID are read for the selected row and the row above, so the two rows can be
        ' found in dtDetail by ID and have their sequences swapped.
        Dim CurrentSequence As Integer = GridView1.GetRowCellValue(SelectRowHandle, GridView1.Columns("SeqNo"))
        Dim NewSequence As Integer = GridView1.GetRowCellValue(SelectRowHandle - 1, GridView1.Columns("SeqNo"))
        Dim ID As Integer = GridView1.GetRowCellValue(SelectRowHandle, GridView1.Columns("ID"))
        Dim SwapID As Integer = GridView1.GetRowCellValue(SelectRowHandle - 1, GridView1.Columns("ID"))

        ' Example: if ID 7 has SeqNo 3 and ID 5 above it has SeqNo 2, ID 7 becomes 2 and ID 5
        ' becomes 3. The match relies on ID being unique.
        For Each dtr As DataRow In dtDetail.Rows
            If dtr("ID") = ID Then
                dtr("SeqNo") = NewSequence
            End If

            If dtr("ID") = SwapID Then
                dtr("SeqNo") = CurrentSequence
            End If
        Next

        ' Rebinding to a view sorted by SeqNo makes the swap visible in the grid; the underlying
        ' rows stay in insertion order in dtDetail.
        Dim dvTmp As New DataView(dtDetail)
        dvTmp.Sort = "SeqNo ASC"

        GridControl1.DataSource = dvTmp

        ' Focus follows the moved row, so repeated clicks keep moving the same line up.
        GridView1.FocusedRowHandle = SelectRowHandle - 1

    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim SelectRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' The last row (RowCount - 1) cannot move down.
        If SelectRowHandle = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Mirrors btnUp_Click, but with the row below, swapping the selected row's SeqNo with its
        ' lower neighbour's.
        Dim CurrentSequence As Integer = GridView1.GetRowCellValue(SelectRowHandle, GridView1.Columns("SeqNo"))
        Dim NewSequence As Integer = GridView1.GetRowCellValue(SelectRowHandle + 1, GridView1.Columns("SeqNo"))
        Dim ID As Integer = GridView1.GetRowCellValue(SelectRowHandle, GridView1.Columns("ID"))
        Dim SwapID As Integer = GridView1.GetRowCellValue(SelectRowHandle + 1, GridView1.Columns("ID"))

        For Each dtr As DataRow In dtDetail.Rows
            If dtr("ID") = ID Then
                dtr("SeqNo") = NewSequence
            End If

            If dtr("ID") = SwapID Then
                dtr("SeqNo") = CurrentSequence
            End If
        Next

        Dim dvTmp As New DataView(dtDetail)
        dvTmp.Sort = "SeqNo ASC"

        GridControl1.DataSource = dvTmp

        ' Focus follows the moved row downward, so repeated clicks keep moving the same line down.
        GridView1.FocusedRowHandle = SelectRowHandle + 1
    End Sub
End Class
