' Builds a list of loan-out lines in the in-memory table dtDetail, lets the user reorder or delete
' them, and then saves a master record and one detail record per line through the data-access
' objects. Add, delete and reorder all edit dtDetail directly and then refresh or rebind the grid.
' Saving branches on Action. ADD or PASS inserts a new master under a freshly generated code. EDIT
' updates the existing master, first reverses the stock, serial, point and credit effects recorded
' in dtTempMaster and dtTempDetail, and then reapplies them from dtDetail. Printing reads the
' master back by the code in txtMasterCode, which the ADD/PASS save fills in.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Drawing.Printing
Partial Public Class LOANFORM
    Inherits XtraForm

    ''' <summary>
    ''' Validates the entry fields and appends one line to dtDetail. Point, Commision, Profit and
    ''' WarrantyMonth start at zero; profit and commission are computed per line only when the list
    ''' is saved.
    ''' </summary>
    Private Sub btnAddToList_Click(sender As System.Object, e As System.EventArgs) Handles btnAddToList.Click
        'Validate
        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If
        ' The serial text is stored in ItemDesc, so this caps how much can go into that column.
        If txtSerialNo.Text.Length > 245 Then
            MsgBox("Serial No Or Item Desc Too Long, The Maximum is 250 Charater", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If chkNoNeedStockControl.Checked = False Then
            ' The stock check is skipped when chkNoNeedStockControl is ticked. CDbl throws on
            ' empty or non-numeric text. For example, a quantity of 3 against a balance of 2 is
            ' rejected.
            If CDbl(txtQty.Text) > CDbl(txtBalance.Text) Then
                MsgBox("Balance Not Enough", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        ' The remark is upper-cased first, so a marker like "$serial" in any case makes a serial
        ' number mandatory.
        If txtRemarks.Text.ToUpper.Contains("$SERIAL") = True Then
            If txtSerialNo.Text = "" Then
                MsgBox("This Item Must Have Serial No", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        ' A price below cost is only a warning; answering Yes lets the line through.
        If CDbl(txtUnitPrice.Text) < CDbl(txtUnitCost.Text) Then
            If MsgBox("Your Selling Price Under Item Cost, Do You Still Want to Continue ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Dim intOldRowIndex As Integer = 0

        ' The new row's index equals the old count. Its SeqNo is one above the highest SeqNo
        ' already in the table.
        Dim int As Integer = dtDetail.Rows.Count
        ' Rows.Add() with no arguments appends a blank row, and its fields are then filled by
        ' position. Text values are converted to the column types by the DataTable.
        dtDetail.Rows.Add()
        dtDetail.Rows(int)("SeqNo") = NextSeqNo(dtDetail)
        dtDetail.Rows(int)("ItemID") = cboItem.EditValue
        dtDetail.Rows(int)("ItemCode") = txtCode.Text
        dtDetail.Rows(int)("ItemName") = cboItem.Text
        dtDetail.Rows(int)("ItemCategory") = cboCategory.Text
        dtDetail.Rows(int)("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(int)("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(int)("Quantity") = txtQty.Text
        dtDetail.Rows(int)("UOM") = cboUOM.Text
        dtDetail.Rows(int)("Discount") = txtDiscount.Text
        dtDetail.Rows(int)("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(int)("Point") = 0
        dtDetail.Rows(int)("Commision") = 0
        dtDetail.Rows(int)("Profit") = 0
        dtDetail.Rows(int)("WarrantyMonth") = 0

        ' ItemDesc carries the serial text. On save it is split on commas, so "A1,A2" marks two
        ' serial records for this line.
        dtDetail.Rows(int)("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)
        dtDetail.Rows(int)("ItemBrand") = lblItemBrand.Text

        ' The grid and net total are refreshed after every change to dtDetail; the delete handler
        ' ends with the same pair of calls.
        RefreshTTDetail()
        CalculateNetTotal()

        ' The serial box is cleared so the next line added does not carry the same serial.
        txtSerialNo.Text = ""

    End Sub

    ''' <summary>
    ''' Swaps the SeqNo of the selected row with the row above it in grid order. For example, if the
    ''' rows have SeqNo 5 and 4, the selected row gets 4 and the one above gets 5. The grid is then
    ''' rebound and focus follows the moved row.
    ''' </summary>
    Private Sub btnUp_Click(sender As System.Object, e As System.EventArgs) Handles btnUp.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' The selected-row array is passed through moPublicFunction.ArrayToString and the result
        ' is converted to one integer row handle.
        Dim spot As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows())
        If spot = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim SeqNo As Integer = GridView1.GetRowCellValue(spot, GridView1.Columns("SeqNo"))
        Dim SeqNo2 As Integer = GridView1.GetRowCellValue(spot - 1, GridView1.Columns("SeqNo"))

        ' Rows are matched in dtDetail by ID, because grid positions under a sorted view need not
        ' equal dtDetail row indexes.
        Dim intID As Integer = GridView1.GetRowCellValue(spot, GridView1.Columns("ID"))
        Dim intID2 As Integer = GridView1.GetRowCellValue(spot - 1, GridView1.Columns("ID"))

        For Each dtrow As DataRow In dtDetail.Rows
            If dtrow("ID") = intID Then
                dtrow("SeqNo") = SeqNo2
            End If
            If dtrow("ID") = intID2 Then
                dtrow("SeqNo") = SeqNo
            End If
        Next

        ' Binding a fresh view sorted on SeqNo makes the visible order follow the swapped numbers.
        Dim dtView As DataView = New DataView(dtDetail)
        dtView.Sort = "SeqNo ASC"
        GridControl1.DataSource = dtView

        ' Focus moves to the row's new position so repeated clicks keep moving the same line.
        GridView1.FocusedRowHandle = spot - 1
    End Sub

    ''' <summary>
    ''' Mirror of btnUp_Click. It swaps with the row below, and the last handle, RowCount - 1,
    ''' counts as the bottom.
    ''' </summary>
    Private Sub btnDown_Click(sender As System.Object, e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim spot As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows())
        If spot = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim SeqNo As Integer = GridView1.GetRowCellValue(spot, GridView1.Columns("SeqNo"))
        Dim SeqNo2 As Integer = GridView1.GetRowCellValue(spot + 1, GridView1.Columns("SeqNo"))

        Dim intID As Integer = GridView1.GetRowCellValue(spot, GridView1.Columns("ID"))
        Dim intID2 As Integer = GridView1.GetRowCellValue(spot + 1, GridView1.Columns("ID"))

        For Each dtrow As DataRow In dtDetail.Rows
            If dtrow("ID") = intID Then
                dtrow("SeqNo") = SeqNo2
            End If
            If dtrow("ID") = intID2 Then
                dtrow("SeqNo") = SeqNo
            End If
        Next

        Dim dtView As DataView = New DataView(dtDetail)
        dtView.Sort = "SeqNo ASC"
        GridControl1.DataSource = dtView


        GridView1.FocusedRowHandle = spot + 1
    End Sub

    ''' <summary>
    ''' Removes the single dtDetail row whose ID matches the selected grid row.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount < 1 Then
            Exit Sub
        End If
        Dim intSelectedIndex As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows())

        Dim intID As Integer = GridView1.GetRowCellValue(intSelectedIndex, GridView1.Columns("ID"))


        For Each dtrow As DataRow In dtDetail.Rows
            ' The loop stops at the first match, so one line is removed per click and iteration
            ' does not continue over a collection that was just changed.
            If dtrow("ID") = intID Then
                dtrow.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges drops the deleted row from Rows. Without it the row would stay in the
        ' collection in Deleted state, and the save loops reading its fields by index would throw.
        dtDetail.AcceptChanges()
        RefreshTTDetail()
        CalculateNetTotal()


    End Sub

    ''' <summary>
    ''' Opens the item editor in ADD mode as a modal dialog, then reloads the active categories so a
    ''' newly created one is listed.
    ''' </summary>
    Private Sub btnNewItem_Click(sender As System.Object, e As System.EventArgs) Handles btnNewItem.Click
        Dim frm As New ItemDetail
        frm.Action = "ADD"
        frm.ShowDialog()

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        ' Setting Nothing before 1 guarantees a value change, so change handlers run even if the
        ' category was already 1.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1
    End Sub

    ''' <summary>
    ''' Rejects an empty or non-numeric received amount before any conversion in the save handler.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If txtReceivedAmount.Text = "" Or IsNumeric(txtReceivedAmount.Text) = False Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Order matters here: validation first, then all values read, then the write branch chosen by
    ''' Action. Text boxes are converted implicitly to Decimal, so non-numeric credit, discount,
    ''' deposit or net-total text throws. The receivable amount is always zero, the combined-item
    ''' text is empty and the bill type is fixed as "CASH".
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If DxValidationProvider1.Validate = False Then
            Exit Sub
        End If
        If DataValidate() = False Then
            Exit Sub
        End If
        Dim strSubCategory As String = lblCategory.Text
        ' A new code is drawn from the category on every save; the EDIT branch replaces it with
        ' MasterCode.
        Dim strMasterCode As String = daCode.GetNewCodeByCategory(lblCategory.Text)
        Dim intCustomerID As Integer = cboCustomer.EditValue
        Dim intUseCredit As Integer = chkUseCredit.EditValue
        Dim decCredit As Decimal = txtMemberUseCredit.Text
        ' The subtotal comes from the grid column's summary value rather than from a sum over
        ' dtDetail.
        Dim decSubTotal As Decimal = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        Dim decDiscount As Decimal = txtDiscount.Text
        Dim decNetAmount As Decimal = lblNetTotal2.Text
        Dim decDeposit As Decimal = txtDeposit.Text
        Dim decReceivedAmount As Decimal = txtReceivedAmount.Text
        Dim decReceivableAmount As Decimal = 0
        Dim intTotalItem As Integer = dtDetail.Rows.Count
        Dim strCombinedItem As String = ""
        Dim intSalesPersonID As Integer = cboSalesPerson.EditValue
        Dim intOfficeUse As Integer = chkOfficeUse.EditValue
        Dim strOrderNo As String = txtOrderNo.Text
        Dim strCourierNo As String = txtCourierNo.Text
        Dim dtOrderDate As DateTime = cboDate.DateTime
        Dim strCreateBy As String = moPublicValue.CurrUserName
        Dim strPaymentMethod As String = cboPaymentMethod.Text
        Dim strChequeNo As String = txtChequeNo.Text
        Dim strPaymentInfo As String = txtPaymentInfo.Text
        Dim dtUpdateDT As Date = Now
        Dim strUpdateBy As String = moPublicValue.CurrUserName
        Dim strCashBill As String = "CASH"
        Dim strCourierCompany As String = cboCourierCompany.Text
        Dim strRemark1 As String = txtRemark1.Text
        Dim strRemark2 As String = txtRemark2.Text

        ' ADD and PASS share the insert path. Detail, stock, serial and transfer updates run only
        ' when the master insert returns True.
        If Me.Action = "ADD" Or Me.Action = "PASS" Then
            If daSales.INSERT2TTMaster(strSubCategory, strMasterCode, intCustomerID, intUseCredit, decCredit, decSubTotal, decDiscount, decNetAmount, decDeposit, decReceivedAmount, decReceivableAmount, intTotalItem, strCombinedItem, intSalesPersonID, intOfficeUse, strOrderNo, strCourierNo, dtOrderDate, strCreateBy, strPaymentMethod, strChequeNo, strPaymentInfo, strCashBill, strCourierCompany, 0, 0, 0, 0, strRemark1, strRemark2, "", 0, 0, 0) = True Then

                ' Points rise by the net amount plus the credit used, and credit falls by the
                ' credit used. For example, net 90 with credit 10 gives points +100 and credit
                ' −10. The EDIT branch reverses exactly these two amounts.
                daMember.UpdateMemberPoint(intCustomerID, decNetAmount + decCredit)
                daMember.UpdateMemberCredit(intCustomerID, -decCredit)

                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    ' Each line keeps its SeqNo as the stored sequence, so the order set with the
                    ' Up and Down buttons is what gets saved.
                    Dim int As Integer = dtDetail.Rows(i)("SeqNo")
                    Dim intItemID As Integer = dtDetail.Rows(i)("ItemID")
                    Dim strItemCode As String = dtDetail.Rows(i)("ItemCode").ToString
                    Dim strItemName As String = dtDetail.Rows(i)("ItemName").ToString
                    Dim strItemDesc As String = dtDetail.Rows(i)("ItemDesc").ToString
                    Dim strItemCategory As String = dtDetail.Rows(i)("ItemCategory").ToString
                    Dim intItemCategoryID As Integer = dtDetail.Rows(i)("ItemCategoryID")
                    Dim strUOM As String = ""
                    Dim decUnitPrice As Decimal = dtDetail.Rows(i)("UnitPrice")
                    Dim decQty As Double = dtDetail.Rows(i)("Quantity")
                    Dim strBrand As String = dtDetail.Rows(i)("UOM").ToString
                    Dim decDiscount2 As Decimal = dtDetail.Rows(i)("Discount")
                    Dim decTotal As Decimal = dtDetail.Rows(i)("SubTotal")
                    ' SubTotal is also passed as an Integer. Implicit conversion rounds half to
                    ' even, so 12.5 becomes 12 and 13.5 becomes 14.
                    Dim intSubtotal As Integer = dtDetail.Rows(i)("SubTotal")

                    Dim decItemCost As Decimal
                    ' Profit is computed from the line total, quantity, item and serial text, and
                    ' commission is derived from that profit and the chosen salesperson.
                    Dim decProfit As Decimal = daSales.CalculateProfit(decTotal, decQty, intItemID, strItemDesc, decItemCost, 0)
                    Dim decCommision As Decimal = daSales.CalculateCommision(decProfit, cboSalesPerson.EditValue)
                    Dim intPoint As Integer = 0
                    Dim strItemBrand As String = dtDetail.Rows(i)("ItemBrand").ToString


                    daSales.INSERT2TTDetail(int, strMasterCode, intItemID, strItemCode, strItemName, strItemDesc, strItemCategory, intItemCategoryID, strUOM, decUnitPrice, decQty, strBrand, decDiscount2, decTotal, intSubtotal, decCommision, decProfit, intPoint, strItemBrand, decItemCost, 0, "", 0)

                    'Update Item StockBalance
                    daItem.UpdateItemStockBalance(intItemID, -decQty)

                    ' Serials are split on commas without trimming, so "A1, A2" passes " A2" with
                    ' its leading space. Each serial is marked against this master code and order
                    ' date.
                    If strItemDesc <> "" Then
                        Dim strArray() As String = strItemDesc.Split(",")
                        For i5 As Integer = 0 To strArray.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(intItemID, strArray(i5), strMasterCode, dtOrderDate)
                        Next
                    End If
                Next

                'Update Transfer Document GeneratedDocNo
                If moSALES.PV_dsTransfer_Document.Rows.Count > 0 Then
                    ' Each source document listed in the shared moSALES.PV_dsTransfer_Document
                    ' table is updated by its MasterCode once the sale is written.
                    For i2 As Integer = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
                        daSales.UpdateTransferToSO(moSALES.PV_dsTransfer_Document.Rows(i2)("MasterCode"))
                    Next
                End If


                MsgBox("Save Successfully", MsgBoxStyle.Information)
                'Update PaymentForm's Cash Bill Variable

                moPublicValue.FGT_CashBillSaveYesNo = True

                ' Save is disabled so the same list cannot be inserted again under a further new
                ' code. Print is enabled and the code is shown so btnPrint_Click can load this
                ' master.
                btnSave.Enabled = False
                btnPrint.Enabled = True
                txtMasterCode.Text = strMasterCode
            End If
        ElseIf Me.Action = "EDIT" Then
            ' An edit keeps the document's existing code.
            strMasterCode = MasterCode
            If daSales.UPDATE2TTMaster(ID, strSubCategory, strMasterCode, intCustomerID, intUseCredit, decCredit, decSubTotal, decDiscount, decNetAmount, decDeposit, decReceivedAmount, decReceivableAmount, intTotalItem, strCombinedItem, intSalesPersonID, intOfficeUse, strOrderNo, strCourierNo, dtOrderDate, strCreateBy, dtUpdateDT, strUpdateBy, strPaymentMethod, strChequeNo, strPaymentInfo, strCashBill, strCourierCompany, 0, 0, 0, 0, strRemark1, strRemark2, "", 0, 0, 0) = True Then

                'Rollback Original TT and Customer
                daSales.DELETE2TTDetail(strMasterCode)
                ' The reversal uses the first row of dtTempMaster, so the customer originally on
                ' the document gets back its points and credit even if a different customer is now
                ' chosen. For example, an old net of 90 with credit 10 gives points −100 and
                ' credit +10.
                daMember.UpdateMemberPoint(dtTempMaster.Rows(0)("CustomerID"), -(dtTempMaster.Rows(0)("NetAmount") + dtTempMaster.Rows(0)("UsedCreditAmount")))
                daMember.UpdateMemberCredit(dtTempMaster.Rows(0)("CustomerID"), dtTempMaster.Rows(0)("UsedCreditAmount"))
                'Update New Customer
                daMember.UpdateMemberPoint(intCustomerID, decNetAmount + decCredit)
                daMember.UpdateMemberCredit(intCustomerID, -decCredit)

                ' Old lines give their quantity back to stock and release their serials before the
                ' new lines are applied. Because of this order, a serial present in both lists is
                ' first released and then marked again.
                For i5 As Integer = 0 To dtTempDetail.Rows.Count - 1
                    Dim intItemID As Integer = dtTempDetail.Rows(i5)("ItemID")
                    Dim decQty As Double = dtTempDetail.Rows(i5)("Quantity")
                    Dim strItemDesc As String = dtTempDetail.Rows(i5)("ItemDesc")

                    daItem.UpdateItemStockBalance(intItemID, decQty)
                    If strItemDesc <> "" Then
                        Dim strArray() As String = strItemDesc.Split(",")
                        For i9 As Integer = 0 To strArray.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(intItemID, strArray(i9))

                        Next
                    End If
                Next
                'Insert New Detail
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    ' Same per-line steps as the ADD path, written under the existing master code.
                    Dim int As Integer = dtDetail.Rows(i)("SeqNo")
                    Dim intItemID As Integer = dtDetail.Rows(i)("ItemID")
                    Dim strItemCode As String = dtDetail.Rows(i)("ItemCode").ToString
                    Dim strItemName As String = dtDetail.Rows(i)("ItemName").ToString
                    Dim strItemDesc As String = dtDetail.Rows(i)("ItemDesc").ToString
                    Dim strItemCategory As String = dtDetail.Rows(i)("ItemCategory").ToString
                    Dim intItemCategoryID As Integer = dtDetail.Rows(i)("ItemCategoryID")
                    Dim strUOM As String = ""
                    Dim decUnitPrice As Decimal = dtDetail.Rows(i)("UnitPrice")
                    Dim decQty As Double = dtDetail.Rows(i)("Quantity")
                    Dim strBrand As String = dtDetail.Rows(i)("UOM").ToString
                    Dim decDiscount2 As Decimal = dtDetail.Rows(i)("Discount")
                    Dim decTotal As Decimal = dtDetail.Rows(i)("SubTotal")
                    Dim intSubtotal As Integer = dtDetail.Rows(i)("SubTotal")

                    Dim decItemCost As Decimal
                    Dim decProfit As Decimal = daSales.CalculateProfit(decTotal, decQty, intItemID, strItemDesc, decItemCost, 0)
                    Dim decCommision As Decimal = daSales.CalculateCommision(decProfit, cboSalesPerson.EditValue)
                    Dim intPoint As Integer = 0
                    Dim strItemBrand As String = dtDetail.Rows(i)("ItemBrand").ToString


                    daSales.INSERT2TTDetail(int, strMasterCode, intItemID, strItemCode, strItemName, strItemDesc, strItemCategory, intItemCategoryID, strUOM, decUnitPrice, decQty, strBrand, decDiscount2, decTotal, intSubtotal, decCommision, decProfit, intPoint, strItemBrand, decItemCost, 0, "", 0)

                    'Update Item StockBalance
                    daItem.UpdateItemStockBalance(intItemID, -decQty)

                    If strItemDesc <> "" Then
                        Dim strArray() As String = strItemDesc.Split(",")
                        For i5 As Integer = 0 To strArray.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(intItemID, strArray(i5), strMasterCode, dtOrderDate)

                        Next
                    End If
                Next

                'Update Transfer Document GeneratedDocNo
                If moSALES.PV_dsTransfer_Document.Rows.Count > 0 Then
                    For i2 As Integer = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
                        daSales.UpdateTransferToSO(moSALES.PV_dsTransfer_Document.Rows(i2)("MasterCode"))
                    Next
                End If

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' Unlike the ADD path, this branch neither enables printing nor sets the cash-bill
                ' flag.
                btnSave.Enabled = False

            End If
        End If

        If Me.Action = "EDIT" Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Looks up a member by card number. An empty entry, which is also what InputBox returns on
    ''' Cancel, exits without a lookup.
    ''' </summary>
    Private Sub btnSwapMember_Click(sender As System.Object, e As System.EventArgs) Handles btnSwapMember.Click
        Dim strCardNo As String = InputBox("Member Card No")
        If strCardNo = "" Then
            Exit Sub
        End If

        Dim dt As New DataTable
        dt = daMember.GetMemberDetailByMemberCardNo(strCardNo)
        If dt.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            cboCustomer.EditValue = dt.Rows(0)("ID")
            lblCredit.Text = dt.Rows(0)("Credit").ToString
            ' Credit use is ticked automatically whenever the member has a positive balance. The
            ' explicit recalculation follows so the total is updated even when the tick does not
            ' change.
            If CDec(lblCredit.Text) > 0 Then
                chkUseCredit.Checked = True
            Else
                chkUseCredit.Checked = False
            End If
            CalculateNetTotal()
        End If

    End Sub

    ''' <summary>
    ''' The net total depends on the credit option, so toggling it recomputes the total.
    ''' </summary>
    Private Sub chkUseCredit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' The deposit also feeds the net total, so every edit recomputes it.
    ''' </summary>
    Private Sub txtDeposit_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtDeposit.EditValueChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Builds a DataSet of copies of the master, detail, company and customer tables, added in that
    ''' order, and hands it to CommonPrint under the SalesLoanOut category.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim frm As New CommonPrint

        Dim ds As New DataSet
        Dim dtCompany As New DataTable
        Dim dtCustomer As New DataTable

        dtCompany = daCompanyProfile.GetCompanyProfile
        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        ' The master is re-read by the code shown in txtMasterCode, so printing reflects what was
        ' saved.
        dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)

        Dim _dtMaster As New DataTable
        Dim _dtDetail As New DataTable
        Dim _dtC As New DataTable
        Dim _dtB As New DataTable

        ' Copies are needed because a DataTable can belong to only one DataSet. Copying also keeps
        ' the form's own tables out of the report's DataSet.
        _dtMaster = dtMaster.Copy()
        _dtDetail = dtDetail.Copy()
        _dtC = dtCompany.Copy()
        _dtB = dtCustomer.Copy()

        ds.Tables.Add(_dtMaster)
        ds.Tables.Add(_dtDetail)
        ds.Tables.Add(_dtC)
        ds.Tables.Add(_dtB)

        frm.Text = "LOAN OUT"
        frm.ReportCategory = ReportCategory.SalesLoanOut
        frm.ds = ds
        frm.ShowDialog()
    End Sub
End Class
