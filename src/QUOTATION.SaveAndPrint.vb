' Saves, prints and adjusts a quotation on this form. Saving checks the inputs, reads the header
' values from the editors, then inserts a master record (ADD, PASS, REV) or updates one (EDIT). It
' then writes one detail record per row of dtDetail under the same code. After an insert, the code
' is written into txtMasterCode, and printing uses that code to reload the master row. Printing
' puts it in one DataSet with copies of the detail rows, company profile and customer, then shows
' it in CommonPrint. The credit, deposit, member and recalculate handlers all rerun
' CalculateNetTotal so the totals stay in step.
Imports DevExpress.XtraGrid

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data

Partial Public Class QUOTATION
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        '************************
        'i) validate

        If DxValidationProvider1.Validate() = False Then
            Exit Sub
        End If

        If DataValidate() = False Then
            Exit Sub
        End If

        '*************************
        'ii) variable
        Dim strCategory As String = lblCategory.Text

        ' A fresh code is fetched on every save, even for EDIT and REV, which replace it. The
        ' stored counter is advanced only later by UpdateQuotationCode, after a successful insert
        ' that is not REV.
        Dim strCode As String = daCode.GetNewQuotationCode()

        ' These assignments convert EditValue and Text implicitly. Blank or non-numeric text in
        ' any of the numeric boxes throws InvalidCastException here, before any write.
        Dim intCustomerID As Integer = cboCustomer.EditValue
        Dim intUseCredit As Integer = chkUseCredit.EditValue
        Dim decMemberUseCredit As Decimal = txtMemberUseCredit.Text
        ' The master total is taken from the grid column's summary value, not summed again from
        ' dtDetail.
        Dim decTotalAmount As Decimal = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        Dim decDiscount As Decimal = txtDiscount.Text
        Dim decNetTotal As Decimal = lblNetTotal2.Text
        Dim decDeposit As Decimal = txtDeposit.Text
        Dim decReceivedAmount As Decimal = txtReceivedAmount.Text
        ' Balance is always sent as 0.
        Dim decBalance As Decimal = 0 ' No Using
        Dim intCountItem As Integer = dtDetail.Rows.Count
        Dim strPaymentInfo As String = ""

        Dim intSalesPersonID As Integer = cboSalesPerson.EditValue

        Dim intPrintOnOfficePaper As Integer = chkOfficeUse.EditValue

        Dim strOrderNo As String = txtOrderNo.Text
        Dim strCourierNo As String = txtCourierNo.Text
        Dim dtDate As Date = Me.cboDate.DateTime

        Dim strCreatedBy As String = moPublicValue.CurrUserName
        Dim strPaymentMethod As String = cboPaymentMethod.Text
        Dim strChequeNo As String = txtChequeNo.Text

        Dim strPaymentNo As String = txtPaymentInfo.Text
        Dim dtCreated As Date = Now
        Dim strLastUpdateBy As String = moPublicValue.CurrUserName

        Dim strRemark1 As String = txtRemark1.Text
        Dim strRemark2 As String = txtRemark2.Text
        Dim strRemark3 As String = txtRemark3.Text

        Dim strTerm As String = cboTerm.Text

        ' An empty box gives 0; otherwise the text is converted to Double, so "-0.02" gives -0.02.
        ' The variable is a Double despite its prefix.
        Dim decRoudingAdj As Double = IIf(txtRoundingAdj.Text = "", 0, txtRoundingAdj.Text)

        '************************
        'iii) find GST and No GST Amount

        Dim decT0Amount As Double = daSales.GetT0Amount(dtDetail)
        ' Both amounts are worked out from the same dtDetail rows and passed as the last two
        ' arguments to both the insert and the update.
        Dim decT6Amount As Double = daSales.GetT6Amount(dtDetail)

        ' ADD, PASS and REV share the insert path. An Action value other than these and EDIT saves
        ' nothing.
        If (Me.Action = "ADD") Or (Me.Action = "PASS") Or (Me.Action = "REV") Then

            ' A revision reuses the code already shown in txtMasterCode, so it is inserted under
            ' the existing quotation code instead of a new one.
            If (Me.Action = "REV") Then
                strCode = txtMasterCode.Text
            End If

            ' The arguments are positional, and the literal "" and zeros fill fixed slots, so
            ' their order must match INSERT2TTMaster. Detail rows are written only when this
            ' returns True.
            If daSales.INSERT2TTMaster(strCategory, strCode, intCustomerID, intUseCredit, decMemberUseCredit, decTotalAmount, decDiscount, decNetTotal, decDeposit, decReceivedAmount,
                decBalance, intCountItem, strPaymentInfo, intSalesPersonID, intPrintOnOfficePaper, strOrderNo, strCourierNo, dtDate, strCreatedBy, strPaymentMethod,
                strChequeNo, strPaymentNo, strTerm, "", 0,
                0, 0, 0, strRemark1,
                strRemark2, strRemark3, decRoudingAdj, decT6Amount, decT0Amount) Then

                ' REV reused an existing code, so advancing the counter for it would skip a
                ' number.
                If (Me.Action <> "REV") Then
                    'update quotation Code into BuiltInCode Table
                    daCode.UpdateQuotationCode()
                End If

                'Insert Detail
                Dim strSeqNo As Integer
                Dim intItemID As Integer
                Dim strItemCode As String
                Dim strItemName As String
                Dim strItemDesc As String
                Dim strItemCategory As String
                Dim intItemCategoryID As Integer
                Dim strItemModel As String = ""
                ' Holds the unit price as a Decimal despite the name.
                Dim dateUnitPrice As Decimal
                Dim decUnitCost As Decimal
                Dim dblQuantity As Double
                Dim strUOM As String
                Dim decDiscountDetail As Decimal
                Dim decSubTotal As Decimal
                Dim intSubTotal As Integer
                Dim decCommission As Decimal
                Dim dblProfit As Decimal
                Dim intPromoItem As Integer
                Dim strItemBrand As String
                Dim dblGSTAmt As Double
                Dim strGSTCode As String
                Dim decSubTotalIncGST As Decimal
                ' Each grid row becomes one detail record keyed by strCode, which links it to the
                ' master. An empty table saves a master with no details.
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    strSeqNo = dtDetail.Rows(i)("SeqNo")
                    intItemID = dtDetail.Rows(i)("ItemID")
                    strItemCode = dtDetail.Rows(i)("ItemCode").ToString
                    strItemName = dtDetail.Rows(i)("ItemName").ToString
                    strItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    strItemCategory = dtDetail.Rows(i)("ItemCategory").ToString
                    intItemCategoryID = dtDetail.Rows(i)("ItemCategoryID")
                    strItemModel = ""
                    dateUnitPrice = dtDetail.Rows(i)("UnitPrice")
                    dblQuantity = dtDetail.Rows(i)("Quantity")
                    strUOM = dtDetail.Rows(i)("UOM").ToString
                    decDiscountDetail = dtDetail.Rows(i)("Discount")
                    decSubTotal = dtDetail.Rows(i)("SubTotal")
                    ' The same SubTotal is also stored as an Integer. The conversion rounds half
                    ' to even, so 12.5 gives 12 and 13.5 gives 14.
                    intSubTotal = dtDetail.Rows(i)("SubTotal")
                    ' Commission uses the salesperson selected in the combo at save time, the same
                    ' value as intSalesPersonID.
                    decCommission = daSales.CalculateCommision(decSubTotal, cboSalesPerson.EditValue)
                    ' Quantity is rounded to an Integer with half-to-even rounding before the
                    ' profit call, so 2.5 becomes 2 and 3.5 becomes 4.
                    dblProfit = daSales.CalculateProfit(decSubTotal, CInt(dblQuantity), intItemID, "", decUnitCost, 0)
                    intPromoItem = 0
                    strItemBrand = dtDetail.Rows(i)("ItemBrand").ToString
                    dblGSTAmt = dtDetail.Rows(i)("GSTAmount")
                    strGSTCode = dtDetail.Rows(i)("GSTCode").ToString
                    decSubTotalIncGST = dtDetail.Rows(i)("SubTotalIncGST")
                    daSales.INSERT2TTDetail(strSeqNo, strCode, intItemID, strItemCode, strItemName, strItemDesc, strItemCategory, intItemCategoryID, strItemModel, dateUnitPrice, dblQuantity, strUOM, decDiscountDetail, decSubTotal, intSubTotal, decCommission, dblProfit, intPromoItem, strItemBrand, decUnitCost, dblGSTAmt, strGSTCode, decSubTotalIncGST)
                Next

                '**************
                'vi) Finish
                MsgBox("Save Successfully", MsgBoxStyle.Information)

                ' Only the insert path sets this shared flag and enables Print.
                moPublicValue.FGT_CashBillSaveYesNo = True 'FGT After save disabled save button
                btnSave.Enabled = False
                btnPrint.Enabled = True
                ' Print reloads the master by this code, so it must hold the saved code.
                txtMasterCode.Text = strCode
            End If

            '************************
        ElseIf (Me.Action = "EDIT") Then

            ' EDIT keeps the record's existing code and discards the freshly fetched one.
            strCode = MasterCode

            ' The update also sends ID, the current user as both creator and last updater, and Now
            ' as the created time.
            If daSales.UPDATE2TTMaster(ID, strCategory, strCode, intCustomerID, intUseCredit, decMemberUseCredit, decTotalAmount, decDiscount, decNetTotal, decDeposit, decReceivedAmount,
                decBalance, intCountItem, strPaymentInfo, intSalesPersonID, intPrintOnOfficePaper, strOrderNo, strCourierNo, dtDate, strCreatedBy, dtCreated,
                strLastUpdateBy, strPaymentMethod, strChequeNo, strPaymentNo, strTerm, "", 0,
                0, 0, 0, strRemark1,
                strRemark2, strRemark3, decRoudingAdj, decT6Amount, decT0Amount) = True Then

                ' The old details are deleted and all current rows inserted again, so rows removed
                ' from the grid disappear. Nothing is deleted if the update returned False.
                daSales.DELETE2TTDetail(strCode)

                'Insert Detail
                Dim strSeqNo As Integer
                Dim intItemID As Integer
                Dim strItemCode As String
                Dim strItemName As String
                Dim strItemDesc As String
                Dim strItemCategory As String
                Dim intItemCategoryID As Integer
                Dim strItemModel As String = ""
                Dim dateUnitPrice As Decimal
                Dim decUnitCost As Decimal
                Dim dblQuantity As Double
                Dim strUOM As String
                Dim decDiscountDetail As Decimal
                Dim decSubTotal As Decimal
                Dim intSubTotal As Integer
                Dim decCommission As Decimal
                Dim dblProfit As Decimal
                Dim intPromoItem As Integer
                Dim strItemBrand As String
                Dim dblGSTAmt As Double
                Dim strGSTCode As String
                Dim decSubTotalIncGST As Decimal

                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    strSeqNo = dtDetail.Rows(i)("SeqNo")
                    intItemID = dtDetail.Rows(i)("ItemID")
                    strItemCode = dtDetail.Rows(i)("ItemCode").ToString
                    strItemName = dtDetail.Rows(i)("ItemName").ToString
                    strItemDesc = dtDetail.Rows(i)("ItemDesc").ToString
                    strItemCategory = dtDetail.Rows(i)("ItemCategory").ToString
                    intItemCategoryID = dtDetail.Rows(i)("ItemCategoryID")

                    strItemModel = ""
                    dateUnitPrice = dtDetail.Rows(i)("UnitPrice")
                    dblQuantity = dtDetail.Rows(i)("Quantity")
                    strUOM = dtDetail.Rows(i)("UOM").ToString
                    decDiscountDetail = dtDetail.Rows(i)("Discount")
                    decSubTotal = dtDetail.Rows(i)("SubTotal")
                    intSubTotal = dtDetail.Rows(i)("SubTotal")
                    decCommission = daSales.CalculateCommision(decSubTotal, cboSalesPerson.EditValue)
                    dblProfit = daSales.CalculateProfit(decSubTotal, CInt(dblQuantity), intItemID, "", decUnitCost, 0)
                    intPromoItem = 0
                    strItemBrand = dtDetail.Rows(i)("ItemBrand").ToString
                    dblGSTAmt = dtDetail.Rows(i)("GSTAmount")
                    strGSTCode = dtDetail.Rows(i)("GSTCode").ToString
                    decSubTotalIncGST = dtDetail.Rows(i)("SubTotalIncGST")
                    daSales.INSERT2TTDetail(strSeqNo, strCode, intItemID, strItemCode, strItemName, strItemDesc, strItemCategory, intItemCategoryID, strItemModel, dateUnitPrice, dblQuantity, strUOM, decDiscountDetail, decSubTotal, intSubTotal, decCommission, dblProfit, intPromoItem, strItemBrand, decUnitCost, dblGSTAmt, strGSTCode, decSubTotalIncGST)
                Next

                '**************
                'vi) Finish
                MsgBox("Save Successfully", MsgBoxStyle.Information)

                ' Unlike the insert path, EDIT leaves Print and the shared save flag unchanged.
                btnSave.Enabled = False

            End If

        End If
    End Sub

    ''' <summary>
    ''' Looks up a member by card number and selects them as the customer. A blank entry or Cancel
    ''' returns "" and exits.
    ''' </summary>
    Private Sub btnSwapMember_Click(sender As System.Object, e As System.EventArgs) Handles btnSwapMember.Click

        Dim strSearch As String

        strSearch = InputBox("Member Card No")


        If strSearch = "" Then
            Exit Sub
        End If

        Dim dt As New DataTable

        ' If several rows match, only the first is used.
        dt = daMember.GetMemberDetailByMemberCardNo(strSearch)

        If dt.Rows.Count = 0 Then
            MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
        Else
            cboCustomer.EditValue = dt.Rows(0)("ID")
            ' A null Credit becomes empty text, and CDec below throws on empty text.
            lblCredit.Text = dt.Rows(0)("Credit").ToString
            ' The credit text is converted to a Decimal before the test, so any positive credit
            ' checks the box.
            If CDec(lblCredit.Text) > 0 Then
                chkUseCredit.Checked = True
            Else
                chkUseCredit.Checked = False
            End If

            ' When the checkbox state changes, CheckedChanged has already recalculated. This call
            ' covers the case where the state stayed the same.
            CalculateNetTotal()

        End If

    End Sub

    Private Sub chkUseCredit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        CalculateNetTotal()
    End Sub

    Private Sub txtDeposit_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtDeposit.EditValueChanged
        CalculateNetTotal()

    End Sub

    ''' <summary>
    ''' Builds the report from the database copy of the master, found by txtMasterCode, together
    ''' with the form's current detail rows.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click

        Dim Report As New CommonPrint

        Dim ds As New DataSet

        ' Both tables are created here but replaced at once by the lookups below.
        Dim dtCompanyProfile, dtCustomer As New DataTable

        dtCompanyProfile = daCompanyProfile.GetCompanyProfile

        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)

        ' Overwrites the form-level dtMaster with the saved master row.
        dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)


        Dim dtMasterCopy As New DataTable
        Dim dtDetailCopy As New DataTable
        Dim dtCompanyProfileCopy As New DataTable
        Dim dtCustomerCopy As New DataTable

        ' A DataTable can belong to only one DataSet. Adding copies avoids an exception if a table
        ' is already in one, and keeps the form's live tables out of the report's set.
        dtMasterCopy = dtMaster.Copy
        dtDetailCopy = dtDetail.Copy
        dtCompanyProfileCopy = dtCompanyProfile.Copy
        dtCustomerCopy = dtCustomer.Copy

        ' The tables go in as master, detail, company profile, then customer.
        ds.Tables.Add(dtMasterCopy)
        ds.Tables.Add(dtDetailCopy)
        ds.Tables.Add(dtCompanyProfileCopy)
        ds.Tables.Add(dtCustomerCopy)

        Report.Text = "QUOTATION"

        ' The report uses the SalesOrder category while the window title reads QUOTATION.
        Report.ReportCategory = ReportCategory.SalesOrder

        Report.ds = ds

        ' Shown modally, so the form waits until the report closes.
        Report.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reloads the three lookups from the database. Only active records are listed, and customers
    ''' in Category 3 are left out.
    ''' </summary>
    Private Sub btnRefreshCustomerAndItems_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshCustomerAndItems.Click

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 AND Category <> 3 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

    End Sub


    ''' <summary>
    ''' The button caption decides the direction, so the captions set here must stay exactly "Show
    ''' More" and "Hide".
    ''' </summary>
    Private Sub btnShowMore_Click(sender As System.Object, e As System.EventArgs) Handles btnShowMore.Click

        If btnShowMore.Text = "Show More" Then
            ' Clearing the mask reveals both prices. Only unit cost becomes editable; the last
            ' selling price stays as it was.
            txtUnitCost.Properties.PasswordChar = ""
            txtLastSellingPrice.Properties.PasswordChar = ""
            btnShowMore.Text = "Hide"
            txtUnitCost.Properties.ReadOnly = False
        Else
            ' Hiding masks both prices again and makes unit cost read-only.
            txtUnitCost.Properties.PasswordChar = "*"
            txtLastSellingPrice.Properties.PasswordChar = "*"
            btnShowMore.Text = "Show More"
            txtUnitCost.Properties.ReadOnly = True
        End If

    End Sub

    ''' <summary>
    ''' Lets the user rerun the total calculation by hand after edits that do not trigger it
    ''' themselves.
    ''' </summary>
    Private Sub btnRecalculate_Click(sender As System.Object, e As System.EventArgs) Handles btnRecalculate.Click
        CalculateNetTotal()
    End Sub

End Class
