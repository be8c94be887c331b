' Saves or resets the grid layout and works out the bill's line subtotal and net payable amount.
' The layout is saved to the file at Filename. Resetting deletes that file, closes the form and
' asks the user to reopen it. CalculateSubTotal finds a line's subtotal from unit price, quantity
' and discount. CalculateNetTotal starts from the grid's summed total including GST, takes off the
' deposit and any member credit, and shows the result. Both methods stop without changing anything
' when an input is blank or not numeric.
Imports System.IO

Partial Public Class CASHBILL
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        Dim intMB As Microsoft.VisualBasic.MsgBoxResult
        intMB = MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel)
        If intMB = MsgBoxResult.Ok Then
            ' Deleting the saved layout file is the only reset step here.
            If File.Exists(Filename) Then File.Delete(Filename)
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' A right-click sets ContextMenu1 as the form's menu, and no branch here clears it again.
        If e.Button = MouseButtons.Right Then Me.ContextMenu = ContextMenu1 Else
    End Sub

    Private Sub CalculateNetTotal()
        Dim dblNetTotal As Double
        Dim dblFinalAmount As Double
        Dim dblMemberUseCredit As Double
        Dim strRounding As String

        ' An early exit leaves the credit, rounding and net total fields showing their last
        ' values.
        If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then
            Exit Sub
        ElseIf txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then
            Exit Sub
        End If

        Dim dblTotal As Double = CDbl(GridColumn_TotalIncGST.SummaryItem.SummaryValue)
        ' Credit used is capped at the bill total less the deposit. For example, 80 of credit on a
        ' 50 bill with no deposit uses 50.
        ' lblCredit must hold a number or CDbl throws.
        If chkUseCredit.Checked = True Then
            Dim dblRemaining As Double = Math.Max(0, dblTotal - CDbl(txtDeposit.Text))
            If CDbl(lblCredit.Text) > dblRemaining Then
                txtMemberUseCredit.Text = dblRemaining
            Else
                txtMemberUseCredit.Text = CDbl(lblCredit.Text)
            End If
        Else
            txtMemberUseCredit.Text = 0
        End If

        dblMemberUseCredit = txtMemberUseCredit.Text
        dblNetTotal = moPublicFunction.MalaysiaMoneyConvert(dblTotal, strRounding) '20101125'
        txtRoundingAdj.Text = strRounding
        ' Rounded total 100.00, deposit 20 and credit 30 give 50.00. The credit cap above uses the
        ' total before rounding.
        dblFinalAmount = dblNetTotal - txtDeposit.Text - dblMemberUseCredit

        lblNetTotal2.Text = FormatNumber(dblFinalAmount, 2)

    End Sub
    Private Sub CalculateSubTotal()
        If txtUnitPrice.Text = "" Or Not IsNumeric(txtUnitPrice.Text) Then
            Exit Sub
        ElseIf txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then
            Exit Sub
        ElseIf txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then
            Exit Sub
        End If

        '2010.06.16, txtDiscountRate
        If IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
            txtDiscount.Text = Math.Round(CDbl(txtUnitPrice.Text) * (CDbl(txtDiscountRate.Text) / 100) * CDbl(txtQty.Text), 2)
        End If
        ' With the example above, 10 × 3 − 1.50 gives a subtotal of 28.5.
        txtSubTotal.Text = CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text) - CDbl(txtDiscount.Text)
    End Sub
    Private Sub RefreshTTDetail()
        ' Binds the grid to dtDetail so its current rows are shown.
        Me.GridControl1.DataSource = Me.dtDetail
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
