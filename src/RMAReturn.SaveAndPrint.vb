' Handles the return form's detail-grid deletion, saving, printing, member swapping and item
' lookup. Saving runs two validation stages, reads totals and header values from the form's
' controls, and writes a master record through daRMA. It then writes every dtDetail row as a
' detail record under the same master code. ADD and PASS take a new code from daCode and advance
' it only after the master insert succeeds; EDIT reuses MasterCode, deletes the old details and
' reinserts them. The lookup handlers set cboCategory and then cboItem, and the dialog-based ones
' read the selection back through shared moSALES fields, which they reset afterwards.
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils

Partial Public Class RMAReturn
    Inherits DevExpress.XtraEditors.XtraForm

    '---Public Variables

    '--Master
    '--Detail

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' An empty grid exits here, before any selected row handle or ID is read.
        If (GridView1.RowCount < 1) Then Exit Sub
        Dim intRowHandle As Integer
        ' The result of ArrayToString is implicitly converted to Integer, so this line needs the
        ' selection to render as a single numeric row handle.
        intRowHandle = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        ' The grid's ID cell is the key used to find the matching row in dtDetail, the table
        ' behind the grid.
        Dim intBillID As Integer = GridView1.GetRowCellValue(intRowHandle, GridView1.Columns("ID"))

        ' Only the first row whose ID matches is deleted. If none matches, nothing is removed, but
        ' the steps after the loop still run.
        For Each dtRow As DataRow In dtDetail.Rows
            If dtRow.Item("ID") = intBillID Then
                dtRow.Delete()
                Exit For
            End If
        Next

        '---Must Call This Function To Save The Data
        dtDetail.AcceptChanges()
        ' AcceptChanges just above physically removes the deleted row from dtDetail, so these two
        ' calls see only the remaining rows.
        RefreshTTDetail()
        CalculateNetTotal()
    End Sub

    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click
        ' ItemDetail opens modally in ADD mode, so the category reload below waits until that
        ' dialog is closed.
        Dim objfrm As New ItemDetail
        objfrm.Action = "ADD"
        objfrm.ShowDialog()
        ' Only categories with Status = 1 are loaded, ordered by name, with ID as the value and
        ' CategoryName as the display text.
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        ' Clearing to Nothing first makes sure EditValue really changes when it is set to 1, even
        ' if it was already 1.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1

    End Sub

    ''' <summary>
    ''' Checks only txtReceivedAmount. An empty or non-numeric value shows a message and returns
    ''' False; the other amount fields are not checked here.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If (txtReceivedAmount.Text = "") Or (IsNumeric(txtReceivedAmount.Text) = False) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Saving runs two gates in order: the DxValidationProvider rules, then DataValidate. Failing
    ''' either one leaves the database untouched.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If Not DxValidationProvider1.Validate() Then Exit Sub

        If Not DataValidate() Then Exit Sub

        '---declare
        Dim strTTCategory As String
        Dim strTTMasterCode As String
        Dim intTTCustID As Integer
        Dim intTTUseCredit As Integer
        Dim decTTUseCreditAmount As Decimal
        Dim decTTTotal As Decimal
        Dim decTTDiscount As Decimal
        Dim decTTNetTotal As Decimal
        Dim decTTDeposit As Decimal
        Dim decTTReceivedAmount As Decimal
        Dim decTTChangeCreditAmount As Decimal
        Dim intTTNoItem As Integer
        Dim strTTRemark As String
        Dim intTTSalesPersonID As Integer
        Dim intTTOfficeUse As Integer
        Dim strTTOrderNo As String
        Dim strTTCourierNo As String
        Dim dtTTTransDate As Date
        Dim strTTCreatedBy As String
        Dim strTTPayMtd As String
        Dim strTTChequeNo As String
        Dim strTTPayInfo As String
        Dim dtTTCreatedOn As Date
        Dim strTTLastModifiedBy As String
        Dim strTTPaymentMethod As String
        Dim strTTCourierCompany As String


        Dim strTTContactName As String
        Dim strTTContactNo As String
        Dim blnTTSaved As Boolean = False

        ' A new code is fetched for every action. For EDIT it is replaced by MasterCode further
        ' down, and for ADD or PASS it is advanced only after the master insert succeeds.
        strTTMasterCode = daCode.GetNewReturnCode

        intTTSalesPersonID = cboSalesPerson.EditValue
        intTTCustID = cboCustomer.EditValue
        intTTOfficeUse = chkOfficeUse.EditValue
        strTTOrderNo = txtOrderNo.Text
        strTTCourierNo = txtCourierNo.Text
        dtTTTransDate = cboDate.DateTime
        strTTCreatedBy = moPublicValue.CurrUserName
        strTTPayMtd = cboPaymentMethod.Text
        strTTChequeNo = txtChequeNo.Text
        strTTPayInfo = txtPaymentInfo.Text
        dtTTCreatedOn = Now
        strTTLastModifiedBy = moPublicValue.CurrUserName
        ' The payment method is always saved as "CASH", while the combo text goes separately into
        ' strTTPayMtd; both values are passed to the master insert and update.
        strTTPaymentMethod = "CASH"  '---Default Payment ForCash

        strTTCourierCompany = cboCourierCompany.Text

        strTTContactName = txtContactName.Text
        strTTContactNo = txtContactNo.Text

        intTTUseCredit = chkUseCredit.EditValue
        ' These Decimal assignments convert control text implicitly. Text that does not convert
        ' raises an exception here, because DataValidate covers only txtReceivedAmount.
        decTTUseCreditAmount = txtMemberUseCredit.Text
        ' Total is the grid column's summary value, converted through Double into Decimal.
        decTTTotal = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        decTTDiscount = txtDiscount.Text
        ' Net total is whatever lblNetTotal2 currently shows, so it is saved as displayed rather
        ' than recomputed here.
        decTTNetTotal = lblNetTotal2.Text
        decTTDeposit = txtDeposit.Text
        decTTReceivedAmount = txtReceivedAmount.Text
        ' Change credit is always saved as 0 and the remark as an empty string, and the item count
        ' is the number of dtDetail rows.
        decTTChangeCreditAmount = 0
        intTTNoItem = dtDetail.Rows.Count
        strTTCategory = lblCategory.Text
        strTTRemark = ""

        ' ADD and PASS share the insert path and EDIT uses the update path. Any other Action value
        ' saves nothing, and the print checks below then exit because blnTTSaved stays False.
        If (Action = "ADD") Or (Action = "PASS") Then

            ' Detail rows are written only if the master insert returns True. Nothing is shown
            ' when it returns False.
            If daRMA.INSERT2TTMaster(strTTCategory, strTTMasterCode, intTTCustID, intTTUseCredit, _
                                       decTTUseCreditAmount, decTTTotal, decTTDiscount, decTTNetTotal, decTTDeposit, _
                                       decTTReceivedAmount, decTTChangeCreditAmount, intTTNoItem, strTTRemark, _
                                       intTTSalesPersonID, intTTOfficeUse, _
                                       strTTOrderNo, strTTCourierNo, dtTTTransDate, strTTCreatedBy, _
                                       strTTPayMtd, strTTChequeNo, strTTPayInfo, strTTPaymentMethod, _
                                       strTTCourierCompany, strTTContactName, strTTContactNo) = True Then

                ' The return code advances only after a successful master insert, so a failed
                ' insert does not consume a code.
                daCode.UpdateReturnCode()

                Dim intTTSeqNo As Integer
                Dim intTTItemID As Integer
                Dim strTTItemCode As String
                Dim strTTItemName As String
                Dim strTTItemDesc As String
                Dim strTTCateName As String
                Dim intTTCateID As Integer
                Dim strTTSerialNo As String
                Dim dcTTUnitPrice As Decimal
                Dim dbTTQty As Double
                Dim strTTUOM As String
                Dim decTTDiscount2 As Decimal
                Dim decTTSubTotal As Decimal
                Dim intTTFOC As Integer
                Dim decTTCostPrice As Decimal
                Dim decTTCostPrice1 As Decimal
                Dim intTTSeqNoItem As Integer
                Dim strTTItemBrand As String

                ' Rows are written in table order. Serial number, FOC, both cost prices and
                ' SeqNoItem are fixed blanks or zeros rather than values from the row.
                For i = 0 To dtDetail.Rows.Count - 1

                    ' Numeric columns are assigned directly, so a DBNull in them raises a
                    ' conversion exception. String columns go through ToString, which turns DBNull
                    ' into an empty string.
                    intTTSeqNo = dtDetail.Rows(i).Item("SeqNo")

                    intTTItemID = dtDetail.Rows(i).Item("ItemID")
                    strTTItemCode = dtDetail.Rows(i).Item("ItemCode").ToString
                    ' Every value, including name and description, comes from dtDetail row i.
                    strTTItemName = dtDetail.Rows(i).Item("ItemName").ToString
                    strTTItemDesc = dtDetail.Rows(i).Item("ItemDesc").ToString
                    strTTCateName = dtDetail.Rows(i).Item("ItemCategory").ToString
                    intTTCateID = dtDetail.Rows(i).Item("ItemCategoryID")
                    strTTSerialNo = ""
                    dcTTUnitPrice = dtDetail.Rows(i).Item("UnitPrice")
                    dbTTQty = dtDetail.Rows(i).Item("Quantity")
                    strTTUOM = dtDetail.Rows(i).Item("UOM").ToString
                    decTTDiscount2 = dtDetail.Rows(i).Item("Discount")
                    decTTSubTotal = dtDetail.Rows(i).Item("SubTotal")
                    intTTFOC = 0
                    decTTCostPrice = 0
                    decTTCostPrice1 = 0
                    intTTSeqNoItem = 0
                    strTTItemBrand = dtDetail.Rows(i).Item("ItemBrand").ToString

                    ' The return value of each detail insert is not checked, and the success
                    ' message follows regardless of it.
                    daRMA.INSERT2TTDetail(intTTSeqNo, strTTMasterCode, intTTItemID, strTTItemCode, strTTItemName, strTTItemDesc, _
                                          strTTCateName, intTTCateID, strTTSerialNo, dcTTUnitPrice, dbTTQty, strTTUOM, _
                                          decTTDiscount2, decTTSubTotal, intTTFOC, decTTCostPrice1, decTTCostPrice, _
                                          intTTSeqNoItem, strTTItemBrand)

                Next
                '---MSGBox Here---
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' Sets a flag on the shared moPublicValue object, so the save result is visible
                ' outside this form.
                moPublicValue.FGT_CashBillSaveYesNo = True
                ' Disabling Save after a successful insert blocks a second insert of the same
                ' return. Print is enabled because txtMasterCode now holds the code that printing
                ' reloads by.
                btnSave.Enabled = False
                btnPrint.Enabled = True
                txtMasterCode.Text = strTTMasterCode
                ' Only this path sets blnTTSaved, so direct printing happens only after a
                ' successful ADD or PASS save.
                blnTTSaved = True

            End If

        ElseIf Action = "EDIT" Then
            ' EDIT keeps the existing code and record ID. The update also passes the current time
            ' as CreatedOn and the current user as LastModifiedBy.
            strTTMasterCode = MasterCode

            If daRMA.UPDATE2TTMaster(ID, strTTCategory, strTTMasterCode, intTTCustID, intTTUseCredit, _
                                       decTTUseCreditAmount, decTTTotal, decTTDiscount, decTTNetTotal, decTTDeposit, _
                                       decTTReceivedAmount, decTTChangeCreditAmount, intTTNoItem, strTTRemark, _
                                       intTTSalesPersonID, intTTOfficeUse, _
                                       strTTOrderNo, strTTCourierNo, dtTTTransDate, strTTCreatedBy, _
                                       dtTTCreatedOn, strTTLastModifiedBy, _
                                       strTTPayMtd, strTTChequeNo, strTTPayInfo, strTTPaymentMethod, _
                                       strTTCourierCompany, strTTContactName, strTTContactNo) = True Then

                ' Existing details for this code are deleted only after the master update
                ' succeeds, and then every current dtDetail row is reinserted, so removed grid
                ' lines disappear from storage.
                daRMA.DELETE2TTDetail(strTTMasterCode)

                Dim intTTSeqNo As Integer
                Dim intTTItemID As Integer
                Dim strTTItemCode As String
                Dim strTTItemName As String
                Dim strTTItemDesc As String
                Dim strTTCateName As String
                Dim intTTCateID As Integer
                Dim strTTSerialNo As String
                Dim dcTTUnitPrice As Decimal
                Dim dbTTQty As Double
                Dim strTTUOM As String
                Dim decTTDiscount2 As Decimal
                Dim decTTSubTotal As Decimal
                Dim intTTFOC As Integer
                Dim decTTCostPrice As Decimal
                Dim decTTCostPrice1 As Decimal
                Dim intTTSeqNoItem As Integer
                Dim strTTItemBrand As String

                For i = 0 To dtDetail.Rows.Count - 1

                    intTTSeqNo = dtDetail.Rows(i).Item("SeqNo")

                    intTTItemID = dtDetail.Rows(i).Item("ItemID")
                    strTTItemCode = dtDetail.Rows(i).Item("ItemCode").ToString
                    strTTItemName = dtDetail.Rows(i).Item("ItemName").ToString
                    strTTItemDesc = dtDetail.Rows(i).Item("ItemDesc").ToString
                    strTTCateName = dtDetail.Rows(i).Item("ItemCategory").ToString
                    intTTCateID = dtDetail.Rows(i).Item("ItemCategoryID")
                    strTTSerialNo = ""
                    dcTTUnitPrice = dtDetail.Rows(i).Item("UnitPrice")
                    dbTTQty = dtDetail.Rows(i).Item("Quantity")
                    strTTUOM = dtDetail.Rows(i).Item("UOM").ToString
                    decTTDiscount2 = dtDetail.Rows(i).Item("Discount")
                    decTTSubTotal = dtDetail.Rows(i).Item("SubTotal")
                    intTTFOC = 0
                    decTTCostPrice = 0
                    decTTCostPrice1 = 0
                    intTTSeqNoItem = 0
                    strTTItemBrand = dtDetail.Rows(i).Item("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(intTTSeqNo, strTTMasterCode, intTTItemID, strTTItemCode, strTTItemName, strTTItemDesc, _
                                          strTTCateName, intTTCateID, strTTSerialNo, dcTTUnitPrice, dbTTQty, strTTUOM, _
                                          decTTDiscount2, decTTSubTotal, intTTFOC, decTTCostPrice1, decTTCostPrice, _
                                          intTTSeqNoItem, strTTItemBrand)

                Next
                '---MSGBox Here---
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' EDIT disables Save but neither enables Print nor sets blnTTSaved.
                btnSave.Enabled = False

            End If
        End If

        ' Direct printing happens only after successful ADD or PASS saves.
        If Action = "EDIT" Then Exit Sub
        If Not blnTTSaved Then Exit Sub

        'Direct Print Out After Save Click
        If (moOptionSetting.OS_PrintAfterSave = True) Then
            ' This empty report is replaced by the one loaded from the stored layout bytes below.
            Dim newReport As New DevExpress.XtraReports.UI.XtraReport

            ' The chosen report ID is also stored on the shared moReport object before the lookup.
            moReport.intReportID = moOptionSetting.OS_DirectPrintReportID
            Dim arrayBytes() As Byte

            ' The query runs on the shared connection moNetwork.gCnnPCE, which ExecuteReader
            ' requires to be open. The ID is passed as a parameter.
            Dim cmd As New SqlClient.SqlCommand("", moNetwork.gCnnPCE)
            Dim strTT As String = "SELECT * FROM Reports WHERE ID = @ID"
            cmd.CommandText = strTT
            cmd.Parameters.AddWithValue("@ID", moReport.intReportID)

            Dim drOS As SqlClient.SqlDataReader
            drOS = cmd.ExecuteReader

            ' If several rows match, the last one read wins. If none match, arrayBytes stays
            ' Nothing and nothing is printed.
            While drOS.Read
                arrayBytes = drOS("ReportFile")
            End While
            drOS.Close()
            ' Checking for Nothing here means a missing report row ends the handler with a message
            ' instead of failing in the MemoryStream constructor.
            If arrayBytes Is Nothing Then
                MsgBox("Report Not Found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim dtCompanyProfile As New DataTable
            Dim dtCustomer As New DataTable

            dtCompanyProfile = daCompanyProfile.GetCompanyProfile
            dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
            ' The form's dtMaster field is reloaded by the code just written into txtMasterCode,
            ' so the report shows the stored master values.
            Me.dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

            ' These locals shadow the form fields of the same names, which is why the field reads
            ' use Me.
            Dim dtMaster As New DataTable
            Dim dtDetail As New DataTable
            Dim dtCompany As New DataTable
            Dim dtCus As New DataTable

            Dim ds As New DataSet

            ' Copies are added because a DataTable can belong to only one DataSet, and the form's
            ' own tables stay free for later use.
            dtMaster = Me.dtMaster.Copy
            dtDetail = Me.dtDetail.Copy
            dtCompany = dtCompanyProfile.Copy
            dtCus = dtCustomer.Copy

            ' The tables are added as master, detail, company, then customer, the same order
            ' btnPrint uses.
            ds.Tables.Add(dtMaster)
            ds.Tables.Add(dtDetail)
            ds.Tables.Add(dtCompany)
            ds.Tables.Add(dtCus)

            Dim memStream As New System.IO.MemoryStream(arrayBytes)
            newReport = DevExpress.XtraReports.UI.XtraReport.FromStream(memStream, True)
            newReport.DataSource = ds
            ' The margins warning and the print status dialog are turned off, so Print sends the
            ' report to the default printer without further prompts.
            newReport.PrintingSystem.ShowMarginsWarning = False
            newReport.ShowPrintStatusDialog = False
            newReport.Print()

        End If
    End Sub

    Private Sub btnSwapMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        Dim strTTMemCardNo As String
        ' An empty answer, which is also what InputBox returns on Cancel, leaves the form
        ' unchanged.
        strTTMemCardNo = InputBox("Member Card No")
        If strTTMemCardNo = "" Then Exit Sub

        Dim dtMember As New DataTable
        dtMember = daMember.GetMemberDetailByMemberCardNo(strTTMemCardNo)
        If (dtMember.Rows.Count = 0) Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Only the first matching member row is used. Its ID selects the customer, and its credit
        ' is shown in lblCredit.
        cboCustomer.EditValue = dtMember.Rows(0).Item("ID")
        lblCredit.Text = dtMember.Rows(0).Item("Credit").ToString
        ' Use Credit is ticked only when the credit is above zero. Changing Checked can raise
        ' chkUseCredit_CheckedChanged, which also calls CalculateNetTotal before the call below.
        If CDec(lblCredit.Text) > 0 Then
            chkUseCredit.Checked = True
        Else
            chkUseCredit.Checked = False
        End If
        CalculateNetTotal()
    End Sub

    Private Sub chkUseCredit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        CalculateNetTotal()
    End Sub

    Private Sub txtDeposit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeposit.EditValueChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Builds the same four-table DataSet as the direct print, with the master reloaded by
    ''' txtMasterCode, and shows it in a CommonPrint dialog under the RMAReturn category.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim rpt As New CommonPrint
        Dim ds As New DataSet

        Dim dtCompanyProfile As New DataTable
        Dim dtCustomer As New DataTable

        dtCompanyProfile = daCompanyProfile.GetCompanyProfile
        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        Me.dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

        Dim dtMaster As New DataTable
        Dim dtDetail As New DataTable
        Dim dtCompany As New DataTable
        Dim dtCus As New DataTable

        dtMaster = Me.dtMaster.Copy
        dtDetail = Me.dtDetail.Copy
        dtCompany = dtCompanyProfile.Copy
        dtCus = dtCustomer.Copy

        ds.Tables.Add(dtMaster)
        ds.Tables.Add(dtDetail)
        ds.Tables.Add(dtCompany)
        ds.Tables.Add(dtCus)

        rpt.Text = "RETURN FORM"
        rpt.ReportCategory = ReportCategory.RMAReturn
        rpt.ds = ds
        rpt.ShowDialog()
    End Sub

    ''' <summary>
    ''' A barcode with no matching item exits silently, unlike the serial-number lookup, which shows
    ''' a message.
    ''' </summary>
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim strTTItemBarcode As String
        strTTItemBarcode = InputBox("Item Barcode")
        If strTTItemBarcode = "" Then Exit Sub

        Dim dtItem As New DataTable
        dtItem = daItem.GetItemByBarcode(strTTItemBarcode)
        If dtItem.Rows.Count = 0 Then Exit Sub

        ' The category is assigned before the item, in the same order used by every lookup handler
        ' in this form.
        cboCategory.EditValue = dtItem.Rows(0).Item("Category")
        cboItem.EditValue = dtItem.Rows(0).Item("ID")
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim strTTItemSerialNo As String
        strTTItemSerialNo = InputBox("Item Serial No")
        If strTTItemSerialNo = "" Then Exit Sub

        Dim dtItem As New DataTable
        ' The serial is looked up through the sold-item query. When it is found, the scanned
        ' serial is copied into txtSerialNo.
        dtItem = daItem.GetItemBySerialNo_SOLD(strTTItemSerialNo)
        If dtItem.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        cboCategory.EditValue = dtItem.Rows(0).Item("Category")
        cboItem.EditValue = dtItem.Rows(0).Item("ID")
        txtSerialNo.Text = strTTItemSerialNo
    End Sub

    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        ' ItemList reports its choice through the shared moSALES.PV_SelectedItemID, and a value of
        ' 0 or less means nothing was chosen.
        Dim objFrm As New ItemList
        objFrm.SelectItem = True
        objFrm.ShowDialog()

        If moSALES.PV_SelectedItemID > 0 Then
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            ' If the item detail query returns no rows, the handler exits before the reset below,
            ' so PV_SelectedItemID keeps its value.
            If dtItem.Rows.Count = 0 Then Exit Sub

            cboCategory.EditValue = dtItem.Rows(0).Item("Category")
            cboItem.EditValue = dtItem.Rows(0).Item("ID")
            ' Resetting to 0 keeps a later handler from reading this selection again.
            moSALES.PV_SelectedItemID = 0
        End If
    End Sub

    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim objFrm As New ScanBarcodeAndSelectSerialNo
        objFrm.ShowDialog()

        ' The scan dialog hands back item ID, quantity and serial number through moSALES, and all
        ' three are reset after they are copied into the form.
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dtItem.Rows.Count = 0 Then Exit Sub

            cboCategory.EditValue = dtItem.Rows(0).Item("Category")
            cboItem.EditValue = dtItem.Rows(0).Item("ID")
            txtQty.Text = moSALES.PV_SelectedItemQty
            txtSerialNo.Text = moSALES.PV_SelectedItemSerialNo
            moSALES.PV_SelectedItemID = 0
            moSALES.PV_SelectedItemQty = 0
            moSALES.PV_SelectedItemSerialNo = ""
        End If
    End Sub

End Class
