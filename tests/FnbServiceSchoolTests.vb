''' <summary>
''' F&amp;B tables and their bills, service and maintenance records, school fees and teacher
''' commission.
''' </summary>
<Collection("db")>
Public Class FnbServiceSchoolTests
    <Fact>
    Public Sub TableOrderIsBilledAndTheTableIsFreeAgain()
        ' Each test starts the harness first so that the forms below work against its database.
        Harness.Start()
        ' One item, A001 at 10.50, is enough for the table order; its barcode is not used in this
        ' test.
        PosTests.AddItemWithBarcode("A001", 10.5D, "8880001")

        Dim tm As New TableManager ' Main: Table
        tm.Show()
        tm.btnNew.PerformClick()
        tm.txtTableNo.Text = "T1"
        tm.txtMaxPax.Text = "4"
        tm.btnSave.PerformClick()
        ' Editing right after saving must update the same table rather than add one, which the
        ' single-row assertions below check.
        tm.btnEdit.PerformClick()
        tm.txtTableDesc.Text = "WINDOW"
        tm.btnSave.PerformClick()
        Assert.Equal({"T1"}, GridValues(tm.GridView1, "TableNo"))
        Assert.Equal({"WINDOW"}, GridValues(tm.GridView1, "TableDesc"))
        tm.Close()

        Dim tl As New TableList ' Main: Table List
        tl.Show()
        tl.btnOpen.PerformClick()
        ' The combo takes the item's ID, not its code, so it is looked up through ItemID.
        tl.cboItem.EditValue = ItemID("A001")
        tl.txtQty.Text = "2"
        tl.btnAddItem.PerformClick()
        Assert.Equal({"BUSY"}, GridValues(tl.GridView1, "TableStatus"))
        ' 2 × 10.50 gives the expected total of 21.00.
        Assert.Equal({"21.00"}, New List(Of String) From {tl.lblTotal.Text})
        ' The handler is registered before the click that opens the cash bill, so it runs when
        ' that dialog appears; saving the bill is what frees the table.
        Harness.OnDialog(Of CASHBILL)(Sub(b)
                                          b.btnSave.PerformClick()
                                          b.Close()
                                      End Sub)
        tl.btnBill.PerformClick()
        Assert.Equal({"READY"}, GridValues(tl.GridView1, "TableStatus"))
        ' After billing, the order lines in the third grid are expected to be cleared along with
        ' the table going back to READY.
        Assert.Equal(0, tl.GridView3.RowCount)
        ' The saved cash bill must carry the same 21.00 as the table total.
        Assert.Equal(21D, CDec(Harness.Scalar("SELECT NetAmount FROM TTMaster WHERE Category = 'CASH BILL'")))
        tl.Close()
    End Sub

    <Fact>
    Public Sub FnbOrdersByBarcodeAreParkedWithTheirTotalsAndReopen()
        Harness.Start()
        PosTests.AddItemWithBarcode("A001", 10.5D, "8880001")
        PosTests.AddItemWithBarcode("A002", 20D, "8880002")
        ' These locals are filled inside the dialog handlers and checked only after the menu
        ' button has run them.
        Dim total As String = Nothing, due As String = Nothing, toPay As String = Nothing, received As String = Nothing
        Harness.OnDialog(Of FNB)(Sub(f)
                                     For Each code In {"8880001", "8880002"}
                                         f.txtBarcode.Text = code
                                         ' Enter in the barcode box is what adds the scanned item,
                                         ' so the two scans give 10.50 + 20.00 = 30.50.
                                         PressKey(f.txtBarcode, Keys.Enter)
                                     Next
                                     total = f.lblTotal.Text
                                     due = f.lblTOPay.Text
                                     ' This nested handler is registered before btnPay, so it
                                     ' catches the payment dialog that the Pay click opens.
                                     Harness.OnDialog(Of FNB_Payment)(Sub(p)
                                                                          toPay = p.txtToPay.Text
                                                                          p.btnOK.PerformClick()
                                                                          ' Read after OK, so the assertion below shows that
                                                                          ' OK fills the amount received with the full amount
                                                                          ' due.
                                                                          received = p.txtAmountReceived.Text
                                                                          p.Close()
                                                                      End Sub)
                                     f.btnPay.PerformClick()
                                     f.btnPark.PerformClick()
                                     f.Close() ' still open only if Park saved nothing
                                 End Sub)
        Dim menu As New FnBMenu ' Main: Menu
        menu.Show()
        ' Take Away opens the FNB dialog, and the handler registered above drives the whole order.
        menu.btnTakeAway.PerformClick()
        Assert.Equal("30.50", total)
        Assert.Contains("30.50", due)
        ' The payment dialog's amount to pay and, after OK, its amount received both show exactly
        ' the due text of the order form.
        Assert.Equal({due, due}, {toPay, received})
        ' Parking saves the order as a sales order with the full 30.50.
        Assert.Equal(30.5D, CDec(Harness.Scalar("SELECT NetAmount FROM TTMaster WHERE Category = 'SALES ORDER'")))

        ' A table order parked with no member, an item note and an order note opens again from
        ' the bills with its lines and notes.
        Dim tm As New TableManager
        tm.Show()
        tm.btnNew.PerformClick()
        tm.txtTableNo.Text = "T1"
        tm.txtMaxPax.Text = "4"
        ' T1 is the only table; the map's first button is used below to open its order.
        tm.txtSeqNo.Text = "1"
        tm.btnSave.PerformClick()
        tm.Close()
        ' This handler is consumed by the first map click below, which opens a new order for T1.
        Harness.OnDialog(Of FNB)(Sub(f)
                                     f.txtBarcode.Text = "8880002"
                                     PressKey(f.txtBarcode, Keys.Enter)
                                     ' The item note is typed into its own dialog and lands on the
                                     ' line just scanned.
                                     Harness.OnDialog(Of FNB_ItemNote)(Sub(n)
                                                                           n.txtNote.Text = "NO ICE"
                                                                           n.btnOK.PerformClick()
                                                                       End Sub)
                                     f.btnDesc.PerformClick()
                                     Harness.OnDialog(Of FNB_Note)(Sub(n)
                                                                       n.txtNote.Text = "BIRTHDAY"
                                                                       n.btnOK.PerformClick()
                                                                   End Sub)
                                     ' The order note goes through a separate dialog from the item
                                     ' note and is asserted apart from it.
                                     f.btnAddNOte.PerformClick()
                                     f.btnPark.PerformClick()
                                 End Sub)
        Dim map As New FnB_Table ' FnBMenu: Dining In
        map.Category = "ORDER"
        map.Show()
        ' Opens the empty table T1, so the handler above adds A002 (20.00) with both notes and
        ' parks it.
        map.btnItem01.PerformClick()
        ' The busy table's order reopens with its totals, takes two lines, one at Qty 2 and one
        ' deleted again, and is parked again.
        Dim reopened As String = Nothing, subTotal As String = Nothing, notes As String = Nothing
        ' Consumed by the second map click further down, when T1 is already busy with its parked
        ' order.
        Harness.OnDialog(Of FNB)(Sub(f)
                                     reopened = f.lblTOPay.Text
                                     ' Row 0 is the parked A002 line, so this gives its item note
                                     ' and the order note joined by a slash.
                                     notes = GridValues(f.GridView1, "ItemDesc")(0) & "/" & f.txtNote.Text
                                     For Each code In {"8880001", "8880002"}
                                         f.txtBarcode.Text = code
                                         PressKey(f.txtBarcode, Keys.Enter)
                                     Next
                                     ' Rows are now 0: A002 (parked), 1: A001, 2: A002; row 1 is
                                     ' focused so the quantity change applies to A001.
                                     f.GridView1.FocusedRowHandle = 1
                                     Harness.OnDialog(Of FNB_ChangeQty)(Sub(q)
                                                                            ' One press of Add takes A001 from 1 to 2, so its
                                                                            ' subtotal becomes 2 × 10.50 = 21.00.
                                                                            q.btnAdd.PerformClick()
                                                                            q.btnOK.PerformClick()
                                                                        End Sub)
                                     f.btnQty.PerformClick()
                                     ' Total at this point is 20.00 + 21.00 + 20.00 = 61.00.
                                     subTotal = GridValues(f.GridView1, "SubTotal")(1) & " " & f.lblTotal.Text
                                     f.GridView1.FocusedRowHandle = 2
                                     ' Deleting row 2, the second A002, brings the order down to
                                     ' 20.00 + 21.00 = 41.00, which the bill list checks below.
                                     f.btnDelete.PerformClick()
                                     f.btnPark.PerformClick()
                                     f.Close() ' still open only if Park saved nothing
                                 End Sub)
        ' Reopens T1 for the handler registered above; the first map click already made the parked
        ' order.
        map.btnItem01.PerformClick()
        map.Close()
        ' The reopened order shows only the 20.00 A002 line parked earlier.
        Assert.Contains("20.00", reopened)
        Assert.Equal("NO ICE/BIRTHDAY", notes)
        Assert.Equal("21.00 61.00", subTotal)
        ' Only T1 exists at this point, so the scalar is its status, which must stay BUSY after
        ' parking.
        Assert.Equal("BUSY", Harness.Scalar("SELECT TableStatus FROM TableList"))
        Dim lines As List(Of String) = Nothing
        ' This handler is consumed by btnOpen on the bill list, not by a map click.
        Harness.OnDialog(Of FNB)(Sub(f)
                                     lines = GridValues(f.GridView1, "ItemName")
                                     reopened = f.lblTOPay.Text
                                     f.Close()
                                 End Sub)
        Dim bills As New FnBBill ' FnBMenu: All Bill
        bills.Show()
        Assert.Equal({"T1"}, GridValues(bills.GridView1, "TableNo"))
        ' 41.00 is the parked total after the quantity change and the deletion.
        Assert.Equal(41D, CDec(GridValues(bills.GridView1, "NetAmount")(0)))
        bills.btnOpen.PerformClick()
        ' The reopened order keeps both lines in their original order, A002 before A001, without
        ' the deleted second A002.
        Assert.Equal({"ITEM A002", "ITEM A001"}, lines)
        Assert.Contains("41.00", reopened)
        ' Only one A002 line is left for T1; its item note is stored on the detail row and the
        ' order note in the master's PaymentInfo, so both come from the first row of the join.
        Assert.Equal({"NO ICE", "BIRTHDAY"}, Harness.Rows("SELECT d.ItemDesc, m.PaymentInfo FROM TTDetail d JOIN TTMaster m ON m.MasterCode = d.MasterCode WHERE m.TableNo = 'T1' AND d.ItemCode = 'A002'").Rows(0).ItemArray.Select(Function(v) v.ToString()))
        bills.Close()
        menu.Close()

        ' A table deleted through Table leaves the map.
        tm = New TableManager
        tm.Show()
        tm.btnNew.PerformClick()
        tm.txtTableNo.Text = "T2"
        tm.txtMaxPax.Text = "4"
        tm.txtSeqNo.Text = "2"
        tm.btnSave.PerformClick()
        ' The grid may hold T1 and T2, so T2 is focused by its index among the table numbers
        ' before the delete.
        tm.GridView1.FocusedRowHandle = GridValues(tm.GridView1, "TableNo").IndexOf("T2")
        tm.btnDelete.PerformClick()
        tm.Close()
        map = New FnB_Table
        map.Category = "ORDER"
        map.Show()
        ' With T2 gone, the second button of the map is expected to carry no text.
        Assert.Equal("", map.btnItem02.Text)
        map.Close()
    End Sub

    <Fact>
    Public Sub ServiceAndMaintenanceTicketsShowInTheirRecordsAndReopen()
        Harness.Start()
        ' Service and maintenance each open their add and edit dialog from their own records form
        ' and are checked the same way.
        Dim sr As New ServiceRecords ' Main: Service Records
        sr.Show()
        Harness.OnDialog(Of ServicesAddEdit)(Sub(f)
                                                 ' Customer ID 1 is used without being created here,
                                                 ' so the fresh harness database is expected to hold
                                                 ' it already.
                                                 f.cboCustomer.EditValue = 1
                                                 f.cboServiceCategory.Text = "GENERAL"
                                                 f.cboServiceBy.Text = "ADMIN"
                                                 f.cboCaseStatus.Text = "PENDING"
                                                 f.txtServiceHour.Text = "1"
                                                 f.txtServiceDesc.Text = "SERVICE TICKET"
                                                 f.btnSave.PerformClick()
                                                 f.Close()
                                             End Sub)
        ' The add dialog is driven by the handler above; the grid must show the new ticket once it
        ' closes.
        sr.btnAdd.PerformClick()
        Assert.Equal({"SERVICE TICKET"}, GridValues(sr.GridView1, "ServiceDesc"))
        Dim reopened As String = Nothing
        Harness.OnDialog(Of ServicesAddEdit)(Sub(f)
                                                 reopened = f.txtServiceDesc.Text
                                                 f.Close()
                                             End Sub)
        ' Edit on the focused row, the only ticket, must reopen it with its saved description.
        sr.btnEdit.PerformClick()
        Assert.Equal("SERVICE TICKET", reopened)
        sr.Close()

        Dim mr As New MaintainRecords ' Main: Maintanance Records
        mr.Show()
        ' The maintenance records start empty, so the service ticket saved above does not show up
        ' here.
        Assert.Equal(0, mr.GridView1.RowCount)
        Harness.OnDialog(Of MaintainAddEdit)(Sub(f)
                                                 f.cboCustomer.EditValue = 1
                                                 f.cboServiceCategory.Text = "GENERAL"
                                                 f.cboServiceBy.Text = "ADMIN"
                                                 f.cboCaseStatus.Text = "PENDING"
                                                 f.txtServiceHour.Text = "1"
                                                 f.txtServiceDesc.Text = "MAINTENANCE TICKET"
                                                 f.btnSave.PerformClick()
                                                 f.Close()
                                             End Sub)
        mr.btnAdd.PerformClick()
        Assert.Equal({"MAINTENANCE TICKET"}, GridValues(mr.GridView1, "ServiceDesc"))
        Harness.OnDialog(Of MaintainAddEdit)(Sub(f)
                                                 reopened = f.txtServiceDesc.Text
                                                 f.Close()
                                             End Sub)
        mr.btnEdit.PerformClick()
        Assert.Equal("MAINTENANCE TICKET", reopened)
        mr.Close()
    End Sub

    ''' <summary>
    ''' Each argument is "name|rate": for teacher i the part before the bar is the name and the part
    ''' after is the rate, and subject i is given the fee 100 × (i + 1), so the first two fees are
    ''' 100 and 200.
    ''' </summary>
    Private Shared Function AddStudentRegisteredWith(ParamArray teachers As String()) As Integer
        ' This handler fills and saves the customer form that ShowDialog opens below; it is
        ' registered first so it is in place when the form appears.
        Harness.OnDialog(Of CustomerDetail)(Sub(d)
                                                d.txtName.Text = "DAVID"
                                                d.txtMobileNo.Text = "0199"
                                                d.txtMemberCardNo.Text = "S001"
                                                d.btnSave.PerformClick()
                                            End Sub)
        Dim add As New CustomerDetail ' as StudentRegister's New Student
        add.rbCategory.EditValue = 4
        add.Action = "ADD"
        add.ShowDialog()
        ' The new student's ID is found by the card number S001 entered above.
        Dim student = CInt(Harness.Scalar("SELECT ID FROM Customer WHERE MemberCardNo = 'S001'"))
        Dim daTeacher As New clsTeacher, daSubject As New clsSubject
        For i As Integer = 0 To teachers.Length - 1
            Dim name = teachers(i).Split("|"c)(0)
            daTeacher.INSERT2Teacher("TUITION", name, "", "", "", New Byte() {}, CDec(teachers(i).Split("|"c)(1)), "")
            daSubject.INSERT2Subject("TUITION", "SUBJECT " & i, "F1", 0, 0, 100 * (i + 1), "")
            ' The student is registered to subject i with teacher i at the same fee, on a
            ' six-month period that starts today.
            daSubject.INSERT2TTDetailRegister("RG" & i, student, CInt(Harness.Scalar("SELECT ID FROM Subject WHERE SubjectName = 'SUBJECT " & i & "'")), _
                                             CInt(Harness.Scalar("SELECT ID FROM Teacher WHERE TName = '" & name & "'")), "TUITION", "SUBJECT " & i, "F1", name, _
                                             100 * (i + 1), Now, Now.Date, Now.Date.AddMonths(6), 6, 1)
        Next
        Return student
    End Function

    <Fact>
    Public Sub ServiceTicketIsSavedWithTheHoursLeftBlank()
        Harness.Start()
        Dim sr As New ServiceRecords
        sr.Show()
        Harness.OnDialog(Of ServicesAddEdit)(Sub(f)
                                                 f.cboCustomer.EditValue = 1
                                                 f.cboServiceBy.Text = "ADMIN"
                                                 f.txtServiceHour.Text = ""
                                                 f.txtServiceDesc.Text = "NO HOURS YET"
                                                 f.btnSave.PerformClick()
                                                 f.Close()
                                             End Sub)
        sr.btnAdd.PerformClick()
        Assert.Equal({"NO HOURS YET"}, GridValues(sr.GridView1, "ServiceDesc"))
        ' Besides the grid row, the save must report success, which shows that a blank hour field
        ' does not block it.
        Assert.Contains("Save Successfully", Harness.Messages)
        sr.Close()
    End Sub

    <Fact>
    Public Sub SchoolFeeIsPaidAndShowsInTheStudentsPayments()
        Harness.Start()
        ' One teacher at rate 10 gives one registered subject with a fee of 100.
        Dim student = AddStudentRegisteredWith("MS LEE|10")
        Dim pay As New PaySchoolFee ' Main: School Fee
        pay.Show()
        pay.cboStudent.EditValue = student
        ' Picking the student loads the registered subjects into the first grid.
        Assert.Equal({"SUBJECT 0"}, GridValues(pay.GridView1, "SubjectName"))
        Harness.OnDialog(Of PaySchoolFeeDetail)(Sub(d)
                                                    Assert.Equal("100", d.lblTotalFee.Text)
                                                    ' Paying opens a print dialog, which this nested
                                                    ' handler closes so the test can go on.
                                                    Harness.OnDialog(Of CommonPrint)(Sub(p) p.Close())
                                                    d.btnPay.PerformClick()
                                                End Sub)
        pay.btnPay.PerformClick()
        ' After the payment, the second grid shows the payment with status 1.
        Assert.Equal({"1"}, GridValues(pay.GridView2, "PaymentStatus"))
        ' Amounts go through CDec and "0.00", so the check does not depend on how the grid formats
        ' the stored decimal.
        Assert.Equal({"100.00"}, GridValues(pay.GridView2, "Amount").Select(Function(a) CDec(a).ToString("0.00")).ToList())
        pay.Close()
    End Sub

    <Fact>
    Public Sub TeacherCommisionListsEveryTeacher()
        Harness.Start()
        ' Two teachers give subject 0 at 100 with rate 10 and subject 1 at 200 with rate 20.
        Dim student = AddStudentRegisteredWith("MS LEE|10", "MR TAN|20")
        Dim pay As New PaySchoolFee
        pay.Show()
        pay.cboStudent.EditValue = student
        Harness.OnDialog(Of PaySchoolFeeDetail)(Sub(d)
                                                    Harness.OnDialog(Of CommonPrint)(Sub(p) p.Close())
                                                    d.btnPay.PerformClick()
                                                End Sub)
        ' Both registered subjects are paid through the one detail dialog, so each teacher then
        ' has a paid fee.
        pay.btnPay.PerformClick()
        pay.Close()

        Dim all As New AllTeacherCommision ' Main: Teacher Commision
        all.Show()
        ' The list must hold every teacher and is expected in this order, MR TAN first.
        Assert.Equal({"MR TAN", "MS LEE"}, GridValues(all.GridView1, "TName"))
        ' The expected figures equal the rate taken as a percent of the fee: 20% of 200 is 40.00
        ' and 10% of 100 is 10.00.
        Assert.Equal({"40.00", "10.00"}, GridValues(all.GridView1, "Commision").Select(Function(a) CDec(a).ToString("0.00")).ToList())
        Assert.Equal({"200.00", "100.00"}, GridValues(all.GridView1, "Amount").Select(Function(a) CDec(a).ToString("0.00")).ToList())
        all.Close()
    End Sub
End Class
