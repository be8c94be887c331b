' Runs the save, print, delete and item-lookup actions of a replacement form whose line items live
' in the shared dtDetail table. Deleting a line changes dtDetail, and then RefreshTTDetail and
' CalculateNetTotal rebuild the grid and the totals. Saving reads every header value from the
' controls. It then inserts a new master under a freshly fetched code (Action "ADD" or "PASS") or
' updates the existing one under MasterCode ("EDIT"), and writes one detail record per dtDetail
' row. A new save may print straight away from a layout stored in the Reports table, while
' btnPrint prints later through CommonPrint. The lookup buttons only fill cboCategory, cboItem and
' sometimes quantity or serial, and they read picker results from the shared moSALES values.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Menu
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

Partial Public Class RMAReplace
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Finds the selected grid line's ID and removes the dtDetail row with that ID, so grid and
    ''' table are matched by ID rather than by position. If no row has that ID, nothing is removed
    ''' but the grid and totals are still refreshed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' An empty grid has no row to read an ID from.
        If GridView1.RowCount < 1 Then Exit Sub

        Dim iSelectedRowIndex As Integer
        iSelectedRowIndex = ArrayToString(GridView1.GetSelectedRows)

        Dim iID As Integer
        iID = GridView1.GetRowCellValue(iSelectedRowIndex, GridView1.Columns("ID"))

        For Each r As DataRow In dtDetail.Rows

            ' Exit For after Delete matters: a row in the Added state is removed from Rows at
            ' once, and continuing the For Each over a changed collection would throw.
            If r("ID") = iID Then
                r.Delete()
                Exit For
            End If

        Next
        ' AcceptChanges commits the deletion so the row is gone from Rows, and from the count used
        ' at save time, before the grid is rebuilt.
        dtDetail.AcceptChanges()
        RefreshTTDetail()
        CalculateNetTotal()

    End Sub

    ''' <summary>
    ''' Opens the item editor in ADD mode, then reloads the category list so any category created
    ''' there appears.
    ''' </summary>
    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click
        Dim objForm As New ItemDetail
        objForm.Action = "ADD"
        objForm.ShowDialog()

        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        ' Going through Nothing before 1 makes the value really change even if category 1 was
        ' already selected, so handlers tied to the category value run again.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1

    End Sub


    ''' <summary>
    ''' Only the received amount is checked here; the other required fields rely on
    ''' DxValidationProvider1. Returning False on empty or non-numeric text keeps the later CDec on
    ''' that text from meeting a value it cannot convert.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If txtReceivedAmount.Text = "" Or Not IsNumeric(txtReceivedAmount.Text) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not DxValidationProvider1.Validate() Then Exit Sub
        If DataValidate() = False Then Exit Sub

        Dim Category As String = lblCategory.Text
        ' A new code is fetched whichever branch runs. EDIT replaces it with MasterCode, and in
        ' ADD UpdateReplaceCode is called only after the master insert succeeds.
        Dim Code As String = daCode.GetNewReplaceCode()

        Dim CustomerID, InvoiceSeqNo As Integer
        Dim BillDate As DateTime
        Dim DeliveredBy, CourierNo, CompletedBy, PaymentMethod As String

        Dim UseCredit As Integer
        Dim MemberUseCreditAmount As Decimal

        Dim Deposit As Decimal

        Dim TotalAmount As Decimal
        Dim discount As Decimal
        Dim NetTotal As Decimal
        Dim ReceivedAmount As Decimal
        Dim CustomerCredit As Decimal
        Dim Status As String
        Dim TotalTTDetailRowNo As Integer
        Dim cboSalesPersonID As Integer

        Dim ReceivedDate As DateTime
        Dim ReceivedBy, ChequeNo, ChequeInfo, ChequeStatus As String

        Dim OfficeUse, OrderNo, CourierCompany, CourierContactPerson, CourierContactNumber As String
        Dim intOfficeUse As Integer

        Dim SeqNo, iItemID, ItemCat, CurrencyID, CompleteYesNo As Integer
        Dim ItemCode, ItemName, ItemCategory, ItemDesc, ItemBrand, OtherDesc, UOM As String
        Dim InputQty As Double
        Dim InputPrice, ItemDiscount, SubTotalPrice, ExchangeRate, TotalPrice As Decimal

        ' These conversions need numeric text in txtMemberUseCredit, txtDiscount, lblNetTotal2 and
        ' txtDeposit; CDec on empty text throws before anything is saved.
        CustomerID = cboCustomer.EditValue
        UseCredit = chkUseCredit.EditValue
        MemberUseCreditAmount = CDec(txtMemberUseCredit.Text)
        ' The total comes from the grid column's summary, not from summing dtDetail, so it
        ' reflects whatever the grid last displayed.
        TotalAmount = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        discount = CDec(txtDiscount.Text)
        NetTotal = CDec(lblNetTotal2.Text)
        Deposit = CDec(txtDeposit.Text)
        ReceivedAmount = CDec(txtReceivedAmount.Text)
        ' CustomerCredit is always saved as 0 and Status as an empty string.
        CustomerCredit = 0
        TotalTTDetailRowNo = dtDetail.Rows.Count
        Status = ""
        cboSalesPersonID = cboSalesPerson.EditValue
        intOfficeUse = chkOfficeUse.EditValue
        OrderNo = txtOrderNo.Text
        CourierNo = txtCourierNo.Text

        BillDate = cboDate.DateTime
        ' The logged-in user is recorded both as DeliveredBy and as ReceivedBy.
        DeliveredBy = moPublicValue.CurrUserName

        PaymentMethod = cboPaymentMethod.Text
        ChequeNo = txtChequeNo.Text
        ChequeInfo = txtPaymentInfo.Text
        ' ReceivedDate and ReceivedBy are passed only to UPDATE2TTMaster; the insert call does not
        ' take them.
        ReceivedDate = Now
        ReceivedBy = moPublicValue.CurrUserName
        ' ChequeStatus is "CASH" whatever payment method is chosen.
        ChequeStatus = "CASH"
        CourierCompany = cboCourierCompany.Text

        CourierContactPerson = txtContactName.Text
        CourierContactNumber = txtContactNo.Text

        ' "PASS" takes the same path as "ADD". An Action other than these and "EDIT" saves nothing
        ' but still reaches the print-after-save block below.
        If Action = "ADD" Or Action = "PASS" Then

            If daRMA.INSERT2TTMaster(Category, Code, CustomerID, UseCredit, MemberUseCreditAmount, TotalAmount, _
            discount, NetTotal, Deposit, ReceivedAmount, CustomerCredit, TotalTTDetailRowNo, Status, _
            cboSalesPersonID, intOfficeUse, OrderNo, CourierNo, BillDate, DeliveredBy, PaymentMethod, ChequeNo, ChequeInfo, ChequeStatus, CourierCompany, CourierContactPerson, CourierContactNumber) Then
                daCode.UpdateReplaceCode()

                ' Every detail row is written with the master's Code, which links it to the
                ' master. CurrencyID, ExchangeRate, TotalPrice and CompleteYesNo are written as 0
                ' and OtherDesc as empty for each line.
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    ' SeqNo comes from the row's own column, not from the loop index i.
                    SeqNo = dtDetail.Rows(i)("SeqNo")
                    iItemID = CInt(dtDetail.Rows(i)("ItemID"))
                    ItemCode = dtDetail.Rows(i)("ItemCode").ToString
                    ' ItemName and ItemDesc come from dtDetail row i like the other fields, so the
                    ' grid's sort or filter does not affect which line they are saved with.
                    ItemName = dtDetail.Rows(i)("ItemName").ToString
                    ItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    ItemCategory = dtDetail.Rows(i)("ItemCategory").ToString
                    ItemCat = dtDetail.Rows(i)("ItemCategoryID")

                    OtherDesc = ""
                    InputPrice = CDec(dtDetail.Rows(i)("UnitPrice"))
                    InputQty = CDbl(dtDetail.Rows(i)("Quantity"))
                    UOM = dtDetail.Rows(i)("UOM").ToString
                    ItemDiscount = CDec(dtDetail.Rows(i)("Discount"))
                    SubTotalPrice = CDec(dtDetail.Rows(i)("SubTotal"))

                    CurrencyID = 0
                    TotalPrice = 0
                    ExchangeRate = 0
                    CompleteYesNo = 0
                    ItemBrand = dtDetail.Rows(i)("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(SeqNo, Code, iItemID, ItemCode, ItemName, ItemDesc, _
                    ItemCategory, ItemCat, OtherDesc, InputPrice, InputQty, UOM, ItemDiscount, _
                    SubTotalPrice, CurrencyID, ExchangeRate, TotalPrice, CompleteYesNo, ItemBrand)
                Next
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' This flag is set only after a successful insert, never in the EDIT branch.
                FGT_CashBillSaveYesNo = True

                ' Disabling Save stops the same lines from being inserted again under another
                ' code. txtMasterCode keeps the code that both print paths look up.
                btnSave.Enabled = False
                btnPrint.Enabled = True
                txtMasterCode.Text = Code
            Else
                ' A failed master insert writes no detail lines, shows no message and skips
                ' printing.
                Exit Sub
            End If

        ElseIf Action = "EDIT" Then
            ' An edit keeps the record's existing code, so the code fetched above is not used.
            Code = MasterCode
            If daRMA.UPDATE2TTMaster(ID, Category, Code, CustomerID, UseCredit, MemberUseCreditAmount, TotalAmount, _
            discount, NetTotal, Deposit, ReceivedAmount, CustomerCredit, TotalTTDetailRowNo, Status, _
            cboSalesPersonID, intOfficeUse, OrderNo, CourierNo, BillDate, DeliveredBy, ReceivedDate, ReceivedBy, PaymentMethod, ChequeNo, ChequeInfo, ChequeStatus, _
            CourierCompany, CourierContactPerson, CourierContactNumber) = True Then
                ' DELETE2TTDetail is called with the code before every current dtDetail row is
                ' inserted again, so the stored lines follow the grid as it is now.
                daRMA.DELETE2TTDetail(Code)

                For i As Integer = 0 To dtTempDetail.Rows.Count - 1

                    iItemID = CInt(dtTempDetail.Rows(i)("ItemID"))
                    InputQty = CDbl(dtTempDetail.Rows(i)("Quantity"))
                    ItemDesc = dtTempDetail.Rows(i)("ItemDesc")

                Next


                ' Same field mapping as the ADD loop; a change to one should be made in the other
                ' too.
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    SeqNo = dtDetail.Rows(i)("SeqNo")
                    iItemID = CInt(dtDetail.Rows(i)("ItemID"))
                    ItemCode = dtDetail.Rows(i)("ItemCode").ToString
                    ItemName = dtDetail.Rows(i)("ItemName").ToString
                    ItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    ItemCategory = dtDetail.Rows(i)("ItemCategory").ToString
                    ItemCat = dtDetail.Rows(i)("ItemCategoryID")

                    OtherDesc = ""
                    InputPrice = CDec(dtDetail.Rows(i)("UnitPrice"))
                    InputQty = CDbl(dtDetail.Rows(i)("Quantity"))
                    UOM = dtDetail.Rows(i)("UOM").ToString
                    ItemDiscount = CDec(dtDetail.Rows(i)("Discount"))
                    SubTotalPrice = CDec(dtDetail.Rows(i)("SubTotal"))

                    CurrencyID = 0
                    TotalPrice = 0
                    ExchangeRate = 0
                    CompleteYesNo = 0

                    ItemBrand = dtDetail.Rows(i)("ItemBrand").ToString

                    daRMA.INSERT2TTDetail(SeqNo, Code, iItemID, ItemCode, ItemName, ItemDesc, _
                    ItemCategory, ItemCat, OtherDesc, InputPrice, InputQty, UOM, ItemDiscount, _
                    SubTotalPrice, CurrencyID, ExchangeRate, TotalPrice, CompleteYesNo, ItemBrand)
                Next
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                btnSave.Enabled = False
            End If
        End If

        ' Printing after save only follows a new record; an edit ends here, whether or not the
        ' update succeeded.
        If Action = "EDIT" Then
            Exit Sub
        End If

        ' With the option set, printing goes straight to the printer using the report chosen by
        ' OS_DirectPrintReportID.
        If moOptionSetting.OS_PrintAfterSave = True Then


            Dim r As New XtraReport

            moReport.intReportID = moOptionSetting.OS_DirectPrintReportID

            ' The command uses the shared connection moNetwork.gCnnPCE without opening it, and
            ' ExecuteReader needs that connection to be open already.
            Dim cmdLoadLayout As New SqlCommand("", moNetwork.gCnnPCE)
            Dim drLoadLayout As SqlDataReader
            Dim byteRead() As Byte
            Dim sql As String

            sql = "SELECT * FROM Reports WHERE ID = @ID"
            cmdLoadLayout.CommandText = sql
            cmdLoadLayout.Parameters.AddWithValue("@ID", moReport.intReportID)
            drLoadLayout = cmdLoadLayout.ExecuteReader
            ' If several rows matched, the last one's ReportFile is used. With no match byteRead
            ' stays Nothing, and the check below ends the handler.
            While drLoadLayout.Read
                byteRead = drLoadLayout("ReportFile")
            End While
            drLoadLayout.Close()
            If byteRead Is Nothing Then
                MsgBox("Report Not Found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim dtCompanyProfile As New DataTable
            Dim dtCustomer As New DataTable

            dtCompanyProfile = daCompanyProfile.GetCompanyProfile()
            dtCustomer = daCustomer.GetCustomerDetail(CInt(cboCustomer.EditValue))
            ' The master is reread from the database by the code just saved, while the lines come
            ' from dtDetail in memory.
            dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

            Dim dtMaster1 As New DataTable
            Dim dtDetail1 As New DataTable
            Dim dtCompany1 As New DataTable
            Dim dtPOSCustomer1 As New DataTable

            Dim ds As New DataSet

            ' Copies are added because a DataTable can belong to only one DataSet. Adding the
            ' form's own tables would tie them to this report set, or fail if they already belong
            ' to another.
            dtMaster1 = dtMaster.Copy
            dtDetail1 = dtDetail.Copy
            dtCompany1 = dtCompanyProfile.Copy
            dtPOSCustomer1 = dtCustomer.Copy

            ' Both print paths build the DataSet with the same four tables in the same order:
            ' master, detail, company profile, customer.
            ds.Tables.Add(dtMaster1)
            ds.Tables.Add(dtDetail1)
            ds.Tables.Add(dtCompany1)
            ds.Tables.Add(dtPOSCustomer1)

            Dim Stream As New System.IO.MemoryStream(byteRead)
            ' FromStream with True loads the stored layout into a new report. Its DataSource is
            ' then replaced by ds.
            r = XtraReport.FromStream(Stream, True)

            r.DataSource = ds
            ' With the margin warning and the status dialog off, Print sends the report to the
            ' default printer without prompting.
            r.PrintingSystem.ShowMarginsWarning = False
            r.ShowPrintStatusDialog = False
            r.Print()

        End If


    End Sub

    ''' <summary>
    ''' Looks up a member by card number. Empty input, which is also what Cancel gives, stops
    ''' without change. Otherwise only the first matching row is used.
    ''' </summary>
    Private Sub btnSwapMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        Dim strCardNo As String = InputBox("Member Card No")

        If strCardNo = "" Then Exit Sub
        Dim dtMemberDetail As New DataTable
        dtMemberDetail = daMember.GetMemberDetailByMemberCardNo(strCardNo)

        If dtMemberDetail.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
        Else
            ' Setting the customer and the credit label comes before the checkbox, so the
            ' recalculation triggered by the checkbox sees the new credit.
            cboCustomer.EditValue = dtMemberDetail.Rows(0)("ID")
            lblCredit.Text = (dtMemberDetail.Rows(0)("Credit")).ToString
            ' Any credit above zero, including fractions, checks "use credit". Changing Checked
            ' also raises chkUseCredit_CheckedChanged, so the total
            ' may be recalculated twice.
            If CDec(lblCredit.Text) > 0 Then
                chkUseCredit.Checked = True
            Else
                chkUseCredit.Checked = False
            End If
            CalculateNetTotal()
        End If

    End Sub

    ''' <summary>
    ''' The net total is recalculated whenever credit use is toggled, whether by the user or by
    ''' btnSwapMember.
    ''' </summary>
    Private Sub chkUseCredit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Each edit of the deposit recalculates the net total.
    ''' </summary>
    Private Sub txtDeposit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeposit.EditValueChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Builds the same four-table DataSet as print-after-save, but passes it to the CommonPrint
    ''' dialog with the ReplaceForm category instead of printing directly. The master is looked up
    ''' by txtMasterCode, which a new save fills in.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim CP As New CommonPrint

        Dim ds As New DataSet
        Dim dtCompanyProfile As New DataTable
        Dim dtCustomer As New DataTable

        dtCompanyProfile = daCompanyProfile.GetCompanyProfile()
        dtCustomer = daCustomer.GetCustomerDetail(CInt(cboCustomer.EditValue))
        dtMaster = daRMA.GetMasterDetailByMasterCode(txtMasterCode.Text)

        Dim dtMaster1 As New DataTable
        Dim dtDetail1 As New DataTable
        Dim dtCompany1 As New DataTable
        Dim dtPOSCustomer1 As New DataTable

        dtMaster1 = dtMaster.Copy
        dtDetail1 = dtDetail.Copy
        dtCompany1 = dtCompanyProfile.Copy
        dtPOSCustomer1 = dtCustomer.Copy

        ds.Tables.Add(dtMaster1)
        ds.Tables.Add(dtDetail1)
        ds.Tables.Add(dtCompany1)
        ds.Tables.Add(dtPOSCustomer1)

        CP.Text = "REPLACE FORM"
        CP.ReportCategory = ReportCategory.ReplaceForm
        CP.ds = ds
        CP.ShowDialog()
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        'Scan Barcode
        Dim strBarcodeNo As String = InputBox("Item Barcode")
        ' Empty input or an unknown barcode ends silently; unlike the serial search, no message is
        ' shown.
        If strBarcodeNo = "" Then Exit Sub

        Dim dtItemDetail As New DataTable
        dtItemDetail = daItem.GetItemByBarcode(strBarcodeNo)

        If dtItemDetail.Rows.Count = 0 Then
            Exit Sub
        Else
            ' The category is set before the item, in the same order used by every lookup here.
            cboCategory.EditValue = dtItemDetail.Rows(0)("Category")
            cboItem.EditValue = dtItemDetail.Rows(0)("ID")
        End If
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim strSerialNo As String = InputBox("Item Serial No")
        If strSerialNo = "" Then Exit Sub

        Dim dtItemDetail As New DataTable
        ' On a match the typed serial is also kept in txtSerialNo, which the barcode lookup does
        ' not set.
        dtItemDetail = daItem.GetItemBySerialNo_SOLD(strSerialNo)

        If dtItemDetail.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
        Else
            cboCategory.EditValue = dtItemDetail.Rows(0)("Category")
            cboItem.EditValue = dtItemDetail.Rows(0)("ID")
            txtSerialNo.Text = strSerialNo
        End If

    End Sub

    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        ' The ItemList dialog returns its choice through moSALES.PV_SelectedItemID; a value of 0
        ' means nothing was chosen.
        Dim objForm As New ItemList
        objForm.SelectItem = True
        objForm.ShowDialog()

        If moSALES.PV_SelectedItemID > 0 Then
            Dim dtItemDetail As New DataTable
            dtItemDetail = daItem.GetItemDetail(moSALES.PV_SelectedItemID)

            If dtItemDetail.Rows.Count = 0 Then
                Exit Sub
            Else
                cboCategory.EditValue = dtItemDetail.Rows(0)("Category")
                cboItem.EditValue = dtItemDetail.Rows(0)("ID")
                ' The shared ID is reset only when the item is found, so a later dialog closed
                ' without a choice is not taken as a pick.
                moSALES.PV_SelectedItemID = 0
            End If
        End If
    End Sub

    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        ' The dialog hands back item ID, quantity and serial through moSALES. All three are
        ' cleared after use, again only when the item is found.
        Dim objForm As New ScanBarcodeAndSelectSerialNo
        objForm.ShowDialog()

        If moSALES.PV_SelectedItemID > 0 Then
            Dim dtItemDetail As New DataTable
            dtItemDetail = daItem.GetItemDetail(moSALES.PV_SelectedItemID)

            If dtItemDetail.Rows.Count = 0 Then
                Exit Sub
            Else
                cboCategory.EditValue = dtItemDetail.Rows(0)("Category")
                cboItem.EditValue = dtItemDetail.Rows(0)("ID")
                txtQty.Text = moSALES.PV_SelectedItemQty
                txtSerialNo.Text = moSALES.PV_SelectedItemSerialNo
                moSALES.PV_SelectedItemID = 0
                moSALES.PV_SelectedItemQty = 0
                moSALES.PV_SelectedItemSerialNo = ""
            End If
        End If

    End Sub
End Class
