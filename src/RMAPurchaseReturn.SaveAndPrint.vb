' Event handlers for a purchase-return entry form that edit an in-memory detail table, save it as
' one master record plus one row per line, and print the result. dtDetail is the shared state: the
' grid shows it, delete removes from it, and save and print read it directly. Save inserts a
' master under a newly issued code (ADD or PASS) or updates the existing one (EDIT), then writes
' every dtDetail row through daRMA. Printing needs a saved record, because both print paths reload
' the master by the code that save writes to txtMasterCode. Item lookups fill the category and
' item combos, some from globals set by modal dialogs.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class RMAPurchaseReturn
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' An empty grid has no selected row to read, so the handler stops before looking up a row
        ' handle.
        If GridView1.RowCount < 1 Then
            Exit Sub
        End If
        Dim intRowHandle As Integer
        Dim intID As Integer
        Dim drTemp As DataRow

        ' The focused row handle comes from ArrayToString over the selected handles and is
        ' converted to Integer on assignment.
        intRowHandle = ArrayToString(GridView1.GetSelectedRows)
        ' The ID cell identifies the line, because grid row order can differ from dtDetail row
        ' order.
        intID = GridView1.GetRowCellValue(intRowHandle, GridView1.Columns("ID"))

        ' Only the first row with a matching ID is deleted. Exit For also stops the enumeration at
        ' once, since deleting an Added row removes it from the Rows collection being iterated.
        For Each drTemp In dtDetail.Rows
            If drTemp("ID") = intID Then
                drTemp.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges turns rows marked Deleted into real removals. Without it, the save loop
        ' would index a deleted row, and reading its fields throws.
        dtDetail.AcceptChanges()

        ' The grid and the totals are rebuilt from dtDetail, so the removed line's amount leaves
        ' the net total.
        RefreshTTDetail()
        CalculateNetTotal()
    End Sub

    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click
        Dim frmItemDetail As New ItemDetail

        frmItemDetail.Action = "ADD"
        frmItemDetail.ShowDialog()

        ' The category list is reloaded after the dialog so a category added there appears in the
        ' lookup.
        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        ' Clearing to Nothing before setting 1 makes the assignment a real change even when 1 was
        ' already selected, so change handlers on the combo run again.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1
    End Sub

    Private Function DataValidate() As Boolean
        ' Only the received amount is checked here. Empty text fails both tests, and text such as
        ' "12.5" passes.
        If (txtReceivedAmount.Text = "") Or Not IsNumeric(txtReceivedAmount.Text) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Designer validation rules run first, then DataValidate; either failure stops the save
        ' with nothing written.
        If Not DxValidationProvider1.Validate Then
            Exit Sub
        End If

        If Not DataValidate() Then
            Exit Sub
        End If

        Dim intCustomerID, intPaymentID, intSalesPersonID, intItemQty, intSeqNo, intItemID, intCategoryID, dGST As Integer
        Dim strCategory, strMasterCode, strCustomer, strSalesPerson, strBatchNo, strBranch, strContactName, strContact, strPaymentMethod, strChequeNo, strPaymentInfo, strCreateBy, strLastUpDateBy, strPaymentMode, strItemCode, strItemName, strItemDesc, strItemBrand, strUitemCategory, strSerialNo, strUOM, strCourierCompany, strCourierNo, strOrderNo As String
        Dim dtDate, dtCreateDate, dtLastUpDate As Date
        Dim dTotalAmount, dDiscount, dNetTotal, dPaidAmount, dBalance, dReceivedAmount, dTotalQty, dSubTotal, dCostPrice, dTotalCostPrice, dUnitPrice As Decimal
        Dim dItemQty As Double
        Dim bSave As Boolean
        Dim intRecNo As Integer
        Dim intOutStanding As Integer
        Dim strOutStanding As String
        Dim bOfficeUse As Integer
        Dim bUseCredit As Integer
        Dim decMemberUseCredit As Decimal

        strCategory = lblCategory.Text
        ' A new code is fetched for every save. In EDIT it is replaced by MasterCode, and the
        ' counter is advanced only after a successful insert.
        strMasterCode = daCode.GetNewPurchaseReturnCode()
        intCustomerID = cboCustomer.EditValue

        bUseCredit = chkUseCredit.EditValue
        ' These assignments rely on implicit conversion from the text to Decimal. Of these fields,
        ' only txtReceivedAmount is checked as numeric beforehand.
        decMemberUseCredit = txtMemberUseCredit.Text
        ' The gross total is the grid column's summary value, so it reflects the rows currently in
        ' dtDetail.
        dTotalAmount = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        dDiscount = txtDiscount.Text
        dNetTotal = lblNetTotal2.Text
        dPaidAmount = txtDeposit.Text
        dReceivedAmount = txtReceivedAmount.Text
        dBalance = 0
        ' The master stores the line count. The same variable is later reused as the loop index.
        intRecNo = dtDetail.Rows.Count
        strOutStanding = ""
        intSalesPersonID = cboSalesPerson.EditValue
        bOfficeUse = chkOfficeUse.EditValue
        strOrderNo = txtOrderNo.Text
        strCourierNo = txtCourierNo.Text
        dtDate = cboDate.DateTime
        strCreateBy = moPublicValue.CurrUserName
        strPaymentMode = cboPaymentMethod.Text
        strChequeNo = txtChequeNo.Text
        strPaymentInfo = txtPaymentInfo.Text
        ' The create date is passed only on the EDIT update, not to the insert.
        dtCreateDate = Now
        strLastUpDateBy = moPublicValue.CurrUserName
        ' The payment method is always "CASH", while the payment mode comes from the combo.
        strPaymentMethod = "CASH"
        strCourierCompany = cboCourierCompany.Text
        strContactName = txtContactName.Text
        strContact = txtContactNo.Text

        ' PASS follows the same path as ADD, so it always creates a new master with a new code.
        If Action = "ADD" Or Action = "PASS" Then
            bSave = daRMA.INSERT2TTMaster(strCategory, strMasterCode, intCustomerID, bUseCredit, decMemberUseCredit, dTotalAmount, dDiscount, dNetTotal, dPaidAmount, dReceivedAmount, dBalance, intRecNo, _
                                      strOutStanding, intSalesPersonID, bOfficeUse, strOrderNo, strCourierNo, dtDate, strCreateBy, strPaymentMode, strChequeNo, strPaymentInfo, _
                                      strPaymentMethod, strCourierCompany, strContactName, strContact)

            If bSave Then
                ' Advancing the code counter only after the master insert succeeds means a failed
                ' insert does not use up a code.
                daCode.UpdatePurchaseReturnCode()

                ' Each line is read from dtDetail alone, so the grid's own order (sorted after
                ' Up or Down) does not matter.
                For intRecNo = 0 To dtDetail.Rows.Count - 1
                    ' dDiscount is overwritten here with each line's own discount; the master
                    ' discount was already sent above.
                    intSeqNo = dtDetail.Rows(intRecNo)("SeqNo")
                    intItemID = dtDetail.Rows(intRecNo)("ItemID")
                    strItemCode = dtDetail.Rows(intRecNo)("ItemCode").ToString
                    strItemName = dtDetail.Rows(intRecNo)("ItemName").ToString
                    strItemDesc = dtDetail.Rows(intRecNo)("ItemDesc").ToString
                    strUitemCategory = dtDetail.Rows(intRecNo)("ItemCategory").ToString
                    intCategoryID = dtDetail.Rows(intRecNo)("ItemCategoryID")
                    strBatchNo = ""
                    ' The line's UnitPrice column is sent as cost price, while GST, unit price,
                    ' total cost and outstanding are all sent as 0.
                    dCostPrice = dtDetail.Rows(intRecNo)("UnitPrice")
                    dItemQty = dtDetail.Rows(intRecNo)("Quantity")
                    strUOM = dtDetail.Rows(intRecNo)("UOM").ToString
                    dDiscount = dtDetail.Rows(intRecNo)("Discount")
                    dSubTotal = dtDetail.Rows(intRecNo)("SubTotal")
                    dGST = 0
                    dTotalCostPrice = 0
                    dUnitPrice = 0
                    intOutStanding = 0
                    ' The ItemBrand column is sent in the argument slot after the outstanding
                    ' value.
                    strBranch = dtDetail.Rows(intRecNo)("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(intSeqNo, strMasterCode, intItemID, strItemCode, strItemName, strItemDesc, strUitemCategory, intCategoryID, strBatchNo, dCostPrice, dItemQty, _
                        strUOM, dDiscount, dSubTotal, dGST, dUnitPrice, dTotalCostPrice, intOutStanding, strBranch)
                Next

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' A global flag records that this bill was saved.
                FGT_CashBillSaveYesNo = True

                ' Disabling Save stops a second click from inserting another master. Print is
                ' enabled only now because it needs txtMasterCode.
                btnSave.Enabled = False
                btnPrint.Enabled = True
                ' The print paths reload the master by this code, so it must be set before any
                ' printing.
                txtMasterCode.Text = strMasterCode
            Else
                MsgBox("Save Failed", MsgBoxStyle.Exclamation)
                ' Leaving here skips the automatic print, because no master exists for it.
                Exit Sub
            End If
        ElseIf Action = "EDIT" Then
            ' EDIT keeps the record's existing code, so the detail rows stay linked to the same
            ' master.
            strMasterCode = MasterCode

            If daRMA.UPDATE2TTMaster(ID, strCategory, strMasterCode, intCustomerID, bUseCredit, decMemberUseCredit, dTotalAmount, dDiscount, dNetTotal, dPaidAmount, dReceivedAmount, dBalance, intRecNo, _
                                      strOutStanding, intSalesPersonID, bOfficeUse, strOrderNo, strCourierNo, dtDate, strCreateBy, dtCreateDate, strLastUpDateBy, strPaymentMode, _
                                      strChequeNo, strPaymentInfo, strPaymentMethod, strCourierCompany, strContactName, strContact) = True Then
                ' All old lines are deleted and every current line is inserted again. Lines
                ' removed in the grid therefore disappear and edited ones are replaced; this runs
                ' only if the master update returned True.
                daRMA.DELETE2TTDetail(strMasterCode)

                For intRecNo = 0 To dtDetail.Rows.Count - 1
                    intSeqNo = dtDetail.Rows(intRecNo)("SeqNo")
                    intItemID = dtDetail.Rows(intRecNo)("ItemID")
                    strItemCode = dtDetail.Rows(intRecNo)("ItemCode").ToString
                    strItemName = dtDetail.Rows(intRecNo)("ItemName").ToString
                    strItemDesc = dtDetail.Rows(intRecNo)("ItemDesc").ToString
                    strUitemCategory = dtDetail.Rows(intRecNo)("ItemCategory").ToString
                    intCategoryID = dtDetail.Rows(intRecNo)("ItemCategoryID")
                    strBatchNo = ""
                    dCostPrice = dtDetail.Rows(intRecNo)("UnitPrice")
                    dItemQty = dtDetail.Rows(intRecNo)("Quantity")
                    strUOM = dtDetail.Rows(intRecNo)("UOM").ToString
                    dDiscount = dtDetail.Rows(intRecNo)("Discount")
                    dSubTotal = dtDetail.Rows(intRecNo)("SubTotal")
                    dGST = 0
                    dTotalCostPrice = 0
                    dUnitPrice = 0
                    intOutStanding = 0
                    strBranch = dtDetail.Rows(intRecNo)("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(intSeqNo, strMasterCode, intItemID, strItemCode, strItemName, strItemDesc, strUitemCategory, intCategoryID, strBatchNo, dCostPrice, dItemQty, _
                        strUOM, dDiscount, dSubTotal, dGST, dUnitPrice, dTotalCostPrice, intOutStanding, strBranch)
                Next

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                btnSave.Enabled = False
            End If
        End If

        ' An edit never triggers the automatic print; only new saves reach the print-after-save
        ' option.
        If Action = "EDIT" Then
            Exit Sub
        End If

        If moOptionSetting.OS_PrintAfterSave = True Then
            Dim cReport As New DevExpress.XtraReports.UI.XtraReport
            Dim rpt1 As Byte()
            Dim strSQL As String
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            Dim dtCompanyProfile, dtCustomer, dtMaster1, dtDetail1, dtCompanyProfile1, dtCustomer1 As DataTable
            Dim dsSGroups As DataSet
            Dim ms As MemoryStream

            ' The report layout is stored as bytes in the Reports table under the configured
            ' direct-print report ID. If several rows match, the last one read wins.
            moReport.intReportID = moOptionSetting.OS_DirectPrintReportID
            cmd = New SqlCommand("", moNetwork.gCnnPCE)

            strSQL = "SELECT * FROM Reports WHERE ID = @ID"
            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@ID", moReport.intReportID)
            dr = cmd.ExecuteReader
            While dr.Read
                rpt1 = dr.Item("ReportFile")
            End While
            dr.Close()

            dtCompanyProfile = New DataTable
            dtCustomer = New DataTable

            dtCompanyProfile = daCompanyProfile.GetCompanyProfile
            dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)

            ' The master is reread from the database by the code just saved, so the printout shows
            ' stored values, not the form's fields.
            dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

            dtMaster1 = New DataTable
            dtDetail1 = New DataTable
            dtCompanyProfile1 = New DataTable
            dtCustomer1 = New DataTable
            dsSGroups = New DataSet

            ' Copies are added to the DataSet, because a DataTable can belong to only one DataSet
            ' and adding one that already has an owner throws.
            dtMaster1 = dtMaster.Copy
            dtDetail1 = dtDetail.Copy
            dtCompanyProfile1 = dtCompanyProfile.Copy
            dtCustomer1 = dtCustomer.Copy
            ' Tables are added in the order master, detail, company profile, customer; both print
            ' paths use this order.
            dsSGroups.Tables.Add(dtMaster1)
            dsSGroups.Tables.Add(dtDetail1)
            dsSGroups.Tables.Add(dtCompanyProfile1)
            dsSGroups.Tables.Add(dtCustomer1)

            ' The layout is loaded from the stored bytes and bound to the four-table DataSet
            ' before printing.
            ms = New MemoryStream(rpt1)
            cReport = DevExpress.XtraReports.UI.XtraReport.FromStream(ms, True)
            cReport.DataSource = dsSGroups
            ' Turning off the margins warning and the status dialog lets Print send the report to
            ' the default printer without stopping for prompts.
            cReport.PrintingSystem.ShowMarginsWarning = False
            cReport.ShowPrintStatusDialog = False
            cReport.Print()
        End If
    End Sub

    Private Sub btnSwapMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        Dim strMemberCardNo As String
        Dim dtMemberDetail As DataTable

        ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both end the
        ' handler.
        strMemberCardNo = InputBox("Member Card No", "")

        If strMemberCardNo = "" Then
            Exit Sub
        End If

        dtMemberDetail = New DataTable

        dtMemberDetail = daMember.GetMemberDetailByMemberCardNo(strMemberCardNo)

        If dtMemberDetail.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The first matching member row supplies the customer and the credit shown.
        cboCustomer.EditValue = dtMemberDetail.Rows(0)("ID")
        lblCredit.Text = dtMemberDetail.Rows(0)("Credit").ToString

        ' CDec keeps any fraction of the credit text, so "0.4" counts as credit. Empty text
        ' throws.
        If CDec(lblCredit.Text) > 0 Then
            ' Changing the check state raises CheckedChanged, which recalculates. The explicit
            ' call below still covers the case where the state does not change.
            chkUseCredit.Checked = True
        Else
            chkUseCredit.Checked = False
        End If

        CalculateNetTotal()
    End Sub

    Private Sub chkUseCredit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        ' Toggling credit use changes the net total, so it is recalculated at once.
        CalculateNetTotal()
    End Sub

    Private Sub txtDeposit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeposit.EditValueChanged
        ' Each deposit edit recalculates the net total, so totals follow typing.
        CalculateNetTotal()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A preview form gets the same four-table DataSet as the automatic print, with the master
        ' reloaded by txtMasterCode.
        Dim frmCommonPrint As New CommonPrint
        Dim dsSGroups As DataSet
        Dim dtCompanyProfile, dtCustomer, dtMaster1, dtDetail1, dtCompanyProfile1, dtCustomer1 As DataTable

        dsSGroups = New DataSet
        dtCompanyProfile = New DataTable
        dtCustomer = New DataTable

        dtCompanyProfile = daCompanyProfile.GetCompanyProfile
        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)

        dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

        dtMaster1 = New DataTable
        dtDetail1 = New DataTable
        dtCompanyProfile1 = New DataTable
        dtCustomer1 = New DataTable

        dtMaster1 = dtMaster.Copy
        dtDetail1 = dtDetail.Copy
        dtCompanyProfile1 = dtCompanyProfile.Copy
        dtCustomer1 = dtCustomer.Copy
        dsSGroups.Tables.Add(dtMaster1)
        dsSGroups.Tables.Add(dtDetail1)
        dsSGroups.Tables.Add(dtCompanyProfile1)
        dsSGroups.Tables.Add(dtCustomer1)

        frmCommonPrint.Text = "PURCHASE RETURN FORM"
        frmCommonPrint.ReportCategory = ReportCategory.PurchaseReturn
        frmCommonPrint.ds = dsSGroups
        frmCommonPrint.ShowDialog()
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim strBarcode As String
        Dim dt As DataTable

        ' A barcode with no match ends the handler silently, unlike the serial-number lookup,
        ' which shows a message.
        strBarcode = InputBox("Item Barcode", "")

        If strBarcode = "" Then
            Exit Sub
        End If

        dt = New DataTable

        dt = daItem.GetItemByBarcode(strBarcode)

        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        ' In every lookup here, the category is assigned before the item.
        cboCategory.EditValue = dt.Rows(0)("Category")
        cboItem.EditValue = dt.Rows(0)("ID")
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim strSerialNo As String
        Dim dt As DataTable

        strSerialNo = InputBox("Item Serial No", "")

        If strSerialNo = "" Then
            Exit Sub
        End If

        dt = New DataTable

        ' The serial number is searched only among sold items, and the number entered is copied
        ' into txtSerialNo.
        dt = daItem.GetItemBySerialNo_SOLD(strSerialNo)

        If dt.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.cboCategory.EditValue = dt.Rows(0)("Category")
        Me.cboItem.EditValue = dt.Rows(0)("ID")
        Me.txtSerialNo.Text = strSerialNo
    End Sub

    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        Dim frmitemList As New ItemList

        frmitemList.SelectItem = True
        frmitemList.ShowDialog()

        ' The ItemList dialog reports its choice through the global PV_SelectedItemID; a value of
        ' 0 means nothing was chosen.
        If PV_SelectedItemID > 0 Then
            Dim dtItem As DataTable

            dtItem = New DataTable
            dtItem = daItem.GetItemDetail(PV_SelectedItemID)

            If dtItem.Rows.Count = 0 Then
                Exit Sub
            End If

            Me.cboCategory.EditValue = dtItem.Rows(0)("Category")
            Me.cboItem.EditValue = dtItem.Rows(0)("ID")

            ' The global is reset so a later dialog that closes without a choice does not reuse
            ' this item.
            PV_SelectedItemID = 0
        End If
    End Sub

    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim frm As New ScanBarcodeAndSelectSerialNo

        frm.ShowDialog()

        ' The scan dialog returns item, quantity and serial number through three globals.
        If PV_SelectedItemID > 0 Then
            Dim dt As DataTable

            dt = New DataTable
            dt = daItem.GetItemDetail(PV_SelectedItemID)

            If dt.Rows.Count = 0 Then
                Exit Sub
            End If

            Me.cboCategory.EditValue = dt.Rows(0)("Category")
            Me.cboItem.EditValue = dt.Rows(0)("ID")
            Me.txtQty.Text = PV_SelectedItemQty
            Me.txtSerialNo.Text = PV_SelectedItemSerialNo

            ' All three globals are cleared after use, for the same reason as in the item search.
            PV_SelectedItemID = 0
            PV_SelectedItemQty = 0
            PV_SelectedItemSerialNo = ""
        End If
    End Sub

End Class
