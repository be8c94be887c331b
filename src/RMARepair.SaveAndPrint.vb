' Saves the repair form's header and line items through daRMA, prints the result, and fills the
' item pickers from barcode, serial number, list or member-card lookups. The line items sit in the
' form-level DataTable dtDetail, which the delete, save and print handlers all read.
' CalculateNetTotal runs again after a delete, a member swap, or a change to the deposit or the
' credit checkbox. A save under ADD or PASS writes the new master code into txtMasterCode, and
' both print paths use that code to reload the saved header. Item dialogs return their choice
' through the shared PV_Selected values, which the handlers clear after use.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Partial Public Class RMARepair
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Removes the selected line from dtDetail by matching its ID column, then makes the grid and
    ''' totals catch up.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount < 1 Then Exit Sub

        ' The row handle is the Integer conversion of what moPublicFunction.ArrayToString returns
        ' for the selected row handles, so the grid is expected to have a single selected row
        ' here.
        Dim intSelectedRow As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        Dim intItemID As Integer = GridView1.GetRowCellValue(intSelectedRow, GridView1.Columns("ID"))
        Dim rowItem As DataRow

        ' Only the first row whose ID matches is deleted. If no row matches, the table is left as
        ' it was.
        For Each rowItem In dtDetail.Rows
            If rowItem.Item("ID") = intItemID Then
                ' Exit For right after Delete stops the For Each as soon as the collection has
                ' changed. Going on with the loop after that change is not allowed.
                rowItem.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges removes rows marked as deleted from the table, so the row count and later
        ' loops over Rows no longer see them.
        dtDetail.AcceptChanges()
        ' These calls run after AcceptChanges so they work on the table with the row already gone.
        RefreshTTDetail()
        CalculateNetTotal()
    End Sub

    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click
        Dim frm As New ItemDetail
        frm.Action = "ADD"
        frm.ShowDialog()
        ' Reloads the category lookup from active Category_Item rows, ordered by name, so a
        ' category added in the ItemDetail dialog can be chosen.
        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)

        ' Clearing to Nothing before setting 1 makes the value change even when it was already 1,
        ' so the editor raises its change event again.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1
    End Sub

    ''' <summary>
    ''' Checks only the received amount: "" fails, "abc" fails, and "12.5" passes. The other text
    ''' boxes read in btnSave_Click are converted to Decimal without this check, so they must also
    ''' hold numeric text when saving.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If txtReceivedAmount.Text = "" Or Not IsNumeric(txtReceivedAmount.Text) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Both validations must pass before anything is written. Action picks the path: ADD or PASS
    ''' inserts under a new code, and EDIT rewrites the record under the existing MasterCode.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not DxValidationProvider1.Validate Then Exit Sub
        If Not DataValidate() Then Exit Sub

        'Master
        Dim strType As String = lblCategory.Text

        ' A new code is fetched on every save. Only the ADD or PASS path uses it and then advances
        ' the counter.
        Dim strMasterCode As String = daCode.GetNewRepairCode
        Dim iCustomerID As Integer = cboCustomer.EditValue
        Dim iUseMemberCredit As Integer = chkUseCredit.EditValue
        Dim decUseMemberCredit As Decimal = txtMemberUseCredit.Text
        ' The subtotal comes from the grid's summary for the total column, not from summing
        ' dtDetail.
        Dim decSubTotal As Decimal = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        Dim decDiscountPercent As Decimal = txtDiscount.Text
        Dim decNetTotal As Decimal = lblNetTotal2.Text
        Dim decDeposit As Decimal = txtDeposit.Text
        Dim decAmountReceived As Decimal = txtReceivedAmount.Text
        ' Change amount, item description and payment method are fixed values here ("CASH" is
        ' passed whatever cboPaymentMethod shows). The text of cboPaymentMethod goes into the
        ' cashier name argument.
        Dim decChangeAmount As Decimal = 0
        Dim iTotalItemCount As Integer = dtDetail.Rows.Count
        Dim strTotalItemDesc As String = ""
        Dim iSalesPerson As Integer = cboSalesPerson.EditValue
        Dim iOfficeUse As Integer = chkOfficeUse.EditValue
        Dim strOrderNo As String = txtOrderNo.Text
        Dim strCourierNo As String = txtCourierNo.Text
        Dim dtOrderDate As DateTime = cboDate.DateTime
        Dim strCreator As String = CurrUserName
        Dim strCashierName As String = cboPaymentMethod.Text
        Dim strChequeNo As String = txtChequeNo.Text
        Dim strPaymentInfo As String = txtPaymentInfo.Text
        Dim dtCreateTime As DateTime = Now
        Dim strUpdater As String = CurrUserName
        Dim strPaymentMethod As String = "CASH"

        Dim strCourierCompany As String = cboCourierCompany.Text
        Dim strContactName As String = txtContactName.Text
        Dim strContactNo As String = txtContactNo.Text

        'Detail
        Dim iSeqNo As Integer
        Dim iItemID As Integer
        Dim strItemCode As String
        Dim strItemName As String
        Dim strItemDesc As String
        Dim strItemCategory As String
        Dim iItemCategoryID As Integer
        Dim strItemSupplier As String
        Dim decUnitPrice As Decimal
        Dim dblQty As Double
        Dim strUOM As String
        Dim decDiscount As Decimal
        Dim decSubTotal2 As Decimal
        Dim iTaxable As Integer
        Dim decTaxAmount As Decimal
        Dim decCost As Decimal
        Dim iNotDeductStock As Integer
        Dim strItemBrand As String

        If Action = "ADD" Or Action = "PASS" Then
            ' The detail rows and the code update run only if this master insert returns True.
            ' Otherwise the sub exits before any print.
            If daRMA.INSERT2TTMaster(strType, strMasterCode, iCustomerID, iUseMemberCredit, decUseMemberCredit, decSubTotal, decDiscountPercent, decNetTotal, _
                                              decDeposit, decAmountReceived, decChangeAmount, iTotalItemCount, strTotalItemDesc, iSalesPerson, iOfficeUse, strOrderNo, _
                                              strCourierNo, dtOrderDate, strCreator, strCashierName, strChequeNo, strPaymentInfo, strPaymentMethod, _
                                              strCourierCompany, strContactName, strContactNo) Then
                ' The counter advances only after the master row has been written with the code.
                daCode.UpdateRepairCode()

                ' Every field comes from dtDetail row X, so the lines stay paired even when the
                ' grid shows them sorted, as after Up or Down.
                For X As Integer = 0 To dtDetail.Rows.Count - 1
                    iSeqNo = dtDetail.Rows.Item(X).Item("SeqNo")
                    iItemID = dtDetail.Rows.Item(X).Item("ItemID") 'ItemService ID
                    strItemCode = dtDetail.Rows.Item(X).Item("ItemCode").ToString
                    strItemName = dtDetail.Rows.Item(X).Item("ItemName").ToString
                    strItemDesc = dtDetail.Rows.Item(X).Item("ItemDesc").ToString 'ItemDesc
                    strItemCategory = dtDetail.Rows.Item(X).Item("ItemCategory").ToString
                    iItemCategoryID = dtDetail.Rows.Item(X).Item("ItemCategoryID")
                    ' Supplier, tax, tax amount, cost and the no-stock-deduction flag are always
                    ' written as empty or zero for repair lines.
                    strItemSupplier = ""
                    decUnitPrice = dtDetail.Rows.Item(X).Item("UnitPrice")
                    dblQty = dtDetail.Rows.Item(X).Item("Quantity")
                    strUOM = dtDetail.Rows.Item(X).Item("UOM").ToString
                    decDiscount = dtDetail.Rows.Item(X).Item("Discount")
                    decSubTotal2 = dtDetail.Rows.Item(X).Item("SubTotal")
                    iTaxable = 0
                    decTaxAmount = 0.0
                    decCost = 0.0
                    iNotDeductStock = 0
                    strItemBrand = dtDetail.Rows.Item(X).Item("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(iSeqNo, strMasterCode, iItemID, strItemCode, strItemName, strItemDesc, strItemCategory, iItemCategoryID, _
                                       strItemSupplier, decUnitPrice, dblQty, strUOM, decDiscount, decSubTotal2, iTaxable, _
                                       decTaxAmount, decCost, iNotDeductStock, strItemBrand)

                Next

                MsgBox("Save Successfully", MsgBoxStyle.Information)

                ' Marks the bill as saved for code elsewhere that reads this flag.
                FGT_CashBillSaveYesNo = True

                ' Disabling Save stops a second insert of the same lines under another new code.
                ' Enabling Print relies on txtMasterCode being set just below.
                btnSave.Enabled = False
                btnPrint.Enabled = True

                txtMasterCode.Text = strMasterCode
            Else
                Exit Sub
            End If

        ElseIf Action = "EDIT" Then
            ' EDIT keeps the record's existing code. The one fetched above is not used, and the
            ' counter is not advanced.
            strMasterCode = MasterCode

            If daRMA.UPDATE2TTMaster(ID, strType, strMasterCode, iCustomerID, iUseMemberCredit, decUseMemberCredit, decSubTotal, decDiscountPercent, decNetTotal, _
                                    decDeposit, decAmountReceived, decChangeAmount, iTotalItemCount, strTotalItemDesc, iSalesPerson, iOfficeUse, strOrderNo, _
                                    strCourierNo, dtOrderDate, strCreator, dtCreateTime, strUpdater, strCashierName, strChequeNo, strPaymentInfo, strPaymentMethod, _
                                    strCourierCompany, strContactName, strContactNo) = True Then

                ' Old detail rows are deleted before all current rows are inserted again, so lines
                ' removed in the grid disappear from the database. Inserting first would duplicate
                ' lines.
                Call daRMA.DELETE2TTDetail(strMasterCode)

                For X As Integer = 0 To dtDetail.Rows.Count - 1
                    iSeqNo = dtDetail.Rows.Item(X).Item("SeqNo")
                    iItemID = dtDetail.Rows.Item(X).Item("ItemID") 'ItemService ID
                    strItemCode = dtDetail.Rows.Item(X).Item("ItemCode").ToString
                    strItemName = dtDetail.Rows.Item(X).Item("ItemName").ToString
                    strItemDesc = dtDetail.Rows.Item(X).Item("ItemDesc").ToString 'ItemDesc
                    strItemCategory = dtDetail.Rows.Item(X).Item("ItemCategory").ToString
                    iItemCategoryID = dtDetail.Rows.Item(X).Item("ItemCategoryID")
                    strItemSupplier = ""
                    decUnitPrice = dtDetail.Rows.Item(X).Item("UnitPrice")
                    dblQty = dtDetail.Rows.Item(X).Item("Quantity")
                    strUOM = dtDetail.Rows.Item(X).Item("UOM").ToString
                    decDiscount = dtDetail.Rows.Item(X).Item("Discount")
                    decSubTotal2 = dtDetail.Rows.Item(X).Item("SubTotal")
                    iTaxable = 0
                    decTaxAmount = 0
                    decCost = 0.0
                    iNotDeductStock = 0
                    strItemBrand = dtDetail.Rows.Item(X).Item("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(iSeqNo, strMasterCode, iItemID, strItemCode, strItemName, strItemDesc, strItemCategory, iItemCategoryID, _
                                       strItemSupplier, decUnitPrice, dblQty, strUOM, decDiscount, decSubTotal2, iTaxable, _
                                       decTaxAmount, decCost, iNotDeductStock, strItemBrand)
                Next

                MsgBox("Save Successfully", MsgBoxStyle.Information)

                btnSave.Enabled = False
            End If
        End If

        ' Only a save that is not under EDIT goes on to the automatic print.
        If Action = "EDIT" Then Exit Sub

        ' Loads the report layout stored in the Reports table, binds it to a fresh DataSet and
        ' sends it straight to the printer.
        If moOptionSetting.OS_PrintAfterSave = True Then
            Dim xrptCB As New DevExpress.XtraReports.UI.XtraReport

            Dim bytRep() As Byte
            moReport.intReportID = moOptionSetting.OS_DirectPrintReportID
            ' gCnnPCE must already be open, because ExecuteReader needs an open connection.
            Dim cmd As SqlCommand = New SqlCommand("", gCnnPCE)
            Dim str As String = "SELECT * FROM Reports WHERE ID = @ID"
            cmd.CommandText = str
            cmd.Parameters.AddWithValue("@ID", moReport.intReportID)
            Dim dtrRep As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' If several rows came back, the last one's ReportFile would win. If none match,
            ' bytRep stays Nothing, and building the MemoryStream below then throws.
            Do While dtrRep.Read
                bytRep = dtrRep("ReportFile")
            Loop
            dtrRep.Close()

            Dim dtCompanyProfile As New DataTable
            Dim dtCustomer As New DataTable

            dtCompanyProfile = daCompanyProfile.GetCompanyProfile
            dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)

            ' The header is read back from the database by the code just saved, so the report
            ' shows the stored values.
            dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

            Dim dtMaster2 As DataTable = New DataTable
            Dim dtDetail2 As DataTable = New DataTable
            Dim dtCompanyProfile2 As DataTable = New DataTable
            Dim dtCustomer2 As DataTable = New DataTable
            Dim dsCB2 As DataSet = New DataSet

            ' Copies are added because a DataTable can belong to only one DataSet at a time. This
            ' also keeps the form's own dtDetail out of the report's DataSet.
            dtMaster2 = dtMaster.Copy
            dtDetail2 = dtDetail.Copy
            dtCompanyProfile2 = dtCompanyProfile.Copy
            dtCustomer2 = dtCustomer.Copy

            ' Tables are added in the order master, detail, company profile, customer, the same
            ' order btnPrint_Click uses.
            dsCB2.Tables.Add(dtMaster2)
            dsCB2.Tables.Add(dtDetail2)
            dsCB2.Tables.Add(dtCompanyProfile2)
            dsCB2.Tables.Add(dtCustomer2)

            Dim ms As New System.IO.MemoryStream(bytRep)
            xrptCB = DevExpress.XtraReports.UI.XtraReport.FromStream(ms, True)

            xrptCB.DataSource = dsCB2
            ' With the margins warning and the print status dialog turned off, Print sends the job
            ' to the default printer without any prompt.
            xrptCB.PrintingSystem.ShowMarginsWarning = False
            xrptCB.ShowPrintStatusDialog = False
            xrptCB.Print()
        End If
    End Sub

    ''' <summary>
    ''' Looks up a member by card number, makes that member the customer, shows their credit and
    ''' turns on credit use when the credit is above zero.
    ''' </summary>
    Private Sub btnSwapMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        Dim strMemberCardNo As String = InputBox("Member Card No")
        ' InputBox returns "" when the user cancels or enters nothing, so both cases end here.
        If strMemberCardNo = "" Then Exit Sub

        Dim dt As New DataTable
        dt = daMember.GetMemberDetailByMemberCardNo(strMemberCardNo)

        If dt.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
        Else
            ' Only the first matching member row is used.
            cboCustomer.EditValue = dt.Rows(0).Item("ID")

            lblCredit.Text = dt.Rows(0).Item("Credit").ToString

            ' Any positive credit, including a fraction, checks the box. The credit text must be
            ' numeric.
            If CDec(lblCredit.Text) > 0 Then
                ' Setting Checked fires chkUseCredit_CheckedChanged when the value actually
                ' changes, so the total may be recalculated there as well as below.
                chkUseCredit.Checked = True
            Else
                chkUseCredit.Checked = False
            End If

            CalculateNetTotal()
        End If
    End Sub

    ''' <summary>
    ''' Any toggle of credit use, by the user or by btnSwapMember_Click, recomputes the net total.
    ''' </summary>
    Private Sub chkUseCredit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        CalculateNetTotal()
    End Sub

    Private Sub txtDeposit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeposit.EditValueChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Builds the same four-table DataSet as the print-after-save path and hands it to CommonPrint,
    ''' where the user picks and prints a repair report.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frm As New CommonPrint
        Dim ds = New DataSet
        Dim dtCompanyProfile As New DataTable
        Dim dtCustomer As New DataTable

        dtCompanyProfile = daCompanyProfile.GetCompanyProfile
        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)

        ' Reloads the header by txtMasterCode, which a successful ADD or PASS save fills. The
        ' lines, by contrast, come from the in-memory dtDetail and are not reloaded.
        dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

        Dim dtMaster2 As DataTable = New DataTable
        Dim dtDetail2 As DataTable = New DataTable
        Dim dtCompanyProfile2 As DataTable = New DataTable
        Dim dtCustomer2 As DataTable = New DataTable

        dtMaster2 = dtMaster.Copy
        dtDetail2 = dtDetail.Copy
        dtCompanyProfile2 = dtCompanyProfile.Copy
        dtCustomer2 = dtCustomer.Copy

        ds.Tables.Add(dtMaster2)
        ds.Tables.Add(dtDetail2)
        ds.Tables.Add(dtCompanyProfile2)
        ds.Tables.Add(dtCustomer2)

        frm.Text = "REPAIR FORM"

        frm.ReportCategory = ReportCategory.REPAIR
        frm.ds = ds

        frm.ShowDialog()
    End Sub

