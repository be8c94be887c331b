' Handles the repair form's grid layout file, right-click menu and function-key shortcuts, and
' works out a line subtotal and the document's net total. The net total takes the grid's
' TotalAmount summary, subtracts the deposit and any member credit used, and caps that credit at
' the total. Both calculations leave their output unchanged when an input box is blank or not
' numeric.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports SYVARO.COMMON
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Drawing2D
Partial Public Class RMARepair
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles mnuLoadDefault.Click
        ' Deletes the saved layout file at Filename, then closes the form so the layout is loaded
        ' again, without that file, the next time the form opens.
        If MsgBox("Are You Sure Want to Load Default Layout!", _
 MsgBoxStyle.OkCancel) = _
MsgBoxResult.Ok Then
            If (File.Exists(Filename)) Then
                File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()


        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu is set on the whole form and stays set after this click.
            Me.ContextMenu = ContextMenu1
        End If
    End Sub

    Private Sub CalculateNetTotal()
        Dim refGTAmt As Double

        ' Exits before writing lblNetTotal2 if the deposit or credit box holds no number.
        If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then
            Exit Sub
        End If

        If txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then
            Exit Sub
        End If

        refGTAmt = CType(GridColumn_TotalAmount.SummaryItem.SummaryValue, Double)


        If chkUseCredit.Checked = True Then
            ' Limits the credit used to the grid total, e.g. credit 50 with total 30 uses 30,
            ' while credit 20 uses 20.
            If lblCredit.Text > refGTAmt Then
                txtMemberUseCredit.Text = refGTAmt
            Else
                txtMemberUseCredit.Text = CType(lblCredit.Text, Double)
            End If

        Else
            txtMemberUseCredit.Text = 0
        End If

        Dim refMemberCredit As Double
        refMemberCredit = CType(txtMemberUseCredit.Text, Double)

        ' For example, total 100, deposit 20 and credit 30 give 50; the result goes negative if
        ' the deposit exceeds what remains.
        lblNetTotal2.Text = refGTAmt - CType(txtDeposit.Text, Double) - refMemberCredit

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

        ' The discount is a flat amount, not a percentage, e.g. 10 × 3 − 5 = 25.
        txtSubTotal.Text = (CType(txtUnitPrice.Text, Double) * CType(txtQty.Text, Double)) - CType(txtDiscount.Text, Double)

    End Sub

    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RMARepair_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F3 to F6 call the matching button handlers, passing the key arguments as their event
        ' arguments; other keys do nothing here.
        Select Case CType(CInt(e.KeyCode), Keys)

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
