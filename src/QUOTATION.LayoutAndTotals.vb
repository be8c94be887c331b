' Saves or resets the quotation grid's layout and computes the line subtotal and the quotation's
' net total. Saving writes GridControl1's layout to Filename. Loading the default deletes that
' file and closes the form so it can be reopened without it. The net total starts from the grid's
' summary of the GST-inclusive subtotal column, then subtracts the deposit and any member credit
' used.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Partial Public Class QUOTATION
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Layout"
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", vbOKCancel) = vbOK Then
            ' Removing the saved layout file is the whole reset; nothing is reapplied to the open
            ' grid.
            If File.Exists(Filename) Then File.Delete(Filename)
            MsgBox("Please Reload the Page as Default Layout Loaded", vbInformation)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu is attached to the whole form, not only the grid, and stays attached after
            ' later clicks.
            Me.ContextMenu = ContextMenu1
        Else

        End If
    End Sub
#End Region

    Private Sub CalculateNetTotal()
        ' If either box is empty or non-numeric, the net total and rounding labels keep their old
        ' values.
        If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then Exit Sub
        If txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then Exit Sub
        Dim mszRoundingAdj As String

        Dim mdNetTotal As Double
        Dim mdDeposit As Double
        Dim mdMemberUseCredit As Double
        Dim mdSubTotalIncGST As Double = GridColumn_SubTotalIncGST.SummaryItem.SummaryValue


        If chkUseCredit.Checked Then
            ' Credit used is the smaller of available credit and subtotal, e.g. credit 50 against
            ' subtotal 30.00 applies 30.
            If lblCredit.Text > mdSubTotalIncGST Then
                txtMemberUseCredit.Text = mdSubTotalIncGST
            Else
                txtMemberUseCredit.Text = CDbl(lblCredit.Text)
            End If
        Else
            txtMemberUseCredit.Text = 0
        End If

        ' mdDeposit holds the member credit just written, not txtDeposit.
        mdDeposit = txtMemberUseCredit.Text
        mdNetTotal = moPublicFunction.MalaysiaMoneyConvert(mdSubTotalIncGST, mszRoundingAdj)
        txtRoundingAdj.Text = mszRoundingAdj
        ' E.g. rounded 100.00, deposit 20, credit 30 gives 50.00.
        mdNetTotal = mdNetTotal - txtDeposit.Text - mdDeposit
        lblNetTotal2.Text = FormatNumber(mdNetTotal, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub

    Private Sub CalculateSubTotal()
        If txtUnitPrice.Text = "" Or Not IsNumeric(txtUnitPrice.Text) Then Exit Sub
        If txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then Exit Sub
        If txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then Exit Sub
        ' E.g. price 10, quantity 3, discount 5 gives 25.
        txtSubTotal.Text = (CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text)) - CDbl(txtDiscount.Text)
    End Sub

    Private Sub RefreshTTDetail()

        GridControl1.DataSource = dtDetail
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

 
End Class
