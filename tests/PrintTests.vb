Imports DevExpress.XtraReports.UI

''' <summary>
''' Printing through CommonPrint, the quotation transfer, Payment Records, Daily Report and
''' Transaction Listing.
''' </summary>
<Collection("db")>
Public Class PrintTests
    ''' <summary>A fresh database with item A001 (price 10, cost 4, 9 in stock, tax SR) and customer BOB.</summary>
    Private Shared Function Setup() As Integer
        ' Rows are seeded with raw SQL: A001 goes into category 2 with price 10, cost 4 and 9 in
        ' stock. BOB's ID is returned because the helpers below take a customer ID.
        Harness.Start()
        Harness.Rows("INSERT INTO Items (Category, ItemCode, ItemName, UnitCost, UnitPrice, BalanceQty, Remarks, ItemBrand) VALUES (2, 'A001', 'ITEM A001', 4, 10, 9, '', '')")
        Harness.Rows("INSERT INTO Customer (Name, MobileNo, Address1, Address2, Address3, Address4) VALUES ('BOB', '0123', '', '', '', '')")
        Return CInt(Harness.Scalar("SELECT ID FROM Customer WHERE Name = 'BOB'"))
    End Function

    ''' <summary>
    ''' Looks the ID up by item code, since the screens' combo boxes are set by ID rather than by
    ''' code.
    ''' </summary>
    Private Shared Function ItemID(code As String) As Integer
        Return CInt(Harness.Scalar("SELECT ID FROM Items WHERE ItemCode = '" & code & "'"))
    End Function

    ''' <summary>A saved cash bill of qty x A001 for the customer, left open.</summary>
    Private Shared Function CashBill(customer As Integer, qty As String) As CASHBILL
        ' Fills a new cash bill in the order its screen needs: customer, category 1, item and
        ' quantity, then btnAddToList before the payment fields and btnSave. The form is left open
        ' so callers can press Print or read txtMasterCode.
        Dim b As New CASHBILL
        b.Action = "ADD"
        b.Show()
        b.cboCustomer.EditValue = customer
        b.cboCategory.EditValue = 1
        b.cboItem.EditValue = ItemID("A001")
        b.txtQty.Text = qty
        b.btnAddToList.PerformClick()
        b.cboPaymentMethod.Text = "CASH"
        b.txtReceivedAmount.Text = "100"
        b.btnSave.PerformClick()
        Return b
    End Function

    Private Shared Function Invoice(customer As Integer, qty As String) As INVOICE
        ' Same steps as CashBill but on the INVOICE screen with nothing received, so the bill is
        ' left unpaid for AddPayment to settle later.
        Dim b As New INVOICE
        b.Action = "ADD"
        b.Show()
        b.cboCustomer.EditValue = customer
        b.cboCategory.EditValue = 1
        b.cboItem.EditValue = ItemID("A001")
        b.txtQty.Text = qty
        b.btnAddToList.PerformClick()
        b.cboPaymentMethod.Text = "CASH"
        b.txtReceivedAmount.Text = "0"
        b.btnSave.PerformClick()
        Return b
    End Function

    ''' <summary>A layout for the category, saved through Report Manager.</summary>
    Private Shared Sub SaveLayout(category As Integer, name As String)
        ' A GUID in the file name keeps each layout file distinct in the shared temp folder. The
        ' file holds only a minimal XtraReport element named after the layout.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), name & Guid.NewGuid().ToString("N") & ".repx")
        IO.File.WriteAllText(file, "<XtraReport Name=""" & name & """ />")
        Dim rm As New ReportManager
        rm.Show()
        rm.cboReportCategory.EditValue = category
        rm.txtReportName.Text = name
        rm.cboFileName.Text = file
        rm.btnSave.PerformClick()
        ' The save runs on a worker thread that clears the name once the grid is refreshed.
        Harness.WaitFor(Function() rm.txtReportName.Text = "")
        rm.Close()
    End Sub

    ''' <summary>Presses Print on the CommonPrint that the action opens; the printed text.</summary>
    Private Shared Function Printed(open As Action) As String
        ' Cleared first so that a path left by an earlier print cannot be read when this action
        ' prints nothing; in that case ReadAllText throws instead.
        XtraReport.LastOutputFile = Nothing
        ' The CommonPrint handler is armed before the action runs, because the action opens
        ' CommonPrint modally and Print is pressed from inside it.
        Harness.OnDialog(Of CommonPrint)(Sub(p) p.btnPrint.PerformClick())
        open()
        Return IO.File.ReadAllText(XtraReport.LastOutputFile)
    End Function

    <Fact>
    Public Sub CashBillAndInvoicePrintWithTheLayoutThatReportManagerSaved()
        Dim bob = Setup()
        ' One layout is saved per report category, so the cash bill and the invoice must each pick
        ' up the layout saved under their own category.
        SaveLayout(ReportCategory.CashBill, "CB LAYOUT")
        SaveLayout(ReportCategory.Invoice, "IV LAYOUT")
        Dim bill = CashBill(bob, "2")
        Dim inv = Invoice(bob, "3")
        ' Each printout must contain its own bill code plus the item name, the customer name and
        ' MY COMPANY.
        Dim texts = {Printed(Sub() bill.btnPrint.PerformClick()), Printed(Sub() inv.btnPrint.PerformClick())}
        Assert.Contains(bill.txtMasterCode.Text, texts(0))
        Assert.Contains(inv.txtMasterCode.Text, texts(1))
        For Each printout In texts
            Assert.Contains("ITEM A001", printout)
            Assert.Contains("BOB", printout)
            Assert.Contains("MY COMPANY", printout)
        Next
        bill.Close()
        inv.Close()
    End Sub

    <Fact>
    Public Sub QuotationOfTwoLinesIsTransferredIntoANewInvoice()
        Setup()
        Dim sales As New clsSales
        ' The quotation is inserted straight through clsSales as master QT0001 with a total of 30.
        ' Its two detail lines at 10 and 20 sum to that total, and both use A001 but under
        ' different names, so they can be told apart after the transfer.
        sales.INSERT2TTMaster("QUOTATION", "QT0001", 1, 0, 0, 30, 0, 30, 0, 0, 0, 2, "", 1, 0, "", "", Now, "ADMIN", "CASH", "", "", "", "", 0, 0, 0, "", "", "", "", 0, 0, 30)
        sales.INSERT2TTDetail(1, "QT0001", ItemID("A001"), "A001", "ITEM A001", "", "GENERAL", 2, "", 10, 1, "", 0, 10, 0, 0, 0, 0, "", 4, 0, "T0", 10)
        sales.INSERT2TTDetail(2, "QT0001", ItemID("A001"), "A001", "ITEM A001 BIG", "", "GENERAL", 2, "", 20, 1, "", 0, 20, 0, 0, 0, 0, "", 4, 0, "T0", 20)

        Dim inv As New INVOICE
        inv.Action = "ADD"
        inv.Show()
        ' One quotation is listed, as one master row even though it has two lines. Transferring it
        ' must bring both lines into the invoice in their original order, with the second named
        ' ITEM A001 BIG.
        Harness.OnDialog(Of TransferBox_Quotation)(Sub(t)
                                                       Assert.Equal(1, t.GridView1.RowCount)
                                                       t.btnTransfer.PerformClick()
                                                   End Sub)
        inv.lnkTransferFromQuotation.PerformClick()
        Assert.Equal(2, inv.GridView1.RowCount)
        Assert.Equal("ITEM A001 BIG", inv.GridView1.GetRowCellValue(1, inv.GridView1.Columns("ItemName")))
        ' The shared moSALES transfer table holds the two transferred lines as well.
        Assert.Equal(2, moSALES.PV_dsTransfer_Items.Rows.Count)
        inv.Close()
    End Sub

    <Fact>
    Public Sub PaymentRecordsListTwoPaymentsMadeThroughAddPayment()
        Dim bob = Setup()
        Dim inv = Invoice(bob, "4") ' 42.40
        Dim bill = inv.txtMasterCode.Text
        inv.Close()
        ' BOB makes two payments. Only the 15 is tied to the invoice's bill number and the 25 has
        ' none, so the bill's ReceivedAmount is 15 while the records list both, 15 + 25 = 40.
        For Each amount In {"15", "25"}
            Dim p As New AddPayment
            p.Action = "ADD"
            p.Show()
            p.cboCustomer.EditValue = bob
            If amount = "15" Then p.cboBillNo.Text = bill
            p.cboPaymentMethod.Text = "CASH"
            p.txtAmount.Text = amount
            p.btnSave.PerformClick()
            p.Close()
        Next
        Dim records As New PaymentReceive
        records.Show()
        Assert.Equal(2, records.GridView1.RowCount)
        Assert.Equal(40D, CDec(records.GridView1.GetRowCellValue(0, records.GridView1.Columns("Amount"))) + CDec(records.GridView1.GetRowCellValue(1, records.GridView1.Columns("Amount"))))
        Assert.Equal(15D, CDec(Harness.Scalar("SELECT ReceivedAmount FROM TTMaster WHERE MasterCode = '" & bill & "'")))
        ' Edit the bill's 15.00 payment to 20.00: the screen shows 15.00 and the bill then has 20.00.
        records.GridView1.FocusedRowHandle = If(CStr(records.GridView1.GetRowCellValue(0, records.GridView1.Columns("BillNo"))) = bill, 0, 1)
        Dim shown As String = Nothing
        ' btnEdit opens AddPayment modally with the focused payment loaded. The handler records
        ' the amount shown before changing it to 20.
        Harness.OnDialog(Of AddPayment)(Sub(e)
                                            shown = e.txtAmount.Text
                                            e.txtAmount.Text = "20"
                                            e.btnSave.PerformClick()
                                            e.Close()
                                        End Sub)
        records.btnEdit.PerformClick()
        Assert.Equal(15D, CDec(shown))
        Assert.Equal(20D, CDec(Harness.Scalar("SELECT ReceivedAmount FROM TTMaster WHERE MasterCode = '" & bill & "'")))
        ' Move it to a second bill as 10.00: the first bill gives its 20.00 back.
        Dim inv2 = Invoice(bob, "1")
        Dim bill2 = inv2.txtMasterCode.Text
        inv2.Close()
        ' The same row is found again; this time the edit changes both the bill number and the
        ' amount.
        records.GridView1.FocusedRowHandle = If(CStr(records.GridView1.GetRowCellValue(0, records.GridView1.Columns("BillNo"))) = bill, 0, 1)
        Harness.OnDialog(Of AddPayment)(Sub(e)
                                            e.cboBillNo.Text = bill2
                                            e.txtAmount.Text = "10"
                                            e.btnSave.PerformClick()
                                            e.Close()
                                        End Sub)
        records.btnEdit.PerformClick()
        ' Moving the payment takes its 20 off the first bill (20 − 20 = 0) and puts 10 on the
        ' second.
        Assert.Equal(0D, CDec(Harness.Scalar("SELECT ReceivedAmount FROM TTMaster WHERE MasterCode = '" & bill & "'")))
        Assert.Equal(10D, CDec(Harness.Scalar("SELECT ReceivedAmount FROM TTMaster WHERE MasterCode = '" & bill2 & "'")))
        records.Close()
    End Sub

    <Fact>
    Public Sub DailyReportAndTransactionListingShowTheDaysDocumentsAndTotals()
        Dim bob = Setup()
        CashBill(bob, "2").Close()
        Invoice(bob, "3").Close()

        Dim daily As New DailyReport
        daily.Show()
        ' Today's one cash bill and one invoice give two rows. Net: (2 + 3) × 10 = 50, plus 6% of
        ' 50 = 3, gives 53.00.
        Assert.Equal(2, daily.GridView1.RowCount)
        Assert.Contains("Net Total : 53.00", daily.lblTotal.Text) ' 20 + 30, 6% GST on each line
        ' No Daily Report layout is saved: CommonPrint says so and prints nothing.
        Harness.OnDialog(Of CommonPrint)(Sub(p)
                                             Assert.Contains("No report layout saved", p.lblMessage.Text)
                                             Assert.False(p.btnPrint.Enabled)
                                             p.Close()
                                         End Sub)
        ' Print is pressed with the CommonPrint handler armed. The handler checks the no-layout
        ' message and then closes the dialog itself, since Print is disabled.
        daily.btnPrint.PerformClick()
        daily.Close()

        Dim listing As New GSTListing
        listing.Show()
        ' The listing shows the same two documents, and a supply of 50 with GST of 3 matches the
        ' Daily Report's total.
        Assert.Equal(2, listing.GridView1.RowCount)
        Assert.Contains("Supply : 50.00 (GST 3.00)", listing.lblTotal.Text)
        listing.Close()
    End Sub
End Class
