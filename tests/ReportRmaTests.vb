''' <summary>
''' Serial numbers, reports, GST, RMA, school lists, payroll, Evernote and the QR generator,
''' opened from Main's ribbon items.
''' </summary>
Friend Module ReportRmaFixtures
    ''' <summary>Clicks a ribbon item of Main and returns the MDI child of type T that it opened.
    ''' Main is the default instance (which screens name as MdiParent), shown as the start shows it,
    ''' signing in through its Login as ADMIN: a hidden Main shows none of its MDI children.</summary>
    Function Open(Of T As Form)(click As Action(Of Main)) As T
        ' Reads the default instance, because screens opened from Main set it as their MdiParent,
        ' so children are looked for on that same instance.
        Dim m = SYVARO.My.MyProject.Forms.Main
        ' Main is only signed in and shown once per instance, and later calls reuse the visible
        ' one. The Login handler is armed before Show because showing Main brings up Login
        ' modally.
        If Not m.Visible Then
            Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
            m.Show()
        End If
        click(m)
        ' Last picks the newest child of type T, so opening the same form type twice
        ' (ProfitLoseReport for both Profit/Lose and Closing) returns the one just opened. It
        ' throws if the click opened no T.
        Return m.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>Items through ItemList (price 10, cost 4), each with barcode code & "B".</summary>
    Sub AddBarcodeItems(ParamArray codes As String())
        ' Items go in through the ItemList screen's AddItem. The barcode is then set by SQL to the
        ' item code followed by B (A001 gets A001B), which later tests scan.
        Dim list As New ItemList
        list.Show()
        For Each code In codes
            AddItem(list, code, "10", "0")
            Harness.Execute("UPDATE Items SET Barcode = '" & code & "B' WHERE ItemCode = '" & code & "'")
        Next
        list.Close()
    End Sub

    ''' <summary>A saved cash bill of qty x the item, sold by the seeded sales person ADMIN.</summary>
    Sub Sell(code As String, qty As String)
        ' No customer is chosen, and the bill is saved and closed at once, so only its database
        ' rows remain for the reports to read.
        Dim b As New CASHBILL
        b.Action = "ADD"
        b.Show()
        b.cboCategory.EditValue = 1
        b.cboItem.EditValue = ItemID(code)
        b.txtQty.Text = qty
        b.btnAddToList.PerformClick()
        b.cboPaymentMethod.Text = "CASH"
        b.txtReceivedAmount.Text = "100"
        b.btnSave.PerformClick()
        b.Close()
    End Sub

    ''' <summary>Receives the serial numbers of A001 through Receive Serial No and saves; the screen stays open.</summary>
    Function ReceiveSerials(ParamArray serials As String()) As ReceiveBySerialNo
        ' Supplier 1, category 1 and A001 are chosen before any serial is typed, because each
        ' Enter adds a serial for the selected item. A repeated serial is refused on Enter, so the
        ' saved list can be shorter than serials.
        Dim r = Open(Of ReceiveBySerialNo)(Sub(m) m.btnReceiveBySerialNo.PerformClick())
        r.cboSupplier.EditValue = 1
        r.cboCategory.EditValue = 1
        r.cboItem.EditValue = ItemID("A001")
        For Each sn In serials
            r.txtSerialNo.Text = sn
            PressKey(r.txtSerialNo, Keys.Enter)
        Next
        ' Saves but does not close, so callers can keep typing into the screen or close it
        ' themselves.
        r.btnSave.PerformClick()
        Return r
    End Function

    ''' <summary>Raises Click on a control or a grid view, as a mouse click does.</summary>
    Sub ClickOn(o As Object)
        ' OnClick is protected on Control, so it is reached through reflection with the NonPublic
        ' and Instance flags. Invoking it raises Click as a mouse click would, for controls such
        ' as lists that have no PerformClick.
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        If TypeOf o Is Control Then
            GetType(Control).GetMethod("OnClick", flags).Invoke(o, {EventArgs.Empty})
        Else
            ' Any other object, such as a grid view, must declare its own parameterless OnClick;
            ' Type.EmptyTypes picks that overload. If none exists, GetMethod returns Nothing and
            ' the Invoke call throws a NullReferenceException.
            o.GetType().GetMethod("OnClick", flags, Nothing, Type.EmptyTypes, Nothing).Invoke(o, Nothing)
        End If
    End Sub

    ''' <summary>Answers the next file dialog: types the path and presses its Save/Open button.</summary>
    Sub AcceptFileDialog(path As String)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Finds the non-public form type that CommonDialog uses for its window, so that OnDialog
        ' can be armed for it like any other dialog form.
        Dim t = GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)
        Dim act As Action(Of Form) = Sub(f)
                                         ' The dialog form's owner field leads back to the
                                         ' FileDialog. Its file name box is given the path and its
                                         ' Open/Save button is pressed, which accepts the dialog
                                         ' as a user would.
                                         Dim dlg = t.GetField("owner", flags).GetValue(f)
                                         CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = path
                                         CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
                                     End Sub
        ' OnDialog is generic and the form type is only known at run time, so the lambda written
        ' over Form is rebound as an Action of that type and OnDialog is called by reflection. As
        ' with every OnDialog, it must be armed before the button that opens the dialog.
        Dim typed = [Delegate].CreateDelegate(GetType(Action(Of )).MakeGenericType(t), act.Target, act.Method)
        GetType(Harness).GetMethod("OnDialog").MakeGenericMethod(t).Invoke(Nothing, {typed})
    End Sub
End Module

''' <summary>
''' xUnit creates a new instance of this class for each test and calls Dispose after it, so every
''' test here ends with Main reset.
''' </summary>
<Collection("db")>
Public Class ReportRmaTests
    Implements IDisposable

    ''' <summary>Closes the Main (and its children) that the test opened.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting a My.Forms entry to Nothing disposes that form together with its MDI children.
        ' The next read creates a new Main, which Open then signs in again.
        SYVARO.My.MyProject.Forms.Main = Nothing
    End Sub

    <Fact>
    Public Sub SerialNumbersAreReceivedEditedAndPickedByBarcode()
        Harness.Start()
        AddBarcodeItems("A001")
        ' Receiving SN1 and SN2 and saving leaves A001's balance at 2, which is checked after the
        ' screen closes.
        Dim r = ReceiveSerials("SN1", "SN2")
        r.txtSerialNo.Text = "SN1" ' saved already: refused
        PressKey(r.txtSerialNo, Keys.Enter)
        Assert.Contains("Serial No Exist Already", Harness.Messages)
        Assert.Equal(2, r.GridView1.RowCount)
        r.Close()
        Assert.Equal(2, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))

        ' SerialNoItem lists the saved serials. Its grid order is not assumed, so values are
        ' sorted before comparing and rows are found by IndexOf.
        Dim s = Open(Of SerialNoItem)(Sub(m) m.btnSerialNoItem.PerformClick())
        Assert.Equal({"SN1", "SN2"}, GridValues(s.GridView1, "SerialNo").OrderBy(Function(x) x))
        s.GridView1.FocusedRowHandle = GridValues(s.GridView1, "SerialNo").IndexOf("SN2")
        ' The edit dialog opens modally from btnEdit for the focused SN2. Renaming it to SN1 is
        ' refused while the dialog stays open, and the second try, with SN3, is accepted.
        Harness.OnDialog(Of EditSerialNoItem)(Sub(d)
                                                  d.txtSerialNo.Text = "SN1" ' taken: refused
                                                  d.btnOK.PerformClick()
                                                  d.txtSerialNo.Text = "SN3"
                                                  d.btnOK.PerformClick()
                                              End Sub)
        s.btnEdit.PerformClick()
        Assert.Contains("Serial No Already Exist", Harness.Messages)
        Assert.Equal({"SN1", "SN3"}, GridValues(s.GridView1, "SerialNo").OrderBy(Function(x) x))
        s.Close()

        Dim bill As New CASHBILL
        bill.Action = "ADD"
        bill.Show()
        ' Scanning A001's barcode lists its serials, and every row is ticked by setting SelectMe
        ' to 1. Choose then fills the bill with the item, a quantity equal to the two ticked rows,
        ' and the serials joined by commas.
        Harness.OnDialog(Of ScanBarcodeAndSelectSerialNo)(Sub(d)
                                                              d.txtBarcode.Text = "A001B"
                                                              PressKey(d.txtBarcode, Keys.Enter)
                                                              For i = 0 To d.GridView1.RowCount - 1
                                                                  d.GridView1.SetRowCellValue(i, d.GridView1.Columns("SelectMe"), 1)
                                                              Next
                                                              d.btnChoose.PerformClick()
                                                          End Sub)
        bill.btnBarcodeWithSerialNo.PerformClick()
        Assert.Equal(ItemID("A001"), CInt(bill.cboItem.EditValue))
        Assert.Equal("2", bill.txtQty.Text)
        Assert.Equal({"SN1", "SN3"}, bill.txtSerialNo.Text.Split(","c).OrderBy(Function(x) x))
        bill.Close()
    End Sub

    <Fact>
    Public Sub ReceiptOpenedFromASerialNoIsSavedUnderItsOwnCode()
        Harness.Start()
        AddBarcodeItems("A001")
        ' There are two receipts: the first holds SN1 and SN2 and the second holds SN3, so SN2
        ' belongs to the first receipt, which is row 0 by ID.
        ReceiveSerials("SN1", "SN2").Close()
        ReceiveSerials("SN3").Close()
        Dim before = Harness.Rows("SELECT ID, ReceiveCode FROM TTMasterReceive ORDER BY ID")
        Dim s = Open(Of SerialNoItem)(Sub(m) m.btnSerialNoItem.PerformClick())
        s.GridView1.FocusedRowHandle = GridValues(s.GridView1, "SerialNo").IndexOf("SN2")
        s.btnOpenFile_Receive.PerformClick()
        ' btnOpenFile_Receive opens ReceiveBySerialNo as an MDI child of the default Main, loaded
        ' with the receipt of the focused serial.
        Dim edit = SYVARO.My.MyProject.Forms.Main.MdiChildren.OfType(Of ReceiveBySerialNo)().Last()
        Assert.Equal(CStr(before.Rows(0)("ReceiveCode")), edit.txtCode.Text)
        edit.txtOrderNo.Text = "PO-9"
        ' Saving the reopened receipt must update it in place. Both receipt codes stay as before,
        ' the order number lands on the first receipt, and the balance stays at 3 rather than
        ' counting the serials again.
        edit.btnSave.PerformClick()
        Dim after = Harness.Rows("SELECT ReceiveCode, OrderNo FROM TTMasterReceive ORDER BY ID")
        Assert.Equal({CStr(before.Rows(0)("ReceiveCode")), CStr(before.Rows(1)("ReceiveCode"))}, {CStr(after.Rows(0)(0)), CStr(after.Rows(1)(0))})
        Assert.Equal("PO-9", CStr(after.Rows(0)("OrderNo")))
        Assert.Equal(3, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
    End Sub

    <Fact>
    Public Sub ReportLayoutIsImportedRenamedExportedAndDeleted()
        Harness.Start()
        ' Creates a unique temp file holding a minimal layout. Its exact bytes are later compared
        ' with the stored ReportFile and with the exported copy.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".repx")
        IO.File.WriteAllText(file, "<XtraReport Name=""BILL"" />")
        Dim rm = Open(Of ReportManager)(Sub(m) m.btnReportManager.PerformClick())
        rm.cboReportCategory.EditValue = 1
        rm.txtReportName.Text = "MY BILL"
        rm.cboFileName.Text = file
        rm.btnSave.PerformClick()
        ' The save finishes on a worker thread, so the test waits for the grid to show the row
        ' before reading the database.
        Harness.WaitFor(Function() rm.GridView1.RowCount = 1)
        Assert.Equal(IO.File.ReadAllBytes(file), CType(Harness.Scalar("SELECT ReportFile FROM Reports WHERE ReportName = 'MY BILL' AND Category = 1"), Byte()))
        rm.txtReportName.Text = "MY BILL" ' taken: refused
        rm.btnSave.PerformClick()
        Assert.Contains("Report Name Duplicated, Please Fill In Another", Harness.Messages)

        ' Checking btnEdit turns on rename mode, and btnSaveEdit stores the new name for the
        ' focused row, which is the only row.
        rm.btnEdit.Checked = True
        rm.txtEditReportName.Text = "BILL 2"
        rm.btnSaveEdit.PerformClick()
        Assert.Equal({"BILL 2"}, GridValues(rm.GridView1, "ReportName"))
        Dim out = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".repx")
        IO.File.WriteAllText(out, New String("x"c, 500)) ' an older, larger file at the export path
        ' The file dialog handler is armed before Export opens it. Exporting over the larger old
        ' file must leave exactly the layout's bytes, with none of the old 500 left past the end.
        AcceptFileDialog(out)
        rm.btnExport.PerformClick()
        Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(out))
        ' Delete acts on the focused row and removes it from both the grid and the table.
        rm.btnDelete.PerformClick()
        Assert.Equal(0, rm.GridView1.RowCount)
        Assert.Equal(0, CInt(Harness.Scalar("SELECT COUNT(*) FROM Reports WHERE ReportName = 'BILL 2'")))
        rm.Close()
    End Sub

    <Fact>
    Public Sub ReportLayoutIsSavedUnderTheNameCheckedWhenSaveWasPressed()
        Harness.Start()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".repx")
        IO.File.WriteAllText(file, "<XtraReport Name=""BILL"" />")
        Dim rm = Open(Of ReportManager)(Sub(m) m.btnReportManager.PerformClick())
        rm.cboReportCategory.EditValue = 1
        rm.txtReportName.Text = "MY BILL"
        rm.cboFileName.Text = file
        rm.btnSave.PerformClick()
        ' The name box is changed right after Save, while the worker may still be running. The
        ' saved row must carry the name that was in the box when Save was pressed.
        rm.txtReportName.Text = "NEXT BILL" ' the next name, typed while the first one saves
        Harness.WaitFor(Function() rm.GridView1.RowCount = 1)
        Assert.Equal({"MY BILL"}, GridValues(rm.GridView1, "ReportName"))
        rm.Close()
    End Sub

    <Fact>
    Public Sub ReportsShowTheDaysSale()
        Harness.Start()
        AddBarcodeItems("A001")
        ' One cash bill of 2 × A001 at 10, so each report below is expected to show a sale of 20.
        Sell("A001", "2")
        Dim pl = Open(Of ProfitLoseReport)(Sub(m) m.btnProfitLose.PerformClick())
        ' btnToday limits the report to today, leaving the one bill line with a subtotal of 20.
        pl.btnToday.PerformClick()
        Assert.Equal(1, pl.GridView1.RowCount)
        Assert.Equal(20D, CDec(pl.GridView1.GetRowCellValue(0, pl.GridView1.Columns("SubTotal"))))
        ' Closing opens the same form type under a different title with the profit column hidden.
        ' Open returns this newer instance because it takes the last child.
        Dim closing = Open(Of ProfitLoseReport)(Sub(m) m.btnClosing.PerformClick())
        Assert.Equal("SALES CLOSING", closing.Text)
        Assert.False(closing.GridColumn_Profit.Visible)

        Dim sm = Open(Of DetailSummary)(Sub(m) m.btnSummary.PerformClick())
        ' Show with no dates chosen is refused. With a range from today to tomorrow, the pivot's
        ' source table then holds the day's 20.
        sm.btnSHow.PerformClick()
        Assert.Contains("Please Select Date Range", Harness.Messages)
        sm.cboDate.DateTime = Now.Date
        sm.cboDateTo.DateTime = Now.Date.AddDays(1)
        sm.btnSHow.PerformClick()
        Assert.Equal(20D, CDec(CType(sm.PivotGridControl1.DataSource, DataTable).Rows(0)("SubTotal")))
        Dim xls = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xls")
        ' Armed before Export so that the save dialog gets the .xls path. The file is then read
        ' back as text and must contain 20.
        AcceptFileDialog(xls)
        sm.btnExport.PerformClick()
        Assert.Contains("20", IO.File.ReadAllText(xls))

        Dim pf = Open(Of Perfomance)(Sub(m) m.btnPerfomance.PerformClick())
        ' A range of about 8 months exceeds the 6-month limit and is refused. From yesterday to
        ' now, the chart's first point holds 20, with the current month number as its argument.
        pf.cboDateFrom.DateTime = Now.AddMonths(-8)
        pf.cboDateTo.DateTime = Now
        pf.btnShow.PerformClick()
        Assert.Contains("Maximum Date Range is 6 Months", Harness.Messages)
        pf.cboDateFrom.DateTime = Now.AddDays(-1)
        pf.btnShow.PerformClick()
        Dim perf = CType(pf.ChartControl1.DataSource, DataTable)
        Assert.Equal(20D, CDec(perf.Rows(0)("Value")))
        Assert.Equal(Now.Month, CInt(perf.Rows(0)("Argument")))
        ' On a second Show with other dates, the check reads the single DataGridView inside the
        ' chart control, whose first Sales value must still be 20.
        pf.cboDateFrom.DateTime = Now.AddDays(-2)
        pf.btnShow.PerformClick() ' again, other dates
        Assert.Equal(20D, CDec(CType(pf.ChartControl1.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable).Rows(0)("Sales")))

        Dim sp = Open(Of SalesPersonPeformance)(Sub(m) m.btnSalesPersonPerformance.PerformClick())
        sp.cboDateFrom.DateTime = Now.AddDays(-1)
        sp.cboDateTo.DateTime = Now
        ' Sales person 1 is chosen, and the earlier bill is expected under that person.
        sp.cboSalesPerson.EditValue = 1
        sp.btnShow.PerformClick()
        Assert.Equal(20D, CDec(CType(sp.ChartControl1.DataSource, DataTable).Rows(0)("Value")))
        sp.cboDateFrom.DateTime = Now.AddDays(-2)
        sp.btnShow.PerformClick() ' again, other dates
        ' As with Performance, the repeated Show is checked through the DataGridView inside the
        ' chart, here through its Series 1 column.
        Assert.Equal(20D, CDec(CType(sp.ChartControl1.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable).Rows(0)("Series 1")))
    End Sub

    <Fact>
    Public Sub CommisionRulesAreSetAndSalesCommisionIsCalculated()
        Harness.Start()
        AddBarcodeItems("A001")
        Sell("A001", "10") ' 100.00 by ADMIN
        Dim cm = Open(Of CommisionManager)(Sub(m) m.btnCommisionManager.PerformClick())
        ' A commission rule (amount 50, rate 5) and a push money rule (single sale 80, push money
        ' 3) are added for sales person 1, and each is stored as its own row.
        cm.lstSalesPerson.SelectedValue = 1
        cm.txtAmount.Text = "50"
        cm.txtCommisionRate.Text = "5"
        cm.btnAddToListCommision.PerformClick()
        cm.txtSingleSaleAmount.Text = "80"
        cm.txtPushMoney.Text = "3"
        cm.btnAddToListPushMoney.PerformClick()
        Assert.Equal(2, cm.GridView1.RowCount)
        Assert.Equal(2, CInt(Harness.Scalar("SELECT COUNT(*) FROM CommisionManager WHERE SalesPersonID = 1")))

        Dim sc = Open(Of SalesCommision)(Sub(m) m.btnSalesCommision.PerformClick())
        sc.cboDate.DateTime = Now.AddDays(-1)
        sc.cboDateTo.DateTime = Now
        ' From yesterday to now the one bill is listed. Calculate then runs on a worker thread, so
        ' the test waits for its success message.
        sc.btnSHow.PerformClick()
        Assert.Equal(1, sc.GridView1.RowCount)
        sc.btnCalculate.PerformClick()
        Harness.WaitFor(Function() Harness.Messages.Contains("1 Records Data Calculate Successfully"))
        ' DoWork ends by posting the grid's refresh: waited for, so that the worker is done when the test ends.
        Harness.WaitFor(Function() Equals(sc.GridView1.GetRowCellValue(0, sc.GridView1.Columns("Commision")), 5D))
        ' The bill's stored figures are checked: 5% of the 100 sale gives a commission of 5, and
        ' the 100 single sale carries push money of 3.
        Dim row = Harness.Rows("SELECT Commision, PushMoney FROM TTMaster").Rows(0)
        Assert.Equal(5D, CDec(row("Commision")))
        Assert.Equal(3D, CDec(row("PushMoney")))
    End Sub

    <Fact>
    Public Sub SalesCommisionPrintsBeforeAnyDateIsChosen()
        Harness.Start()
        AddBarcodeItems("A001")
        Sell("A001", "1")
        ' Print is pressed without setting either date box; the only requirement is that
        ' CommonPrint opens.
        Dim sc = Open(Of SalesCommision)(Sub(m) m.btnSalesCommision.PerformClick())
        Dim shown As Boolean = False
        Harness.OnDialog(Of CommonPrint)(Sub(p)
                                             shown = True
                                             p.Close()
                                         End Sub)
        sc.btnPrint.PerformClick()
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub GstCodeIsAddedAndDefaultsSavedAndGstFormsAnnounceTheirRelease()
        Harness.Start()
        ' GST Setting opens modally from Main's btnGST, so the whole exchange runs in this
        ' handler. GSTDetail is armed before btnAdd opens it.
        Harness.OnDialog(Of GSTSetting)(Sub(g)
                                            Harness.OnDialog(Of GSTDetail)(Sub(d)
                                                                               d.txtGSTCode.Text = "ZZ"
                                                                               d.txtDesc.Text = "TEST CODE"
                                                                               d.txtRate.Text = "7"
                                                                               d.btnSave.PerformClick()
                                                                           End Sub)
                                            ' Tab 1 is selected before Add. The new code is
                                            ' searched in both grids, since which grid lists it is
                                            ' not assumed; after the dialog closes, its category
                                            ' is expected to be Supply.
                                            g.XtraTabControl1.SelectedTabPageIndex = 1
                                            g.btnAdd.PerformClick()
                                            Assert.Contains("ZZ", GridValues(g.GridView1, "GSTCode").Concat(GridValues(g.GridView2, "GSTCode")))
                                            ' TX becomes the default purchase tax and the new ZZ
                                            ' becomes the default supply tax; btnSave stores them
                                            ' in OptionSetting row 1.
                                            g.cboDefaultPurchaseTax.EditValue = CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'TX'"))
                                            g.cbodefaultSuppllyTax.EditValue = CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'ZZ'"))
                                            g.btnSave.PerformClick()
                                            g.Close()
                                        End Sub)
        ' A new Main is enough here, since GST Setting is modal and not an MDI child.
        Call New Main().btnGST.PerformClick() ' modal
        Assert.Empty(Harness.DialogErrors)
        Assert.Equal("Supply", CStr(Harness.Scalar("SELECT Category FROM GSTSetting WHERE GSTCode = 'ZZ'")))
        Assert.Equal(CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'ZZ'")), CInt(Harness.Scalar("SELECT OS_DefaultSupplyTax FROM OptionSetting WHERE ID = 1")))

        Dim m As New Main
        ' Messages are cleared so that only the two messages from the GST-03 and GAF buttons are
        ' compared.
        Harness.Messages.Clear()
        m.btnGST03.PerformClick()
        m.btnGAF.PerformClick()
        Assert.Equal({"Release On 5/4/2015", "Release On 5/4/2015"}, Harness.Messages)
    End Sub

    ''' <summary>Adds A001 to an RMA screen's list and saves it.</summary>
    Private Shared Sub SaveRma(f As Form)
        ' Controls.Find searches nested containers too, and the first match is taken. Returning
        ' Object lets the calls below bind late, so one helper drives RMA screens of different
        ' types.
        Dim c = Function(name As String) CObj(f.Controls.Find(name, True)(0))
        c("cboCategory").EditValue = 1
        c("cboItem").EditValue = ItemID("A001")
        c("txtUnitPrice").Text = "10"
        c("txtQty").Text = "1"
        c("btnAddToList").PerformClick()
        c("txtReceivedAmount").Text = "0"
        c("btnSave").PerformClick()
        ' Messages are cleared after the check, so the next SaveRma's assertion can only pass on
        ' its own save message.
        Assert.Contains("Save Successfully", Harness.Messages)
        Harness.Messages.Clear()
        f.Close()
    End Sub

    <Fact>
    Public Sub RmaRepairReturnReplaceAndPurchaseReturnAreSavedAndListed()
        Harness.Start()
        AddBarcodeItems("A001")
        ' Repair, return and replace are each saved once with one A001, then listed together in
        ' RMA Stock.
        SaveRma(Open(Of RMARepair)(Sub(m) m.btnAddRepair.PerformClick()))
        SaveRma(Open(Of RMAReturn)(Sub(m) m.btnReturn.PerformClick()))
        SaveRma(Open(Of RMAReplace)(Sub(m) m.btnReplace.PerformClick()))
        Dim stock = Open(Of RMAStock)(Sub(m) m.btnRMAList.PerformClick())
        Assert.Equal({"REPAIR", "REPLACE", "RETURN"}, GridValues(stock.GridView1, "RMACategory").OrderBy(Function(x) x))
        ' The balance is read before Return To Own Stock, so the +1 is measured from whatever the
        ' earlier saves left.
        Dim balance = CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'"))
        stock.GridView1.FocusedRowHandle = GridValues(stock.GridView1, "RMACategory").IndexOf("RETURN")
        stock.btnReturnToOwnStock.PerformClick()
        Assert.Contains("Return To Stock Successfully", Harness.Messages)
        Assert.Equal(balance + 1, CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = 'A001'")))
        stock.GridView1.FocusedRowHandle = GridValues(stock.GridView1, "RMACategory").IndexOf("RETURN")
        stock.btnReturnToOwnStock.PerformClick() ' once only
        Assert.Contains("This RMA Records Already Return To Stock", Harness.Messages)
        stock.GridView1.FocusedRowHandle = GridValues(stock.GridView1, "RMACategory").IndexOf("REPAIR")
        ' Closing the repair case sets its status to 1.
        stock.btnCloseCase.PerformClick()
        Assert.Equal(1, CInt(Harness.Scalar("SELECT Status FROM TTDetailRepair")))
        ' Deleting the replace and return entries cancels them. Cancelled is 1 on each master, so
        ' the sum is 2.
        For Each category In {"REPLACE", "RETURN"}
            Harness.Messages.Clear()
            stock.GridView1.FocusedRowHandle = GridValues(stock.GridView1, "RMACategory").IndexOf(category)
            stock.btnDelete.PerformClick()
            Assert.Contains("Cancel Successfully", Harness.Messages)
        Next
        Assert.Equal(2, CInt(Harness.Scalar("SELECT (SELECT Cancelled FROM TTMasterReplace) + (SELECT Cancelled FROM TTMasterReturn)")))
        stock.Close()

        ' Purchase returns are listed on their own records screen, reached through BarButtonItem1.
        ' Deleting cancels the record, and the grid still shows it with Cancelled set to 1.
        SaveRma(Open(Of RMAPurchaseReturn)(Sub(m) m.btnPurchaseReturn.PerformClick()))
        Dim pr = Open(Of RMAPurchaseReturnRecords)(Sub(m) m.BarButtonItem1.PerformClick())
        Assert.Equal(1, pr.GridView1.RowCount)
        pr.btnDelete.PerformClick()
        Assert.Contains("Cancel Successfully", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("SELECT Cancelled FROM TTMasterPurchaseReturn")))
        Assert.Equal({"1"}, GridValues(pr.GridView1, "Cancelled"))
        pr.Close()
    End Sub

    <Fact>
    Public Sub RmaRepairLinesMovedUpAreSavedWithTheirOwnNames()
        Harness.Start()
        AddBarcodeItems("A001", "A002")
        Dim f = Open(Of RMARepair)(Sub(m) m.btnAddRepair.PerformClick())
        ' Two lines are added, each with its own serial in txtSerialNo. The second line is then
        ' focused and moved up, so the saved order differs from the order of entry.
        f.cboCategory.EditValue = 1
        For Each code In {"A001", "A002"}
            f.cboItem.EditValue = ItemID(code)
            f.txtUnitPrice.Text = "10"
            f.txtSerialNo.Text = "SN-" & code
            f.btnAddToList.PerformClick()
        Next
        f.GridView1.FocusedRowHandle = 1
        f.btnUp.PerformClick()
        f.txtReceivedAmount.Text = "0"
        f.btnSave.PerformClick()
        ' The A002 line must keep its own name, with its serial as ItemDesc, after the move.
        Dim rows = Harness.Rows("SELECT ItemName, ItemDesc FROM TTDetailRepair WHERE ItemCode = 'A002'")
        Assert.Equal({"ITEM A002", "SN-A002"}, {CStr(rows.Rows(0)(0)), CStr(rows.Rows(0)(1))})
        f.Close()
    End Sub

    <Fact>
    Public Sub SerialScannedTwiceBeforeSavingIsReceivedOnce()
        Harness.Start()
        AddBarcodeItems("A001")
        ' SN1 is entered twice before saving. The second Enter is refused against the unsaved
        ' list, so only one TTDetailReceive row is written.
        ReceiveSerials("SN1", "SN1").Close()
        Assert.Contains("Serial No Exist Already", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("SELECT COUNT(*) FROM TTDetailReceive WHERE SerialNo = 'SN1'")))
    End Sub

    <Fact>
    Public Sub RmaLinesMovedUpAreSavedWithTheirOwnNames()
        Harness.Start()
        AddBarcodeItems("A001", "A002")
        ' Both screens are driven by control name through Find, as in SaveRma, because RMAReturn
        ' and RMAReplace are different types.
        For Each f As Form In {Open(Of RMAReturn)(Sub(m) m.btnReturn.PerformClick()), Open(Of RMAReplace)(Sub(m) m.btnReplace.PerformClick())}
            Dim c = Function(name As String) CObj(f.Controls.Find(name, True)(0))
            c("cboCategory").EditValue = 1
            For Each code In {"A001", "A002"}
                c("cboItem").EditValue = ItemID(code)
                c("btnAddToList").PerformClick()
            Next
            ' Row 1 (A002) is moved up before saving. Across both tables, each of the four rows
            ' must keep the name that belongs to its own code.
            c("GridControl1").MainView.FocusedRowHandle = 1
            c("btnUp").PerformClick()
            c("txtReceivedAmount").Text = "0"
            c("btnSave").PerformClick()
            f.Close()
        Next
        Dim saved = Harness.Rows("SELECT ItemCode, ItemName FROM TTDetailReturn UNION ALL SELECT ItemCode, ItemName FROM TTDetailReplace")
        Assert.Equal(4, saved.Rows.Count)
        For Each r As DataRow In saved.Rows
            Assert.Equal("ITEM " & CStr(r("ItemCode")), CStr(r("ItemName")))
        Next
    End Sub

    <Fact>
    Public Sub RmaIsSavedWithPrintAfterSaveOnAndNoReportLayout()
        Harness.Start()
        AddBarcodeItems("A001")
        ' Print-after-save is switched on and no layout is saved, yet both saves must still report
        ' success, which SaveRma asserts.
        Harness.Execute("UPDATE OptionSetting SET OS_PrintAfterSave = 1")
        Try
            SaveRma(Open(Of RMAReturn)(Sub(m) m.btnReturn.PerformClick()))
            SaveRma(Open(Of RMAReplace)(Sub(m) m.btnReplace.PerformClick()))
        Finally
            ' Set back in Finally, even if a save throws, so the in-memory option does not stay on
            ' for later tests.
            moOptionSetting.OS_PrintAfterSave = False
        End Try
    End Sub

    <Fact>
    Public Sub TeacherSubjectAndStudentAreRegisteredAndListed()
        Harness.Start()
        ' The teacher is added with a commission of 10, then edited to 15. ClickOn raises the
        ' grid's Click, which loads the focused teacher into the fields before Edit.
        Dim tl = Open(Of TeacherList)(Sub(m) m.btnTeacher.PerformClick())
        tl.btnAdd.PerformClick()
        tl.cboCategory.Text = "TUITION"
        tl.txtName.Text = "MS LEE"
        tl.txtCommision.Text = "10"
        tl.btnSave.PerformClick()
        Assert.Equal({"MS LEE"}, GridValues(tl.GridView1, "TName"))
        ClickOn(tl.GridView1)
        Assert.Equal("MS LEE", tl.txtName.Text)
        tl.btnEdit.PerformClick()
        tl.txtCommision.Text = "15"
        tl.btnSave.PerformClick()
        Assert.Equal(15D, CDec(Harness.Scalar("SELECT Commision FROM Teacher WHERE TName = 'MS LEE'")))
        tl.Close()

        Dim sl = Open(Of SubjectList)(Sub(m) m.btnSubject.PerformClick())
        sl.btnAdd.PerformClick()
        sl.cboCategory.Text = "TUITION"
        sl.txtSubjectName.Text = "MATHS"
        sl.txtGrade.Text = "F1"
        sl.txtCourseCount.Text = "1"
        sl.txtFeePerCourse.Text = "0"
        sl.txtFeePerMonth.Text = "80"
        sl.btnSave.PerformClick()
        Assert.Equal({"MATHS"}, GridValues(sl.GridView1, "SubjectName"))
        sl.Close()

        ' The student is inserted directly with category 4 and picked on the register screen by
        ' ID.
        Harness.Execute("INSERT INTO Customer (Category, Name, MobileNo, Address1, Address2, Address3, Address4) VALUES (4, 'DAVID', '0199', '', '', '', '')")
        Dim sr = Open(Of StudentRegister)(Sub(m) m.btnStudentRegister.PerformClick())
        sr.cboStudentName.EditValue = CInt(Harness.Scalar("SELECT ID FROM Customer WHERE Name = 'DAVID'"))
        sr.cboCategory.Text = "TUITION"
        sr.cboSubjectName.Text = "MATHS"
        sr.cboGrade.Text = "F1"
        sr.cboTeacher.EditValue = CInt(Harness.Scalar("SELECT ID FROM Teacher WHERE TName = 'MS LEE'"))
        sr.txtFeePerMonth.Text = "80"
        sr.cboPaymentDay.Text = "5"
        ' The subject line is added with payment day 5 before the fees are filled. The register
        ' number is read before Save because the saved rows are looked up by it.
        sr.btnAddToList.PerformClick()
        sr.txtRegFee.Text = "50"
        sr.txtDeposit.Text = "0"
        sr.txtOtherFee.Text = "0"
        Dim reg = sr.txtRegNo.Text
        sr.btnSave.PerformClick()
        Assert.Contains("Successfully Register", Harness.Messages)
        sr.Close()
        Dim saved = "SELECT PaymentDay, DateFrom FROM TTDetailRegister WHERE RegCode = '" & reg & "'"
        Assert.Equal(5, CInt(Harness.Scalar(saved)))

        Dim rr = Open(Of StudentRegisterRecords)(Sub(m) m.btnRegisterRecords.PerformClick())
        rr.GridView1.FocusedRowHandle = GridValues(rr.GridView1, "MasterCode").IndexOf(reg)
        ' Editing from the records opens StudentRegister as a new MDI child showing the saved
        ' subject. Changing only the fee and saving must keep payment day 5 and today's start
        ' date.
        rr.btnEdit.PerformClick()
        Dim edit = SYVARO.My.MyProject.Forms.Main.MdiChildren.OfType(Of StudentRegister)().Last()
        Assert.Equal({"MATHS"}, GridValues(edit.GridView1, "SubjectName"))
        edit.txtRegFee.Text = "60"
        Harness.Messages.Clear()
        edit.btnSave.PerformClick()
        Assert.Contains("Successfully Register", Harness.Messages)
        Assert.Equal(60D, CDec(Harness.Scalar("SELECT RegisterFee FROM TTMasterRegister WHERE MasterCode = '" & reg & "'")))
        Dim row = Harness.Rows(saved).Rows(0)
        Assert.Equal(5, CInt(row("PaymentDay")))
        Assert.Equal(Now.Date, CDate(row("DateFrom")).Date)
        ' Cancel on the records screen sets the register's Status to 0.
        rr.btnCancel.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("SELECT Status FROM TTMasterRegister WHERE MasterCode = '" & reg & "'")))
        rr.Close()
    End Sub

    <Fact>
    Public Sub StudentRegisterKeepsTheToDateAndMonthCountThroughAnEdit()
        Harness.Start()
        Harness.Execute("INSERT INTO Teacher (TCategory, TName, Commision) VALUES ('TUITION', 'MS LEE', 10)")
        Harness.Execute("INSERT INTO Subject (Category, SubjectName, Grade, FeePerMonth) VALUES ('TUITION', 'MATHS', 'F1', 80)")
        Harness.Execute("INSERT INTO Customer (Category, Name, MobileNo, Address1, Address2, Address3, Address4) VALUES (4, 'DAVID', '0199', '', '', '', '')")
        Dim sr = Open(Of StudentRegister)(Sub(m) m.btnStudentRegister.PerformClick())
        sr.cboStudentName.EditValue = CInt(Harness.Scalar("SELECT ID FROM Customer WHERE Name = 'DAVID'"))
        sr.cboCategory.Text = "TUITION"
        sr.cboSubjectName.Text = "MATHS"
        sr.cboGrade.Text = "F1"
        sr.cboTeacher.EditValue = CInt(Harness.Scalar("SELECT ID FROM Teacher WHERE TName = 'MS LEE'"))
        ' Add is pressed with only a Date To set (day 31 of month 4) and is refused.
        sr.cboDateToYear.Text = "2025" : sr.cboDateToMonth.Text = "4" : sr.cboDateToDay.Text = "31"
        sr.btnAddToList.PerformClick()
        Assert.Contains("Please Select Date To", Harness.Messages)
        ' From the 15th of month 1 to the 15th of month 7 counts 6 months, which is shown before
        ' the line is added.
        sr.cboDateFromYear.Text = "2025" : sr.cboDateFromMonth.Text = "1" : sr.cboDateFromDay.Text = "15"
        sr.cboDateToYear.Text = "2025" : sr.cboDateToMonth.Text = "7" : sr.cboDateToDay.Text = "15"
        Assert.Equal("6", sr.txtMonthCount.Text)
        sr.btnAddToList.PerformClick()
        sr.txtRegFee.Text = "0" : sr.txtDeposit.Text = "0" : sr.txtOtherFee.Text = "0"
        sr.btnSave.PerformClick()
        Dim reg = sr.txtRegNo.Text
        sr.Close()
        Dim saved = "SELECT DateTo, MonthCount FROM TTDetailRegister WHERE RegCode = '" & reg & "'"
        Dim rr = Open(Of StudentRegisterRecords)(Sub(m) m.btnRegisterRecords.PerformClick())
        rr.GridView1.FocusedRowHandle = GridValues(rr.GridView1, "MasterCode").IndexOf(reg)
        rr.btnEdit.PerformClick()
        ' The edit is saved unchanged, and DateTo and MonthCount must come back exactly as
        ' entered.
        SYVARO.My.MyProject.Forms.Main.MdiChildren.OfType(Of StudentRegister)().Last().btnSave.PerformClick()
        rr.Close()
        Dim row = Harness.Rows(saved).Rows(0)
        Assert.Equal(New Date(2025, 7, 15), CDate(row("DateTo")))
        Assert.Equal(6.0, CDbl(row("MonthCount")))
    End Sub

    <Fact>
    Public Sub EditAfterAddingASubjectLeavesTheSubjectShownBeforeAlone()
        Harness.Start()
        Dim sl = Open(Of SubjectList)(Sub(m) m.btnSubject.PerformClick())
        For Each name In {"MATHS", "SCIENCE"}
            sl.btnAdd.PerformClick()
            sl.cboCategory.Text = "TUITION"
            sl.txtSubjectName.Text = name
            sl.txtCourseCount.Text = "1"
            sl.txtFeePerCourse.Text = "0"
            sl.txtFeePerMonth.Text = "80"
            sl.btnSave.PerformClick()
            If name = "MATHS" Then ClickOn(sl.GridView1) ' shows MATHS; SCIENCE is added after it
        Next
        ' Edit and Save with MATHS still shown must update it in place, leaving a single MATHS
        ' row.
        sl.btnEdit.PerformClick()
        sl.btnSave.PerformClick()
        sl.Close()
        Assert.Equal(1, CInt(Harness.Scalar("SELECT COUNT(*) FROM Subject WHERE SubjectName = 'MATHS'")))
    End Sub

    <Fact>
    Public Sub PayrollMonthIsSavedAndReadBack()
        Harness.Start()
        Dim ss = Open(Of StaffSalary)(Sub(m) m.btnPayroll.PerformClick())
        ss.GridView1.FocusedRowHandle = GridValues(ss.GridView1, "UserName").IndexOf("ADMIN")
        ' Clicking the ADMIN row creates the twelve monthly salary rows for the current year.
        ClickOn(ss.GridView1)
        Assert.Equal(12, CInt(Harness.Scalar("SELECT COUNT(*) FROM StaffSalary WHERE Year = " & Now.Year)))
        ss.lstMonth.SelectedValue = 3
        ' Month 3 is loaded by raising the list's Click. OT amount: 10 hours × 12.5 = 125. Gross:
        ' 2000 + 125 + 50 = 2175. Net: 2175 − 220 KWSP = 1955.
        ClickOn(ss.lstMonth)
        ss.txtBasicSalary.Text = "2000"
        ss.txtOTHour.Text = "10"
        ss.txtOTPaidRate.Text = "12.5"
        ss.txtKWSP.Text = "220"
        ss.txtAmtWeekdayOT.Text = "50"
        Assert.Equal("125", ss.txtOTAmount.Text)
        ss.btnSave.PerformClick()
        Dim row = Harness.Rows("SELECT GrossIncome, NetIncome FROM StaffSalary WHERE Month = 3").Rows(0)
        Assert.Equal(2175D, CDec(row("GrossIncome")))
        Assert.Equal(1955D, CDec(row("NetIncome")))
        ss.lstMonth.SelectedValue = 4
        ClickOn(ss.lstMonth)
        ' Copying month 3 into month 4 and saving gives month 4 the same net of 1955.
        ss.btnCopyFromLastMonth.PerformClick()
        ss.btnSave.PerformClick()
        Assert.Equal(1955D, CDec(Harness.Scalar("SELECT NetIncome FROM StaffSalary WHERE Month = 4")))
        ' With no month selected, both Copy and Save are refused with Please Select Month, so that
        ' message appears exactly twice.
        ss.lstMonth.SelectedIndex = -1
        ss.btnCopyFromLastMonth.PerformClick()
        ss.btnSave.PerformClick()
        Assert.Equal(2, Harness.Messages.FindAll(Function(m) m = "Please Select Month").Count)
        ss.Close()
    End Sub

    <Fact>
    Public Sub PayrollYearChangedWithoutAGridClickIsLoadedAndSaved()
        Harness.Start()
        Dim ss = Open(Of StaffSalary)(Sub(m) m.btnPayroll.PerformClick())
        ss.GridView1.FocusedRowHandle = GridValues(ss.GridView1, "UserName").IndexOf("ADMIN")
        ClickOn(ss.GridView1)
        ' The year is changed without clicking the grid again, yet the employee must still be
        ' loaded. The save goes to the year shown at save time (two years ahead), not the year the
        ' month was loaded under.
        ss.cboYear.Text = Now.Year + 1
        ss.lstMonth.SelectedValue = 3
        ClickOn(ss.lstMonth)
        Assert.Equal("ADMIN", ss.txtEmployee.Text)
        ss.txtBasicSalary.Text = "100"
        ss.cboYear.Text = Now.Year + 2
        ss.btnSave.PerformClick()
        Assert.Equal(100D, CDec(Harness.Scalar("SELECT NetIncome FROM StaffSalary WHERE Month = 3 AND Year = " & Now.Year + 2)))
        ss.Close()
    End Sub

    <Fact>
    Public Sub PayrollSaveWithABlankOTAmountAsksForANumber()
        Harness.Start()
        Dim ss = Open(Of StaffSalary)(Sub(m) m.btnPayroll.PerformClick())
        ss.GridView1.FocusedRowHandle = GridValues(ss.GridView1, "UserName").IndexOf("ADMIN")
        ClickOn(ss.GridView1)
        ss.lstMonth.SelectedValue = 3
        ClickOn(ss.lstMonth)
        ' A blank weekend OT amount is refused on save with a request for a number.
        ss.txtAmtWeekendOT.Text = ""
        ss.btnSave.PerformClick()
        Assert.Contains("Please Fill In Numeric", Harness.Messages)
        ss.Close()
    End Sub

    <Fact>
    Public Sub ThirdPartySettingsAreSavedAndShownAgain()
        Harness.Start()
        ' Settings are saved in one modal opening of Evernote and read back in a second. Each
        ' opening comes from a new Main, since Evernote is modal.
        Harness.OnDialog(Of Evernote)(Sub(f)
                                          f.txtLoginID_iSMS.Text = "sms-user"
                                          f.txtOther01_SenderID.Text = "SHOP"
                                          f.chkiSMS.Checked = True
                                          f.btnSave.PerformClick()
                                      End Sub)
        Call New Main().btnEvernote.PerformClick() ' modal
        Dim shown As String = Nothing
        Harness.OnDialog(Of Evernote)(Sub(f)
                                          shown = f.txtLoginID_iSMS.Text & "|" & f.txtOther01_SenderID.Text & "|" & f.chkiSMS.Checked
                                          f.Close()
                                      End Sub)
        Call New Main().btnEvernote.PerformClick() ' modal
        Assert.Equal("sms-user|SHOP|True", shown)
    End Sub

    <Fact>
    Public Sub QrCodeIsGeneratedAndSavedAndDecodesToItsText()
        Harness.Start()
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        ' The empty content is refused inside the handler. The file dialog is armed before btnSave
        ' so that the PNG goes to the temp path.
        Harness.OnDialog(Of QRCodeGenerator)(Sub(f)
                                                 f.txtContent.Text = ""
                                                 f.btngenerate.PerformClick() ' empty: refused
                                                 f.txtContent.Text = "HELLO 123"
                                                 f.btngenerate.PerformClick()
                                                 AcceptFileDialog(png)
                                                 f.btnSave.PerformClick()
                                                 f.Close()
                                             End Sub)
        Call New Main().btnQrCodeGen.PerformClick() ' modal
        Assert.Contains("Please Fill In Content", Harness.Messages)
        ' The saved image is decoded with the zbarimg command-line tool: -q silences its status
        ' output and --raw prints only the decoded text, which must match the content typed.
        Dim zbar As New ProcessStartInfo("zbarimg", "-q --raw """ & png & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim p = Process.Start(zbar)
        Dim text = p.StandardOutput.ReadToEnd().Trim()
        ' Output is read to the end before waiting, so a full output pipe cannot stall the tool.
        p.WaitForExit()
        Assert.Equal("HELLO 123", text)
    End Sub
End Class
