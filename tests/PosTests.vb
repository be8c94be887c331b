''' <summary>
''' The POS screen (item buttons, barcode, ItemQty, cash and change, bill, new bill) and the sales
''' order's save (btnSave2).
''' </summary>
<Collection("db")>
Public Class PosTests
    ''' <summary>An item with a barcode, zero-rated, through the program's item class.</summary>
    Friend Shared Sub AddItemWithBarcode(code As String, price As Decimal, barcode As String)
        Dim daItem As New clsItem
        daItem.INSERT2Items(CInt(Harness.Scalar("SELECT ID FROM Category_Item WHERE CategoryName = 'GENERAL'")), code, barcode, "ITEM " & code, 4, price, 0, price, "", New Byte() {}, 10, 0, 1, Now, "ADMIN", 0, "", False, False, _
                            CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'NR'")), CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'ES'")))
    End Sub

    <Fact>
    Public Sub ItemsAreSoldByButtonAndBarcodeAndTheBillIsSaved()
        Harness.Start()
        AddItemWithBarcode("A001", 10.5D, "8880001")
        AddItemWithBarcode("A002", 20D, "8880002")
        AddItemWithBarcode("C003", 7D, "8880003")

        Dim pos As New POSSALE ' as Main's POS
        pos.Action = "ADD"
        pos.Show()
        ' The first button is expected to show A001, and with only three items added the fourth
        ' button is expected to be disabled.
        Assert.StartsWith("ITEM A001", pos.btnItem01.Text)
        Assert.False(pos.btnItem04.Enabled)
        ' Clicking an item button selects that item, and btnAddToList then puts one unit of it on
        ' the bill, giving rows for A001 and A002.
        For Each b In {pos.btnItem01, pos.btnItem02}
            b.PerformClick()
            pos.btnAddToList.PerformClick()
        Next
        ' Enter in the barcode box adds the matching item (C003) straight to the list. An unknown
        ' barcode adds nothing and only shows the message checked below, so the grid ends with
        ' exactly three rows.
        pos.txtBarcode.Text = "8880003"
        PressKey(pos.txtBarcode, Keys.Enter)
        pos.txtBarcode.Text = "NOPE"
        PressKey(pos.txtBarcode, Keys.Enter)
        Assert.Contains("No Item Found", Harness.Messages)
        Assert.Equal({"ITEM A001", "ITEM A002", "ITEM C003"}, GridValues(pos.GridView1, "ItemName"))

        ' F2 acts on the focused row, so row 0 (A001) is focused first. The ItemQty handler is
        ' registered before the key press because the dialog opens modally inside that key
        ' handling.
        pos.GridView1.FocusedRowHandle = 0
        Harness.OnDialog(Of ItemQty)(Sub(q)
                                         q.txtQty.Text = "3"
                                         q.btnOK.PerformClick()
                                     End Sub)
        PressKey(pos, Keys.F2)
        Assert.Equal("3", GridValues(pos.GridView1, "Quantity")(0))
        ' Net amount: 3 × 10.50 + 20.00 + 7.00 = 31.50 + 27.00 = 58.50.
        Assert.Equal(58.5, CDbl(pos.lblNetAmount.Text))

        ' btnBILL moves to payment. Enter in the cash box with 100 gives change of 100 − 58.50 =
        ' 41.50 and saves the bill, which the queries below find as the only CASH BILL in
        ' TTMaster.
        pos.btnBILL.PerformClick()
        pos.txtCashReceived.Text = "100"
        PressKey(pos.txtCashReceived, Keys.Enter)
        Assert.Equal(41.5, CDbl(pos.lblChange.Text))
        Dim code = CStr(Harness.Scalar("SELECT MasterCode FROM TTMaster WHERE Category = 'CASH BILL'"))
        Assert.Equal(58.5, CDbl(Harness.Scalar("SELECT NetAmount FROM TTMaster WHERE MasterCode = '" & code & "'")))
        ' There are three detail lines, one per item. A001's quantity is 3 after the F2 change,
        ' and the single payment row carries the full net amount.
        Assert.Equal(3, CInt(Harness.Scalar("SELECT COUNT(*) FROM TTDetail WHERE MasterCode = '" & code & "'")))
        Assert.Equal(3.0, CDbl(Harness.Scalar("SELECT Quantity FROM TTDetail WHERE MasterCode = '" & code & "' AND ItemCode = 'A001'")))
        Assert.Equal(58.5, CDbl(Harness.Scalar("SELECT Amount FROM TTDetailPayment WHERE BillNo = '" & code & "'")))

        ' btnNewBill starts an empty bill on the same open screen: no rows and a zero total.
        pos.btnNewBill.PerformClick()
        Assert.Equal(0, pos.GridView1.RowCount)
        Assert.Equal(0.0, CDbl(pos.lblNetAmount.Text))
        pos.Close()
    End Sub

    <Fact>
    Public Sub SalesOrderIsSavedBySave2()
        Harness.Start()
        AddMember("C001", "CAROL") ' a new customer: her first order has no earlier readings
        Dim carol = CInt(Harness.Scalar("SELECT ID FROM Customer WHERE MemberCardNo = 'C001'"))
        ' Main as the start shows it: the default instance, which Transfer names as the bill's MdiParent.
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        ' Setting the default instance to Nothing disposes any Main left by an earlier test, so
        ' the next read of My.Forms.Main builds a new one. The Login handler above is armed first
        ' because showing Main brings up Login.
        SYVARO.My.MyProject.Forms.Main = Nothing
        Dim m = SYVARO.My.MyProject.Forms.Main
        m.Show()
        Dim code As String = Nothing
        ' The whole sales-order flow runs inside this handler because btnSalesOrder opens Order
        ' modally, and the test only regains control once it closes. The LoadCustomer handler is
        ' nested so that it is armed before btnLoadCustomer opens that dialog.
        Harness.OnDialog(Of Order)(Sub(o)
                                       Harness.OnDialog(Of LoadCustomer)(Sub(l)
                                                                             l.txtSearch.Text = "C001"
                                                                             l.btnSelect.PerformClick()
                                                                         End Sub)
                                       o.btnLoadCustomer.PerformClick()
                                       o.txtICNo.Text = "800101015555"
                                       o.txtAddress1.Text = "1 JALAN"
                                       o.txtPriceFrame.Text = "100"
                                       o.btnSave2.PerformClick()
                                       ' The code is read after btnSave2, so it is the saved SONo
                                       ' that the queries below look up.
                                       code = o.txtCode.Text
                                       o.btnTransferToCashSales.PerformClick() ' closes the order and opens the bill
                                       o.Close() ' (for a failed save or transfer, which leaves it open)
                                   End Sub)
        m.btnSalesOrder.PerformClick() ' Sales Order (OOS mode), modal
        ' Confirms that no failure was recorded while the dialog handlers ran.
        Assert.Empty(Harness.DialogErrors)
        Assert.Equal("CAROL", CStr(Harness.Scalar("SELECT Name FROM Orders WHERE SONo = '" & code & "'")))
        Assert.Equal(carol, CInt(Harness.Scalar("SELECT CustomerID FROM Orders WHERE SONo = '" & code & "'")))
        ' The transferred cash bill carries the order code in OrderNo and the same customer ID as
        ' the order.
        Assert.Equal(carol, CInt(Harness.Scalar("SELECT CustomerID FROM TTMaster WHERE Category = 'CASH BILL' AND OrderNo = '" & code & "'")))
        ' Transfer makes the bill an MDI child of the default Main, so exactly one CASHBILL is
        ' expected among its children.
        Dim bill = m.MdiChildren.OfType(Of CASHBILL).Single()
        Assert.Equal("CAROL", bill.cboCustomer.Text)
        ' Disposes this test's Main so that the next reader of the default instance gets a fresh
        ' one.
        SYVARO.My.MyProject.Forms.Main = Nothing
    End Sub

    <Fact>
    Public Sub SalesOrderKeepsItsCodeWhenAnItemIsPicked()
        Harness.Start()
        AddItemWithBarcode("A001", 10.5D, "8880001")
        AddMember("C001", "CAROL")
        Dim carol = CInt(Harness.Scalar("SELECT ID FROM Customer WHERE MemberCardNo = 'C001'"))
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        SYVARO.My.MyProject.Forms.Main = Nothing
        Dim m = SYVARO.My.MyProject.Forms.Main
        m.Show()
        Dim code As String = Nothing
        Harness.OnDialog(Of Order)(Sub(o)
                                       ' The code is captured as soon as Order opens, before an
                                       ' item is picked. The assertions below then check that
                                       ' picking cboItem and saving leave that code unchanged.
                                       code = o.txtCode.Text
                                       o.cboItem.EditValue = ItemID("A001")
                                       o.txtMemberCardNo.Text = "C001" ' the customer by member card
                                       ' Enter in the member card box loads customer C001 into the
                                       ' order, in place of the LoadCustomer dialog used in the
                                       ' previous test.
                                       PressKey(o.txtMemberCardNo, Keys.Enter)
                                       o.txtICNo.Text = "800101015555"
                                       o.txtAddress1.Text = "1 JALAN"
                                       o.txtPriceFrame.Text = "100"
                                       o.btnSave2.PerformClick()
                                       ' The first transfer, with an unmatched frame barcode, is
                                       ' refused with the message asserted below. The second, with
                                       ' A001's barcode, transfers, leaving one cash bill and one
                                       ' A001 detail row.
                                       o.txtFrame.Text = "NOPE" ' a typed frame barcode that matches no item
                                       o.btnTransferToCashSales.PerformClick()
                                       o.txtFrame.Text = "8880001"
                                       o.btnTransferToCashSales.PerformClick()
                                       o.Close()
                                   End Sub)
        m.btnSalesOrder.PerformClick()
        Assert.Empty(Harness.DialogErrors)
        Assert.Contains("No Item Found For Barcode NOPE", Harness.Messages)
        ' Transfered is 1, and the bill's OrderNo equals the code read when the screen opened.
        Assert.Equal(1, CInt(Harness.Scalar("SELECT Transfered FROM Orders WHERE SONo = '" & code & "'")))
        Assert.Equal(code, CStr(Harness.Scalar("SELECT OrderNo FROM TTMaster WHERE Category = 'CASH BILL'")))
        Assert.Equal(carol, CInt(Harness.Scalar("SELECT CustomerID FROM TTMaster WHERE Category = 'CASH BILL'")))
        Assert.Equal(1, CInt(Harness.Scalar("SELECT COUNT(*) FROM TTDetail WHERE ItemCode = 'A001'")))
        SYVARO.My.MyProject.Forms.Main = Nothing
    End Sub
    <Fact>
    Public Sub DiscountRateIsTakenOffAnItemAddedThroughTheQuantityBox()
        Harness.Start()
        AddItemWithBarcode("A001", 10.5D, "8880001")
        Dim pos As New POSSALE
        pos.Action = "ADD"
        pos.Show()
        ' The rate is set before the item is added, so it applies to that line: 10% of 10.50 is
        ' 1.05, which leaves a net of 10.50 − 1.05 = 9.45.
        pos.txtDiscountRate.Text = "10"
        pos.btnItem01.PerformClick()
        pos.btnAddToList.PerformClick()
        Assert.Equal(1.05, CDbl(GridValues(pos.GridView1, "Discount")(0)))
        Assert.Equal(9.45, CDbl(pos.lblNetAmount.Text))
        pos.Close()
    End Sub
    <Fact>
    Public Sub NextScannedItemStartsAtQuantityOneWithNoDiscount()
        Harness.Start()
        AddItemWithBarcode("A001", 10.5D, "8880001")
        AddItemWithBarcode("A002", 20D, "8880002")
        Dim f As New AddNewItemByScanner
        f.Show()
        f.txtBarcode.Text = "8880001"
        ' After the first scan the quantity and discount are changed by hand. Scanning the next
        ' barcode must reset them to 1 and 0, so the subtotal is A002's price alone, 20.
        PressKey(f.txtBarcode, Keys.Enter)
        f.txtQuantity.Text = "3"
        f.txtDiscountAmount.Text = "2"
        f.txtBarcode.Text = "8880002"
        PressKey(f.txtBarcode, Keys.Enter)
        Assert.Equal({"1", "0", "20"}, {f.txtQuantity.Text, f.txtDiscountAmount.Text, CDec(f.txtSubTotal.Text).ToString("0.##")})
        f.Close()
    End Sub
End Class
