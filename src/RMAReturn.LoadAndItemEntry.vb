' Drives the RMA return form's startup and its line-item entry. On load it fills the customer,
' category and sales-person lookups, then branches on Action: it starts a new detail table,
' reloads a saved return's header and lines, or builds lines from dtOrder and dtPax. Choosing a
' category refills the item list and draws up to eight brand links, and clicking a link narrows
' the item list to that brand. Choosing an item fills the entry boxes, whose edits recompute the
' subtotal, and Add to List appends a row to dtDetail. Up and Down swap the SeqNo of neighbouring
' rows and rebind a view sorted by SeqNo.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class RMAReturn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Restores the grid layout from Filename and fills the lookups and defaults that every mode
    ''' shares, then branches on Action. Any other Action value leaves dtDetail unset and the grid
    ''' unbound.
    ''' </summary>
    Private Sub RMAReturn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.loadLayout(GridControl1, Filename)
        cboDate.DateTime = Now
        ' Widens the row indicator so the 1-based row numbers drawn by
        ' GridView1_CustomDrawRowIndicator fit.
        GridView1.IndicatorWidth = 30


        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

        cboDate.DateTime = Now

        ' Defaults are sales person ID 1 and a credit of 0. In EDIT mode LoadDetail replaces the
        ' sales person with the saved one.
        cboSalesPerson.EditValue = 1
        lblCredit.Text = 0


        If Action = "ADD" Then
            ' -1 is passed as the master code for a return that does not exist yet. ID is made
            ' auto-increment from 1 so each added row gets an ID, which btnUp_Click and
            ' btnDown_Click use to find rows.
            dtDetail = daRMA.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"
            ' A new return starts with the customer ID returned by GetCashID.
            cboCustomer.EditValue = daRMA.GetCashID
        ElseIf Action = "EDIT" Then
            ' LoadDetail fills the header controls before the lines are loaded. If it fails, its
            ' error is shown and the lines below still load.
            LoadDetail()
            dtDetail = daRMA.GetTTDetail(MasterCode)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            ' dtTempDetail holds a separate copy of the lines as loaded, so later edits to
            ' dtDetail do not change it.
            dtTempDetail = dtDetail.Copy
            GridControl1.DataSource = dtDetail
            btnPrint.Enabled = True
            ' A return with Cancelled = 1 can still be viewed and printed but not saved.
            If Cancelled = 1 Then btnSave.Enabled = False
        ElseIf Action = "PASS" Then

            moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

            ' Rows are added and then reached by index i, so this relies on the table starting
            ' with no rows; otherwise the i-th added row would not sit at index i.
            dtDetail = daRMA.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            txtMasterCode.Text = "<<New Code>>"
            ' The customer comes from the member card in the first row of dtPax, so dtPax must
            ' hold at least one row.
            cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0).Item("MemberCardNo").ToString)

            ' Each dtOrder row becomes one line with SeqNo 1, 2, 3 and so on. ItemQty maps to
            ' Quantity and ItemCategoryName to ItemCategory, while discount, point, commission,
            ' profit and warranty start at 0 and UOM at Units.
            For i As Integer = 0 To dtOrder.Rows.Count - 1
                dtDetail.Rows.Add()
                dtDetail.Rows(i).Item("SeqNo") = i + 1
                dtDetail.Rows(i).Item("ItemID") = dtOrder.Rows(i).Item("ItemID")
                dtDetail.Rows(i).Item("ItemCode") = dtOrder.Rows(i).Item("ItemCode")
                dtDetail.Rows(i).Item("ItemName") = dtOrder.Rows(i).Item("ItemName")
                dtDetail.Rows(i).Item("ItemDesc") = dtOrder.Rows(i).Item("ItemDesc")
                dtDetail.Rows(i).Item("ItemCategory") = dtOrder.Rows(i).Item("ItemCategoryName")
                dtDetail.Rows(i).Item("ItemCategoryID") = dtOrder.Rows(i).Item("ItemCategoryID")
                dtDetail.Rows(i).Item("ItemSerialNo") = ""
                dtDetail.Rows(i).Item("UnitPrice") = dtOrder.Rows(i).Item("UnitPrice")
                dtDetail.Rows(i).Item("Quantity") = dtOrder.Rows(i).Item("ItemQty")
                dtDetail.Rows(i).Item("UOM") = "Units"
                dtDetail.Rows(i).Item("Discount") = 0
                dtDetail.Rows(i).Item("SubTotal") = dtOrder.Rows(i).Item("SubTotal")
                dtDetail.Rows(i).Item("Point") = 0
                dtDetail.Rows(i).Item("Commision") = 0
                dtDetail.Rows(i).Item("Profit") = 0
                dtDetail.Rows(i).Item("WarrantyMonth") = 0
            Next


            GridControl1.DataSource = dtDetail
            ' The net total is read from the grid's summary for GridColumn_TotalAmount, so it is
            ' taken only after the grid is bound to the filled table.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        End If
    End Sub

    ''' <summary>
    ''' Copies the first row returned for MasterCode into the header controls. Fields are set in
    ''' order, so an error such as no row, or a null where no ToString is applied (as with Category
    ''' or TTDate), is shown in a message box and leaves every later control at its earlier value.
    ''' </summary>
    Private Sub LoadDetail()
        Try
            dtMaster = daRMA.GetMasterDetailByMasterCode(MasterCode)
            ' dtTempMaster refers to the same DataTable as dtMaster, not a copy, so a change
            ' through either name shows in both.
            dtTempMaster = dtMaster
            lblCategory.Text = dtMaster.Rows(0).Item("Category")
            txtMasterCode.Text = dtMaster.Rows(0).Item("MasterCode").ToString
            cboCustomer.EditValue = dtMaster.Rows(0).Item("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0).Item("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0).Item("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0).Item("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0).Item("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0).Item("NetAmount").ToString
            cboPaymentMethod.Text = dtMaster.Rows(0).Item("PaymentMethod").ToString
            txtChequeNo.Text = dtMaster.Rows(0).Item("ChequeNo").ToString
            txtReceivedAmount.Text = dtMaster.Rows(0).Item("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0).Item("PaymentInfo").ToString
            chkUseCredit.EditValue = dtMaster.Rows(0).Item("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0).Item("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0).Item("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0).Item("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0).Item("CourierCompany").ToString
            txtContactName.Text = dtMaster.Rows(0).Item("ContactName").ToString
            txtContactNo.Text = dtMaster.Rows(0).Item("ContactNo").ToString
            txtRepairRemark.Text = dtMaster.Rows(0).Item("Remarks").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Row handles start at 0, so handle 0 shows as 1. Negative handles, used for non-data rows,
    ''' keep their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' Refills cboItem for the chosen category, then rebuilds the brand links under it.
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue = Nothing Then Exit Sub

        ' Category ID 1 lists active items from every category, while any other ID lists only that
        ' category. With OS_HideZeroBalanceItem set, items with a BalanceQty of 0 or less are left
        ' out.
        If cboCategory.EditValue = 1 Then
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        Else
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
            End If
        End If


        Dim dtBrand As New DataTable
        Dim objItem As New clsItem

        dtBrand = objItem.GetItemBrand(cboCategory.EditValue)

        ' Links from an earlier category are removed first, so a category with no brands ends with
        ' no links shown.
        RemoveBrandLinks(Me)

        If dtBrand.Rows.Count = 0 Then Exit Sub

        ' The local Gap holds the running width of the links placed so far. It hides the form's
        ' Gap field, which is reached as Me.Gap and sets the space between links.
        Dim Gap As Integer

        Dim StartPoint As New Point

        ' Up to eight links are made, one per brand row in order, and rows past the eighth get no
        ' link. Example: with cboItem at X 100, Me.Gap 10 and link widths 40 and 50, the links sit
        ' at X 100, 150 (100+40+10) and 210 (100+100+10), all 25 pixels below cboItem.
        If dtBrand.Rows.Count > 0 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand01"
            lnkBrand.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(0).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            ' Every link shares Link_Click, which reads the brand from the clicked link's own
            ' text.
            AddHandler lnkBrand.Click, AddressOf Link_Click

            ' The first link adds only its width to Gap; each later one also adds Me.Gap.
            Gap += lnkBrand.Width
        End If

        If dtBrand.Rows.Count > 1 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand02"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(1).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 2 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand03"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(2).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 3 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand04"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(3).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 4 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand05"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(4).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 5 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand06"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(5).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 6 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand07"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(6).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 7 Then
            Dim lnkBrand As New LinkLabel
            lnkBrand.Name = "lnkBrand08"
            lnkBrand.Location = New Point(cboItem.Location.X + Gap + Me.Gap, cboItem.Location.Y + 25)
            lnkBrand.Text = dtBrand.Rows(7).Item("ItemBrand").ToString
            lnkBrand.AutoSize = True

            Me.Controls.Add(lnkBrand)
            AddHandler lnkBrand.Click, AddressOf Link_Click

            Gap += lnkBrand.Width + Me.Gap
        End If
    End Sub

    ''' <summary>
    ''' Narrows cboItem to the current category and the clicked brand. Single quotes in the brand
    ''' are doubled so the name stays one SQL string literal. The category filter is always applied
    ''' here, including for category 1, unlike in cboCategory_EditValueChanged.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lnk As LinkLabel
        Dim Brand As String

        lnk = DirectCast(sender, LinkLabel)
        Brand = lnk.Text.Replace("'", "''")

        If moOptionSetting.OS_HideZeroBalanceItem = True Then
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & Brand & "'", "ID", "ItemName", "Item", cboItem)
        Else
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & Brand & "'", "ID", "ItemName", "Item", cboItem)
        End If
    End Sub

    ''' <summary>
    ''' Fills the entry boxes from the chosen item's details, so GetItemDetail must return at least
    ''' one row. Setting price, quantity and discount raises txtUnitPrice_EditValueChanged, so
    ''' CalculateSubTotal runs again for these defaults.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue = Nothing Then Exit Sub
        Dim dtable As New DataTable
        dtable = daItem.GetItemDetail(cboItem.EditValue)

        txtUnitPrice.Text = 0
        txtQty.Text = 1
        txtDiscount.Text = 0
        txtLastSellingPrice.Text = dtable.Rows(0).Item("LastSellingPrice").ToString
        txtUnitCost.Text = dtable.Rows(0).Item("UnitCost").ToString
        txtUnitCost.Text = 0
        txtBalance.Text = dtable.Rows(0).Item("BalanceQty").ToString
        txtCode.Text = dtable.Rows(0).Item("ItemCode").ToString

        ' A null NoStockControl counts as 0.
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dtable.Rows(0).Item("NoStockControl")), 0, dtable.Rows(0).Item("NoStockControl"))

        ' The old picture is cleared first, so a failed load below leaves the box empty instead of
        ' showing the previous item.
        PictureEdit1.Image = Nothing
        Try
            ' A null or unreadable picture raises an error that is swallowed here. In that case
            ' no image is shown.
            Dim arrImage() As Byte = dtable.Rows(0).Item("Picture")
            Dim memoryStream As New MemoryStream(arrImage)
            PictureEdit1.Image = Image.FromStream(memoryStream)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' One handler serves price, discount and quantity, so a change to any of them recalculates the
    ''' subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        CalculateSubTotal()
    End Sub

    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        txtBarcode.Focus()
    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub

    ''' <summary>
    ''' Appends the item in the entry boxes as a new dtDetail line, and does nothing when no item is
    ''' chosen. Price, quantity, discount and subtotal are stored from the boxes' text, so the
    ''' column types decide how that text converts.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        If cboItem.EditValue = Nothing Then Exit Sub

        Dim WarrantyMonth As Integer = 0

        Dim NewSeqNo As Integer
        ' The row count is taken before the add, so it is the index of the new row. Its SeqNo is
        ' one above the highest SeqNo already in the table.
        NewSeqNo = dtDetail.Rows.Count

        dtDetail.Rows.Add()
        dtDetail.Rows(NewSeqNo).Item("SeqNo") = NextSeqNo(dtDetail)
        dtDetail.Rows(NewSeqNo).Item("ItemID") = cboItem.EditValue
        dtDetail.Rows(NewSeqNo).Item("ItemCode") = txtCode.Text
        dtDetail.Rows(NewSeqNo).Item("ItemName") = cboItem.Text
        dtDetail.Rows(NewSeqNo).Item("ItemDesc") = ""
        dtDetail.Rows(NewSeqNo).Item("ItemCategory") = cboCategory.Text
        dtDetail.Rows(NewSeqNo).Item("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(NewSeqNo).Item("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(NewSeqNo).Item("Quantity") = txtQty.Text
        dtDetail.Rows(NewSeqNo).Item("UOM") = cboUOM.Text
        dtDetail.Rows(NewSeqNo).Item("Discount") = txtDiscount.Text
        dtDetail.Rows(NewSeqNo).Item("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(NewSeqNo).Item("Point") = 0
        dtDetail.Rows(NewSeqNo).Item("Commision") = 0
        dtDetail.Rows(NewSeqNo).Item("Profit") = 0
        dtDetail.Rows(NewSeqNo).Item("WarrantyMonth") = 0

        ' ItemDesc, set blank above, takes the serial number text here. The serial box is then
        ' cleared so the next line starts without one.
        dtDetail.Rows(NewSeqNo).Item("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)
        dtDetail.Rows(NewSeqNo).Item("ItemBrand") = 0

        ' The grid is refreshed and the net total recomputed only after the new row is in
        ' dtDetail.
        RefreshTTDetail()
        CalculateNetTotal()
        txtSerialNo.Text = ""
    End Sub

    ''' <summary>
    ''' Moves the selected line up one place by swapping its SeqNo with the line above. The swap
    ''' finds rows in dtDetail by ID, because grid handles follow the sorted view rather than table
    ''' order. Example: with SeqNo 1, 2, 3 and the third line selected, that line gets 2 and the
    ''' second gets 3. The view then re-sorts and focus moves to handle 1, so the moved line stays
    ''' selected.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim rowhandle As Integer

        ' The result of ArrayToString on the selected rows is used as the single selected row
        ' handle.
        rowhandle = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        ' Handle 0 is the first row in the view, so it cannot move up.
        If rowhandle = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim SeqNo, TempNo, LastID, TempID As Integer

        SeqNo = GridView1.GetRowCellValue(rowhandle, GridView1.Columns("SeqNo"))
        TempNo = GridView1.GetRowCellValue(rowhandle - 1, GridView1.Columns("SeqNo"))

        LastID = GridView1.GetRowCellValue(rowhandle, GridView1.Columns("ID"))
        TempID = GridView1.GetRowCellValue(rowhandle - 1, GridView1.Columns("ID"))

        For Each row As DataRow In dtDetail.Rows
            If row.Item("ID") = LastID Then row.Item("SeqNo") = TempNo
            If row.Item("ID") = TempID Then row.Item("SeqNo") = SeqNo
        Next

        ' A new view sorted by SeqNo becomes the grid's source, so the swapped order is what the
        ' grid displays.
        Dim Dv As New DataView(dtDetail)
        Dv.Sort = "SeqNo ASC"
        GridControl1.DataSource = Dv

        GridView1.FocusedRowHandle = rowhandle - 1
    End Sub

    ''' <summary>
    ''' Mirrors btnUp_Click: swaps SeqNo with the line below and moves focus with it. The last
    ''' handle, RowCount - 1, cannot move down.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim rowhandle As Integer

        rowhandle = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        If rowhandle = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim SeqNo, TempNo, LastID, TempID As Integer

        SeqNo = GridView1.GetRowCellValue(rowhandle, GridView1.Columns("SeqNo"))
        TempNo = GridView1.GetRowCellValue(rowhandle + 1, GridView1.Columns("SeqNo"))

        LastID = GridView1.GetRowCellValue(rowhandle, GridView1.Columns("ID"))
        TempID = GridView1.GetRowCellValue(rowhandle + 1, GridView1.Columns("ID"))

        For Each row As DataRow In dtDetail.Rows
            If row.Item("ID") = LastID Then row.Item("SeqNo") = TempNo
            If row.Item("ID") = TempID Then row.Item("SeqNo") = SeqNo
        Next

        Dim Dv As New DataView(dtDetail)
        Dv.Sort = "SeqNo ASC"
        GridControl1.DataSource = Dv

        GridView1.FocusedRowHandle = rowhandle + 1
    End Sub

End Class