#Region "Function Button"

    ''' <summary>
    ''' Finds an item by barcode and selects its category and then the item. If no match is found,
    ''' nothing happens and no message is shown.
    ''' </summary>
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim strBarcode As String = InputBox("Item Barcode")
        If strBarcode = "" Then Exit Sub

        Dim dt As New DataTable
        dt = daItem.GetItemByBarcode(strBarcode)

        If dt.Rows.Count = 0 Then Exit Sub

        ' Category is set before the item in every lookup handler here.
        cboCategory.EditValue = dt.Rows(0).Item("Category")
        cboItem.EditValue = dt.Rows(0).Item("ID")

    End Sub

    ''' <summary>
    ''' Finds an item by serial number through GetItemBySerialNo_SOLD and also copies the entered
    ''' serial into txtSerialNo. Unlike the barcode lookup, it reports when nothing is found.
    ''' </summary>
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim strSerialNo As String = InputBox("Item Serial No")
        If strSerialNo = "" Then Exit Sub

        Dim dt As New DataTable
        dt = daItem.GetItemBySerialNo_SOLD(strSerialNo)

        If dt.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
        Else
            cboCategory.EditValue = dt.Rows(0).Item("Category")
            cboItem.EditValue = dt.Rows(0).Item("ID")
            txtSerialNo.Text = strSerialNo
        End If

    End Sub

    ''' <summary>
    ''' ItemList returns its choice through the shared PV_SelectedItemID, and a value of 0 or less
    ''' means nothing was picked.
    ''' </summary>
    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        Dim frm As New ItemList
        frm.SelectItem = True
        frm.ShowDialog()

        If PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(PV_SelectedItemID)

            If dt.Rows.Count = 0 Then Exit Sub

            cboCategory.EditValue = dt.Rows(0).Item("Category")
            cboItem.EditValue = dt.Rows(0).Item("ID")

            ' Reset so a later check of PV_SelectedItemID > 0 does not reuse this pick.
            PV_SelectedItemID = 0
        End If
    End Sub

    ''' <summary>
    ''' The scan dialog returns the item, quantity and serial number through the shared PV_Selected
    ''' values, and this handler copies them into the entry fields.
    ''' </summary>
    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim frmScanBarcode As New ScanBarcodeAndSelectSerialNo
        frmScanBarcode.ShowDialog()

        If PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(PV_SelectedItemID)

            If dt.Rows.Count = 0 Then Exit Sub

            cboCategory.EditValue = dt.Rows(0).Item("Category")
            cboItem.EditValue = dt.Rows(0).Item("ID")

            txtQty.Text = PV_SelectedItemQty
            txtSerialNo.Text = PV_SelectedItemSerialNo

            ' All three shared values are cleared together so the next dialog starts from no
            ' selection.
            PV_SelectedItemID = 0
            PV_SelectedItemQty = 0
            PV_SelectedItemSerialNo = ""
        End If
    End Sub

#End Region

End Class
