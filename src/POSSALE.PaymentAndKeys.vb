' Handles the payment step and function keys of a point-of-sale form. Items are turned into line
' rows in dtDetail, with a member discount rate and a 6% GST added, and cash received is checked
' against the net amount. Each handler that adds or edits a line then calls RefreshTTDetail and
' CalculateNetTotal, so the grid and lblNetAmount stay in step with dtDetail. The item search,
' quantity and discount dialogs pass their results back through moSALES.PV_SelectedItemID and the
' FGT_ values, which are read after ShowDialog returns. Payment reads lblNetAmount, so the net
' total must be recalculated before cash is entered.
Imports System.IO.Ports
Partial Public Class POSSALE
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Serial port instance created with the form and kept for its lifetime.
    ''' </summary>
    Dim mySerialPort As New SerialPort

    Dim daItem As New clsItem
    Dim daSales As New clsSales
    Dim daMember As New clsMemberFunc
    Dim daCustomer As New clsCustomer
    Dim daCode As New clsCode
    Dim daCompanyProfile As New clsCompanyProfile
    ''' <summary>
    ''' dtDetail holds the bill's line rows; its column names must match the ones written by the add
    ''' and edit handlers.
    ''' </summary>
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    ''' <summary>
    ''' Filled by the member-card lookup and cleared after each paid bill, so the next customer
    ''' starts with no member.
    ''' </summary>
    Dim dtMember As New DataTable
    Private Sub btnAfterCashReceiveEnter_Click(sender As System.Object, e As System.EventArgs) Handles btnAfterCashReceiveEnter.Click
        ' Empty or non-numeric input does nothing at all: no status message and no save.
        If txtCashReceived.Text = "" Or IsNumeric(txtCashReceived.Text) = False Then 'kong ching lap yau number aue
        Else
            ' A disabled BILL button means this bill has already been settled, so a second Enter
            ' cannot save it twice.
            If btnBILL.Enabled = False Then
                Exit Sub
            End If

            ' Amounts are compared as Doubles. Exact payment gives zero change, overpayment gives
            ' change, and underpayment only shows a message and leaves the bill open.
            If CDbl(txtCashReceived.Text) = CDbl(lblNetAmount.Text) Then   'and then chek geen pa
                lblChange.Text = 0 'then cash lai dou lingt
                ' Both paid branches lock barcode entry and the BILL button before saving. The
                ' same bill cannot take more items or be settled again until a new bill is
                ' started.
                btnNewBill.Visible = True
                lblStatus.Text = "Thank You !"
                btnBILL.Enabled = False
                txtBarcode.Enabled = False
                SaveBill_And_PrintReceipt() 'Then save bill 
                dtMember.Clear()
                txtMemberCardNo.Text = ""

            ElseIf CDbl(txtCashReceived.Text) > CDbl(lblNetAmount.Text) Then
                'then pei duou
                lblChange.Text = FormatNumber(Math.Round(CDbl(txtCashReceived.Text) - CDbl(lblNetAmount.Text), 2), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                ' Example: received 50 against a net of 42.35 gives change 7.65, rounded and shown
                ' with two decimals.
                btnNewBill.Visible = True
                lblStatus.Text = "Thank You !"
                btnBILL.Enabled = False
                txtBarcode.Enabled = False
                SaveBill_And_PrintReceipt()
                dtMember.Clear()
                txtMemberCardNo.Text = ""

            ElseIf CDbl(txtCashReceived.Text) < CDbl(lblNetAmount.Text) Then 'nat na muen gun go duil tam ha mai kauy dai doy
                lblStatus.Text = "Received Amount Not Enough !"

            End If

        End If
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If My.Settings.moTalreBex = True Then
            ' When the setting is on, the grid starts at y=245 and loses 204 pixels of height; its
            ' width is unchanged.
            GridControl1.Location = New Point(12, 245)
            GridControl1.Size = New Point(GridControl1.Width, GridControl1.Height - 204)
        Else

        End If
    End Sub

    Private Sub btnAddToList_Click(sender As System.Object, e As System.EventArgs) Handles btnAddToList.Click
        If txtQuantity.Text = "" Or IsNumeric(txtQuantity.Text) = False Then
        Else
            ' A ladder price depends on the item and the quantity; a return of 0 means none
            ' applies, so the typed unit price is kept.
            Dim dtLadder As New clsItemLadderPrice
            Dim dblLadderPrice As Double

            dblLadderPrice = dtLadder.GetItemUnitPrice(CInt(lblItemID.Text), CDbl(txtQuantity.Text))

            If dblLadderPrice <> 0 Then
                txtUnitPrice.Text = dblLadderPrice
            End If

            ' Line total before discount. Example: price 10 and quantity 3 give 30.
            txtSubTotal.Text = CDbl(txtUnitPrice.Text) * CDbl(txtQuantity.Text)

            Dim dt As New DataTable
            dt = daItem.GetItemDetailView(CInt(lblItemID.Text))

            Dim row As Integer
            ' The row count taken before Add is the zero-based index of the new row. SeqNo is that
            ' index plus 1.
            row = dtDetail.Rows.Count
            dtDetail.Rows.Add()

            dtDetail.Rows(row)("SeqNo") = row + 1
            dtDetail.Rows(row)("MasterCode") = ""
            dtDetail.Rows(row)("ItemID") = dt.Rows(0)("ID")
            dtDetail.Rows(row)("ItemCode") = dt.Rows(0)("ItemCode")
            dtDetail.Rows(row)("ItemName") = dt.Rows(0)("ItemName")
            dtDetail.Rows(row)("ItemDesc") = ""
            dtDetail.Rows(row)("ItemCategory") = dt.Rows(0)("CategoryName")
            dtDetail.Rows(row)("ItemCategoryID") = dt.Rows(0)("Category")
            dtDetail.Rows(row)("ItemSerialNo") = ""
            dtDetail.Rows(row)("UnitPrice") = txtUnitPrice.Text
            dtDetail.Rows(row)("Quantity") = txtQuantity.Text
            dtDetail.Rows(row)("UOM") = "Units"
            ' The discount is a percentage of price times quantity. Example: 10 x 3 at 5% gives
            ' 1.50, so SubTotal is 28.50.
            If IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
                dtDetail.Rows(row)("Discount") = Math.Round(CDbl(txtUnitPrice.Text) * (CDbl(txtDiscountRate.Text) / 100) * CDbl(txtQuantity.Text), 2)
            Else
                dtDetail.Rows(row)("Discount") = 0
            End If
            dtDetail.Rows(row)("SubTotal") = CDbl(txtSubTotal.Text) - dtDetail.Rows(row)("Discount")
            dtDetail.Rows(row)("Point") = 0
            dtDetail.Rows(row)("Commision") = 0
            dtDetail.Rows(row)("Profit") = 0
            dtDetail.Rows(row)("WarrantyMonth") = 0

            ' Only whether the GST percent is zero matters here: any non-zero percent is coded T6
            ' and taxed at a fixed 6%. Example: SubTotal 28.50 gives GSTAmount 1.71 and
            ' SubTotalIncGST 30.21.
            If daGST.GetGSTPercentByID(CInt(dt.Rows(0)("SupplyGST"))) = 0 Then
                dtDetail.Rows(row)("GSTCode") = "T0"
                dtDetail.Rows(row)("GSTAmount") = 0
                dtDetail.Rows(row)("SubTotalIncGST") = dtDetail.Rows(row)("SubTotal")
            Else
                dtDetail.Rows(row)("GSTCode") = "T6"
                dtDetail.Rows(row)("GSTAmount") = Math.Round(dtDetail.Rows(row)("SubTotal") * 0.06, 2)
                dtDetail.Rows(row)("SubTotalIncGST") = dtDetail.Rows(row)("SubTotal") + dtDetail.Rows(row)("GSTAmount")
            End If

            ' The inputs are cleared only after the row is added and totals are recalculated, and
            ' focus returns to the barcode box for the next scan.
            RefreshTTDetail()
            CalculateNetTotal()
            txtBarcode.Text = ""
            txtBarcode.Focus()
            lblStatus.Text = ""
            txtQuantity.Text = ""
            txtSubTotal.Text = ""
            txtUnitPrice.Text = ""
            lblSelectedItem.Text = ""

            ' Focuses the new line, which assumes grid row handles follow dtDetail's row order.
            GridView1.FocusedRowHandle = row
        End If
    End Sub

    Private Sub chkCash_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCash.CheckedChanged
        ' Each payment-type box clears the other three when checked, so at most one is ticked.
        ' Those cleared boxes fire their own handlers, which do nothing when unchecked.
        If chkCash.Checked = True Then
            chkCreditCard.Checked = False
            chkOther.Checked = False
            chkCredit.Checked = False
        End If
    End Sub

    Private Sub chkCreditCard_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCreditCard.CheckedChanged
        If chkCreditCard.Checked = True Then
            chkCash.Checked = False
            chkOther.Checked = False
            chkCredit.Checked = False
        End If
    End Sub

    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Dim item As New ItemList
        item.SelectItem = True
        item.ShowDialog()

        ' A value above zero means the search dialog chose an item. The value is reset to 0 at the
        ' end, so a later cancelled search adds nothing.
        If moSALES.PV_SelectedItemID > 0 Then

            Dim dt As New DataTable
            dt = daItem.GetItemDetailView(moSALES.PV_SelectedItemID)


            ' An item ID with no detail row ends the handler before any line is added.
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If

            Dim row As Integer
            row = dtDetail.Rows.Count
            dtDetail.Rows.Add()

            dtDetail.Rows(row)("SeqNo") = row + 1
            dtDetail.Rows(row)("MasterCode") = ""
            dtDetail.Rows(row)("ItemID") = dt.Rows(0)("ID")
            dtDetail.Rows(row)("ItemCode") = dt.Rows(0)("ItemCode")
            dtDetail.Rows(row)("ItemName") = dt.Rows(0)("ItemName")
            dtDetail.Rows(row)("ItemDesc") = ""
            dtDetail.Rows(row)("ItemCategory") = dt.Rows(0)("CategoryName")
            dtDetail.Rows(row)("ItemCategoryID") = dt.Rows(0)("Category")
            dtDetail.Rows(row)("ItemSerialNo") = ""
            dtDetail.Rows(row)("UnitPrice") = dt.Rows(0)("UnitPrice")
            ' Search always adds one unit at the catalogue price, so the discount below is on a
            ' single unit price, not multiplied by quantity.
            dtDetail.Rows(row)("Quantity") = 1
            dtDetail.Rows(row)("UOM") = "Units"


            If IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
                dtDetail.Rows(row)("Discount") = Math.Round(dt.Rows(0)("UnitPrice") * (CDbl(txtDiscountRate.Text) / 100), 2)
            Else
                dtDetail.Rows(row)("Discount") = 0
            End If

            dtDetail.Rows(row)("SubTotal") = dt.Rows(0)("UnitPrice") - dtDetail.Rows(row)("Discount")
            dtDetail.Rows(row)("Point") = 0
            dtDetail.Rows(row)("Commision") = 0
            dtDetail.Rows(row)("Profit") = 0
            dtDetail.Rows(row)("WarrantyMonth") = 0
            ' Only the search path writes ItemBrand on the new line.
            dtDetail.Rows(row)("ItemBrand") = dt.Rows(0)("ItemBrand").ToString

            If daGST.GetGSTPercentByID(CInt(dt.Rows(0)("SupplyGST"))) = 0 Then
                dtDetail.Rows(row)("GSTCode") = "T0"
                dtDetail.Rows(row)("GSTAmount") = 0
                dtDetail.Rows(row)("SubTotalIncGST") = dtDetail.Rows(row)("SubTotal")

            Else
                dtDetail.Rows(row)("GSTCode") = "T6"
                dtDetail.Rows(row)("GSTAmount") = Math.Round(dtDetail.Rows(row)("SubTotal") * 0.06, 2)
                dtDetail.Rows(row)("SubTotalIncGST") = dtDetail.Rows(row)("SubTotal") + dtDetail.Rows(row)("GSTAmount")

            End If

            RefreshTTDetail()
            CalculateNetTotal()
            txtBarcode.Text = ""
            txtBarcode.Focus()
            lblStatus.Text = ""
            GridView1.FocusedRowHandle = row
            moSALES.PV_SelectedItemID = 0
        End If
    End Sub

    Private Sub chkCredit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCredit.CheckedChanged
        If chkCredit.Checked = True Then
            chkCash.Checked = False
            chkOther.Checked = False
            chkCreditCard.Checked = False
        End If
    End Sub

    Private Sub chkOther_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOther.CheckedChanged
        If chkOther.Checked = True Then
            chkCash.Checked = False
            chkCredit.Checked = False
            chkCreditCard.Checked = False
        End If
    End Sub

    Private Sub btnF2_Click(sender As System.Object, e As System.EventArgs) Handles btnF2.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim row As Integer
        Dim ID As Integer
        Dim ItemName As String
        Dim UnitPrice As Double
        Dim ItemQty As Double

        ' The value built from the selected rows is used as the grid row handle; that row's ID,
        ' name, price and quantity seed the quantity dialog.
        row = ArrayToString(GridView1.GetSelectedRows)
        ID = GridView1.GetRowCellValue(row, GridView1.Columns("ID"))
        ItemName = GridView1.GetRowCellValue(row, GridView1.Columns("ItemName")).ToString
        UnitPrice = GridView1.GetRowCellValue(row, GridView1.Columns("UnitPrice"))
        ItemQty = GridView1.GetRowCellValue(row, GridView1.Columns("Quantity"))

        Dim qty As New ItemQty
        qty.ItemPrice = UnitPrice
        qty.ItemName = ItemName
        qty.ItemQuantity = ItemQty
        qty.ShowDialog()

        ' A quantity of 0 after the dialog leaves the bill untouched. The FGT_ values are always
        ' reset at the end so a stale result is never reused.
        If FGT_ItemQty <> 0 Then
            ' Only the first dtDetail row whose ID matches is changed; Exit For stops the loop
            ' there.
            For Each row1 As DataRow In dtDetail.Rows
                If row1("ID") = ID Then
                    row1("Quantity") = FGT_ItemQty
                    row1("ItemName") = FGT_ItemName
                    row1("UnitPrice") = FGT_ItemUnitPrice

                    If IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
                        row1("Discount") = Math.Round(row1("UnitPrice") * (CDbl(txtDiscountRate.Text) / 100) * FGT_ItemQty, 2)
                    Else
                        row1("Discount") = 0
                    End If

                    row1("SubTotal") = FGT_ItemQty * CDbl(row1("UnitPrice")) - row1("Discount")

                    ' The GST code is not read here. A line whose GSTAmount is already 0 stays
                    ' untaxed, and any other line is retaxed at 6% on the new SubTotal.
                    If row1("GSTAmount") = 0 Then
                        row1("GSTAmount") = 0
                        row1("SubTotalIncGST") = row1("SubTotal")
                    Else
                        row1("GSTAmount") = Math.Round(row1("SubTotal") * 0.06, 2)
                        row1("SubTotalIncGST") = row1("SubTotal") + row1("GSTAmount")
                    End If
                    Exit For
                End If
            Next
            ' AcceptChanges marks the edited rows as unchanged before the grid is refreshed.
            dtDetail.AcceptChanges()
            RefreshTTDetail()
            GridView1.FocusedRowHandle = row
            CalculateNetTotal()
        End If

        FGT_ItemQty = 0
        FGT_ItemName = ""
        FGT_ItemUnitPrice = 0

    End Sub

    Private Sub btnF3_Click(sender As System.Object, e As System.EventArgs) Handles btnF3.Click
        txtBarcode.Focus()
    End Sub

    Private Sub btnF4_Click(sender As System.Object, e As System.EventArgs) Handles btnF4.Click
        Dim cardno As String
        ' An empty card number, for example from cancelling the input box, ends the handler
        ' without changing the current member.
        cardno = InputBox("Member Card No", "Member Card No")
        If cardno = "" Then
            Exit Sub
        End If

        dtMember = daMember.GetMemberDetailByMemberCardNo(cardno)

        If dtMember.Rows.Count > 0 Then
            txtMemberCardNo.Text = "WELCOME " + dtMember.Rows(0)("Name").ToString + "  Credit : " + dtMember.Rows(0)("Credit").ToString + "   Point : " + dtMember.Rows(0)("Point").ToString

            ' The member's discount rate goes into txtDiscountRate, which the add, search and
            ' quantity handlers read for lines handled afterwards.
            txtDiscountRate.Text = daMember.GetMemberDiscountRateByMemberCardNo(cardno)

            ' The net total is recalculated only when the bill already has lines.
            If dtDetail.Rows.Count <> 0 Then
                CalculateNetTotal()
            End If
        ElseIf dtMember.Rows.Count = 0 Then
            ' An unknown card clears the discount rate, so later lines get no discount.
            txtMemberCardNo.Text = "No Member Found !"
            txtDiscountRate.Text = ""
        End If
    End Sub

    Private Sub btnF5_Click(sender As System.Object, e As System.EventArgs) Handles btnF5.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim row As Integer
        Dim ID As Integer
        Dim SubTotal As Double

        row = ArrayToString(GridView1.GetSelectedRows)
        ID = GridView1.GetRowCellValue(row, GridView1.Columns("ID"))
        ' The discount dialog is given the line's current SubTotal as its base amount.
        SubTotal = GridView1.GetRowCellValue(row, GridView1.Columns("SubTotal"))
        Dim discount As New ItemDiscount
        discount.SubTotalAmount = SubTotal

        discount.ShowDialog()

        If FGT_ItemDiscount <> 0 Then
            For Each row1 As DataRow In dtDetail.Rows
                If row1("ID") = ID Then
                    row1("Discount") = FGT_ItemDiscount
                    ' The entered discount replaces the Discount column and is subtracted from the
                    ' current SubTotal. Example: SubTotal 100 with discount 10 gives 90; a taxed
                    ' line then has GST 5.40 and SubTotalIncGST 95.40.
                    row1("SubTotal") = CDbl(row1("SubTotal")) - CDbl(row1("Discount"))

                    If row1("GSTAmount") = 0 Then
                        row1("GSTAmount") = 0
                        row1("SubTotalIncGST") = row1("SubTotal")
                    Else
                        row1("GSTAmount") = Math.Round(row1("SubTotal") * 0.06, 2)
                        row1("SubTotalIncGST") = row1("SubTotal") + row1("GSTAmount")
                    End If
                    Exit For
                End If
            Next
            dtDetail.AcceptChanges()
            RefreshTTDetail()
            GridView1.FocusedRowHandle = row
            CalculateNetTotal()
        End If
    End Sub


    Dim ds As New DataSet


    Private Sub btnF6_Click(sender As System.Object, e As System.EventArgs) Handles btnF6.Click

        Dim dt As clsSalesPerson = New clsSalesPerson
        Dim personName As String
        Dim personID As Integer
        personName = InputBox("Fill In Sales Person Name", "Name")
        If personName = "" Then
            Exit Sub
        End If
        ' The typed name is turned into an ID. An ID of 0 is treated as not found and leaves the
        ' sales person combo as it was.
        personID = dt.GetSalesPersonIDByName(personName)
        If personID <> 0 Then
            cboSalesPerson.EditValue = personID
        End If
    End Sub

    Private Sub btnF12_Click(sender As System.Object, e As System.EventArgs) Handles btnF12.Click
        Me.Close()
    End Sub

    Dim daGST As New clsGST
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDEL.Click

        ' Removing a line is handled by DeleteAction.
        DeleteAction()

    End Sub

    ''' <summary>
    ''' Fixed absolute path to an XML file, stored at form level.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\POSSALE.xml"

End Class
