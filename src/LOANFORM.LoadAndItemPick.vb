' Sets up the sales entry form and fills its item-picking controls, depending on the Action mode:
' "ADD" starts an empty record, "EDIT" reloads a saved one, and "PASS" builds lines from the rows
' in dtOrder. The shared tables dtDetail, dtMaster, dtTempDetail and dtTempMaster carry the record
' between these methods, and dtDetail is bound to GridControl1 in the "EDIT" and "PASS" modes.
' Picking an item works as a chain: choosing a category reloads cboItem and rebuilds up to eight
' brand links, a brand link narrows cboItem, and choosing an item fills the price, discount,
' quantity, stock fields and picture. Changes to price, discount or quantity then go to
' CalculateSubTotal.
Partial Public Class LOANFORM
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub LOANFORM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadLayout(GridControl1, Filename)
        cboDate.DateTime = Now
        ' Gives the row indicator enough width for the 1-based row numbers drawn in
        ' GridView1_CustomDrawRowIndicator.
        GridView1.IndicatorWidth = 30
        ' The lookups are filled before any EditValue is assigned below, so the assigned IDs have
        ' entries to match.
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
        cboDate.DateTime = Now
        ' Default sales person; in "ADD" mode this is replaced by the value looked up from the
        ' current user.
        cboSalesPerson.EditValue = 1
        lblCredit.Text = 0

        ' Only the two staff levels lose btnShowMore; "ADMIN" and any other level leave the button
        ' in its designer state.
        Select Case CurrUserLevel
            Case "ADMIN"
            Case "FIRST LEVEL STAFF"
                btnShowMore.Enabled = False
            Case "SECOND LEVEL STAFF"
                btnShowMore.Enabled = False
        End Select

        If Action = "ADD" Then
            ' A new record loads the detail table with key -1. Its ID column counts up from 1, so
            ' rows added later get IDs 1, 2, 3 and so on.
            dtDetail = daSales.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"
            ' New sales default to the customer whose ID daSales.GetCashID returns.
            cboCustomer.EditValue = daSales.GetCashID
            Dim SalesPersonID As Integer
            SalesPersonID = daSales.GetSalesPersonIDByUserID()
            ' A result of 0 means no sales person is linked to the user, so the default ID 1 is
            ' kept.
            If SalesPersonID = 0 Then
                cboSalesPerson.EditValue = 1
            Else
                cboSalesPerson.EditValue = SalesPersonID
            End If

        ElseIf Action = "EDIT" Then
            ' Fills the header controls from the master row first, then loads the detail lines for
            ' the same MasterCode.
            LoadDetail()
            dtDetail = daSales.GetTTDetail(MasterCode)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            ' Copy makes a separate table, so dtTempDetail keeps the lines as they were loaded
            ' while the user edits dtDetail through the grid.
            dtTempDetail = dtDetail.Copy
            GridControl1.DataSource = dtDetail
            btnPrint.Enabled = True
            ' A cancelled record can still be viewed and printed, but not saved.
            If Cancelled = 1 Then
                btnSave.Enabled = False
            End If

        ElseIf Action = "PASS" Then
            LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
            dtDetail = daSales.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"
            ' The customer comes from the MemberCardNo of the first dtPax row, so dtPax must hold
            ' at least one row here.
            cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0)("MemberCardNo").ToString)
            ' Each order row becomes one detail line. Rows(n) addresses the row just added, which
            ' holds only because dtDetail starts with no rows. SeqNo is 1-based: order row 0 gets
            ' SeqNo 1.
            For n As Integer = 0 To dtOrder.Rows.Count - 1
                dtDetail.Rows.Add()
                dtDetail.Rows(n)("SeqNo") = n + 1
                dtDetail.Rows(n)("ItemID") = dtOrder.Rows(n)("ItemID")
                dtDetail.Rows(n)("ItemCode") = dtOrder.Rows(n)("ItemCode")
                dtDetail.Rows(n)("ItemName") = dtOrder.Rows(n)("ItemName")
                dtDetail.Rows(n)("ItemDesc") = dtOrder.Rows(n)("ItemDesc")
                dtDetail.Rows(n)("ItemCategory") = dtOrder.Rows(n)("ItemCategoryName")
                dtDetail.Rows(n)("ItemCategoryID") = dtOrder.Rows(n)("ItemCategoryID")
                ' Fields that the order does not carry get fixed defaults: no serial number,
                ' "Units", and zero discount, points, commission, profit and warranty.
                dtDetail.Rows(n)("ItemSerialNo") = ""
                dtDetail.Rows(n)("UnitPrice") = dtOrder.Rows(n)("UnitPrice")
                dtDetail.Rows(n)("Quantity") = dtOrder.Rows(n)("ItemQty")
                dtDetail.Rows(n)("UOM") = "Units"
                dtDetail.Rows(n)("Discount") = 0
                dtDetail.Rows(n)("SubTotal") = dtOrder.Rows(n)("SubTotal")
                dtDetail.Rows(n)("Point") = 0
                dtDetail.Rows(n)("Commision") = 0
                dtDetail.Rows(n)("Profit") = 0
                dtDetail.Rows(n)("WarrantyMonth") = 0
            Next
            GridControl1.DataSource = dtDetail
            ' Read after binding, so the net total is the grid's summary value over the copied
            ' SubTotal lines.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        End If
    End Sub

    Private Sub LoadDetail()
        Try
            ' Every field is read from row 0. If the lookup returns no row or a conversion fails,
            ' the message box shows the error and the fields after the failing one keep their old
            ' values.
            dtMaster = daSales.GetMasterDetail(MasterCode)
            ' This assigns a reference, so dtTempMaster and dtMaster are the same table, not a
            ' snapshot.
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
            ' The raw column value is assigned rather than its string, so a DBNull reaches the
            ' check editors as it is.
            chkUseCredit.EditValue = dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0)("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0)("CourierCompany").ToString
            txtRemark1.Text = dtMaster.Rows(0)("Remark1").ToString
            txtRemark2.Text = dtMaster.Rows(0)("Remark2").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the same master fields as LoadDetail, but for the code passed in. It leaves
    ''' lblCategory and txtMasterCode unchanged.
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
            ' Overwrites the OrderNo set a few lines above with the loaded record's MasterCode.
            txtOrderNo.Text = dtMaster.Rows(0)("MasterCode").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Negative row handles are skipped, so only data rows get a number; handle 0 shows "1".
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

    Private Sub cboCategory_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        ' An empty category leaves cboItem and the brand links as they were.
        If cboCategory.EditValue = Nothing Then Exit Sub
        ' Category ID 1 lists active items of every category; any other ID adds a Category filter.
        ' When OS_HideZeroBalanceItem is set, each query also drops items with BalanceQty of 0 or
        ' less.
        If cboCategory.EditValue = 1 Then
            If OS_HideZeroBalanceItem = True Then
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        Else
            If OS_HideZeroBalanceItem = True Then
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        End If

        Dim dt As New DataTable
        Dim dbo As New clsItem
        dt = dbo.GetItemBrand(cboCategory.EditValue)
        ' Old brand links are removed before the empty check, so a category without brands shows
        ' no links from the previous one.
        RemoveBrandLinks(Me)
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Links run left to right, 25 pixels below cboItem. Width is read after Controls.Add with
        ' AutoSize on, so it fits the text. Example with widths 40 and 30 and a Gap of 5: link 2
        ' starts at X+45, the total becomes 75, and link 3 starts at X+80, leaving a 5-pixel gap
        ' after link 2 ends.
        Dim TotalLinkWidth As Integer
        If dt.Rows.Count > 0 Then
            Dim lnkBrand01 As New System.Windows.Forms.LinkLabel
            lnkBrand01.Name = "lnkBrand01"
            lnkBrand01.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
            lnkBrand01.Text = dt.Rows(0)("ItemBrand").ToString
            lnkBrand01.AutoSize = True
            Me.Controls.Add(lnkBrand01)
            AddHandler lnkBrand01.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand01.Width
        End If

        ' Each later link uses the same step. Only the first eight brand rows get a link; rows
        ' beyond index 7 are not shown.
        If dt.Rows.Count > 1 Then
            Dim lnkBrand02 As New System.Windows.Forms.LinkLabel
            lnkBrand02.Name = "lnkBrand02"
            lnkBrand02.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand02.Text = dt.Rows(1)("ItemBrand").ToString
            lnkBrand02.AutoSize = True
            Me.Controls.Add(lnkBrand02)
            AddHandler lnkBrand02.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand02.Width + Gap
        End If

        If dt.Rows.Count > 2 Then
            Dim lnkBrand03 As New System.Windows.Forms.LinkLabel
            lnkBrand03.Name = "lnkBrand03"
            lnkBrand03.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand03.Text = dt.Rows(2)("ItemBrand").ToString
            lnkBrand03.AutoSize = True
            Me.Controls.Add(lnkBrand03)
            AddHandler lnkBrand03.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand03.Width + Gap
        End If

        If dt.Rows.Count > 3 Then
            Dim lnkBrand04 As New System.Windows.Forms.LinkLabel
            lnkBrand04.Name = "lnkBrand04"
            lnkBrand04.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand04.Text = dt.Rows(3)("ItemBrand").ToString
            lnkBrand04.AutoSize = True
            Me.Controls.Add(lnkBrand04)
            AddHandler lnkBrand04.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand04.Width + Gap
        End If

        If dt.Rows.Count > 4 Then
            Dim lnkBrand05 As New System.Windows.Forms.LinkLabel
            lnkBrand05.Name = "lnkBrand05"
            lnkBrand05.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand05.Text = dt.Rows(4)("ItemBrand").ToString
            lnkBrand05.AutoSize = True
            Me.Controls.Add(lnkBrand05)
            AddHandler lnkBrand05.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand05.Width + Gap
        End If

        If dt.Rows.Count > 5 Then
            Dim lnkBrand06 As New System.Windows.Forms.LinkLabel
            lnkBrand06.Name = "lnkBrand06"
            lnkBrand06.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand06.Text = dt.Rows(5)("ItemBrand").ToString
            lnkBrand06.AutoSize = True
            Me.Controls.Add(lnkBrand06)
            AddHandler lnkBrand06.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand06.Width + Gap
        End If

        If dt.Rows.Count > 6 Then
            Dim lnkBrand07 As New System.Windows.Forms.LinkLabel
            lnkBrand07.Name = "lnkBrand07"
            lnkBrand07.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand07.Text = dt.Rows(6)("ItemBrand").ToString
            lnkBrand07.AutoSize = True
            Me.Controls.Add(lnkBrand07)
            AddHandler lnkBrand07.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand07.Width + Gap
        End If

        If dt.Rows.Count > 7 Then
            Dim lnkBrand08 As New System.Windows.Forms.LinkLabel
            lnkBrand08.Name = "lnkBrand08"
            lnkBrand08.Location = New Point(cboItem.Location.X + TotalLinkWidth + Gap, cboItem.Location.Y + 25)
            lnkBrand08.Text = dt.Rows(7)("ItemBrand").ToString
            lnkBrand08.AutoSize = True
            Me.Controls.Add(lnkBrand08)
            AddHandler lnkBrand08.Click, AddressOf Link_Click
            TotalLinkWidth += lnkBrand08.Width + Gap
        End If
    End Sub

    ''' <summary>
    ''' Shared click handler for every brand link. The link's own text is the brand to filter on.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Links As System.Windows.Forms.LinkLabel
        Dim ItemBrand As String
        Links = CType(sender, System.Windows.Forms.LinkLabel)
        ' Doubling apostrophes keeps a brand such as O'Neil inside the quoted SQL literal.
        ItemBrand = Links.Text.Replace("'", "''")

        ' Unlike the category handler, category 1 is filtered by Category here as well. There is
        ' no ORDER BY, so the item order is whatever the database returns.
        If OS_HideZeroBalanceItem = True Then
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & ItemBrand & "'", "ID", "ItemName", "Item", cboItem)
        Else
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & ItemBrand & "'", "ID", "ItemName", "Item", cboItem)
        End If
    End Sub

    Private Sub cboItem_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue = Nothing Then Exit Sub
        Dim dt As New DataTable
        ' Item details are read from row 0, so the item ID must return at least one row.
        dt = daItem.GetItemDetail(cboItem.EditValue)

        txtUnitPrice.Text = dt.Rows(0)("UnitPrice").ToString
        ' The discount is the unit price times the rate percent, rounded to 2 places: a price of
        ' 25.50 at a rate of 10 gives 2.55. An empty, non-numeric or zero rate gives a discount of
        ' 0.
        If txtDiscountRate.Text <> "" AndAlso IsNumeric(txtDiscountRate.Text) AndAlso txtDiscountRate.Text <> 0 Then
            txtDiscount.Text = Math.Round(txtUnitPrice.Text * (txtDiscountRate.Text / 100), 2)
        Else
            txtDiscount.Text = 0
        End If
        ' Each newly picked item starts with a quantity of 1. This change, like the price and
        ' discount above, fires CalculateSubTotal through txtUnitPrice_EditValueChanged.
        txtQty.Text = 1
        txtLastSellingPrice.Text = dt.Rows(0)("LastSellingPrice").ToString
        txtUnitCost.Text = dt.Rows(0)("UnitCost").ToString
        txtBalance.Text = dt.Rows(0)("BalanceQty").ToString
        txtCode.Text = dt.Rows(0)("ItemCode").ToString
        lblItemBrand.Text = dt.Rows(0)("ItemBrand").ToString
        ' A null NoStockControl is treated as 0.
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dt.Rows(0)("NoStockControl")), 0, dt.Rows(0)("NoStockControl"))
        txtRemarks.Text = dt.Rows(0)("Remarks").ToString
        ' If the picture is missing or cannot be read, the picture is cleared.
        Try
            Dim b() As Byte = CType(dt.Rows(0).Item("Picture"), Byte())
            Dim ms As New System.IO.MemoryStream(b)
            PictureEdit1.Image = System.Drawing.Image.FromStream(ms)
        Catch ex As Exception
            PictureEdit1.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves price, discount and quantity, so a change to any of the three recomputes
    ''' the subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        CalculateSubTotal()
    End Sub

    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        ' Moves input focus to the barcode box for scanner entry.
        txtBarcode.Focus()
    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub

End Class
