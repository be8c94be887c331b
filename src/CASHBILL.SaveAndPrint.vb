' Saves a cash bill, prints it, and handles the buttons that fill the item entry fields on the
' sales form. Saving reads totals from the form controls and the grid table dtDetail. It writes a
' master row, then one detail row per line, adjusting stock, serial numbers, member points, member
' credit and a payment record. In edit mode the bill's earlier state, held in dtTempMaster and
' dtTempDetail, is reversed before the new lines are applied, so those tables must already hold
' that bill. The item lookup dialogs pass their choice back through moSALES fields, which the
' handlers reset after reading.
Partial Public Class CASHBILL
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Both validations run before a bill code is fetched or anything is written, so a rejected
        ' form leaves the database untouched.
        If DxValidationProvider1.Validate = False Then Exit Sub
        If DataValidate() = False Then Exit Sub

        Dim Category As String = lblCategory.Text
        ' The new code is only fetched here; the counter is advanced by UpdateCashBillCode only
        ' after the master insert succeeds, so a failed insert does not use up a code.
        Dim MasterCode As String = daCode.GetNewCashBillCode
        Dim CustomerID As Integer = cboCustomer.EditValue
        Dim UsedCredit As Integer = chkUseCredit.EditValue
        Dim UsedCreditAmount As Decimal = txtMemberUseCredit.Text
        ' The gross total comes from the grid column's summary rather than from summing dtDetail
        ' here.
        Dim TotalAmount As Decimal = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        Dim DiscountAmount As Decimal = txtDiscount.Text
        Dim NetTotal As Decimal = lblNetTotal2.Text
        Dim DepositAmount As Decimal = txtDeposit.Text
        ' A cash bill is treated as fully outstanding at its net total with no loan part.
        Dim BalanceAmount As Decimal = NetTotal
        Dim LoanAmount As Decimal = 0
        ' TotalQty counts detail rows, not units: two lines with quantities 3 and 2 give 2.
        Dim TotalQty As Integer = dtDetail.Rows.Count
        Dim OrderNo As String = ""
        Dim SalesPerson As Integer = cboSalesPerson.EditValue
        Dim OfficeUse As Integer = chkOfficeUse.EditValue
        Dim QuotationNo As String = txtOrderNo.Text
        Dim CourierNo As String = txtCourierNo.Text
        Dim CreateDate As Date = cboDate.DateTime
        Dim CreateUser As String = moPublicValue.CurrUserName
        Dim PaymentMethod As String = cboPaymentMethod.Text
        Dim ChequeNo As String = txtChequeNo.Text
        Dim PaymentInfo As String = txtPaymentInfo.Text
        Dim LastUpdateDate As Date = Now
        Dim LastUserName As String = moPublicValue.CurrUserName
        Dim SalesType As String = "CASH"
        Dim CourierCode As String = cboCourierCompany.Text
        Dim RoundingAdj As Double = IIf(txtRoundingAdj.Text = "", 0, txtRoundingAdj.Text)
        Dim T0Amount As Double = daSales.GetT0Amount(dtDetail)
        Dim T6Amount As Double = daSales.GetT6Amount(dtDetail)

        Dim xCost As Decimal
        Dim blnOK As Boolean

        ' ADD and PASS share the insert path. An Action other than these and EDIT writes nothing
        ' but still falls through to print-after-save below.
        If Action = "ADD" Or Action = "PASS" Then
            ' The zero and empty-string literals fill master fields that a cash bill does not set.
            blnOK = daSales.INSERT2TTMaster(Category, MasterCode, CustomerID, UsedCredit, UsedCreditAmount, TotalAmount, _
                                            DiscountAmount, NetTotal, DepositAmount, BalanceAmount, LoanAmount, TotalQty, _
                                            OrderNo, SalesPerson, OfficeUse, QuotationNo, CourierNo, CreateDate, CreateUser, _
                                            PaymentMethod, ChequeNo, PaymentInfo, SalesType, CourierCode, 0, 0, 0, 0, "", "", "", RoundingAdj, T6Amount, T0Amount)

            If blnOK = True Then
                'update code
                daCode.UpdateCashBillCode()
                'save credit point
                daMember.UpdateMemberPoint(CustomerID, NetTotal + UsedCreditAmount)
                daMember.UpdateMemberCredit(CustomerID, -UsedCreditAmount)

                Dim i, DetailID, SeqNo, ItemID As Integer
                Dim ItemCode, ItemName, ItemDesc, ItemCategory, ItemBrand As String
                Dim ItemCategoryID As Integer
                Dim ItemSN As String
                Dim UnitPrice As Decimal
                Dim Quantity As Double
                Dim UOM As String
                Dim Discount, SubTotal, Profit, Commission As Decimal
                Dim intSubTotal As Integer
                Dim SubTotalIncGST As Decimal
                Dim GSTAmount As Double
                Dim GSTCode As String
                Dim intStockMode As Integer
                Dim strSerialNo As String

                ' Each grid row becomes one detail record, then its stock is reduced and its
                ' serial numbers are tied to this bill.
                For i = 0 To dtDetail.Rows.Count - 1
                    SeqNo = dtDetail.Rows(i)("SeqNo")
                    ItemID = dtDetail.Rows(i)("ItemID")
                    ItemCode = dtDetail.Rows(i)("ItemCode").ToString
                    ItemName = dtDetail.Rows(i)("ItemName").ToString
                    ItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    ItemCategory = dtDetail.Rows(i)("ItemCategory").ToString
                    ItemCategoryID = dtDetail.Rows(i)("ItemCategoryID")
                    ItemSN = ""
                    UnitPrice = dtDetail.Rows(i)("UnitPrice")
                    Quantity = dtDetail.Rows(i)("Quantity")
                    UOM = dtDetail.Rows(i)("UOM").ToString
                    Discount = dtDetail.Rows(i)("Discount")
                    SubTotal = dtDetail.Rows(i)("SubTotal")
                    ' The same subtotal is also stored as an Integer; the implicit conversion
                    ' rounds to the nearest even number, so 12.5 becomes 12 and 13.5 becomes 14.
                    intSubTotal = dtDetail.Rows(i)("SubTotal")
                    ' xCost is handed to the profit calculation and then stored with the detail
                    ' row as its cost.
                    Profit = daSales.CalculateProfit(SubTotal, Quantity, ItemID, ItemDesc, xCost, xCost)
                    ' Commission is derived from this line's profit and the sales person currently
                    ' selected.
                    Commission = daSales.CalculateCommision(Profit, cboSalesPerson.EditValue)
                    intStockMode = 0
                    ItemBrand = dtDetail.Rows(i)("ItemBrand").ToString
                    GSTAmount = dtDetail.Rows(i)("GSTAmount")
                    GSTCode = dtDetail.Rows(i)("GSTCode").ToString
                    SubTotalIncGST = dtDetail.Rows(i)("SubTotalIncGST")

                    daSales.INSERT2TTDetail(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, _
                                            ItemCategoryID, ItemSN, UnitPrice, Quantity, UOM, Discount, _
                                            SubTotal, intSubTotal, Commission, Profit, intStockMode, ItemBrand, xCost, GSTAmount, GSTCode, SubTotalIncGST)

                    ' A negative delta lowers the stock balance by the quantity sold.
                    daItem.UpdateItemStockBalance(ItemID, -Quantity)

                    ' ItemDesc holds comma-separated serial numbers. "A1,A2" gives two updates,
                    ' each linking one serial to this bill code and date. Pieces are not trimmed,
                    ' so a space after a comma stays part of the serial.
                    If ItemDesc <> "" Then
                        Dim arrSerial() As String = ItemDesc.Split(",")
                        For x As Integer = 0 To arrSerial.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(ItemID, arrSerial(x), MasterCode, CreateDate)
                        Next
                    End If
                Next

                'INSERT 2TTDETAILPAYMENT
                Dim clsPayment As New clsPayment
                ' One payment row covers the whole net total shown on the form. The payment code
                ' counter advances only when this insert succeeds, but the success message below
                ' is shown either way.
                blnOK = clsPayment.INSERT2TTDetailPayment(daCode.GetNewPaymentCode, MasterCode, 0, cboPaymentMethod.Text, lblNetTotal2.Text, txtChequeNo.Text, txtPaymentInfo.Text, cboDate.DateTime, cboCustomer.EditValue)
                If blnOK = True Then
                    daCode.UpdatePaymentCode()
                End If

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                moPublicValue.FGT_CashBillSaveYesNo = True
                ' Disabling Save stops a second insert of the same bill. txtMasterCode receives
                ' the code that btnPrint and print-after-save use to reload the master row.
                btnSave.Enabled = False
                btnPrint.Enabled = True
                txtMasterCode.Text = MasterCode
            End If
        ElseIf Action = "EDIT" Then
            ' Editing keeps the bill's existing code instead of fetching a new one.
            MasterCode = Me.MasterCode
            If daSales.UPDATE2TTMaster(ID, Category, MasterCode, CustomerID, UsedCredit, UsedCreditAmount, TotalAmount, _
                                       DiscountAmount, NetTotal, DepositAmount, BalanceAmount, LoanAmount, TotalQty, _
                                       OrderNo, SalesPerson, OfficeUse, QuotationNo, CourierNo, CreateDate, CreateUser, _
                                       LastUpdateDate, LastUserName, PaymentMethod, ChequeNo, PaymentInfo, SalesType, _
                                       CourierCode, 0, 0, 0, 0, "", "", "", RoundingAdj, T6Amount, T0Amount) = True Then

                ' The old detail rows are removed so that the loop below can reinsert the full
                ' current list.
                daSales.DELETE2TTDetail(MasterCode)

                ' The old effect is undone on the customer stored with the old bill: old NetAmount
                ' 90 with 10 credit used removes 100 points and returns 10 credit. This needs a
                ' row in dtTempMaster. If the customer was changed, points move from the old
                ' customer to the new one.
                daMember.UpdateMemberPoint(dtTempMaster.Rows(0)("CustomerID"), -(dtTempMaster.Rows(0)("NetAmount") + dtTempMaster.Rows(0)("UsedCreditAmount")))
                daMember.UpdateMemberCredit(dtTempMaster.Rows(0)("CustomerID"), dtTempMaster.Rows(0)("UsedCreditAmount"))

                ' The new totals are then applied exactly as on the insert path.
                daMember.UpdateMemberPoint(CustomerID, NetTotal + UsedCreditAmount)
                daMember.UpdateMemberCredit(CustomerID, -UsedCreditAmount)

                Dim x, i, DetailID, SeqNo, ItemID As Integer
                Dim ItemCode, ItemName, ItemDesc, ItemCategory, ItemBrand As String
                Dim ItemCategoryID As Integer
                Dim ItemSN As String
                Dim UnitPrice As Decimal
                Dim Quantity As Double
                Dim UOM As String
                Dim Discount, SubTotal, Profit, Commission As Decimal
                Dim intSubTotal As Integer
                Dim SubTotalIncGST As Decimal
                Dim GSTAmount As Double
                Dim GSTCode As String
                Dim intStockMode As Integer
                Dim strSerialNo As String

                'RE-UPDATE ITEM QTY
                For x = 0 To dtTempDetail.Rows.Count - 1
                    ' Old quantities are added back and old serials released before the new lines
                    ' are deducted. A line that did not change therefore leaves stock and serial
                    ' state as they were.
                    ItemID = dtTempDetail.Rows(x)("ItemID")
                    Quantity = dtTempDetail.Rows(x)("Quantity")
                    ItemDesc = dtTempDetail.Rows(x)("ItemDesc")
                    daItem.UpdateItemStockBalance(ItemID, Quantity)
                    If ItemDesc <> "" Then
                        Dim arrSerial() As String = ItemDesc.Split(",")
                        For y As Integer = 0 To arrSerial.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(ItemID, arrSerial(y))
                        Next
                    End If
                Next


                ' The new lines are written exactly as on the insert path, under the existing bill
                ' code.
                For i = 0 To dtDetail.Rows.Count - 1
                    SeqNo = dtDetail.Rows(i)("SeqNo")
                    ItemID = dtDetail.Rows(i)("ItemID")
                    ItemCode = dtDetail.Rows(i)("ItemCode").ToString
                    ItemName = dtDetail.Rows(i)("ItemName").ToString
                    ItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    ItemCategory = dtDetail.Rows(i)("ItemCategory").ToString
                    ItemCategoryID = dtDetail.Rows(i)("ItemCategoryID")
                    ItemSN = ""
                    UnitPrice = dtDetail.Rows(i)("UnitPrice")
                    Quantity = dtDetail.Rows(i)("Quantity")
                    UOM = dtDetail.Rows(i)("UOM").ToString
                    Discount = dtDetail.Rows(i)("Discount")
                    SubTotal = dtDetail.Rows(i)("SubTotal")
                    intSubTotal = dtDetail.Rows(i)("SubTotal")
                    Profit = daSales.CalculateProfit(SubTotal, Quantity, ItemID, ItemDesc, xCost, xCost)
                    Commission = daSales.CalculateCommision(Profit, cboSalesPerson.EditValue)
                    intStockMode = 0
                    ItemBrand = dtDetail.Rows(i)("ItemBrand").ToString
                    GSTAmount = dtDetail.Rows(i)("GSTAmount")
                    GSTCode = dtDetail.Rows(i)("GSTCode").ToString
                    SubTotalIncGST = dtDetail.Rows(i)("SubTotalIncGST")

                    daSales.INSERT2TTDetail(SeqNo, MasterCode, ItemID, ItemCode, ItemName, ItemDesc, ItemCategory, _
                                            ItemCategoryID, ItemSN, UnitPrice, Quantity, UOM, Discount, _
                                            SubTotal, intSubTotal, Commission, Profit, intStockMode, ItemBrand, xCost, GSTAmount, GSTCode, SubTotalIncGST)

                    daItem.UpdateItemStockBalance(ItemID, -Quantity)

                    If ItemDesc <> "" Then
                        Dim arrSerial() As String = ItemDesc.Split(",")
                        For y As Integer = 0 To arrSerial.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(ItemID, arrSerial(y), MasterCode, CreateDate)
                        Next
                    End If
                Next

                Dim clsPayment As New clsPayment

                ' An edit updates the bill's payment by bill number instead of inserting a new
                ' one, so no payment code is consumed.
                clsPayment.UPDATE2TTDetailPaymentByBillNo(MasterCode, cboPaymentMethod.Text, lblNetTotal2.Text, txtChequeNo.Text, txtPaymentInfo.Text, cboDate.DateTime, cboCustomer.EditValue)
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                btnSave.Enabled = False

            End If
        End If

        ' Edits never print automatically; only a saved new bill reaches the print-after-save
        ' branch.
        If Action = "EDIT" Then Exit Sub
        If moOptionSetting.OS_PrintAfterSave = True Then
            Dim report As New DevExpress.XtraReports.UI.XtraReport

            ' The report layout used for direct printing is the one named in the option settings.
            moReport.intReportID = moOptionSetting.OS_DirectPrintReportID

            ' ExecuteReader needs the shared connection gCnnPCE to be open already.
            Dim cmd As New SqlClient.SqlCommand("", moNetwork.gCnnPCE)
            Dim strsql As String
            strsql = "SELECT * FROM Reports WHERE ID = @ID"
            cmd.CommandText = strsql
            cmd.Parameters.AddWithValue("@ID", moReport.intReportID)
            Dim xInputFile As Byte()

            Dim myreader As SqlClient.SqlDataReader
            myreader = cmd.ExecuteReader

            ' If several rows match, the last ReportFile wins. If none match, xInputFile stays
            ' Nothing and nothing is printed.
            Do While myreader.Read()
                xInputFile = CType(myreader("ReportFile"), Byte())
            Loop
            myreader.Close()
            If xInputFile Is Nothing Then
                MsgBox("Report Not Found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Dim dtCompanyProfile As New DataTable
            Dim dtCustomer As New DataTable

            '//Get CompanyProfile & Inserts into the DataTable: dtCompanyProfile
            dtCompanyProfile = daCompanyProfile.GetCompanyProfile
            ' The customer detail is read for the customer currently selected in the combo, not
            ' from the saved master row.
            dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
            '//Get Master Detail & Inserts into the DataTable: dtMaster
            Me.dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)
            '//Create datatables.
            Dim myMasterDataTable As DataTable = New DataTable()
            Dim myDetailDataTable As DataTable = New DataTable()
            Dim myCompanyDataTable As DataTable = New DataTable()
            Dim myCustomerDataTable As DataTable = New DataTable()
            '//Create new instance of DataSet. 
            Dim moDataSet As New DataSet


            '//Assign values to myMasterDataTable with each function return value.
            myMasterDataTable = Me.dtMaster.Copy
            ' Each table is copied before being added because a DataTable can belong to only one
            ' DataSet; the form's own tables stay free. The report expects the tables in the order
            ' master, detail, company, customer.
            myDetailDataTable = Me.dtDetail.Copy
            myCompanyDataTable = dtCompanyProfile.Copy
            myCustomerDataTable = dtCustomer.Copy
            '//Add created datatable to the dataset.
            moDataSet.Tables.Add(myMasterDataTable)
            moDataSet.Tables.Add(myDetailDataTable)
            moDataSet.Tables.Add(myCompanyDataTable)
            moDataSet.Tables.Add(myCustomerDataTable)

            ' The stored ReportFile bytes are the report layout, rebuilt here into a report
            ' object.
            Dim stream As New System.IO.MemoryStream(xInputFile)
            report = DevExpress.XtraReports.UI.XtraReport.FromStream(stream, True)
            report.DataSource = moDataSet
            ' Turning off the margin warning and the status dialog lets Print send the job to the
            ' default printer without prompting.
            report.PrintingSystem.ShowMarginsWarning = False
            report.ShowPrintStatusDialog = False
            report.Print()
        End If

    End Sub

    Private Sub btnSwapMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        ' InputBox returns an empty string on cancel, so cancelling and an empty entry both stop
        ' here.
        Dim strKeyin As String = InputBox("Member Card No", "", "")
        If strKeyin = "" Then Exit Sub

        Dim dt As New DataTable
        dt = daMember.GetMemberDetailByMemberCardNo(strKeyin)
        If dt.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Setting the customer raises cboCustomer_EditValueChanged, which loads that customer's
        ' discount rate.
        cboCustomer.EditValue = dt.Rows(0)("ID")
        lblCredit.Text = dt.Rows(0)("Credit").ToString
        ' Credit use is ticked only for a positive balance; zero or a negative balance unticks it.
        ' Changing Checked raises CheckedChanged, which already recalculates, so the call below
        ' can make a second pass.
        If CDec(lblCredit.Text) > 0 Then
            chkUseCredit.Checked = True
        Else
            chkUseCredit.Checked = False
        End If

        CalculateNetTotal()

    End Sub

    Private Sub chkUseCredit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        ' Ticking or unticking credit use changes the net total, so it is recomputed at once.
        CalculateNetTotal()
    End Sub

    Private Sub txtDeposit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeposit.EditValueChanged
        ' The net total is recomputed whenever the deposit amount is edited.
        CalculateNetTotal()
    End Sub

  
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frm As New CommonPrint

        Dim myDataSet As New DataSet
        Dim dtCompanyProfile As New DataTable
        Dim dtCustomer As New DataTable

        '//Get CompanyProfile & Inserts into the DataTable: dtCompanyProfile
        dtCompanyProfile = daCompanyProfile.GetCompanyProfile
        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        '//Get Master Detail & Inserts into the DataTable: dtMaster
        Me.dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)
        '//Create datatables.
        Dim myMasterDataTable As DataTable = New DataTable()
        Dim myDetailDataTable As DataTable = New DataTable()
        Dim myCompanyDataTable As DataTable = New DataTable()
        Dim myCustomerDataTable As DataTable = New DataTable()

        '//Assign values to myMasterDataTable with each function return value.
        myMasterDataTable = Me.dtMaster.Copy
        myDetailDataTable = Me.dtDetail.Copy

        ' Only the printed copy is changed, and dtDetail keeps its plain names: under the POS
        ' panel "Cable" at 5 prints as "Cable @5 / Unit".
        If My.Settings.DefaultSalesPanel = "POS" Then
            Dim i As Integer
            For i = 0 To myDetailDataTable.Rows.Count - 1
                myDetailDataTable.Rows(i)("ItemName") = myDetailDataTable.Rows(i)("ItemName") & " @" & myDetailDataTable.Rows(i)("UnitPrice") & " / " & "Unit"
            Next
        End If

        myCompanyDataTable = dtCompanyProfile.Copy
        myCustomerDataTable = dtCustomer.Copy
        '//Add created datatable to the dataset.
        myDataSet.Tables.Add(myMasterDataTable)
        myDataSet.Tables.Add(myDetailDataTable)
        myDataSet.Tables.Add(myCompanyDataTable)
        myDataSet.Tables.Add(myCustomerDataTable)
        frm.Text = "CASH BILL"
        ' CommonPrint receives the four-table DataSet and the cash bill category, then shows its
        ' dialog modally.
        frm.ReportCategory = ReportCategory.CashBill
        frm.ds = myDataSet
        frm.ShowDialog()

    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim strKeyin As String = InputBox("Item Barcode", "", "")
        If strKeyin = "" Then Exit Sub

        Dim dt As New DataTable
        ' An unknown barcode returns silently, unlike the serial and member lookups, which show a
        ' message.
        dt = daItem.GetItemByBarcode(strKeyin)
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The category is set before the item.
        cboCategory.EditValue = dt.Rows(0)("Category")
        cboItem.EditValue = dt.Rows(0)("ID")

    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim strSerialNo As String = InputBox("Item Serial No", "", "")
        If strSerialNo = "" Then Exit Sub

        Dim dt As New DataTable
        dt = daItem.GetItemBySerialNo(strSerialNo)
        If dt.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim clsStock As New clsStock
        ' The receive cost shown is the cost recorded for this particular serial number of the
        ' item.
        txtReceiveCost.Text = clsStock.GetReceiveCostBySerialNo(dt.Rows(0)("ID"), strSerialNo)

        cboCategory.EditValue = dt.Rows(0)("Category")
        cboItem.EditValue = dt.Rows(0)("ID")
        txtSerialNo.Text = strSerialNo

    End Sub

    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        Dim frm As New ItemList
        frm.SelectItem = True
        frm.ShowDialog()
        ' ItemList reports its choice through moSALES.PV_SelectedItemID, where a value above 0
        ' means an item was picked. It is reset to 0 after use so a later search starts clean; the
        ' reset is skipped if the item detail is not found.
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If
            cboCategory.EditValue = dt.Rows(0)("Category")
            cboItem.EditValue = dt.Rows(0)("ID")
            moSALES.PV_SelectedItemID = 0
        End If
    End Sub

    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim frm As New ScanBarcodeAndSelectSerialNo
        frm.ShowDialog()
        ' The scan dialog returns item, quantity and serial through moSALES. All three are cleared
        ' after filling the form, but not when the item detail lookup returns no rows.
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If

            Dim clsStock As New clsStock
            txtReceiveCost.Text = clsStock.GetReceiveCostBySerialNo(moSALES.PV_SelectedItemID, moSALES.PV_SelectedItemSerialNo)

            cboCategory.EditValue = dt.Rows(0)("Category")
            cboItem.EditValue = dt.Rows(0)("ID")
            txtQty.Text = moSALES.PV_SelectedItemQty
            txtSerialNo.Text = moSALES.PV_SelectedItemSerialNo
            moSALES.PV_SelectedItemID = 0
            moSALES.PV_SelectedItemQty = 0
            moSALES.PV_SelectedItemSerialNo = ""
        End If
    End Sub

    ''' <summary>
    ''' Helper objects and tables are created before InitializeComponent, so they already exist when
    ''' the designer code runs.
    ''' </summary>
    Public Sub New()
        daItem = New clsItem
        daSales = New clsSales
        daCode = New clsCode
        daMember = New clsMemberFunc
        daCompanyProfile = New clsCompanyProfile
        daCustomer = New clsCustomer
        dtMaster = New DataTable
        dtDetail = New DataTable
        dtTempDetail = New DataTable
        dtTempMaster = New DataTable
        Filename = "C:\Program Files\Common Files\SYVARO\CASHBILL.xml"
        dtPax = New DataTable
        dtOrder = New DataTable
        Gap = 10
        daGST = New clsGST
        InitializeComponent()
    End Sub

    Private Sub btnRefreshCustomerAndItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCustomerAndItems.Click
        ' Each lookup is reloaded with active records only (Status = 1), sorted by name.
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", Me.cboCategory)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
    End Sub

    Private Sub btnShowMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMore.Click
        ' The button caption holds the toggle state: showing removes the "*" mask from the three
        ' cost fields and makes unit cost editable, and hiding masks them again and locks it.
        If btnShowMore.Text = "Show More" Then
            txtUnitCost.Properties.PasswordChar = Nothing
            txtLastSellingPrice.Properties.PasswordChar = Nothing
            txtReceiveCost.Properties.PasswordChar = Nothing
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

    Private Sub cboCustomer_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.EditValueChanged
        ' The discount rate is fetched only when a customer is selected. Clearing the selection
        ' leaves the previous rate in place.
        If cboCustomer.EditValue <> Nothing Then
            Dim cust As New clsCustomer
            txtDiscountRate.Text = cust.GetCustomerDiscountRate(cboCustomer.EditValue)
        End If
    End Sub
End Class
