''' <summary>
''' The sales documents opened from Main: cash bill (and its records), invoice, quotation, sales
''' order and loan out, each saved and reopened from its records screen.
''' </summary>
<Collection("db")>
Public Class SalesTests
    ''' <summary>Answers the next InputBox (a plain Form with one TextBox) with the text.</summary>
    Private Shared Sub AnswerInput(text As String)
        ' The handler is registered before the click that shows the InputBox, so callers set it up
        ' just before pressing that button. Single() throws if the form has no TextBox or more
        ' than one, and setting DialogResult to OK closes the box as if the user had confirmed.
        Harness.OnDialog(Of Form)(Sub(f)
                                      f.Controls.OfType(Of TextBox).Single().Text = text
                                      f.DialogResult = DialogResult.OK
                                  End Sub)
    End Sub

    ' Main as the start shows it (signing in through its Login): a hidden Main shows none of its
    ' MDI children. It is the default instance, which the records screens name as MdiParent.
    Private Shared Function StartMain(Optional user As String = "ADMIN", Optional password As String = "ADMIN") As Main
        ' The Login answer is registered before Main is touched, since signing in through Login
        ' happens in the steps below and would otherwise wait on a real dialog.
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, user, password))
        ' Assigning Nothing to a My.Forms default instance disposes it, and the read on the next
        ' line builds a new Main. Each test therefore starts without MDI children left over from
        ' an earlier test.
        SYVARO.My.MyProject.Forms.Main = Nothing ' disposes one that a failed test left open
        Dim m = SYVARO.My.MyProject.Forms.Main
        m.Show()
        Return m
    End Function

    ''' <summary>
    ''' Takes the last open child of type T and throws if none is open. The tests call this right
    ''' after the click that opens that screen.
    ''' </summary>
    Private Shared Function Child(Of T As Form)(m As Main) As T
        Return m.MdiChildren.OfType(Of T).Last()
    End Function

    ''' <summary>Items A001 (10.50, balance 5) and A002 (20, barcode 8880002), supply tax SR (6%).</summary>
    Private Shared Sub TwoItems()
        ' The two items are created through the ItemList screen rather than by SQL; only A002's
        ' barcode is then written straight to the table.
        Dim list As New ItemList
        list.Show()
        AddItem(list, "A001", "10.50", "5")
        AddItem(list, "A002", "20", "5")
        list.Close()
        ' The cash bill test looks up A002 by this barcode through btnF3.
        Harness.Execute("UPDATE Items SET Barcode = '8880002' WHERE ItemCode = 'A002'")
    End Sub

    ' Adds lines through the screen's category and item boxes, fills the received amount, saves,
    ' and gives back the new document's code.
    Private Shared Function SaveLines(doc As Form, ParamArray lines As String()) As String
        ' The search includes nested containers (searchAllChildren True), and Single() throws when
        ' a name is missing or found twice. Every screen passed in must therefore have exactly one
        ' control of each name used here. Controls are late-bound through CObj because the form
        ' type differs from call to call.
        Dim c = Function(name As String) doc.Controls.Find(name, True).Single()
        For Each l In lines
            ' Each line is written as code, x, quantity. For example, "A001x2" splits into "A001"
            ' and "2". With no lines the loop does nothing and the method only saves, which is how
            ' the loan edit test saves after swapping member.
            Dim code = l.Split("x"c)(0)
            ' The item's category is read from Items and set before the item itself, the same
            ' order the tests use when they fill these boxes by hand.
            CObj(c("cboCategory")).EditValue = CInt(Harness.Scalar("SELECT Category FROM Items WHERE ItemCode = '" & code & "'"))
            CObj(c("cboItem")).EditValue = ItemID(code)
            CObj(c("txtQty")).Text = l.Split("x"c)(1)
            CObj(c("btnAddToList")).PerformClick()
        Next
        ' A received amount of "0" is numeric. A blank amount is refused with a message, as the
        ' staff test shows.
        CObj(c("txtReceivedAmount")).Text = "0"
        ' Only messages raised after this point are compared. The save must produce exactly one
        ' message, "Save Successfully", so any warning fails the helper.
        Dim seen = Harness.Messages.Count
        CObj(c("btnSave")).PerformClick()
        Assert.Equal({"Save Successfully"}, Harness.Messages.Skip(seen))
        ' The code is read from the screen after saving, so it is the number the save gave the
        ' document.
        Return CStr(CObj(c("txtMasterCode")).Text)
    End Function

    ' Reopens the document from its records screen (row of that code, Edit) and gives back the
    ' screen that Edit opened.
    Private Shared Function Reopen(Of T As Form)(m As Main, records As Form, code As String) As T
        ' Every records screen passed here must have one GridControl1 whose MainView is a
        ' GridView; otherwise the casts throw.
        Dim grid = CType(records.Controls.Find("GridControl1", True).Single(), DevExpress.XtraGrid.GridControl)
        Dim view = CType(grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
        ' If the code is not among the grid's MasterCode values, IndexOf gives -1.
        view.FocusedRowHandle = GridValues(view, "MasterCode").IndexOf(code)
        CObj(records.Controls.Find("btnEdit", True).Single()).PerformClick()
        ' Edit opens the document as a new MDI child of Main, and Child picks up that screen.
        Return Child(Of T)(m)
    End Function

    ''' <summary>
    ''' Stored lines come back in SeqNo order, in the same shape SaveLines takes. For example,
    ''' ItemCode A001 with Quantity 2 becomes "A001x2", so a test can compare what it entered with
    ''' what was saved.
    ''' </summary>
    Private Shared Function Lines(code As String) As String()
        Return Harness.Rows("SELECT ItemCode, Quantity FROM TTDetail WHERE MasterCode = '" & code & "' ORDER BY SeqNo").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)) & "x" & CInt(r(1))).ToArray()
    End Function

    <Fact>
    Public Sub CashBillIsSavedWithMemberCreditAndReopenedFromItsRecords()
        Harness.Start()
        TwoItems()
        ' David has member card M100 and 10 of credit. Later, btnSwapMember is answered with that
        ' card number.
        Harness.Execute("INSERT INTO Customer (Name, MemberCardNo, Credit) VALUES ('DAVID', 'M100', 10)")
        Dim m = StartMain()
        m.btnCashBill.PerformClick()
        Dim bill = Child(Of CASHBILL)(m)
        ' The ItemList answer types A001 and presses Select. It is handed to Later rather than run
        ' at once, and is registered before btnSearchItem opens the list.
        Harness.OnDialog(Of ItemList)(Sub(l) Later(l, Sub()
                                          l.txtSearch.Text = "A001"
                                          l.btnSelect.PerformClick()
                                      End Sub))
        bill.btnSearchItem.PerformClick()
        bill.txtQty.Text = "2"
        bill.btnAddToList.PerformClick()
        ' btnF3 asks for a barcode, and 8880002 is A002's barcode set in TwoItems. The totals
        ' comment below counts one unit of A002 at 20.00.
        AnswerInput("8880002")
        bill.btnF3.PerformClick()
        bill.btnAddToList.PerformClick()
        ' Grid lines keep the order in which they were added.
        Assert.Equal({"T6 ITEM A001", "T6 ITEM A002"}, GridValues(bill.GridView1, "ItemName"))
        ' 21.00 + 1.26 GST + 20.00 + 1.20 GST = 43.46, rounded to 43.45
        Assert.Equal("43.45", bill.lblNetTotal2.Text)
        ' Swapping to card M100 turns on the member's credit: 43.45 less David's 10 gives the
        ' 33.45 checked below.
        AnswerInput("M100")
        bill.btnSwapMember.PerformClick()
        Assert.True(bill.chkUseCredit.Checked)
        Assert.Equal("33.45", bill.lblNetTotal2.Text)
        ' Receiving exactly the net total leaves nothing owed.
        bill.txtReceivedAmount.Text = "33.45"
        bill.btnSave.PerformClick()
        Assert.Contains("Save Successfully", Harness.Messages)

        Dim code = bill.txtMasterCode.Text
        ' The master row keeps the net after credit (33.45) and the credit used (10) separately.
        Dim master = Harness.Rows("SELECT * FROM TTMaster WHERE MasterCode = '" & code & "'").Rows(0)
        Assert.Equal("CASH BILL", CStr(master("Category")))
        Assert.Equal(33.45D, CDec(master("NetAmount")))
        Assert.Equal(10D, CDec(master("UsedCreditAmount")))
        Assert.Equal(2, CInt(Harness.Scalar("SELECT COUNT(*) FROM TTDetail WHERE MasterCode = '" & code & "'")))
        ' The payment row records the net 33.45, not the 43.45 before credit.
        Assert.Equal(33.45D, CDec(Harness.Scalar("SELECT Amount FROM TTDetailPayment WHERE BillNo = '" & code & "'")))
        ' The whole credit of 10 was used, so none is left.
        Assert.Equal(0D, CDec(Harness.Scalar("SELECT Credit FROM Customer WHERE Name = 'DAVID'")))
        Assert.Equal(43, CInt(Harness.Scalar("SELECT Point FROM Customer WHERE Name = 'DAVID'"))) ' net 33.45 + credit 10
        ' A001's balance goes from 5 to 3 for the 2 sold.
        Assert.Equal(3, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
        bill.Close()

        m.btnCashBillRecords.PerformClick()
        Dim records = Child(Of CashBillRecords)(m)
        records.GridView1.FocusedRowHandle = GridValues(records.GridView1, "MasterCode").IndexOf(code)
        ' Edit on the records screen opens another CASHBILL in EDIT mode, loaded with the saved
        ' lines and received amount.
        records.btnEdit.PerformClick()
        Dim edit = Child(Of CASHBILL)(m)
        Assert.Equal("EDIT", edit.Action)
        Assert.Equal(code, edit.txtMasterCode.Text)
        Assert.Equal(2, edit.GridView1.RowCount)
        Assert.Equal("33.45", edit.txtReceivedAmount.Text)
        ' Row handle 1 is the second line, A002, which is removed before saving again.
        edit.GridView1.FocusedRowHandle = 1
        edit.btnDelete.PerformClick()
        edit.btnSave.PerformClick()
        Assert.Equal({"A001"}, Harness.Rows("SELECT ItemCode FROM TTDetail WHERE MasterCode = '" & code & "'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        ' Removing the A002 line in the edit returns its unit, putting A002's balance back to 5.
        Assert.Equal(5, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A002'")))
        ' The payment row is rewritten to the edited bill's net total.
        Assert.Equal(CDec(edit.lblNetTotal2.Text), CDec(Harness.Scalar("SELECT Amount FROM TTDetailPayment WHERE BillNo = '" & code & "'")))
        ' The old bill's points are taken back before the edited bill's are given.
        Dim edited = Harness.Rows("SELECT NetAmount, UsedCreditAmount FROM TTMaster WHERE MasterCode = '" & code & "'").Rows(0)
        ' Expected points are recomputed from the edited row. If it keeps net 12.25 and credit 10,
        ' CInt(22.25) gives 22, which matches the single-line bill in the cancel test.
        Assert.Equal(CInt(CDec(edited(0)) + CDec(edited(1))), CInt(Harness.Scalar("SELECT Point FROM Customer WHERE Name = 'DAVID'")))
        edit.Close()
        records.Close()
        ' Main is disposed rather than closed. The next StartMain also clears it, in case this
        ' line is never reached.
        m.Dispose()
    End Sub

    <Fact>
    Public Sub InvoiceIsSavedAndReopenedFromItsRecords()
        Harness.Start()
        TwoItems()
        Dim m = StartMain()
        m.btnInvoice.PerformClick()
        Dim inv = Child(Of INVOICE)(m)
        ' The invoice total uses the same GST and rounding as the cash bill: 43.45 for these two
        ' lines.
        Dim code = SaveLines(inv, "A001x2", "A002x1")
        Assert.Equal("43.45", inv.lblNetTotal2.Text)
        Assert.Equal("INVOICE", CStr(Harness.Scalar("SELECT Category FROM TTMaster WHERE MasterCode = '" & code & "'")))
        Assert.Equal({"A001x2", "A002x1"}, Lines(code))
        ' Saving an invoice takes stock: A001 goes from 5 to 3.
        Assert.Equal(3, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
        inv.Close()
        m.btnInvoiceRecords.PerformClick()
        Dim edit = Reopen(Of INVOICE)(m, Child(Of InvoiceRecords)(m), code)
        Assert.Equal(code, edit.txtMasterCode.Text)
        Assert.Equal(2, edit.GridView1.RowCount)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub QuotationIsSavedEditedAndRevisedFromItsRecords()
        Harness.Start()
        TwoItems()
        Dim m = StartMain()
        m.btnQuotation.PerformClick()
        Dim q = Child(Of QUOTATION)(m)
        q.cboCustomer.EditValue = 1 ' a new quotation has no customer until one is chosen
        Dim code = SaveLines(q, "A001x2", "A002x1")
        Assert.Equal("43.45", q.lblNetTotal2.Text)
        Assert.Equal("QUOTATION", CStr(Harness.Scalar("SELECT Category FROM TTMaster WHERE MasterCode = '" & code & "'")))
        Assert.Equal({"A001x2", "A002x1"}, Lines(code))
        ' A quotation leaves stock alone, so A001 stays at 5.
        Assert.Equal(5, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
        q.Close()
        m.btnQuotationRecords.PerformClick()
        Dim edit = Reopen(Of QUOTATION)(m, Child(Of QuotationRecords)(m), code)
        Assert.Equal(code, edit.txtMasterCode.Text)
        Assert.Equal(2, edit.GridView1.RowCount)
        edit.GridView1.FocusedRowHandle = 1
        edit.btnDelete.PerformClick()
        ' After deleting the A002 line and saving, only A001x2 is stored under the same code.
        edit.btnSave.PerformClick()
        Assert.Equal({"A001x2"}, Lines(code))
        edit.Close()
        ' The records screen opened earlier is still open after the edit screen closes, so it is
        ' fetched again.
        Dim records = Child(Of QuotationRecords)(m)
        For Each revision In {code & "-R01", code & "-R02"} ' a revision keeps the code with a suffix
            ' The grid is refreshed and focused on the original code on each pass. The second
            ' revision of the same original therefore numbers -R02 after -R01.
            records.btnRefresh.PerformClick()
            records.GridView1.FocusedRowHandle = GridValues(records.GridView1, "MasterCode").IndexOf(code)
            records.btnRevision.PerformClick()
            Dim rev = Child(Of QUOTATION)(m)
            Assert.Equal(revision, rev.txtMasterCode.Text)
            rev.btnSave.PerformClick()
            ' Each revision copies the lines of the edited quotation, so only A001x2 is stored
            ' under it.
            Assert.Equal({"A001x2"}, Lines(revision))
            rev.Close()
        Next
        m.Dispose()
    End Sub

    <Fact>
    Public Sub SalesOrderIsSavedAndReopenedFromItsRecords()
        Harness.Start()
        TwoItems()
        Dim m = StartMain()
        m.btnSalesOrder_Common.PerformClick()
        Dim so = Child(Of SALESORDER)(m)
        Dim code = SaveLines(so, "A001x2", "A002x1")
        ' 41 is 2 × 10.50 + 20 with nothing added for tax.
        Assert.Equal(41.0, CDbl(so.lblNetTotal2.Text)) ' no GST on this screen
        Assert.Equal({"A001x2", "A002x1"}, Lines(code))
        so.txtDiscountRate.Text = "X" ' a mistyped rate: the item still loads, with no discount
        so.cboItem.EditValue = ItemID("A001")
        ' 10.5 is one unit of A001 at its price of 10.50, with no discount taken off.
        Assert.Equal(10.5, CDbl(so.txtSubTotal.Text))
        so.Close()
        m.btnSalesOrderRecords.PerformClick()
        Dim edit = Reopen(Of SALESORDER)(m, Child(Of SalesOrderRecords)(m), code)
        Assert.Equal(code, edit.txtMasterCode.Text)
        Assert.Equal(2, edit.GridView1.RowCount)
        edit.GridView1.FocusedRowHandle = 1
        edit.btnDelete.PerformClick()
        edit.btnSave.PerformClick()
        Assert.Equal({"A001x2"}, Lines(code))
        ' Once the edit removes the A002 line, A002's balance reads its starting 5.
        Assert.Equal(5, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A002'")))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub LoanIsSavedFromLoanOutRecords()
        Harness.Start()
        TwoItems()
        Dim m = StartMain()
        m.btnLoanOut.PerformClick()
        Dim records = Child(Of LoanOutRecords)(m)
        ' The loan screen is opened with Add on its records screen, not from Main.
        records.btnAdd.PerformClick()
        Dim loan = Child(Of LOANFORM)(m)
        Dim code = SaveLines(loan, "A001x2")
        ' 21 is 2 × 10.50 with no tax, and A001's balance falls from 5 to 3.
        Assert.Equal(21.0, CDbl(loan.lblNetTotal2.Text))
        Assert.Equal("LOAN OUT", CStr(Harness.Scalar("SELECT Category FROM TTMaster WHERE MasterCode = '" & code & "'")))
        Assert.Equal({"A001x2"}, Lines(code))
        Assert.Equal(3, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
        loan.Close()
        records.btnRefresh.PerformClick()
        Assert.Contains(code, GridValues(records.GridView1, "MasterCode"))
        records.lstYear.SelectedValue = Now.Month ' this month's loans
        ' OnClick is protected, so it is invoked through reflection to raise Click as a user's
        ' click would; setting SelectedValue alone does not. After the click only the loan saved
        ' in this test is listed.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(records.lstYear, {EventArgs.Empty})
        Assert.Equal({code}, GridValues(records.GridView1, "MasterCode"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub LoanEditedToAnotherMemberGivesTheFirstOneBackPointsAndCredit()
        Harness.Start()
        TwoItems()
        Harness.Execute("INSERT INTO Customer (Name, MemberCardNo, Credit) VALUES ('DAVID', 'M100', 10)")
        Harness.Execute("INSERT INTO Customer (Name, MemberCardNo, Credit) VALUES ('ERIN', 'M200', 0)")
        Dim m = StartMain()
        m.btnLoanOut.PerformClick()
        Dim records = Child(Of LoanOutRecords)(m)
        records.btnAdd.PerformClick()
        ' The card answer is registered before btnSwapMember on the new LOANFORM asks for it.
        AnswerInput("M100")
        Child(Of LOANFORM)(m).btnSwapMember.PerformClick()
        Dim code = SaveLines(Child(Of LOANFORM)(m), "A001x2") ' net 11 + credit 10
        Child(Of LOANFORM)(m).Close()
        records.btnRefresh.PerformClick()
        ' The records screen is still open, so it is passed straight to Reopen after a refresh.
        Dim edit = Reopen(Of LOANFORM)(m, records, code)
        AnswerInput("M200")
        edit.btnSwapMember.PerformClick()
        ' With no lines, SaveLines only sets the received amount and saves, still expecting just
        ' "Save Successfully".
        SaveLines(edit)
        ' Returns the member's Point and Credit, in that order, as integers.
        Dim member = Function(name As String) Harness.Rows("SELECT Point, Credit FROM Customer WHERE Name = '" & name & "'").Rows(0).ItemArray.Select(Function(v) CInt(v))
        ' David gets his 10 of credit back and loses his points. Erin, with no credit to use, pays
        ' the full 21 and earns 21 points.
        Assert.Equal({0, 10}, member("DAVID"))
        Assert.Equal({21, 0}, member("ERIN"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub CancelledCashBillGivesBackStockCreditAndPointsOnce()
        Harness.Start()
        TwoItems()
        Harness.Execute("INSERT INTO Customer (Name, MemberCardNo, Credit) VALUES ('DAVID', 'M100', 10)")
        Dim m = StartMain()
        m.btnCashBill.PerformClick()
        Dim bill = Child(Of CASHBILL)(m)
        AnswerInput("M100")
        bill.btnSwapMember.PerformClick()
        Dim code = SaveLines(bill, "A001x2")
        Assert.Equal(22, CInt(Harness.Scalar("SELECT Point FROM Customer WHERE Name = 'DAVID'"))) ' 22.26 rounded to 22.25: net 12.25 + credit 10
        bill.Close()
        m.btnCashBillRecords.PerformClick()
        Dim records = Child(Of CashBillRecords)(m)
        records.GridView1.FocusedRowHandle = GridValues(records.GridView1, "MasterCode").IndexOf(code)
        ' On the records screen, btnDelete cancels the bill rather than removing it: the row stays
        ' with Cancelled set to 1.
        records.btnDelete.PerformClick()
        Assert.Contains("Cancel Syccessfully", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("SELECT Cancelled FROM TTMaster WHERE MasterCode = '" & code & "'")))
        ' Cancelling gives everything back: A001 from 3 to 5, David's credit from 0 to 10, and his
        ' 22 points to 0.
        Assert.Equal(5, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
        Assert.Equal(10D, CDec(Harness.Scalar("SELECT Credit FROM Customer WHERE Name = 'DAVID'")))
        Assert.Equal(0, CInt(Harness.Scalar("SELECT Point FROM Customer WHERE Name = 'DAVID'")))
        ' The row is focused again before the second cancel. That cancel is refused and the credit
        ' stays at 10, so nothing is given back twice.
        records.GridView1.FocusedRowHandle = GridValues(records.GridView1, "MasterCode").IndexOf(code)
        records.btnDelete.PerformClick()
        Assert.Contains("This Records Already Cancel, Cannot Cancel Again", Harness.Messages)
        Assert.Equal(10D, CDec(Harness.Scalar("SELECT Credit FROM Customer WHERE Name = 'DAVID'")))
        records.GridView1.FocusedRowHandle = GridValues(records.GridView1, "MasterCode").IndexOf(code)
        ' Edit still opens the cancelled bill, but only for viewing.
        records.btnEdit.PerformClick()
        Assert.False(Child(Of CASHBILL)(m).btnSave.Enabled) ' a cancelled bill is shown, not saved again
        m.Dispose()
    End Sub

    <Fact>
    Public Sub CustomerDiscountRateAndRoundingMakeTheCashBillTotal()
        Harness.Start()
        TwoItems()
        ' Customers in category VIP get a 10% discount, and choosing Erin fills that rate into
        ' txtDiscountRate.
        Harness.Execute("INSERT INTO Category_Customer (CategoryName, Discount) VALUES ('VIP', 10)")
        Harness.Execute("INSERT INTO Customer (Name, CustomerCategory) VALUES ('ERIN', 'VIP')")
        Dim m = StartMain()
        m.btnCashBill.PerformClick()
        Dim bill = Child(Of CASHBILL)(m)
        bill.cboCustomer.EditValue = CInt(Harness.Scalar("SELECT ID FROM Customer WHERE Name = 'ERIN'"))
        Assert.Equal(10.0, CDbl(bill.txtDiscountRate.Text))
        bill.cboCategory.EditValue = CInt(Harness.Scalar("SELECT Category FROM Items WHERE ItemCode = 'A001'"))
        bill.cboItem.EditValue = ItemID("A001")
        bill.txtQty.Text = "2"
        ' 2 × 10.50 = 21.00, and 10% of it is 2.10, leaving 18.90.
        Assert.Equal(2.1, CDbl(bill.txtDiscount.Text))
        Assert.Equal(18.9, CDbl(bill.txtSubTotal.Text))
        bill.btnAddToList.PerformClick()
        ' 18.90 + GST 1.13 = 20.03, rounded up to 20.05
        Assert.Equal(1.13D, CDec(bill.GridView1.GetRowCellValue(0, bill.GridView1.Columns("GSTAmount"))))
        Assert.Equal("0.02", bill.txtRoundingAdj.Text)
        Assert.Equal("20.05", bill.lblNetTotal2.Text)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub InvoicePaymentsSetItsStatusAndReceivedAmount()
        Harness.Start()
        TwoItems()
        Dim m = StartMain()
        m.btnInvoice.PerformClick()
        Dim code = SaveLines(Child(Of INVOICE)(m), "A001x2", "A002x1")
        Child(Of INVOICE)(m).Close()
        m.btnInvoiceRecords.PerformClick()
        Dim inv = Reopen(Of INVOICE)(m, Child(Of InvoiceRecords)(m), code)
        ' The invoice was saved with 0 received, so it shows Pending.
        Assert.Equal("Pending", inv.lblPaymentStatus.Text)
        ' The payments page is selected before its payment buttons are used.
        inv.XtraTabControl2.SelectedTabPage = inv.XtraTabPage4 ' the payments page
        Dim received = Function() CDec(Harness.Scalar("SELECT ReceivedAmount FROM TTMaster WHERE MasterCode = '" & code & "'"))
        inv.txtReceivedAmount.Text = "" ' refused with a message
        inv.btnAddToListPayment.PerformClick()
        Assert.Contains("Please Fill In Amount in Numeric Format", Harness.Messages)
        ' 20 of 43.45 gives Partial. Adding 23.45 reaches 43.45, which gives Paid, and
        ' TTMaster.ReceivedAmount holds the running sum.
        inv.txtReceivedAmount.Text = "20"
        inv.btnAddToListPayment.PerformClick()
        Assert.Equal("Partial", inv.lblPaymentStatus.Text)
        Assert.Equal(20D, received())
        inv.txtReceivedAmount.Text = "23.45"
        inv.btnAddToListPayment.PerformClick()
        Assert.Equal("Paid", inv.lblPaymentStatus.Text)
        Assert.Equal(43.45D, received())
        ' Deleting the first payment (20) leaves 23.45 received, and the status goes back to
        ' Partial.
        inv.GridView2.FocusedRowHandle = 0
        inv.btnDeletePayment.PerformClick()
        Assert.Equal("Partial", inv.lblPaymentStatus.Text)
        Assert.Equal(23.45D, received())
        m.Dispose()
    End Sub

    <Fact>
    Public Sub SalesScreensRefuseOverStockBlankAmountNoCustomerAndStaffEdits()
        Harness.Start()
        TwoItems()
        ' With NoStockControl 0 on every item, balances are checked when lines are added.
        Harness.Execute("UPDATE Items SET NoStockControl = 0")
        ' A FIRST LEVEL STAFF user signs in below, and the records screens treat that level as
        ' staff.
        Harness.Execute("INSERT INTO Users (UserLoginID, UserName, UserLoginPassword, UserLevel, Status) VALUES ('CASHIER', 'CASHIER', 'pw', 'FIRST LEVEL STAFF', 1)")
        Dim m = StartMain("CASHIER", "pw")
        m.btnQuotation.PerformClick()
        Dim q = Child(Of QUOTATION)(m)
        q.cboCategory.EditValue = CInt(Harness.Scalar("SELECT Category FROM Items WHERE ItemCode = 'A002'"))
        q.cboItem.EditValue = ItemID("A002")
        q.btnAddToList.PerformClick()
        q.txtReceivedAmount.Text = "0"
        ' No assertion follows here. The TTMaster count below shows this refused quotation was not
        ' written.
        q.btnSave.PerformClick() ' no customer chosen
        m.btnCashBill.PerformClick()
        Dim bill = Child(Of CASHBILL)(m)
        ' The category the quotation got from A002 is reused before choosing A001.
        bill.cboCategory.EditValue = q.cboCategory.EditValue
        bill.cboItem.EditValue = ItemID("A001")
        ' 6 is more than A001's balance of 5, so the line is refused and the grid stays empty; 5
        ' is then accepted.
        bill.txtQty.Text = "6"
        bill.btnAddToList.PerformClick()
        Assert.Contains("Balance Not Enough", Harness.Messages)
        Assert.Equal(0, bill.GridView1.RowCount)
        bill.txtQty.Text = "5"
        bill.btnAddToList.PerformClick()
        bill.txtReceivedAmount.Text = ""
        bill.btnSave.PerformClick()
        Assert.Contains("Please Fill In Amount in Numeric Format", Harness.Messages)
        ' Neither the quotation without a customer nor the bill with a blank amount wrote a master
        ' row.
        Assert.Equal(0, CInt(Harness.Scalar("SELECT COUNT(*) FROM TTMaster")))
        bill.txtReceivedAmount.Text = "0"
        bill.btnSave.PerformClick()
        Dim code = bill.txtMasterCode.Text
        bill.Close()

        m.btnCashBillRecords.PerformClick() ' staff: Edit and Cancel wait for an admin password
        Dim records = Child(Of CashBillRecords)(m)
        Assert.False(records.btnEdit.Enabled)
        Assert.False(records.btnDelete.Enabled)
        ' The cashier's own password is refused here; only the admin password "ADMIN" unlocks
        ' Edit.
        records.txtPassword.Text = "pw"
        PressKey(records.txtPassword, Keys.Enter)
        Assert.Contains("Wrong Password", Harness.Messages)
        Assert.False(records.btnEdit.Enabled)
        records.txtPassword.Text = "ADMIN"
        PressKey(records.txtPassword, Keys.Enter)
        Assert.True(records.btnEdit.Enabled)
        ' Reopen uses the unlocked Edit, after which the button is disabled again.
        Assert.Equal(code, Reopen(Of CASHBILL)(m, records, code).txtMasterCode.Text)
        Assert.False(records.btnEdit.Enabled) ' locked again for the next edit
        m.Dispose()
    End Sub

    <Fact>
    Public Sub InvoiceEditReleasesTheSerialNoOfARemovedLine()
        Harness.Start()
        TwoItems()
        ' A receive row for A001 with serial SN1 is inserted directly, and sold reads its
        ' SoldYesNo flag.
        Harness.Execute("INSERT INTO TTDetailReceive (MasterCode, ItemID, ItemCode, Qty, SerialNo) VALUES ('R-1', " & ItemID("A001") & ", 'A001', 1, 'SN1')")
        Dim sold = Function() CInt(Harness.Scalar("SELECT SoldYesNo FROM TTDetailReceive WHERE SerialNo = 'SN1'"))
        Dim m = StartMain()
        m.btnInvoice.PerformClick()
        Dim inv = Child(Of INVOICE)(m)
        AnswerInput("SN1")
        ' btnF4 asks for a serial number and, answered with SN1, picks A001 and fills the serial
        ' box.
        inv.btnF4.PerformClick() ' item by serial no
        Assert.Equal(ItemID("A001"), CInt(inv.cboItem.EditValue))
        Assert.Equal("SN1", inv.txtSerialNo.Text)
        Dim code = SaveLines(inv, "A001x1")
        ' Saving the invoice line marks SN1 as sold.
        Assert.Equal(1, sold())
        inv.Close()
        m.btnInvoiceRecords.PerformClick()
        Dim edit = Reopen(Of INVOICE)(m, Child(Of InvoiceRecords)(m), code)
        edit.GridView1.FocusedRowHandle = 0
        ' The only line, which holds SN1, is deleted and A002 is added in its place. Saving then
        ' sets SN1's flag back to 0.
        edit.btnDelete.PerformClick()
        edit.cboCategory.EditValue = CInt(Harness.Scalar("SELECT Category FROM Items WHERE ItemCode = 'A002'"))
        edit.cboItem.EditValue = ItemID("A002")
        edit.btnAddToList.PerformClick()
        edit.btnSave.PerformClick()
        Assert.Equal({"A002x1"}, Lines(code))
        Assert.Equal(0, sold())
        m.Dispose()
    End Sub
    <Fact>
    Public Sub CashBillCreditPaysOnlyWhatTheDepositLeaves()
        Harness.Start()
        TwoItems()
        ' David has 50 of credit, more than this bill needs.
        Harness.Execute("INSERT INTO Customer (Name, MemberCardNo, Credit) VALUES ('DAVID', 'M100', 50)")
        Dim m = StartMain()
        m.btnCashBill.PerformClick()
        Dim bill = Child(Of CASHBILL)(m)
        bill.cboCategory.EditValue = CInt(Harness.Scalar("SELECT Category FROM Items WHERE ItemCode = 'A002'"))
        bill.cboItem.EditValue = ItemID("A002")
        bill.btnAddToList.PerformClick()
        AnswerInput("M100")
        bill.btnSwapMember.PerformClick()
        ' After the deposit of 10 is entered, the credit covers only the remaining 11.20 of 21.20,
        ' not all 50, and nothing is left to pay.
        bill.txtDeposit.Text = "10"
        ' 20.00 + 1.20 GST = 21.20, of which the deposit pays 10 and the credit 11.20
        Assert.Equal(11.2, CDbl(bill.txtMemberUseCredit.Text))
        Assert.Equal("0.00", bill.lblNetTotal2.Text)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub CashBillLineAddedAfterADeleteMovesUpAndIsSavedUnderItsName()
        Harness.Start()
        TwoItems()
        Dim m = StartMain()
        m.btnCashBill.PerformClick()
        Dim bill = Child(Of CASHBILL)(m)
        ' The steps add A001x1 and A002x1, delete row 0 (A001x1), then add A001x2, leaving the
        ' grid as A002 then A001.
        For Each l In {"A001x1", "A002x1", "-", "A001x2"}
            If l = "-" Then
                bill.GridView1.FocusedRowHandle = 0
                bill.btnDelete.PerformClick()
                Continue For
            End If
            bill.cboCategory.EditValue = CInt(Harness.Scalar("SELECT Category FROM Items WHERE ItemCode = '" & l.Split("x"c)(0) & "'"))
            bill.cboItem.EditValue = ItemID(l.Split("x"c)(0))
            bill.txtQty.Text = l.Split("x"c)(1)
            bill.btnAddToList.PerformClick()
        Next
        bill.GridView1.FocusedRowHandle = 1
        ' Moving row 1 up puts A001 first again.
        bill.btnUp.PerformClick()
        Assert.Equal({"T6 ITEM A001", "T6 ITEM A002"}, GridValues(bill.GridView1, "ItemName"))
        bill.txtReceivedAmount.Text = "0"
        ' Saved lines follow the grid order after the move: SeqNo puts A001x2 before A002x1, and
        ' each line keeps its item name.
        bill.btnSave.PerformClick()
        Dim code = bill.txtMasterCode.Text
        Assert.Equal({"A001x2", "A002x1"}, Lines(code))
        Assert.Equal({"T6 ITEM A001", "T6 ITEM A002"}, Harness.Rows("SELECT ItemName FROM TTDetail WHERE MasterCode = '" & code & "' ORDER BY SeqNo").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        m.Dispose()
    End Sub
End Class
