' Recomputes the form's subtotal from unit price, quantity and discount, writing it only when all
' three boxes hold numbers.
Partial Public Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub CalculateSubTotal()
        ' Any empty or non-numeric field leaves txtSubTotal unchanged.
        If txtUnitPrice.Text = "" Or Not IsNumeric(txtUnitPrice.Text) Then
            Exit Sub
        End If
        If txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then
            Exit Sub
        End If
        If txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then
            Exit Sub
        End If

        ' Discount is subtracted once as a flat amount: 12.5 × 4 − 5 gives 45.
        txtSubTotal.Text = CStr(CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text) - CDbl(txtDiscount.Text))
    End Sub

End Class
