''' <summary>
''' Records a customer payment against an outstanding bill, or edits an existing payment. When
''' Action is "ADD", loading shows a fresh payment code; otherwise LoadDetail fills the controls
''' from the record with the given ID and keeps its original amount and bill. Picking a customer
''' lists that customer's unpaid bills, and picking a bill prefills the amount. Saving inserts or
''' updates the payment, adjusts the bill's received amount, then disables saving and enables
''' printing.
''' </summary>
Public Class AddPayment
    Public Action As String
    Public ID As Integer
    ''' <summary>
    ''' Set only by LoadDetail and used only on an edit save, so the old payment can be taken off
    ''' its old bill before the new one is applied.
    ''' </summary>
    Private TmpAmount As Double
    Private TmpBillNo As String
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not DxValidationProvider1.Validate() Then
            Exit Sub
        End If

        ' CDec and CDbl below would throw on text such as "abc", so non-numeric input stops the
        ' save here.
        If Not IsNumeric(txtAmount.Text) Then
            MsgBox("Please Fill In Amount In Numeric Format", vbExclamation)
            Exit Sub
        End If

        Dim oclsCode As New clsCode
        Dim sBillNo, sCheque, sMasterCode, sBankName, sPaymentMethod As String
        Dim iBillID, iCustomer As Integer
        Dim decAmount As Decimal
        Dim dtmDate As Date


        sBillNo = cboBillNo.Text
        ' With no bill picked, the bill ID saved is 0.
        iBillID = IIf(cboBillNo.EditValue = Nothing, 0, cboBillNo.EditValue)
        sPaymentMethod = cboPaymentMethod.Text
        decAmount = CDec(txtAmount.Text)
        sCheque = txtCheque.Text
        sBankName = txtBankName.Text
        dtmDate = cboDate.DateTime
        iCustomer = cboCustomer.EditValue


        Dim oclsPayment As New clsPayment

        If Action = "ADD" Then
            ' A new code is fetched again at save time, and the code counter only advances after
            ' the insert succeeds.
            txtMasterCode.Text = oclsCode.GetNewPaymentCode()
            sMasterCode = txtMasterCode.Text

            If oclsPayment.INSERT2TTDetailPayment(sMasterCode, sBillNo, iBillID, sPaymentMethod, decAmount, sCheque, sBankName, dtmDate, iCustomer) Then
                oclsCode.UpdatePaymentCode()
                oclsPayment.UpdateInvoiceReceivedPaymentAmount(cboBillNo.Text, CDbl(txtAmount.Text))
                MsgBox("Save Succssfully", vbInformation)
                ' Blocking a second save keeps this form from adding the same amount to the bill's
                ' received total twice.
                btnSave.Enabled = False
                btnPrint.Enabled = True
            End If
        Else
            If oclsPayment.UPDATE2TTDetailPayment(ID, sMasterCode, sBillNo, iBillID, sPaymentMethod, decAmount, sCheque, sBankName, dtmDate, iCustomer) Then
                ' The old amount is reversed before the new one is added. For example, if a
                ' payment of 100 on bill A becomes 150 on bill B, A's received amount drops by 100
                ' and B's rises by 150.
                oclsPayment.UpdateInvoiceReceivedPaymentAmount(TmpBillNo, -TmpAmount)
                oclsPayment.UpdateInvoiceReceivedPaymentAmount(cboBillNo.Text, CDbl(txtAmount.Text))
                MsgBox("Save Succssfully", vbInformation)
                btnSave.Enabled = False
                btnPrint.Enabled = True
            End If
        End If
    End Sub

    Private Sub AddPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        cboDate.DateTime = Now
        ' Only customers with Status = 1 are listed, with ID as the value and Name shown.
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

        Dim oclsCode As clsCode
        oclsCode = New clsCode

        If Action = "ADD" Then
            txtMasterCode.Text = oclsCode.GetNewPaymentCode()
            btnPrint.Enabled = False
        Else
            LoadDetail()
        End If

    End Sub
    ''' <summary>
    ''' GetPaymentRecordByID must return at least one row, because Rows(0) throws on an empty table.
    ''' </summary>
    Private Sub LoadDetail()
        Dim oclsPayment As New clsPayment
        Dim dttabpayment As New DataTable

        dttabpayment = oclsPayment.GetPaymentRecordByID(ID)

        txtMasterCode.Text = dttabpayment.Rows(0)("Code").ToString
        cboCustomer.EditValue = dttabpayment.Rows(0)("CustomerID")
        txtBankName.Text = dttabpayment.Rows(0)("BankName").ToString
        txtCheque.Text = dttabpayment.Rows(0)("ChequeNo").ToString
        cboDate.DateTime = dttabpayment.Rows(0)("TTDate")
        cboBillNo.Text = dttabpayment.Rows(0)("BillNo")
        ' Set after the bill, whose handler fills in the bill's amount, so the payment's own amount shows.
        txtAmount.Text = dttabpayment.Rows(0)("Amount")

        cboPaymentMethod.Text = dttabpayment.Rows(0)("PaymentMethod").ToString

        ' The amount is read back after the bill handler has run, so it holds the saved payment
        ' amount.
        TmpAmount = CDbl(txtAmount.Text)
        TmpBillNo = dttabpayment.Rows(0)("BillNo").ToString

    End Sub
    Private Sub cboCustomer_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.EditValueChanged
        If cboCustomer.EditValue <> Nothing Then
            Dim oclsPayment As clsPayment
            oclsPayment = New clsPayment
            ' Only bills with NetAmount above ReceivedAmount, which still owe money, and no
            ' quotations are offered. The ID is the value and MasterCode is shown.
            LoadDataToLookUpEdit("SELECT ID, MasterCode FROM TTMaster WHERE NetAmount > ReceivedAmount AND CustomerID = " & CInt(cboCustomer.EditValue) & " AND Category <> 'QUOTATION' ORDER BY MasterCode", "ID", "MasterCode", "Bill No", cboBillNo)
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frm As New CommonPrint
        Dim ds As New DataSet
        Dim dtbComp, dtbPaymentReport, dtbCustomer As DataTable
        dtbComp = New DataTable
        dtbCustomer = New DataTable

        Dim oclsCompanyProfile As New clsCompanyProfile
        Dim oclsCustomer As New clsCustomer
        Dim oclsPayment As New clsPayment

        dtbPaymentReport = New DataTable

        Dim opaid As String
        opaid = txtMasterCode.Text

        dtbComp = oclsCompanyProfile.GetCompanyProfile()
        dtbCustomer = oclsCustomer.GetCustomerDetail(cboCustomer.EditValue)
        dtbPaymentReport = oclsPayment.GetPaymentRecordByCode(opaid)

        Dim dt, dtEmpty, dtComp As New DataTable
        ' A DataTable can belong to only one DataSet, so copies are added. The payment rows go in
        ' first and the company profile second.
        dt = dtbPaymentReport.Copy
        dtComp = dtbComp.Copy

        ds.Tables.Add(dt)
        ds.Tables.Add(dtComp)

        frm.Text = "PAYMENT RECEIVE"
        frm.ReportCategory = ReportCategory.PaymentReceive
        frm.ds = ds

        frm.ShowDialog()

    End Sub

    Private Sub cboBillNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBillNo.EditValueChanged
        ' With no bill picked, the amount already typed is left as it is.
        If cboBillNo.EditValue = Nothing Then
            Exit Sub
        End If

        Dim oclsSales As New clsSales
        ' The bill's sales amount is only a starting value that the user may change before saving.
        txtAmount.Text = oclsSales.GET_Sales_Amount_ByBillID(cboBillNo.EditValue)
    End Sub
End Class
