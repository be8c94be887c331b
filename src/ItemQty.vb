''' <summary>
''' Asks the quantity (and the price) of the bill line that POSSALE hands over; OK hands them back
''' through FGT_ItemQty, FGT_ItemName and FGT_ItemUnitPrice. Closing without OK leaves
''' FGT_ItemQty 0, which POSSALE takes as no change.
''' </summary>
Public Class ItemQty
    Public ItemName As String
    Public ItemPrice As Double
    Public ItemQuantity As Double

    Private Sub ItemQty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)
        moPublicValue.FGT_ItemQty = 0
        lblName.Text = ItemName
        txtPrice.Text = ItemPrice
        txtQty.Text = ItemQuantity
        txtQty.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A blank, non-numeric or non-positive quantity or price leaves the dialog open.
        If txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then Exit Sub
        If txtPrice.Text = "" Or Not IsNumeric(txtPrice.Text) Then Exit Sub
        If CDbl(txtQty.Text) <= 0 Or CDbl(txtPrice.Text) < 0 Then Exit Sub
        moPublicValue.FGT_ItemQty = CDbl(txtQty.Text)
        moPublicValue.FGT_ItemName = ItemName
        moPublicValue.FGT_ItemUnitPrice = CDbl(txtPrice.Text)
        Me.Close()
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown, txtPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnOK_Click(sender, e)
        End If
    End Sub
End Class
