' Manages the RMAReplace form's grid layout file, right-click menu, net total and line sub-total
' arithmetic, closing, and function-key shortcuts. Restoring the default layout deletes the saved
' layout file and closes the form, so the change shows only when the form is reopened. Each total
' is recomputed only when every box it reads holds a number.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils

Partial Public Class RMAReplace
    Inherits DevExpress.XtraEditors.XtraForm

    '#Region "Save Grid Layout"
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub
    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' The file is deleted only if it exists.
            If File.Exists(Filename) Then
                File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If

    End Sub
    '#End Region

    '#Region "Grid Control - Mouse Down - Right Click Context Menu"
    Private Sub GridControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' Only a right click sets ContextMenu1 on the form, and it stays set afterwards.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = ContextMenu1
        End If
    End Sub
    '#End Region


    Private Sub CalculateNetTotal()
        ' An empty or non-numeric deposit or credit box leaves every field unchanged.
        If txtDeposit.Text = "" Or (Not IsNumeric(txtDeposit.Text)) Then
        ElseIf txtMemberUseCredit.Text = "" Or (Not IsNumeric(txtMemberUseCredit.Text)) Then
        Else
            Dim _GridTotalAmount As Double = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
            Dim _MemberUseCredit As Double = 0
            If chkUseCredit.Checked = True Then
                ' Applied credit is capped at the grid total: with credit 50 and grid total 30,
                ' the credit box gets 30, and a deposit of 10 gives a net of 30 - 10 - 30 = -10.
                If CDbl(lblCredit.Text) > _GridTotalAmount Then
                    txtMemberUseCredit.Text = _GridTotalAmount
                Else
                    txtMemberUseCredit.Text = CDbl(lblCredit.Text)
                End If
            Else
                txtMemberUseCredit.Text = 0
            End If
            _MemberUseCredit = CDbl(txtMemberUseCredit.Text)
            ' Nothing stops the net total from going negative when the deposit and credit exceed
            ' the grid total.
            lblNetTotal2.Text = _GridTotalAmount - CDbl(txtDeposit.Text) - _MemberUseCredit
        End If
    End Sub

    Private Sub CalculateSubTotal()
        If txtUnitPrice.Text = "" Or (Not IsNumeric(txtUnitPrice.Text)) Then
        ElseIf txtQty.Text = "" Or (Not IsNumeric(txtQty.Text)) Then
        ElseIf txtDiscount.Text = "" Or (Not IsNumeric(txtDiscount.Text)) Then
        Else
            ' For example, a price of 12.5, a quantity of 4 and a discount of 5 give 12.5 * 4 - 5
            ' = 45.
            txtSubTotal.Text = CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text) - CDbl(txtDiscount.Text)
        End If
    End Sub

    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "KeyBoard Shortcut"
    Private Sub RMAReplace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Function keys call the matching button handlers directly, passing on the key event
        ' arguments.
        Select Case e.KeyCode
            Case Keys.F4
                btnF4_Click(sender, e)
            Case Keys.F3
                btnF3_Click(sender, e)
            Case Keys.F5
                btnSearchItem_Click(sender, e)
            Case Keys.F6
                btnBarcodeWithSerialNo_Click(sender, e)
        End Select
    End Sub
#End Region

End Class
