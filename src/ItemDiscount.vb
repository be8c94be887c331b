''' <summary>
''' Converts a typed discount into a money amount, stores it in moPublicValue.FGT_ItemDiscount and
''' closes; callers set SubTotalAmount beforehand for percent discounts.
''' </summary>
Public Class ItemDiscount
    Public SubTotalAmount As Double
    Private Sub ItemDiscount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim dblDiscAmout As Double

        ' Empty or non-numeric input leaves the form open and the stored discount unchanged.
        If txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then
            Exit Sub
        End If
        ' If neither option is checked, zero is stored. For a percent, 10 on a subtotal of 250
        ' gives 25, rounded to two decimals.
        If chkAmt.Checked Then
            dblDiscAmout = txtDiscount.Text
        ElseIf chkPercent.Checked Then
            dblDiscAmout = SubTotalAmount * (txtDiscount.Text / 100)
            dblDiscAmout = Math.Round(dblDiscAmout, 2)
        End If
        moPublicValue.FGT_ItemDiscount = dblDiscAmout
        Me.Close()
    End Sub

    Private Sub txtDiscount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiscount.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the discount box submits like OK.
            Call btnOK_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Both options share this handler so focus returns to the input after switching.
    ''' </summary>
    Private Sub chkAmt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAmt.CheckedChanged, chkPercent.CheckedChanged
        txtDiscount.Focus()
    End Sub
End Class
