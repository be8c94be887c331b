' Saves a sales invoice, prints it, and fills the item and customer entry fields from several
' lookup buttons. On save, the header is written first and then each detail row, with each
' successful write followed by its effects on member points and credit, item stock, item serial
' numbers and any transferred documents. Editing first reverses those effects using the rows held
' in dtTempMaster and dtTempDetail, then applies them again from dtDetail. The lookup dialogs pass
' their results back through moSALES fields, which the handlers here reset after reading. Printing
' reloads the master by txtMasterCode, so a saved invoice code must be in that box first.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class INVOICE
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        ' The form-level validator and DataValidate must both pass before any value is read or
        ' written, so a failed check leaves the database untouched.
        If DxValidationProvider1.Validate = False Then
            Exit Sub
        End If
        If DataValidate() = False Then
            Exit Sub
        End If


        Dim decCostPrice As Decimal
        Dim strItemDesc As String
        Dim intCustomerID As Integer
        Dim intUseCredit As Integer
        Dim decUsedCredit As Decimal
        Dim decTotalAmount As Decimal
        Dim decDiscount As Decimal
        Dim decNetTotal As Decimal
        Dim decDeposit As Decimal
        Dim decBalance As Decimal
        Dim decRoundingAdj As Decimal
        Dim intTotalItem As Integer
        Dim strDescription As String
        Dim intSalesPerson As Integer
        Dim intOfficeUse As Integer
        Dim strCategory As String
        Dim strOrderNo As String
        Dim strCourierNo As String
        Dim dtOrderDate As Date
        Dim strCreatedBy As String
        Dim strPaymentMethod As String
        Dim strPaymentInfo As String
        Dim strChequeNo As String
        Dim dtCreateDate As Date
        Dim strUpdateBy As String
        Dim strTerm As String
        Dim strCourierCompany As String
        Dim strRemark1, strRemark2, strRemark3 As String
        Dim dblRoundingAdj As Double
        Dim decT0Amount, decT6Amount As Double

        Dim strNewCode As String

        strCategory = lblCategory.Text
        ' The next invoice code is only read here. UpdateInvoiceCode advances the counter after
        ' the master insert succeeds, and in EDIT mode the code is replaced by MasterCode.
        strNewCode = daCode.GetNewInvoiceCode
        intCustomerID = cboCustomer.EditValue
        intUseCredit = chkUseCredit.EditValue
        ' These text boxes are converted to Decimal implicitly, so they must contain numeric text
        ' when Save is clicked.
        decUsedCredit = txtMemberUseCredit.Text
        ' The gross total comes from the grid column's footer summary, not from a sum over
        ' dtDetail computed here.
        decTotalAmount = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        decDiscount = txtDiscount.Text
        decNetTotal = lblNetTotal2.Text
        decDeposit = txtDeposit.Text
        ' Balance and the Decimal rounding field are always stored as zero. The rounding
        ' adjustment the user entered is sent separately as dblRoundingAdj.
        decBalance = 0
        decRoundingAdj = 0
        ' This counts detail rows, not quantities. Two rows of quantity 5 each give 2.
        intTotalItem = dtDetail.Rows.Count
        strDescription = ""
        intSalesPerson = cboSalesPerson.EditValue
        intOfficeUse = chkOfficeUse.EditValue
        strOrderNo = txtOrderNo.Text
        strCourierNo = txtCourierNo.Text
        dtOrderDate = cboDate.DateTime
        strCreatedBy = moPublicValue.CurrUserName
        strPaymentMethod = cboPaymentMethod.Text
        strChequeNo = txtChequeNo.Text
        strPaymentInfo = txtPaymentInfo.Text
        dtCreateDate = Now
        strUpdateBy = moPublicValue.CurrUserName
        strTerm = cboTerm.Text
        strCourierCompany = cboCourierCompany.Text
        strRemark1 = txtRemark1.Text
        strRemark2 = txtRemark2.Text
        strRemark3 = txtRemark3.Text
        ' An empty rounding box is stored as 0. Any other text is converted to a number.
        dblRoundingAdj = IIf(txtRoundingAdj.Text = "", 0, txtRoundingAdj.Text)

        ' Both amounts are derived from the current detail table and are passed as the last two
        ' arguments of both the insert and the update of the master.
        decT0Amount = daSales.GetT0Amount(dtDetail)
        decT6Amount = daSales.GetT6Amount(dtDetail)

        ' PASS follows exactly the same path as ADD.
        If Action = "ADD" Or Action = "PASS" Then
            ' Everything below runs only when the master insert reports True. The four literal
            ' zeros are fixed arguments in both the insert and the update.
            If daSales.INSERT2TTMaster(strCategory, strNewCode, intCustomerID, intUseCredit, decUsedCredit, decTotalAmount, decDiscount, decNetTotal, decDeposit, decBalance, decRoundingAdj, intTotalItem, strDescription, intSalesPerson, intOfficeUse, strOrderNo, strCourierNo, dtOrderDate, strCreatedBy, strPaymentMethod, strChequeNo, strPaymentInfo, strTerm, strCourierCompany, 0, 0, 0, 0, strRemark1, strRemark2, strRemark3, dblRoundingAdj, decT6Amount, decT0Amount) = True Then
                ' The invoice code counter advances only after the master row exists. A failed
                ' insert therefore does not use up a code.
                daCode.UpdateInvoiceCode()

                'Update Customer Point
                daMember.UpdateMemberPoint(intCustomerID, Convert.ToInt32(decNetTotal + decUsedCredit))

                'Update Customer's Credit
                daMember.UpdateMemberCredit(intCustomerID, Convert.ToDouble(-decUsedCredit))

                ' Each grid row becomes one detail record under the new code, followed by its
                ' stock and serial-number updates.
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    Dim intSeqNo As Integer = dtDetail.Rows(i)("SeqNo")
                    Dim intItemID As Integer = dtDetail.Rows(i)("ItemID")
                    Dim strItemCode As String = dtDetail.Rows(i)("ItemCode").ToString
                    Dim strItemName As String = dtDetail.Rows(i)("ItemName").ToString
                    strItemDesc = dtDetail.Rows(i)("ItemDesc").ToString

                    Dim strItemCategory As String = dtDetail.Rows(i)("ItemCategory").ToString
                    Dim intItemCategoryID As Integer = dtDetail.Rows(i)("ItemCategoryID")
                    Dim strDetailDescription As String = ""
                    Dim decUnitPrice As Decimal = dtDetail.Rows(i)("UnitPrice")
                    decCostPrice = dtDetail.Rows(i)("UnitCost")
                    Dim dblQuantity As Double = dtDetail.Rows(i)("Quantity")
                    Dim strUOM As String = dtDetail.Rows(i)("UOM").ToString
                    Dim decDetailDiscount As Decimal = dtDetail.Rows(i)("Discount")
                    Dim decSubTotal As Decimal = dtDetail.Rows(i)("SubTotal")
                    ' The same SubTotal is also stored as a whole number through implicit
                    ' conversion, which rounds halves to even. For example, 12.50 becomes 12.
                    Dim intSubTotalAmount As Integer = dtDetail.Rows(i)("SubTotal")
                    ' The row's UnitCost is passed in both cost arguments.
                    Dim decProfit As Decimal = daSales.CalculateProfit(decSubTotal, dblQuantity, intItemID, strItemDesc, decCostPrice, decCostPrice)

                    ' Commission is computed from this row's profit and the sales person currently
                    ' selected in the combo box.
                    Dim decDetailCommision As Decimal = daSales.CalculateCommision(decProfit, cboSalesPerson.EditValue)

                    Dim intSpecialClaimID As Integer = 0
                    Dim strDetailBrand As String = dtDetail.Rows(i)("ItemBrand").ToString
                    Dim dblGSTAmount As Double = dtDetail.Rows(i)("GSTAmount")
                    Dim strGSTCode As String = dtDetail.Rows(i)("GSTCode").ToString
                    Dim decSubTotalIncGST As Decimal = dtDetail.Rows(i)("SubTotalIncGST")

                    daSales.INSERT2TTDetail(intSeqNo, strNewCode, intItemID, strItemCode, strItemName, strItemDesc, strItemCategory, intItemCategoryID, strDetailDescription, decUnitPrice, dblQuantity, strUOM, decDetailDiscount, decSubTotal, intSubTotalAmount, decDetailCommision, decProfit, intSpecialClaimID, strDetailBrand, decCostPrice, dblGSTAmount, strGSTCode, decSubTotalIncGST)

                    'update Item current stock balance
                    daItem.UpdateItemStockBalance(intItemID, (dblQuantity * -1))

                    ' ItemDesc holds serial numbers separated by commas. Each one is tagged with
                    ' the invoice code and order date. "A1,A2" makes two calls, and no spaces are
                    ' trimmed, so "A1, A2" passes " A2".
                    If strItemDesc <> "" Then
                        Dim arySN() As String = strItemDesc.Split(",")
                        For no As Integer = 0 To arySN.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(intItemID, arySN(no), strNewCode, dtOrderDate)
                        Next
                    End If
                Next

                ' Every source document taken in through the quotation transfer is updated here,
                ' after the invoice and its details are written.
                If moSALES.PV_dsTransfer_Document.Rows.Count > 0 Then
                    For k As Integer = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
                        'Update BtoC
                        daSales.UpdateTransferToSO(moSALES.PV_dsTransfer_Document.Rows(k)("MasterCode"))
                    Next
                End If

                MsgBox("Save Successfully", MsgBoxStyle.Information)

                ' This shared flag records that a save succeeded, for code outside this form to
                ' read.
                moPublicValue.FGT_CashBillSaveYesNo = True

                ' After a new save, Save is disabled and printing enabled. The new code goes into
                ' txtMasterCode because both print handlers load the master by that text.
                btnSave.Enabled = False
                btnPrint.Enabled = True
                btnPrintDeliverAddress.Enabled = True
                txtMasterCode.Text = strNewCode
            End If
        ElseIf Action = "EDIT" Then
            ' An edit keeps the existing document code, so the detail rows are replaced under the
            ' same code.
            strNewCode = MasterCode
            If daSales.UPDATE2TTMaster(ID, strCategory, strNewCode, intCustomerID, intUseCredit, decUsedCredit, decTotalAmount, decDiscount, decNetTotal, decDeposit, decBalance, decRoundingAdj, intTotalItem, strDescription, intSalesPerson, intOfficeUse, strOrderNo, strCourierNo, dtOrderDate, strCreatedBy, dtCreateDate, strUpdateBy, strPaymentMethod, strChequeNo, strPaymentInfo, strTerm, strCourierCompany, 0, 0, 0, 0, strRemark1, strRemark2, strRemark3, dblRoundingAdj, decT6Amount, decT0Amount) = True Then
                ' All old detail rows are deleted and then rebuilt from dtDetail below.
                daSales.DELETE2TTDetail(strNewCode)
                'Rollback Customer's Credit
                daMember.UpdateMemberPoint(dtTempMaster.Rows(0)("CustomerID"), -(dtTempMaster.Rows(0)("NetAmount") + dtTempMaster.Rows(0)("UsedCreditAmount")))
                ' The credit the old invoice used is given back as a positive delta, mirroring the
                ' negated amount used when saving.
                daMember.UpdateMemberCredit(dtTempMaster.Rows(0)("CustomerID"), dtTempMaster.Rows(0)("UsedCreditAmount"))

                'Update Customer Point
                daMember.UpdateMemberPoint(intCustomerID, Convert.ToInt32(decNetTotal + decUsedCredit))

                'Update Customer's Credit
                daMember.UpdateMemberCredit(intCustomerID, Convert.ToDouble(-decUsedCredit))

                'Rollback Item Stock Balance
                For i As Integer = 0 To dtTempDetail.Rows.Count - 1
                    ' The rollback loop reads the detail rows as they were when loaded, not the
                    ' edited grid. It restores each quantity to stock and clears the invoice link
                    ' from each serial number.
                    Dim intItemID As Integer = dtTempDetail.Rows(i)("ItemID")
                    Dim dblQuantity As Double = dtTempDetail.Rows(i)("Quantity")
                    strItemDesc = dtTempDetail.Rows(i)("ItemDesc").ToString

                    daItem.UpdateItemStockBalance(intItemID, dblQuantity)

                    If strItemDesc <> "" Then
                        Dim arySN() As String = strItemDesc.Split(",")
                        For no As Integer = 0 To arySN.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(intItemID, arySN(no))
                        Next
                    End If
                Next

                ' The new rows are inserted the same way as in the ADD path, after the rollback
                ' has freed any serial numbers that are used again.
                For i As Integer = 0 To dtDetail.Rows.Count - 1

                    Dim intSeqNo As Integer = dtDetail.Rows(i)("SeqNo")
                    Dim intItemID As Integer = dtDetail.Rows(i)("ItemID")
                    Dim strItemCode As String = dtDetail.Rows(i)("ItemCode").ToString
                    Dim strItemName As String = dtDetail.Rows(i)("ItemName").ToString
                    strItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    Dim strItemCategory As String = dtDetail.Rows(i)("ItemCategory").ToString
                    Dim intItemCategoryID As Integer = dtDetail.Rows(i)("ItemCategoryID")
                    Dim strDetailDescription As String = ""
                    Dim decUnitPrice As Decimal = dtDetail.Rows(i)("UnitPrice")
                    Dim dblQuantity As Double = dtDetail.Rows(i)("Quantity")
                    Dim strUOM As String = dtDetail.Rows(i)("UOM").ToString
                    Dim decDetailDiscount As Decimal = dtDetail.Rows(i)("Discount")
                    Dim decSubTotal As Decimal = dtDetail.Rows(i)("SubTotal")
                    Dim intSubTotalAmount As Integer = dtDetail.Rows(i)("SubTotal")
                    ' Profit and commission are recalculated for every row on each edit, so
                    ' changing the sales person also changes the stored commissions.
                    Dim decProfit As Decimal = daSales.CalculateProfit(decSubTotal, dblQuantity, intItemID, strItemDesc, decCostPrice, decCostPrice)

                    Dim decDetailCommision As Decimal = daSales.CalculateCommision(decProfit, cboSalesPerson.EditValue)
                    Dim strDetailBrand As String = dtDetail.Rows(i)("ItemBrand").ToString
                    Dim dblGSTAmount As Double = dtDetail.Rows(i)("GSTAmount")
                    Dim strGSTCode As String = dtDetail.Rows(i)("GSTCode").ToString
                    Dim decSubTotalIncGST As Decimal = dtDetail.Rows(i)("SubTotalIncGST")
                    Dim intSpecialClaimID As Integer = 0

                    daSales.INSERT2TTDetail(intSeqNo, strNewCode, intItemID, strItemCode, strItemName, strItemDesc, strItemCategory, intItemCategoryID, strDetailDescription, decUnitPrice, dblQuantity, strUOM, decDetailDiscount, decSubTotal, intSubTotalAmount, decDetailCommision, decProfit, intSpecialClaimID, strDetailBrand, decCostPrice, dblGSTAmount, strGSTCode, decSubTotalIncGST)

                    'update Item current stock balance
                    daItem.UpdateItemStockBalance(intItemID, (dblQuantity * -1))

                    If strItemDesc <> "" Then
                        Dim arySN() As String = strItemDesc.Split(",")
                        For no As Integer = 0 To arySN.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(intItemID, arySN(no), strNewCode, dtOrderDate)
                        Next
                    End If
                Next

                ' Transferred documents are updated on edit as well, using the same shared table
                ' as the ADD path.
                If moSALES.PV_dsTransfer_Document.Rows.Count > 0 Then
                    For k As Integer = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
                        'Update BtoC
                        daSales.UpdateTransferToSO(moSALES.PV_dsTransfer_Document.Rows(k)("MasterCode"))
                    Next
                End If


                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' Disabling Save stops a second click from running the reversal and re-application
                ' again on the same invoice.
                btnSave.Enabled = False

            End If
        End If
        If Action = "EDIT" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Looks up a member by card number, selects that customer, and ticks Use Credit when the
    ''' member has a positive credit balance.
    ''' </summary>
    Private Sub btnSwapMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        Dim InputCardNo As String = InputBox("Member Card No")
        ' Cancelling the prompt or entering nothing returns an empty string, which ends the lookup
        ' quietly.
        If InputCardNo = "" Then
            Exit Sub
        End If

        Dim dt As New DataTable
        dt = daMember.GetMemberDetailByMemberCardNo(InputCardNo)
        If dt.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Setting the customer raises cboCustomer_EditValueChanged, which loads that customer's
        ' discount rate.
        cboCustomer.EditValue = dt.Rows(0)("ID")
        lblCredit.Text = dt.Rows(0)("Credit").ToString

        ' Credit above zero ticks Use Credit. Zero or negative clears it, and any change to the
        ' box also recalculates through its CheckedChanged handler.
        If CDec(lblCredit.Text) > 0 Then
            chkUseCredit.Checked = True
        Else
            chkUseCredit.Checked = False
        End If


        ' This is called directly because the check box may not change state and so may not raise
        ' its own event.
        CalculateNetTotal()
    End Sub

    Private Sub chkUseCredit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        ' Ticking or clearing Use Credit changes how much credit is applied, so the net total is
        ' recalculated.
        CalculateNetTotal()
    End Sub

    Private Sub txtDeposit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeposit.EditValueChanged
        ' Every change to the deposit recalculates the net total.
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Builds a DataSet holding copies of the master, detail, company and customer tables, in that
    ''' order, and shows it in the common print dialog with the invoice layout.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim obj As New CommonPrint
        Dim ds As New DataSet
        Dim dtComp, dtCust As New DataTable
        Dim dtPrintMaster, dtPrintDetail, dtCompany, dtCustomer As DataTable

        dtComp = daCompanyProfile.GetCompanyProfile
        dtCust = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        ' The form-level dtMaster is reloaded from the database by the code in txtMasterCode. With
        ' no saved code there, the master table comes back for that text only.
        dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)

        dtPrintMaster = New DataTable
        dtPrintDetail = New DataTable
        dtCompany = New DataTable
        dtCustomer = New DataTable

        ' Copies are added because a DataTable can belong to only one DataSet. Adding the form's
        ' own tables would fail or tie them to this DataSet.
        dtPrintMaster = dtMaster.Copy
        dtPrintDetail = dtDetail.Copy
        dtCompany = dtComp.Copy
        dtCustomer = dtCust.Copy

        ds.Tables.Add(dtPrintMaster)
        ds.Tables.Add(dtPrintDetail)
        ds.Tables.Add(dtCompany)
        ds.Tables.Add(dtCustomer)

        obj.Text = "INVOICE"
        ' ReportCategory selects which report layout CommonPrint uses for the same four tables.
        obj.ReportCategory = ReportCategory.Invoice

        obj.ds = ds
        obj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selects an item by scanned barcode. A blank entry or an unknown barcode does nothing and
    ''' shows no message.
    ''' </summary>
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim InputBarcode As String = InputBox("Item Barcode")
        If InputBarcode = "" Then
            Exit Sub
        End If

        Dim dtf3 As New DataTable
        dtf3 = daItem.GetItemByBarcode(InputBarcode)
        If dtf3.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The category is set before the item, matching the order used in every lookup handler
        ' here.
        cboCategory.EditValue = dtf3.Rows(0)("Category")
        cboItem.EditValue = dtf3.Rows(0)("ID")
    End Sub

    ''' <summary>
    ''' Selects an item by serial number, shows a warning when none matches, and fills the receive
    ''' cost for that item and serial.
    ''' </summary>
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim InputSerialNo As String = InputBox("Item Serial No")
        If InputSerialNo = "" Then
            Exit Sub
        End If

        Dim dtf2 As New DataTable
        dtf2 = daItem.GetItemBySerialNo(InputSerialNo)
        If dtf2.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim obj As New clsStock
        txtReceiveCost.Text = obj.GetReceiveCostBySerialNo(dtf2.Rows(0)("ID"), InputSerialNo)

        cboCategory.EditValue = dtf2.Rows(0)("Category")
        cboItem.EditValue = dtf2.Rows(0)("ID")
        ' The entered serial is placed in the serial field so the row added next carries it into
        ' ItemDesc.
        txtSerialNo.Text = InputSerialNo

    End Sub

    ''' <summary>
    ''' Opens the item list in selection mode and reads the chosen item ID from
    ''' moSALES.PV_SelectedItemID. Zero means nothing was chosen.
    ''' </summary>
    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        Dim objForm As New ItemList
        objForm.SelectItem = True
        objForm.ShowDialog()

        If moSALES.PV_SelectedItemID > 0 Then
            Dim dtf4 As New DataTable
            dtf4 = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dtf4.Rows.Count = 0 Then
                Exit Sub
            End If

            cboCategory.EditValue = dtf4.Rows(0)("Category")
            cboItem.EditValue = dtf4.Rows(0)("ID")

            ' The shared ID is cleared after use so the next search does not pick up the same item
            ' again.
            moSALES.PV_SelectedItemID = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the barcode and serial dialog, which returns the item ID, quantity and serial number
    ''' through moSALES fields. The form then fills cost, category, item, quantity and serial.
    ''' </summary>
    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim objForm As New ScanBarcodeAndSelectSerialNo
        objForm.ShowDialog()

        If moSALES.PV_SelectedItemID > 0 Then
            Dim dtf4 As New DataTable
            dtf4 = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dtf4.Rows.Count = 0 Then
                Exit Sub
            End If

            Dim obj As New clsStock
            txtReceiveCost.Text = obj.GetReceiveCostBySerialNo(moSALES.PV_SelectedItemID, moSALES.PV_SelectedItemSerialNo)

            cboCategory.EditValue = dtf4.Rows(0)("Category")
            cboItem.EditValue = dtf4.Rows(0)("ID")
            txtQty.Text = moSALES.PV_SelectedItemQty
            txtSerialNo.Text = moSALES.PV_SelectedItemSerialNo

            ' All three shared selection fields are reset so that a later dialog starts from an
            ' empty selection.
            moSALES.PV_SelectedItemID = 0
            moSALES.PV_SelectedItemQty = 0
            moSALES.PV_SelectedItemSerialNo = ""
        End If
    End Sub

    ''' <summary>
    ''' Reloads the customer, category and sales person lists from the database. Only rows with
    ''' Status = 1 are included, sorted by their display name.
    ''' </summary>
    Private Sub btnRefreshCustomerAndItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCustomerAndItems.Click


        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

    End Sub

    ''' <summary>
    ''' Toggles between masking and showing the cost fields. The button caption holds the current
    ''' state, and Unit Cost can be edited only while the fields are shown.
    ''' </summary>
    Private Sub btnShowMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMore.Click
        If btnShowMore.Text = "Show More" Then
            txtUnitCost.Properties.PasswordChar = ""
            txtLastSellingPrice.Properties.PasswordChar = ""
            txtReceiveCost.Properties.PasswordChar = ""
            btnShowMore.Text = "Hide"
            txtUnitCost.Properties.ReadOnly = False
        Else
            txtUnitCost.Properties.PasswordChar = "*"
            txtLastSellingPrice.Properties.PasswordChar = "*"
            txtReceiveCost.Properties.PasswordChar = "*"
            btnShowMore.Text = "Show More"
            txtUnitCost.Properties.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the same four tables as the invoice print but sends them to the delivery address
    ''' label layout.
    ''' </summary>
    Private Sub btnPrintDeliverAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDeliverAddress.Click
        Dim obj As New CommonPrint
        Dim ds As New DataSet
        Dim dtComp, dtCust As New DataTable
        Dim dtPrintMaster, dtPrintDetail, dtCompany, dtCustomer As DataTable

        dtComp = daCompanyProfile.GetCompanyProfile
        dtCust = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)

        dtPrintMaster = New DataTable
        dtPrintDetail = New DataTable
        dtCompany = New DataTable
        dtCustomer = New DataTable

        dtPrintMaster = dtMaster.Copy
        dtPrintDetail = dtDetail.Copy
        dtCompany = dtComp.Copy
        dtCustomer = dtCust.Copy

        ds.Tables.Add(dtPrintMaster)
        ds.Tables.Add(dtPrintDetail)
        ds.Tables.Add(dtCompany)
        ds.Tables.Add(dtCustomer)

        obj.Text = "Delivery Address Label"
        obj.ReportCategory = ReportCategory.DeliveryAddressLabel

        obj.ds = ds
        obj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each time a customer is chosen, that customer's discount rate is loaded. A cleared selection
    ''' leaves the current rate unchanged.
    ''' </summary>
    Private Sub cboCustomer_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.EditValueChanged
        If cboCustomer.EditValue <> Nothing Then
            Dim objCustomer As New clsCustomer
            txtDiscountRate.Text = objCustomer.GetCustomerDiscountRate(cboCustomer.EditValue)
        End If
    End Sub

    ''' <summary>
    ''' A right-click on the form itself sets ContextMenu2 as the form's context menu.
    ''' </summary>
    Private Sub INVOICE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.ContextMenu = ContextMenu2
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick quotations in a transfer dialog. Each chosen MasterCode is added to the
    ''' invoice lines, and the same codes are updated when the invoice is saved.
    ''' </summary>
    Private Sub lnkTransferFromQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTransferFromQuotation.Click
        Dim objForm As New TransferBox_Quotation
        objForm.Text = "Transfer From Quotation"
        objForm.Mode = "QUOTATION"
        objForm.ShowDialog()

        ' If the dialog leaves the shared transfer table empty, nothing is loaded.
        If moSALES.PV_dsTransfer_Document.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim strMasterCode As String

        ' Each selected quotation's lines are appended in turn. After the loop, strMasterCode
        ' holds the last code, which is then used to load its detail.
        For i As Integer = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
            'Get Document No
            strMasterCode = moSALES.PV_dsTransfer_Document.Rows(i)("MasterCode")

            'Transfer data to listing
            GetDataAndAddToList(strMasterCode)
        Next

        'Go To Last Record
        LoadDetailByMasterCode(strMasterCode)
    End Sub


End Class
