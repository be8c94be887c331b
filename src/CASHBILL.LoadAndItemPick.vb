' Sets up the cash-bill form and drives item picking before items go onto the bill. The Load
' handler fills the customer, category and sales-person lookups, applies defaults and per-level
' button access, then branches on Action. "ADD" starts a new bill, "EDIT" reads the saved master,
' detail and payment, and "PASS" builds detail rows from dtOrder for the member found through
' dtPax. Picking a category refills cboItem and rebuilds up to eight brand links, whose clicks
' narrow cboItem further. Picking an item fills the price, cost, stock and picture fields, and any
' price, discount or quantity edit ends in CalculateSubTotal. Function keys F3 to F7 run the
' matching button handlers.
Partial Public Class CASHBILL
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Maps F3 to F7 onto the form's button handlers so each shortcut behaves exactly like a click;
    ''' the KeyEventArgs is passed on as the handlers' EventArgs, and other keys do nothing.
    ''' </summary>
    Private Sub CASHBILL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.F3
                btnF3_Click(sender, e)
            Case Is = Keys.F4
                btnF4_Click(sender, e)
            Case Is = Keys.F5
                btnSearchItem_Click(sender, e)
            Case Is = Keys.F6
                btnBarcodeWithSerialNo_Click(sender, e)
            Case Is = Keys.F7
                btnNewCashBill_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Lookups are loaded before any EditValue is set, because the customer, category and
    ''' sales-person editors need their lists first. Mode-specific work then runs for "ADD", "EDIT"
    ''' or "PASS"; any other Action value leaves only these shared defaults.
    ''' </summary>
    Private Sub CASHBILL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadLayout(GridControl1, Filename)
        Me.cboDate.DateTime = Now

        GridView1.IndicatorWidth = 30

        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", Me.cboCustomer)
        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", Me.cboCategory)
        LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", Me.cboSalesPerson)

        cboDate.DateTime = Now
        ' Default sales person 1 stays in force for "EDIT" only if the saved master does not
        ' override it; "ADD" replaces it below.
        cboSalesPerson.EditValue = 1

        Me.lblCredit.Text = 0

        ' Every level listed except ADMIN disables btnShowMore; a level not listed here keeps the
        ' button's designed state.
        Select Case CurrUserLevel
            Case Is = "ADMIN"

            Case Is = "FIRST LEVEL STAFF"
                Me.btnShowMore.Enabled = False
            Case Is = "SECOND LEVEL STAFF"
                Me.btnShowMore.Enabled = False
            Case Is = "FIRST LEVEL (OOS)"
                Me.btnShowMore.Enabled = False
            Case Is = "SECOND LEVEL (OOS)"
                Me.btnShowMore.Enabled = False
        End Select

        If Action = "ADD" Then

            ' The detail table is requested with key -1, while "EDIT" passes the real MasterCode.
            Me.dtDetail = daSales.GetTTDetail(-1)

            ' With AutoIncrement seeded at 1 and the default step of 1, rows added later get IDs
            ' 1, 2, 3 and so on, without the caller filling ID.
            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1

            Me.txtMasterCode.Text = "<<New Code>>"
            Me.cboCustomer.EditValue = daSales.GetCashID()

            Dim intSalesPersonID As Integer
            ' A result of 0 means no sales person matched, so the default ID 1 is kept instead of
            ' an empty selection.
            intSalesPersonID = daSales.GetSalesPersonIDByUserID()
            If intSalesPersonID = 0 Then
                cboSalesPerson.EditValue = 1
            Else
                cboSalesPerson.EditValue = intSalesPersonID
            End If
        ElseIf Action = "EDIT" Then

            ' LoadDetail must run first: it fills txtMasterCode, which the payment lookup below
            ' uses as the bill number.
            LoadDetail()

            Me.dtDetail = daSales.GetTTDetail(MasterCode)
            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1

            ' Copy duplicates both the schema and the rows, so this snapshot does not change as
            ' the user edits dtDetail through the grid.
            Me.dtTempDetail = Me.dtDetail.Copy

            Me.GridControl1.DataSource = dtDetail
            btnPrint.Enabled = True

            ' A cancelled bill can still be viewed and printed, but the Save button is turned off.
            If Cancelled = 1 Then
                btnSave.Enabled = False
            End If

            Dim daPayment As New clsPayment
            Dim strPaymentInfo As New DataTable
            ' Only the first payment row is shown; if the bill has no payment record, the payment
            ' fields keep their designed values.
            strPaymentInfo = daPayment.GetPaymentRecordByBillNo(txtMasterCode.Text)

            If strPaymentInfo.Rows.Count > 0 Then
                cboPaymentMethod.Text = strPaymentInfo.Rows(0).Item("PaymentMethod").ToString
                txtPaymentInfo.Text = strPaymentInfo.Rows(0).Item("BankName").ToString
                txtChequeNo.Text = strPaymentInfo.Rows(0).Item("ChequeNo").ToString
                txtReceivedAmount.Text = strPaymentInfo.Rows(0).Item("Amount").ToString
            End If
        ElseIf Action = "PASS" Then

            ' The customer list is reloaded before EditValue is set, so the member's ID resolves
            ' against a fresh list.
            LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", Me.cboCustomer)

            Me.dtDetail = daSales.GetTTDetail(-1)

            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1

            Me.txtMasterCode.Text = "<<New Code>>"
            ' dtPax must hold at least one row, or Rows(0) throws; the member card number on that
            ' row picks the customer.
            Me.cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0).Item("MemberCardNo").ToString)

            ' Rows(i) addresses the row just added only while dtDetail held no rows before the
            ' loop. SeqNo is 1-based: the third order row gets SeqNo 3. GST fields are zeroed and
            ' SubTotalIncGST equals SubTotal, and ItemCategoryName from the order maps to
            ' ItemCategory here.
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
                dtDetail.Rows(i).Item("GSTAmount") = 0
                dtDetail.Rows(i).Item("GSTCode") = ""
                dtDetail.Rows(i).Item("SubTotalIncGST") = dtOrder.Rows(i).Item("SubTotal")
            Next

            Me.GridControl1.DataSource = Me.dtDetail

            ' The grid summary is read only after the table is bound, because before binding there
            ' is no value to sum.
            Me.lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)

        End If
    End Sub
    ''' <summary>
    ''' Reads only the first master row into the header controls. If no row comes back, or a value
    ''' will not convert, the exception is shown in a message box and the remaining fields keep what
    ''' they had; Load then carries on.
    ''' </summary>
    Private Sub LoadDetail()
        Try
            Me.dtMaster = daSales.GetMasterDetail(Me.MasterCode)
            ' This assigns the same DataTable reference, not a copy, so dtTempMaster always shows
            ' the same rows as dtMaster.
            Me.dtTempMaster = Me.dtMaster

            Me.lblCategory.Text = dtMaster.Rows(0).Item("Category")
            Me.txtMasterCode.Text = dtMaster.Rows(0).Item("MasterCode").ToString
            Me.cboCustomer.EditValue = dtMaster.Rows(0).Item("CustomerID")
            Me.cboDate.DateTime = dtMaster.Rows(0).Item("TTDate")
            Me.cboSalesPerson.EditValue = dtMaster.Rows(0).Item("SalesPerson")
            Me.txtDeposit.Text = dtMaster.Rows(0).Item("Deposit").ToString
            Me.txtMemberUseCredit.Text = dtMaster.Rows(0).Item("UsedCreditAmount").ToString
            Me.lblNetTotal2.Text = dtMaster.Rows(0).Item("NetAmount").ToString
            Me.chkUseCredit.EditValue = dtMaster.Rows(0).Item("UseCreditYeNo")
            Me.chkOfficeUse.EditValue = dtMaster.Rows(0).Item("OfficeUse")
            Me.txtOrderNo.Text = dtMaster.Rows(0).Item("OrderNo").ToString
            Me.txtCourierNo.Text = dtMaster.Rows(0).Item("CourierNo").ToString
            Me.cboCourierCompany.Text = dtMaster.Rows(0).Item("CourierCompany").ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Numbers rows from 1 in the row indicator: handle 0 shows "1". Negative handles, such as
    ''' group rows or the new-item row, keep their default text. The width of 30 set in Load leaves
    ''' room for the digits.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
    End Sub
    ''' <summary>
    ''' Refills cboItem for the chosen category and then rebuilds the brand links under it. Category
    ''' 1 lists items from every category, while any other ID filters on Category. When
    ''' OS_HideZeroBalanceItem is set, items with BalanceQty of 0 or less are left out.
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If Me.cboCategory.EditValue = Nothing Then Exit Sub

        If cboCategory.EditValue = 1 Then
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", Me.cboItem)
            Else
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", Me.cboItem)
            End If
        Else
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & Me.cboCategory.EditValue & " ORDER BY ItemName", "ID", "ItemName", "Item", Me.cboItem)
            Else
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & Me.cboCategory.EditValue & " ORDER BY ItemName", "ID", "ItemName", "Item", Me.cboItem)
            End If
        End If

        Dim dtBrand As New DataTable
        Dim daItem As New clsItem
        Dim intGap As Integer
        ' The brand query uses the category ID as it is, including 1, even though the item list
        ' above ignores category for that ID.
        dtBrand = daItem.GetItemBrand(Me.cboCategory.EditValue)

        ' Old links are removed before the row count is checked, so switching to a category with
        ' fewer brands never leaves stale links behind.
        RemoveBrandLinks(Me)

        ' A category with no brands returns here, after the previous category's links are gone.
        If dtBrand.Rows.Count = 0 Then Exit Sub

        If dtBrand.Rows.Count > 0 Then
            Dim lnkBrand01 As New LinkLabel
            lnkBrand01.Name = "lnkBrand01"
            ' Links sit in one row 25 pixels below cboItem. The first link starts at cboItem's X,
            ' and each later one starts at X + intGap + Gap, where intGap is the sum of earlier
            ' widths plus the gaps between them. With widths 40 and 50 and Gap 10, link two sits
            ' at X+50 and link three at X+110.
            lnkBrand01.Location = New Point(Me.cboItem.Location.X, Me.cboItem.Location.Y + 25)
            lnkBrand01.Text = dtBrand.Rows(0).Item("ItemBrand").ToString
            lnkBrand01.AutoSize = True
            Me.Controls.Add(lnkBrand01)

            AddHandler lnkBrand01.Click, AddressOf Link_Click
            ' Width is read after AutoSize and Controls.Add, so it reflects the brand text's
            ' rendered size, and the next link is placed from it.
            intGap += lnkBrand01.Width
        End If

        If dtBrand.Rows.Count > 1 Then
            Dim lnkBrand02 As New LinkLabel
            lnkBrand02.Name = "lnkBrand02"
            lnkBrand02.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand02.Text = dtBrand.Rows(1).Item("ItemBrand").ToString
            lnkBrand02.AutoSize = True
            Me.Controls.Add(lnkBrand02)

            AddHandler lnkBrand02.Click, AddressOf Link_Click
            intGap += lnkBrand02.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 2 Then
            Dim lnkBrand03 As New LinkLabel
            lnkBrand03.Name = "lnkBrand03"
            lnkBrand03.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand03.Text = dtBrand.Rows(2).Item("ItemBrand").ToString
            lnkBrand03.AutoSize = True
            Me.Controls.Add(lnkBrand03)

            AddHandler lnkBrand03.Click, AddressOf Link_Click
            intGap += lnkBrand03.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 3 Then
            Dim lnkBrand04 As New LinkLabel
            lnkBrand04.Name = "lnkBrand04"
            lnkBrand04.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand04.Text = dtBrand.Rows(3).Item("ItemBrand").ToString
            lnkBrand04.AutoSize = True
            Me.Controls.Add(lnkBrand04)

            AddHandler lnkBrand04.Click, AddressOf Link_Click
            intGap += lnkBrand04.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 4 Then
            Dim lnkBrand05 As New LinkLabel
            lnkBrand05.Name = "lnkBrand05"
            lnkBrand05.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand05.Text = dtBrand.Rows(4).Item("ItemBrand").ToString
            lnkBrand05.AutoSize = True
            Me.Controls.Add(lnkBrand05)

            AddHandler lnkBrand05.Click, AddressOf Link_Click
            intGap += lnkBrand05.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 5 Then
            Dim lnkBrand06 As New LinkLabel
            lnkBrand06.Name = "lnkBrand06"
            lnkBrand06.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand06.Text = dtBrand.Rows(5).Item("ItemBrand").ToString
            lnkBrand06.AutoSize = True
            Me.Controls.Add(lnkBrand06)

            AddHandler lnkBrand06.Click, AddressOf Link_Click
            intGap += lnkBrand06.Width + Me.Gap
        End If

        ' Brand rows beyond the eighth get no link.
        If dtBrand.Rows.Count > 6 Then
            Dim lnkBrand07 As New LinkLabel
            lnkBrand07.Name = "lnkBrand07"
            lnkBrand07.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand07.Text = dtBrand.Rows(6).Item("ItemBrand").ToString
            lnkBrand07.AutoSize = True
            Me.Controls.Add(lnkBrand07)

            AddHandler lnkBrand07.Click, AddressOf Link_Click
            intGap += lnkBrand07.Width + Me.Gap
        End If

        If dtBrand.Rows.Count > 7 Then
            Dim lnkBrand08 As New LinkLabel
            lnkBrand08.Name = "lnkBrand08"
            lnkBrand08.Location = New Point(Me.cboItem.Location.X + intGap + Me.Gap, Me.cboItem.Location.Y + 25)
            lnkBrand08.Text = dtBrand.Rows(7).Item("ItemBrand").ToString
            lnkBrand08.AutoSize = True
            Me.Controls.Add(lnkBrand08)

            AddHandler lnkBrand08.Click, AddressOf Link_Click
            intGap += lnkBrand08.Width + Me.Gap
        End If
    End Sub
    ''' <summary>
    ''' Shared by every brand link: it narrows cboItem to the current category and the clicked
    ''' link's brand text. Unlike the category handler, this filter always includes Category, even
    ''' when it is 1. It obeys the same zero-balance option.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lnk As LinkLabel = CType(sender, LinkLabel)
        Dim strBrand As String
        ' Doubling single quotes keeps a brand such as O'Neil inside the N'...' literal instead of
        ' ending it early.
        strBrand = lnk.Text.Replace("'", "''")

        If moOptionSetting.OS_HideZeroBalanceItem = True Then
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & Me.cboCategory.EditValue & " AND ItemBrand = N'" & strBrand & "'", "ID", "ItemName", "Item", Me.cboItem)
        Else
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & Me.cboCategory.EditValue & " AND ItemBrand = N'" & strBrand & "'", "ID", "ItemName", "Item", Me.cboItem)
        End If
    End Sub
    ''' <summary>
    ''' Fills the entry fields from the item's first detail row. Setting the price, discount and
    ''' quantity each raises the shared EditValueChanged handler, so CalculateSubTotal runs once per
    ''' change.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If Me.cboItem.EditValue = Nothing Then Exit Sub

        Dim dtItemDetail As New DataTable
        dtItemDetail = daItem.GetItemDetail(Me.cboItem.EditValue)

        txtUnitPrice.Text = dtItemDetail.Rows(0).Item("UnitPrice").ToString

        ' The discount is a rate applied to the unit price and rounded to 2 places: price 25 with
        ' rate 10 gives 2.5. A rate that is blank, not numeric or zero gives a discount of 0.
        If IsNumeric(txtDiscountRate.Text) AndAlso Not CDbl(txtDiscountRate.Text) = 0 Then
            txtDiscount.Text = Math.Round(CDbl(txtUnitPrice.Text * (txtDiscountRate.Text / 100)), 2)
        Else
            txtDiscount.Text = 0
        End If
        ' Each new item pick resets the quantity to 1, whatever was typed before.
        txtQty.Text = 1

        txtLastSellingPrice.Text = dtItemDetail.Rows(0).Item("LastSellingPrice").ToString
        txtUnitCost.Text = dtItemDetail.Rows(0).Item("UnitCost").ToString
        txtBalance.Text = dtItemDetail.Rows(0).Item("BalanceQty").ToString
        txtCode.Text = dtItemDetail.Rows(0).Item("ItemCode").ToString
        lblItemBrand.Text = dtItemDetail.Rows(0).Item("ItemBrand").ToString
        ' A DBNull NoStockControl is shown as 0 rather than left empty in the checkbox.
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dtItemDetail.Rows(0).Item("NoStockControl")), 0, dtItemDetail.Rows(0).Item("NoStockControl"))
        txtRemarks.Text = dtItemDetail.Rows(0).Item("Remarks").ToString
        txtGSTType.Text = dtItemDetail.Rows(0).Item("SupplyGSTCode").ToString

        Dim bytes() As Byte
        Dim mstream As System.IO.MemoryStream

        ' If the picture is DBNull or not a readable image, the exception is swallowed and the
        ' picture is cleared.
        Try
            bytes = CType(dtItemDetail.Rows(0).Item("Picture"), Byte())
            mstream = New System.IO.MemoryStream(bytes)
            PictureEdit1.Image = Image.FromStream(mstream)
        Catch ex As Exception
            PictureEdit1.Image = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves the price, discount and quantity editors, so a change in any of them
    ''' recalculates the subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        CalculateSubTotal()
    End Sub
    ''' <summary>
    ''' Moves the cursor to the barcode box so the next entry can be scanned or typed there.
    ''' </summary>
    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        txtBarcode.Focus()
    End Sub
    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub
End Class
