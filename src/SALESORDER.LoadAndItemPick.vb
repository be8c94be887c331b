' Sets up the sales-order form when it opens and drives the item picker that feeds its detail
' grid. On load it fills the customer, category and sales-person lookups and applies user-level
' limits. It then branches on Action: ADD starts a new detail table, EDIT loads the saved header
' through LoadDetail and its lines into the grid, and PASS turns the rows of dtOrder into detail
' lines. Choosing a category reloads cboItem and builds up to eight brand links, whose clicks
' narrow the item list further. Choosing an item fills the price, cost, stock and picture fields,
' and price, discount or quantity changes all lead to CalculateSubTotal.
Partial Public Class SALESORDER
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SALESORDER_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadLayout(GridControl1, Filename)
        cboDate.DateTime = Now
        ' The 30-pixel indicator column holds the 1-based row numbers drawn by
        ' GridView1_CustomDrawRowIndicator.
        GridView1.IndicatorWidth = 30

        'member 场合
        Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

        Call LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)

        Call LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
        cboDate.DateTime = Now
        ' The sales person starts as ID 1 here; the ADD and EDIT branches below may replace it.
        cboSalesPerson.EditValue = 1
        lblCredit.Text = 0

        ' ADMIN keeps btnShowMore enabled, and the four staff levels listed disable it. Any level
        ' not named here leaves the button as the designer set it.
        Select Case moPublicValue.CurrUserLevel
            Case "ADMIN"
            Case "FIRST LEVEL STAFF"
                btnShowMore.Enabled = False
            Case "SECOND LEVEL STAFF"
                btnShowMore.Enabled = False
            Case "FIRST LEVEL (OOS)"
                btnShowMore.Enabled = False
            Case "SECOND LEVEL (OOS)"
                btnShowMore.Enabled = False
        End Select

        If Action = "ADD" Then
            ' The detail table is fetched with -1 instead of a real code, giving the grid its
            ' column layout for a new order.
            dtDetail = daSales.GetTTDetail(-1)
            ' The ID column is switched to auto-increment from seed 1, so rows added on the form
            ' get generated IDs without a database round trip.
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            txtMasterCode.Text = "<<New Code>>"
            ' A new order defaults to the customer ID returned by GetCashID.
            cboCustomer.EditValue = daSales.GetCashID
            Dim iPerson As Integer = daSales.GetSalesPersonIDByUserID
            If iPerson = vbNullString Then
                cboSalesPerson.EditValue = 1
            Else
                cboSalesPerson.EditValue = iPerson
            End If

        ElseIf Action = "EDIT" Then
            ' LoadDetail runs first so the header controls, including cboCustomer, hold the saved
            ' order before its lines are bound to the grid.
            LoadDetail()
            dtDetail = daSales.GetTTDetail(MasterCode)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            ' DataTable.Copy takes a separate snapshot of the lines as loaded, so later edits made
            ' through the grid on dtDetail do not change dtTempDetail.
            dtTempDetail = dtDetail.Copy
            GridControl1.DataSource = dtDetail

            btnPrint.Enabled = True
            ' A cancelled order can still be viewed and printed, but it cannot be saved again.
            If Cancelled = 1 Then
                btnSave.Enabled = False
            End If
        ElseIf Action = "PASS" Then
            'member 场合
            Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
            dtDetail = daSales.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            txtMasterCode.Text = "<<New Code>>"
            ' The customer comes from the member card number in the first row of dtPax; that table
            ' must have at least one row or this line throws.
            cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0)("MemberCardNo").ToString)
            ' Each dtOrder row becomes one detail line. Rows(i) points at the row just added only
            ' while dtDetail started with no rows, which the -1 fetch above provides.
            For i As Integer = 0 To dtOrder.Rows.Count - 1
                dtDetail.Rows.Add()
                ' SeqNo is 1-based, so three order rows give sequence numbers 1, 2 and 3.
                dtDetail.Rows(i)("SeqNo") = i + 1
                dtDetail.Rows(i)("ItemID") = dtOrder.Rows(i)("ItemID")
                dtDetail.Rows(i)("ItemCode") = dtOrder.Rows(i)("ItemCode")
                dtDetail.Rows(i)("ItemName") = dtOrder.Rows(i)("ItemName")
                dtDetail.Rows(i)("ItemDesc") = dtOrder.Rows(i)("ItemDesc")
                ' The source columns ItemCategoryName and ItemQty map to the detail columns
                ' ItemCategory and Quantity.
                dtDetail.Rows(i)("ItemCategory") = dtOrder.Rows(i)("ItemCategoryName")
                dtDetail.Rows(i)("ItemCategoryID") = dtOrder.Rows(i)("ItemCategoryID")
                dtDetail.Rows(i)("ItemSerialNo") = ""
                dtDetail.Rows(i)("UnitPrice") = dtOrder.Rows(i)("UnitPrice")
                dtDetail.Rows(i)("Quantity") = dtOrder.Rows(i)("ItemQty")
                dtDetail.Rows(i)("UOM") = "Units"
                ' Discount, point, commission, profit and warranty start at zero, and SubTotal is
                ' copied as-is rather than recomputed from price and quantity.
                dtDetail.Rows(i)("Discount") = 0
                dtDetail.Rows(i)("SubTotal") = dtOrder.Rows(i)("SubTotal")
                dtDetail.Rows(i)("Point") = 0
                dtDetail.Rows(i)("Commision") = 0
                dtDetail.Rows(i)("Profit") = 0
                dtDetail.Rows(i)("WarrantyMonth") = 0
            Next

            GridControl1.DataSource = dtDetail
            ' The net total is read from the grid's TotalAmount summary after binding. For
            ' example, two lines with subtotals 30 and 45 show 75.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)

        End If

    End Sub

    ''' <summary>
    ''' Fills every header control from the first row of the master record for MasterCode. If no row
    ''' comes back, Rows(0) throws, the message box shows the error, and controls set before the
    ''' failure keep their new values.
    ''' </summary>
    Private Sub LoadDetail()
        Try
            dtMaster = daSales.GetMasterDetail(MasterCode)
            ' This assigns a reference, so dtTempMaster and dtMaster point to the same table.
            dtTempMaster = dtMaster
            lblCategory.Text = dtMaster.Rows(0)("Category")
            txtMasterCode.Text = dtMaster.Rows(0)("MasterCode").ToString
            cboCustomer.EditValue = dtMaster.Rows(0)("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0)("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0)("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0)("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0)("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0)("NetAmount").ToString
            cboPaymentMethod.Text = dtMaster.Rows(0)("PaymentMethod").ToString
            txtChequeNo.Text = dtMaster.Rows(0)("ChequeNo").ToString
            txtReceivedAmount.Text = dtMaster.Rows(0)("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0)("PaymentInfo").ToString
            chkUseCredit.EditValue = dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0)("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0)("CourierCompany").ToString
            txtRemark1.Text = dtMaster.Rows(0)("Remark1").ToString
            txtRemark2.Text = dtMaster.Rows(0)("Remark2").ToString
            txtRemark3.Text = dtMaster.Rows(0)("Remark3").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the same header controls as LoadDetail, but for a code passed in. It leaves
    ''' lblCategory, txtMasterCode and txtRemark3 unchanged.
    ''' </summary>
    Private Sub LoadDetailByMasterCode(ByVal _MasterCode As String)
        Try
            dtMaster = daSales.GetMasterDetail(_MasterCode)
            dtTempMaster = dtMaster
            cboCustomer.EditValue = dtMaster.Rows(0)("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0)("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0)("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0)("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0)("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0)("NetAmount").ToString
            cboPaymentMethod.Text = dtMaster.Rows(0)("PaymentMethod").ToString
            txtChequeNo.Text = dtMaster.Rows(0)("ChequeNo").ToString
            txtReceivedAmount.Text = dtMaster.Rows(0)("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0)("PaymentInfo").ToString
            chkUseCredit.EditValue = dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0)("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0)("CourierCompany").ToString
            txtRemark1.Text = dtMaster.Rows(0)("Remark1").ToString
            txtRemark2.Text = dtMaster.Rows(0)("Remark2").ToString

            ' This runs after the OrderNo assignment above, so txtOrderNo ends up holding the
            ' master code.
            txtOrderNo.Text = dtMaster.Rows(0)("MasterCode").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Negative row handles are skipped, so only data rows get a number. Handle 0 shows as "1".
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

    Private Sub cboCategory_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue = Nothing Then Exit Sub

        ' When the category value is 1, the queries have no Category filter, so items from every
        ' category are listed. The option setting decides whether items with no stock balance are
        ' hidden.
        If cboCategory.EditValue = 1 Then
            If moOptionSetting.OS_HideZeroBalanceItem Then
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        Else
            If moOptionSetting.OS_HideZeroBalanceItem Then
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        End If

        Dim dt As New DataTable
        Dim da As New clsItem
        ' Brands for the chosen category come back as rows with an ItemBrand column, and each of
        ' the first eight rows becomes one link below cboItem.
        dt = da.GetItemBrand(cboCategory.EditValue)

        Dim LeftLoc As Integer

        ' RemoveBrandLinks is called before the empty check, so it runs even when the new category
        ' has no brands.
        RemoveBrandLinks(Me)

        If dt.Rows.Count = 0 Then Exit Sub

        If dt.Rows.Count > 0 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand01"
            newlink.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(0).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            ' LeftLoc adds up the width taken so far. If the first link is 40 wide, the second
            ' starts at cboItem.X + 40 + Gap. If that one is 50 wide, LeftLoc becomes 90 + Gap,
            ' and the third starts at cboItem.X + 90 + 2 × Gap.
            LeftLoc += newlink.Width
        End If

        ' Each later block repeats the first with the next row index, a numbered name and one more
        ' Gap of spacing. Brand rows past the eighth get no link.
        If dt.Rows.Count > 1 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand02"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(1).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If

        If dt.Rows.Count > 2 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand03"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(2).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If

        If dt.Rows.Count > 3 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand04"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(3).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If

        If dt.Rows.Count > 4 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand05"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(4).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If

        If dt.Rows.Count > 5 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand06"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(5).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If

        If dt.Rows.Count > 6 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand07"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(6).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If

        If dt.Rows.Count > 7 Then
            Dim newlink As New LinkLabel
            newlink.Name = "lnkBrand08"
            newlink.Location = New Point(cboItem.Location.X + LeftLoc + Gap, cboItem.Location.Y + 25)
            newlink.Text = dt.Rows(7).Item("ItemBrand").ToString
            newlink.AutoSize = True
            Me.Controls.Add(newlink)
            AddHandler newlink.Click, AddressOf Link_Click
            LeftLoc += newlink.Width + Gap
        End If
    End Sub

    ''' <summary>
    ''' Reloads cboItem with only the items of the clicked brand in the current category, using the
    ''' link text as the brand name.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lnk As LinkLabel = sender
        Dim strBrand As String = lnk.Text()

        If moOptionSetting.OS_HideZeroBalanceItem Then
            ' Single quotes in the brand are doubled so the name stays one SQL string literal. The
            ' filter also keeps Category, so with category 1 only items stored under category 1
            ' match.
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & CInt(cboCategory.EditValue) & " AND ItemBrand = '" & strBrand.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        Else
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & CInt(cboCategory.EditValue) & " AND ItemBrand = '" & strBrand.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        End If
    End Sub

    ''' <summary>
    ''' Fills the entry fields for the chosen item from the first row of its item record. Setting
    ''' the unit price, discount and quantity each fires txtUnitPrice_EditValueChanged, so the
    ''' subtotal is recalculated as they change.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue = Nothing Then Exit Sub

        Dim _dt As New DataTable
        _dt = daItem.GetItemDetail(cboItem.EditValue)
        txtUnitPrice.Text = _dt.Rows(0)("UnitPrice").ToString

        ' AndAlso stops at the first false test, so the comparison with 0 only runs on numeric
        ' text.
        If txtDiscountRate.Text <> "" AndAlso IsNumeric(txtDiscountRate.Text) AndAlso txtDiscountRate.Text <> 0 Then
            ' The discount is a percentage of the unit price, rounded to 2 places. For example, a
            ' price of 120 at rate 15 gives 18.
            txtDiscount.Text = Math.Round((txtUnitPrice.Text * (txtDiscountRate.Text / 100)), 2)
        Else
            txtDiscount.Text = 0
        End If

        txtQty.Text = 1
        txtLastSellingPrice.Text = _dt.Rows(0)("LastSellingPrice").ToString
        txtUnitCost.Text = _dt.Rows(0)("UnitCost").ToString
        txtBalance.Text = _dt.Rows(0)("BalanceQty").ToString
        txtCode.Text = _dt.Rows(0)("ItemCode").ToString
        lblItemBrand.Text = _dt.Rows(0)("ItemBrand").ToString
        ' A null NoStockControl value is shown as 0 in the check box.
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(_dt.Rows(0)("NoStockControl")), 0, _dt.Rows(0)("NoStockControl"))
        txtRemarks.Text = _dt.Rows(0)("Remarks").ToString
        ' A missing or unreadable picture clears PictureEdit1.
        Try
            ' A DBNull picture cannot be cast to a byte array, so it ends in the Catch below, just
            ' like bytes that do not form an image.
            Dim img() As Byte = _dt.Rows(0)("Picture")
            Dim ms As New System.IO.MemoryStream(img)
            PictureEdit1.Image = Image.FromStream(ms)
        Catch ex As Exception
            PictureEdit1.Image = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Price, discount and quantity edits share this handler, so any of the three keeps the line
    ''' subtotal current.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        CalculateSubTotal()
    End Sub

    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        txtBarcode.Focus()
    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub
End Class
