' Partial form code that saves or resets the grid layout, shows a context menu on right-click,
' recalculates line and net totals from text boxes, and maps function keys to button handlers.
' Layout is saved to Filename; the default is restored by deleting that file and closing the form,
' so it only applies when the form is reopened. CalculateNetTotal takes the grid's total-amount
' summary and subtracts the deposit and the member credit used. It caps that credit at the total.
Partial Public Class RMAReturn
    Inherits DevExpress.XtraEditors.XtraForm


   Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
      'Save Layout
      saveLayout(GridControl1, Filename)

   End Sub


   Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
      'Load Default Layout
      If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
         If System.IO.File.Exists(Filename) Then System.IO.File.Delete(Filename)

         MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
         Me.Close()
      End If


   End Sub


   Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
      'Show ContextMenu when Press right Cursor
      If e.Button = MouseButtons.Right Then
         ' The menu stays assigned after later left clicks, because nothing here clears it.
         Me.ContextMenu = ContextMenu1
      Else
      End If

   End Sub

   Private Sub CalculateNetTotal()
      ' A blank or non-numeric deposit or credit leaves the net total at its previous value.
      If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then
         Exit Sub
      End If
      If txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then
         Exit Sub
      End If
      Dim totalAmt As Double = (GridColumn_TotalAmount.SummaryItem.SummaryValue)

      If chkUseCredit.Checked = True Then
         ' Example: credit 40, total 100 uses 40, while credit 150 uses only 100.
         If lblCredit.Text > totalAmt Then
            txtMemberUseCredit.Text = totalAmt
         Else
            txtMemberUseCredit.Text = CDbl(lblCredit.Text)
         End If

      Else
         ' With credit unchecked, the net total is just total minus deposit.
         txtMemberUseCredit.Text = 0
      End If
      Dim MemberCredit As Double
      MemberCredit = txtMemberUseCredit.Text
      ' Example: total 100, deposit 10, credit 40 gives 50.
      lblNetTotal2.Text = totalAmt - txtDeposit.Text - MemberCredit

   End Sub
   Private Sub CalculateSubTotal()
      If txtUnitPrice.Text = "" Or Not IsNumeric(txtUnitPrice.Text) Then
         Exit Sub
      End If
      If txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then
         Exit Sub
      End If
      If txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then
         Exit Sub
      End If
      ' Example: price 12.5, quantity 4 and discount 5 give 45.
      txtSubTotal.Text = (CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text)) - CDbl(txtDiscount.Text)
   End Sub

   Private Sub RefreshTTDetail()
      GridControl1.DataSource = dtDetail
   End Sub

   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      Me.Close()
   End Sub



   Private Sub RMAReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

      Select Case e.KeyCode
         Case Keys.F3
            ' The function keys call the same handlers as the buttons, passing the key event as
            ' their arguments.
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
