' Handles the grid's layout menu (save, or delete the saved layout file and close) and shows the
' context menu on right-click. It also computes a line subtotal from the item fields and a net
' total from the grid's total-amount summary minus deposit and member credit, and maps F3–F6 to
' button handlers.
Imports System.Data.SqlClient
Partial Public Class RMAPurchaseReturn
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub mnuSaveLayout_Click(sender As Object, e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(sender As Object, e As System.EventArgs) Handles mnuLoadDefault.Click
        Select Case MsgBox("Are You Sure Want to Load Default Layout!", vbOKCancel)
            Case MsgBoxResult.Ok
                ' Only the file at Filename is removed; the open grid is not reset, so the form
                ' closes and must be reopened.
                If IO.File.Exists(Filename) Then
                    IO.File.Delete(Filename)
                End If
                MsgBox("Please Reload the Page as Default Layout Loaded", vbInformation)
                Me.Close()
            Case Else

        End Select
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The context menu stays assigned after the right-click; other buttons do not clear
            ' it.
            Me.ContextMenu = Me.ContextMenu1
        End If
    End Sub

    Private Sub CalculateNetTotal()
        ' Empty or non-numeric deposit or credit text exits silently, leaving the previous net
        ' total shown.
        If txtDeposit.Text = "" Or IsNumeric(txtDeposit.Text) = False Then Exit Sub
        If txtMemberUseCredit.Text = "" Or IsNumeric(txtMemberUseCredit.Text) = False Then Exit Sub

        Dim dblTotal As Double
        Dim dblUseCredit As Double

        dblTotal = GridColumn_TotalAmount.SummaryItem.SummaryValue
        If chkUseCredit.Checked = True Then
            ' Credit used is capped at the grid total: total 100 and credit 150 give 100, while
            ' credit 60 gives 60.
            If lblCredit.Text > dblTotal Then
                txtMemberUseCredit.Text = dblTotal
            Else
                txtMemberUseCredit.Text = CDbl(lblCredit.Text)
            End If
        Else
            txtMemberUseCredit.Text = 0
        End If
        dblUseCredit = txtMemberUseCredit.Text

        ' Example: total 100, deposit 20, credit used 60 gives a net of 20.
        lblNetTotal2.Text = dblTotal - txtDeposit.Text - dblUseCredit

    End Sub

    Private Sub CalculateSubTotal()
        If txtUnitPrice.Text = "" Or IsNumeric(txtUnitPrice.Text) = False Then Exit Sub
        If txtQty.Text = "" Or IsNumeric(txtQty.Text) = False Then Exit Sub
        If txtDiscount.Text = "" Or IsNumeric(txtDiscount.Text) = False Then Exit Sub

        ' Discount is an amount, not a percentage: price 10, quantity 3, discount 5 gives 25.
        txtSubTotal.Text = (txtUnitPrice.Text * txtQty.Text) - txtDiscount.Text
    End Sub

    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail '(Refresh data)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RMAPurchaseReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys other than F3–F6 are ignored.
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
