' Looks up an item by a scanned barcode and shows its code, name, prices, stock balance, remarks
' and picture on the form. Load blanks the labels, the barcode box's KeyDown handler runs the
' lookup through daItem when Enter is pressed, and OK only closes the form.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Public Class AddNewItemByScanner
    Dim daItem As New clsItem()
    Private Sub AddNewItemByScanner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)

        lblItemName.Text = ""
        lblItemCode.Text = ""
        lblUnitPrice.Text = ""
        lblLastSellingPrice.Text = ""
        lblStockBalance.Text = ""
        lblRemarks.Text = ""
        lblStatus.Text = ""

    End Sub

    Private Sub txtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyDown

        ' An empty box exits before the key is checked, so Enter on an empty box runs no query;
        ' other keys on a filled box fall through and do nothing.
        If txtBarcode.Text = "" Then
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            Dim dt As New DataTable
            dt = daItem.GetItemByBarcode(txtBarcode.Text)


            If dt.Rows.Count = 0 Then
                ' The barcode box is cleared too, so the next scan starts from empty, while
                ' quantity and discount keep their old text.
                lblStatus.Text = "No Item Found"
                lblItemName.Text = ""
                lblItemCode.Text = ""
                lblUnitPrice.Text = ""
                lblLastSellingPrice.Text = ""
                lblStockBalance.Text = ""
                lblRemarks.Text = ""
                txtSubTotal.Text = ""
                Me.PictureEdit1.Image = Nothing
                txtBarcode.Text = ""
                Exit Sub
            End If



            lblStatus.Text = ""
            ' Only the first row is shown if several items share the barcode, and the box is
            ' rewritten with the stored barcode.
            lblItemCode.Text = dt.Rows(0)("ItemCode").ToString
            txtBarcode.Text = dt.Rows(0)("Barcode").ToString
            lblItemName.Text = dt.Rows(0)("ItemName").ToString
            lblLastSellingPrice.Text = dt.Rows(0)("LastSellingPrice").ToString
            lblRemarks.Text = dt.Rows(0)("Remarks").ToString
            lblUnitPrice.Text = dt.Rows(0)("UnitPrice").ToString
            lblStockBalance.Text = dt.Rows(0)("BalanceQty").ToString
            ' Quantity and discount go back to the designer defaults of 1 and zero, so the
            ' subtotal starts at the unit price.
            txtQuantity.Text = "1"
            txtDiscountAmount.Text = "0"
            txtDiscountRate.Text = "0"
            txtSubTotal.Text = dt.Rows(0)("UnitPrice").ToString

            Try
                ' A missing or unreadable picture lands in the Catch, which clears the
                ' picture box.
                Dim barr As Byte() = dt.Rows(0)("Picture")
                Dim ms As New System.IO.MemoryStream(barr)
                Me.PictureEdit1.Image = System.Drawing.Image.FromStream(ms)
            Catch ex As Exception
                Me.PictureEdit1.Image = Nothing
            End Try

        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()

    End Sub
End Class
