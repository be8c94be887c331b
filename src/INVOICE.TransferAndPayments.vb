' The partial INVOICE form fills itself from earlier sales documents and records payments against
' the current invoice. Transferring from a sales order opens a selection dialog, appends each
' chosen document's detail rows to the shared dtDetail grid source, then fills the header fields
' from the last chosen master code. Adding or deleting a payment goes through clsPayment, reloads
' the payment grid, recomputes the status label from the grid's received-amount summary, and
' writes that total back to the invoice. The status check reads lblNetTotal2, so the net total
' must already be shown before payments change.
Imports SYVARO.moPublicFunction
Imports SYVARO.moPublicVariable
Imports SYVARO.moSALES
Imports DevExpress.XtraGrid
Partial Public Class INVOICE
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub LoadDetailByMasterCode(ByVal _MasterCode As String)
        Try
            dtMaster = daSales.GetMasterDetail(_MasterCode)
            ' dtTempMaster refers to the same DataTable object as dtMaster, not to a copy.
            dtTempMaster = dtMaster

            ' Only the first row is read; an empty result throws here and the catch shows the
            ' message, leaving the remaining fields unchanged.
            cboCustomer.EditValue = dtMaster.Rows(0).Item("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0).Item("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0).Item("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0).Item("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0).Item("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0).Item("NetAmount").ToString
            cboPaymentMethod.Text = dtMaster.Rows(0).Item("PaymentMethod").ToString
            txtChequeNo.Text = dtMaster.Rows(0).Item("ChequeNo").ToString
            txtReceivedAmount.Text = dtMaster.Rows(0).Item("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0).Item("PaymentInfo").ToString
            chkUseCredit.EditValue = dtMaster.Rows(0).Item("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0).Item("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0).Item("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0).Item("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0).Item("CourierCompany").ToString
            txtRemark1.Text = dtMaster.Rows(0).Item("Remark1").ToString
            txtRemark2.Text = dtMaster.Rows(0).Item("Remark2").ToString
            ' This replaces the OrderNo value set above, so the box ends up showing the master
            ' code.
            txtOrderNo.Text = dtMaster.Rows(0).Item("MasterCode").ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub GetDataAndAddToList(ByVal MasterCode As String)
        Dim dt As New DataTable, dr As DataRow
        dt = daSales.GetTTDetail(MasterCode)

        ' Rows are copied into dtDetail, which is never cleared here, so each transfer adds to the
        ' rows already in the grid.
        For Each dr In dt.Rows
            dtDetail.ImportRow(dr)
        Next

        GridControl1.DataSource = dtDetail
    End Sub
    Private Sub lnkTransferFromSalesOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTransferFromSalesOrder.Click
        Dim PrevMasterCode As String = Nothing
        Dim FormTransfer As New TransferBox_Quotation
        FormTransfer.Text = "Transfer From Sales Order"
        FormTransfer.Mode = "SALESORDER"
        FormTransfer.ShowDialog()

        ' If the dialog leaves the shared transfer table empty, nothing is loaded.
        If PV_dsTransfer_Document.Rows.Count = 0 Then Exit Sub

        ' Detail rows from every selected document are appended, but PrevMasterCode ends up
        ' holding the last row's code, so with two selected orders the grid holds both orders'
        ' lines while the header comes from the second.
        For n As Integer = 0 To PV_dsTransfer_Document.Rows.Count - 1
            PrevMasterCode = PV_dsTransfer_Document.Rows(n)("MasterCode")
            GetDataAndAddToList(PrevMasterCode)
        Next

        LoadDetailByMasterCode(PrevMasterCode)
    End Sub
    Private Sub btnAddToListPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToListPayment.Click
        If DataValidate() = False Then Exit Sub
        Dim daPayment As New clsPayment
        ' The payment code is advanced only after a successful insert, so a failed insert does not
        ' use up a code.
        If daPayment.INSERT2TTDetailPayment(daCode.GetNewPaymentCode, txtMasterCode.Text, ID, cboPaymentMethod.Text, CDec(txtReceivedAmount.Text), txtChequeNo.Text, txtPaymentInfo.Text, cboPaymentReceivedDate.DateTime, CInt(cboCustomer.EditValue)) = True Then
            daCode.UpdatePaymentCode()
            RefreshGrid_Payment()
            RefreshPaymentStatus()
            ' The summary is read after the grid is refreshed, so the total includes the payment
            ' just inserted.
            Dim TotalAmount As Double = GridColumn_TotalReceiveAmount.SummaryItem.SummaryValue
            daPayment.UpdateInvoiceReceivedPaymentAmount_Direct(txtMasterCode.Text, TotalAmount)
        End If
    End Sub
    Private Sub RefreshPaymentStatus()
        Dim TotalAmount As Double = GridColumn_TotalReceiveAmount.SummaryItem.SummaryValue
        ' The label text is converted to a number for each comparison. With a net total of 100,
        ' received 100 or more gives Paid, 0 gives Pending and 40 gives Partial; a negative total
        ' matches no branch and leaves the label as it was.
        If TotalAmount >= lblNetTotal2.Text Then
            lblPaymentStatus.Text = "Paid"
        ElseIf TotalAmount = 0 Then
            lblPaymentStatus.Text = "Pending"
        ElseIf TotalAmount > 0 And TotalAmount < lblNetTotal2.Text Then
            lblPaymentStatus.Text = "Partial"
        End If
    End Sub
    Private Sub lnkFullAmount_OpenLink(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkFullAmount.OpenLink
        txtReceivedAmount.Text = lblNetTotal2.Text
    End Sub
    Private Sub btnDeletePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePayment.Click
        ' Confirmation is asked before checking whether the grid has any rows.
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If GridView2.RowCount = 0 Then Exit Sub
        ' The selected row handles are joined by ArrayToString and converted to one row index; the
        ' delete uses the ID in that row.
        Dim CurrentRow As Integer = moPublicFunction.ArrayToString(GridView2.GetSelectedRows())
        Dim ID As Integer = GridView2.GetRowCellValue(CurrentRow, GridView2.Columns("ID"))
        Dim daInvoice As New clsPayment
        daInvoice.Delete2Payment(ID)

        RefreshGrid_Payment()
        RefreshPaymentStatus()
        ' The total is read again after the refresh, so the invoice stores the amount left after
        ' the delete.
        Dim TotalAmount As Double = GridColumn_TotalReceiveAmount.SummaryItem.SummaryValue
        daInvoice.UpdateInvoiceReceivedPaymentAmount_Direct(txtMasterCode.Text, TotalAmount)

    End Sub

End Class
