' Handles the loan form's grid layout commands, right-click menu choice, function-key shortcuts
' and the totals shown in its text boxes. Both calculations read and write text box text and rely
' on implicit string-to-number conversion. Each one exits without change when any input it needs
' is blank or not numeric. Closing the form clears the two transfer datasets held by moSALES.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports System.Math
Partial Public Class LOANFORM
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        ' Writes the grid layout to Filename, the same file the default-layout command deletes.
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click

        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' With the saved layout file gone, the grid opens with its default layout next time,
            ' so the form closes for the user to reopen it.
            If File.Exists(Filename) Then
                File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu is set on the form and stays until the next right-click: the grid picks
            ' ContextMenu1 and the form background picks ContextMenu2.
            Me.ContextMenu = ContextMenu1
        Else : Exit Sub
        End If
    End Sub

    Private Sub LOANFORM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close, including the close after loading the default layout.
        moSALES.PV_dsTransfer_Document.Clear()
        moSALES.PV_dsTransfer_Items.Clear()

    End Sub

    Private Sub LOANFORM_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.ContextMenu = ContextMenu2
        Else : Exit Sub
        End If
    End Sub

    Private Sub CalculateNetTotal()

        If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then
            Exit Sub
        End If

        If txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then

            Exit Sub
        End If

        Dim nTotalAmount As Double
        ' The total comes from the grid column's summary, not from the text boxes.
        nTotalAmount = GridColumn_TotalAmount.SummaryItem.SummaryValue
        Dim nMemberUseCredit As Double

        ' Credit used is capped at the total: with total 500 and credit 800 it is 500, and with
        ' credit 300 it is 300.
        If chkUseCredit.Checked = True Then
            If lblCredit.Text > nTotalAmount Then
                txtMemberUseCredit.Text = nTotalAmount
            Else
                txtMemberUseCredit.Text = CDbl(lblCredit.Text)
            End If

        Else
            txtMemberUseCredit.Text = 0
        End If

        nMemberUseCredit = txtMemberUseCredit.Text

        ' For example, 500 - 100 deposit - 300 credit gives 100.
        lblNetTotal2.Text = nTotalAmount - txtDeposit.Text - nMemberUseCredit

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

        ' A nonzero rate replaces the typed discount: price 20, rate 10 and quantity 3 give 6, so
        ' the subtotal is 60 - 6 = 54.
        If txtDiscountRate.Text <> "" AndAlso IsNumeric(txtDiscountRate.Text) AndAlso txtDiscountRate.Text <> 0 Then
            txtDiscount.Text = Math.Round(((txtUnitPrice.Text * (txtDiscountRate.Text / 100)) * txtQty.Text), 2)
        End If

        txtSubTotal.Text = (txtUnitPrice.Text * txtQty.Text) - txtDiscount.Text
    End Sub

    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LOANFORM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F3, F4, F5 and F8 call the button handlers, passing the key event arguments as their
        ' event arguments.
        Select Case e.KeyCode
            Case Keys.F3
                btnF3_Click(sender, e)
            Case Keys.F4
                btnF4_Click(sender, e)
            Case Keys.F5
                btnSearchItem_Click(sender, e)
            Case Keys.F8
                btnBarcodeWithSerialNo_Click(sender, e)
        End Select

        Exit Sub
    End Sub

End Class
