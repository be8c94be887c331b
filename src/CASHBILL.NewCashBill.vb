' Resets the cash bill form for a new entry: it enables Save and Print, sets Action to "ADD",
' empties dtDetail and the entry fields, restores payment and courier defaults, then calls
' RefreshTTDetail.
Partial Public Class CASHBILL
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnNewCashBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCashBill.Click
        btnSave.Enabled = True
        btnPrint.Enabled = True
        Action = "ADD"
        ' Unlike category and item, which are cleared, the customer is preset to edit value 1.
        cboCustomer.EditValue = 1
        dtDetail.Rows.Clear()
        cboCategory.EditValue = Nothing
        cboItem.EditValue = Nothing
        txtUnitCost.Text = 0
        txtUnitPrice.Text = 0
        txtQty.Text = 0
        txtSubTotal.Text = 0
        txtDiscount.Text = 0
        txtMasterCode.Text = "<<New Code>>"

        cboPaymentMethod.Text = "CASH"
        txtChequeNo.Text = ""
        txtReceivedAmount.Text = 0
        txtOrderNo.Text = ""
        txtPaymentInfo.Text = ""
        cboCourierCompany.Text = ""
        txtCourierNo.Text = ""
        chkUseCredit.Checked = False
        chkOfficeUse.Checked = False

        ' Called last, after dtDetail has been cleared, so it runs against an empty detail table.
        RefreshTTDetail()
    End Sub

End Class
