' Handles the sales order form's grid layout menu commands, right-click menu switching,
' function-key shortcuts and two running totals. Saving writes the grid layout to Filename, and
' loading the default deletes that file, if present, and closes the form. CalculateSubTotal works
' only from the line-entry text boxes, while CalculateNetTotal reads the total-amount column
' summary of the grid. Closing the form clears both transfer tables held on moSALES.
Imports DevExpress.XtraEditors
Partial Public Class SALESORDER
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' Cancelling leaves the layout file and the form untouched.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If IO.File.Exists(Filename) Then
                IO.File.Delete(Filename)
            End If

            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)

            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The chosen menu stays assigned to the form until another right-click replaces it.
            Me.ContextMenu = ContextMenu1
        Else

        End If
    End Sub

    Private Sub SALESORDER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        moSALES.PV_dsTransfer_Document.Clear()
        moSALES.PV_dsTransfer_Items.Clear()
    End Sub

    Private Sub SALESORDER_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-clicks on the form outside the grid switch to the second menu.
            Me.ContextMenu = ContextMenu2
        Else

        End If
    End Sub

    Private Sub CalculateNetTotal()
        Dim vTotalAmount As Double
        Dim vMemberUseCredit As Double
        ' If either box is empty or not numeric, the net total label keeps its old value.
        If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then Exit Sub
        If txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then Exit Sub

        vTotalAmount = GridColumn_TotalAmount.SummaryItem.SummaryValue

        ' Applied credit is capped at the total: with a total of 50, a credit of 80 gives 50, a
        ' credit of 30 gives 30, and an unchecked box gives 0.
        If chkUseCredit.Checked = True Then
            If CDbl(lblCredit.Text) > vTotalAmount Then
                txtMemberUseCredit.Text = vTotalAmount
            Else
                txtMemberUseCredit.Text = CDbl(lblCredit.Text)
            End If
        Else
            txtMemberUseCredit.Text = 0
        End If

        vMemberUseCredit = CDbl(txtMemberUseCredit.Text)
        ' With a total of 50, a deposit of 10 and a credit of 30, the net total is 10.
        lblNetTotal2.Text = vTotalAmount - CDbl(txtDeposit.Text) - vMemberUseCredit

    End Sub

    Private Sub CalculateSubTotal()
        If txtUnitPrice.Text = "" Or Not IsNumeric(txtUnitPrice.Text) Then Exit Sub
        If txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then Exit Sub
        ' The discount box must already be numeric even when a rate will overwrite it.
        If txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then Exit Sub

        ' A nonzero rate replaces any typed discount: a price of 20, a rate of 10 and a quantity
        ' of 3 give 6.00, so the subtotal is 60 - 6 = 54.
        If txtDiscountRate.Text <> "" AndAlso IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
            txtDiscount.Text = Math.Round(CDbl(txtUnitPrice.Text) * (CDbl(txtDiscountRate.Text) / 100) * CDbl(txtQty.Text), 2)
        End If

        txtSubTotal.Text = (CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text)) - CDbl(txtDiscount.Text)
    End Sub

    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SALESORDER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F3 to F6 forward to the button handlers and pass the key event arguments as e.
        Select Case e.KeyCode
            Case Keys.F3
                btnF3_Click(sender, e)
            Case Keys.F4
                btnF4_Click(sender, e)
            Case Keys.F5
                btnSearchItem_Click(sender, e)
            Case Keys.F6
                btnBarcodeWithSerialNo_Click(sender, e)

        End Select
    End Sub


End Class
