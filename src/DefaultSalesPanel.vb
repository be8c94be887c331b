''' <summary>
''' Stores the chosen default sales screen in application settings on Save, then closes the form.
''' </summary>
Public Class DefaultSalesPanel

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The first checked box wins; with none checked, the stored value stays unchanged.
        If chkCashBill.Checked = True Then
            My.Settings.DefaultSalesPanel = "CASH BILL"

        ElseIf chkInvoice.Checked = True Then
            My.Settings.DefaultSalesPanel = "INVOICE"

        ElseIf chkPOS.Checked = True Then
            My.Settings.DefaultSalesPanel = "POS"

        End If
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
