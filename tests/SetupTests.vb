''' <summary>
''' Set-up screens that Main opens: users, branches, options, theme, reset, the default sales
''' panel, the MemberDB imports, the category lists, ladder prices, shortage, the two refreshes
''' and the member check.
''' </summary>
Friend Module SetupFixtures
    ''' <summary>The last open form of type T (an MDI child that Main opened).</summary>
    Function SetupChild(Of T As Form)() As T
        ' Last() takes the most recently opened form of type T, so a test that opens the same
        ' screen twice reads the newer instance. If no such form is open, Last throws, and the
        ' test fails at that point.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Runs the steps on the modal form T that the click opens; fails on their errors.</summary>
    Sub SetupModal(Of T As Form)(click As Action, steps As Action(Of T))
        ' The steps are registered before the click because the click opens T as a modal dialog
        ' and does not return until it closes, so the steps must already be waiting.
        Harness.OnDialog(Of T)(steps)
        click()
        ' Only the first recorded dialog error is rethrown, wrapped with the form's type name in
        ' front, such as "Branch: …", and the original kept as the inner exception. With no errors
        ' the test goes on to its asserts.
        If Harness.DialogErrors.Count > 0 Then Throw New Exception(GetType(T).Name & ": " & Harness.DialogErrors(0).Message, Harness.DialogErrors(0))
    End Sub

    ''' <summary>A fresh database; the messages of its making are dropped.</summary>
    Sub SetupStart()
        Harness.Start()
        ' Tests that compare Harness.Messages.ToArray() to an exact array depend on this clear, so
        ' they see only the messages their own clicks raise.
        Harness.Messages.Clear()
    End Sub

    ''' <summary>Main shown as at a start (signed in as ADMIN), for the items that open MDI
    ''' children and for its Sales button.</summary>
    Function SetupMain() As Main
        ' The Login handler is registered before Main is created and shown, so a Login form opened
        ' during that start is filled in with ADMIN / ADMIN.
        Harness.OnDialog(Of Login)(Sub(l) Harness.SignInOn(l, "ADMIN", "ADMIN"))
        Dim m As New Main
        m.Show()
        ' Messages raised while Main starts are dropped, so the asserts count only what the test's
        ' clicks produce.
        Harness.Messages.Clear()
        Return m
    End Function

    Function SetupCount(sql As String) As Integer
        ' Used both for COUNT(*) queries and for reading a single integer column such as an ID or
        ' Discount; the scalar is converted with CInt.
        Return CInt(Harness.Scalar(sql))
    End Function

    Sub SetupItem(code As String, Optional balance As Integer = 0, Optional reorder As Integer = 0)
        ' Every item lands in category 2 with cost 0 and price 10, and its name is "ITEM " plus
        ' the code, which later asserts read back (e.g. "ITEM S1"). Balance and reorder level
        ' default to 0, which the shortage test uses for NOLEVEL.
        Harness.Execute("INSERT INTO Items (Category, ItemCode, ItemName, UnitCost, UnitPrice, BalanceQty, ReOrderLevel, Remarks, ItemBrand) VALUES (2, '" & code & "', 'ITEM " & code & "', 0, 10, " & balance & ", " & reorder & ", '', '')")
    End Sub

    Function SetupItemID(code As String) As Integer
        ' Reads the ID through SetupCount, so it expects exactly one item with that code in the
        ' test's data.
        Return SetupCount("SELECT ID FROM Items WHERE ItemCode = '" & code & "'")
    End Function
End Module

''' <summary>
''' The xUnit "db" collection keeps these tests from running in parallel with the other tests in
''' that collection, which share the same database.
''' </summary>
<Collection("db")>
Public Class SetupTests
    <Fact>
    Public Sub UserIsAddedAndListedAndAnEmptyLoginIsRefused()
        SetupStart()
        Dim m = SetupMain()
        m.btnUser.PerformClick()
        Dim list = SetupChild(Of UserList)()
        ' Starts at -1, so the later assert of 1 proves the count was actually taken inside the
        ' dialog, between the two saves.
        Dim afterRefused As Integer = -1
        SetupModal(Of UserDetail)(Sub() list.btnAdd.PerformClick(),
                               Sub(d)
                                   d.txtName.Text = "ALICE TAN"
                                   d.txtPassword.Text = "pw"
                                   ' This first save has no login ID and no level. A count of 1
                                   ' afterwards (only the seeded ADMIN) shows it was refused.
                                   d.btnSave.PerformClick()
                                   afterRefused = SetupCount("SELECT COUNT(*) FROM Users")
                                   d.txtLoginID.Text = "ALICE"
                                   d.cboUserLevel.Text = "FIRST LEVEL STAFF"
                                   d.btnSave.PerformClick()
                               End Sub)
        Assert.Equal(1, afterRefused)
        Assert.Contains("Save Successfully", Harness.Messages)
        Assert.Equal("FIRST LEVEL STAFF", Harness.Scalar("SELECT UserLevel FROM Users WHERE UserLoginID = 'ALICE' AND UserLoginPassword = 'pw'"))
        ' Two rows are expected: the seeded ADMIN at handle 0 and the new ALICE TAN at handle 1.
        Assert.Equal(2, list.GridView1.RowCount)
        Assert.Equal("ALICE TAN", list.GridView1.GetRowCellValue(1, list.GridView1.Columns("UserName")))
        ' The seeded ADMIN has no photo: clicking its row leaves the box empty.
        list.GridView1.FocusedRowHandle = 0
        ' ClickOn fires the grid's click so the picture box is reloaded for the focused row.
        ' Setting FocusedRowHandle alone is not what the test relies on.
        ClickOn(list.GridView1)
        Assert.Null(list.PictureEdit1.Image)
        list.GridView1.FocusedRowHandle = 1
        ClickOn(list.GridView1)
        ' The new user was saved without a photo being picked, yet its row is expected to show an
        ' image, unlike ADMIN's.
        Assert.NotNull(list.PictureEdit1.Image)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub BranchIsAddedThenEdited()
        SetupStart()
        ' Main is created but not shown, and no Login handler is set. That is enough for the
        ' Branch button, which opens a modal form.
        Dim m As New Main
        SetupModal(Of Branch)(Sub() m.btnBranch.PerformClick(),
                           Sub(b)
                               b.btnAdd.PerformClick()
                               b.txtBranchName.Text = "KL"
                               ' The first save has a name but no location, which yields "Please
                               ' Fill In Location" and writes nothing.
                               b.btnSave.PerformClick()
                               b.txtLocation.Text = "KUALA LUMPUR"
                               b.btnSave.PerformClick()
                               ' Row 1 is the new KL branch. The seeded HQ branch (ID 1, checked
                               ' below) sits at row 0.
                               b.GridView1.FocusedRowHandle = 1
                               b.btnEdit.PerformClick()
                               b.txtBranchName.Text = "KL CENTRAL"
                               b.btnSave.PerformClick()
                               b.Close()
                           End Sub)
        ' Exactly three messages, in order: the refused save, the add, and the edit. The edit
        ' updates KL in place, so the branch count stays at 2.
        Assert.Equal({"Please Fill In Location", "Save Successfully", "Save Successfully"}, Harness.Messages.ToArray())
        Assert.Equal("KUALA LUMPUR", Harness.Scalar("SELECT Location FROM Branch WHERE BranchName = 'KL CENTRAL'"))
        Assert.Equal(2, SetupCount("SELECT COUNT(*) FROM Branch"))
        Assert.Equal("HQ", Harness.Scalar("SELECT BranchName FROM Branch WHERE ID = 1"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub OptionSettingIsSavedAndReadBack()
        SetupStart()
        ' Both settings are captured here and restored in Finally. Save() persists them, so
        ' without the restore a test run would change the settings of the next one.
        Dim gartaNia = SYVARO.My.MySettings.Default.moGartaNia
        Dim width = SYVARO.My.MySettings.Default.ItemWidth
        Try
            Dim m As New Main
            SetupModal(Of OptionSetting)(Sub() m.btnOptionSetting.PerformClick(),
                                      Sub(o)
                                          o.txtTax.Text = "6"
                                          o.txtGST.Text = "6"
                                          o.cboDay.Text = "15"
                                          o.chkHideItemBalance.Checked = True
                                          ' Flipping the current value guarantees a real change,
                                          ' whichever value the machine started with.
                                          o.chkGartaNia.Checked = Not gartaNia
                                          o.txtItemWidth.Text = "120"
                                          o.btnSave.PerformClick()
                                      End Sub)
            Assert.Contains("Save Successfully", Harness.Messages)
            ' moOptionSetting is read right after the save and is expected to carry the 6 typed
            ' into txtTax.
            Assert.Equal(6D, CDec(moOptionSetting.OS_Tax))
            Assert.Equal("15", moOptionSetting.OS_DefaultPaymentDate)
            Assert.True(CBool(moOptionSetting.OS_HideZeroBalanceItem))
            Assert.Equal(Not gartaNia, SYVARO.My.MySettings.Default.moGartaNia)
            Assert.Equal(120, SYVARO.My.MySettings.Default.ItemWidth)
            ' The screen shows the saved values when it opens again.
            SetupModal(Of OptionSetting)(Sub() m.btnOptionSetting.PerformClick(),
                                      Sub(o)
                                          Assert.Equal("15", o.cboDay.Text)
                                          Assert.True(o.chkHideItemBalance.Checked)
                                          ' An empty width on reopening gives "Please Key IN Item
                                          ' Width". The values saved earlier stay as they were
                                          ' asserted.
                                          o.txtItemWidth.Text = ""
                                          o.btnSave.PerformClick()
                                          o.Close()
                                      End Sub)
            Assert.Contains("Please Key IN Item Width", Harness.Messages)
            m.Dispose()
        Finally
            SYVARO.My.MySettings.Default.moGartaNia = gartaNia
            SYVARO.My.MySettings.Default.ItemWidth = width
            SYVARO.My.MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ThemeIsSavedAndAppliedAtTheNextStart()
        SetupStart()
        ' The old theme is restored and saved in Finally, for the same reason as the option
        ' settings above.
        Dim old = SYVARO.My.MySettings.Default.Theme
        Try
            Dim m As New Main
            SetupModal(Of Theme)(Sub() m.btnTheme.PerformClick(),
                              Sub(t)
                                  t.cboTheme.SelectedItem = "Caramel"
                                  t.btnSave.PerformClick()
                              End Sub)
            Assert.Equal("Caramel", SYVARO.My.MySettings.Default.Theme)
            m.Dispose()
            ' The second Main is checked straight after New, without Show, so the saved theme must
            ' already be applied while Main is being constructed.
            Dim again As New Main
            Assert.Equal("Caramel", again.DefaultLookAndFeel1.LookAndFeel.SkinName)
            again.Dispose()
        Finally
            SYVARO.My.MySettings.Default.Theme = old
            SYVARO.My.MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ResetDatabaseNeedsItsPasswordAndClearsTheTransactions()
        SetupStart()
        ' The seeding gives the reset something to clear: a customer with Point 50 and Credit 20,
        ' one transaction master, and a cash bill counter set to 7.
        Harness.Execute("INSERT INTO Customer (Name, Address1, Address2, Address3, Address4) VALUES ('BOB', '', '', '', '')")
        Harness.Execute("UPDATE Customer SET Point = 50, Credit = 20 WHERE ID = 1")
        Harness.Execute("INSERT INTO TTMaster (Category, MasterCode, TTDate) VALUES ('CASH BILL', 'CB0001', GETDATE())")
        Harness.Execute("UPDATE Code SET MasterCode_CashBill = 7 WHERE ID = 1")
        SetupItem("R1")
        Dim m As New Main
        SetupModal(Of ResetDatabase)(Sub() m.btnResetDatatabse.PerformClick(),
                                  Sub(r)
                                      ' The wrong password gives "Wrong Password" and changes
                                      ' nothing. Only the second click, with the right password,
                                      ' resets.
                                      r.txtPassword.Text = "WRONG"
                                      r.btnReset.PerformClick()
                                      r.txtPassword.Text = "reset123"
                                      ' Even with the delete-customer box ticked, BOB is expected
                                      ' to remain (count 1), with Point back to 0. TTMaster is
                                      ' emptied and the counter goes to 0.
                                      r.chkDeleteAllCustomer.Checked = True
                                      r.btnReset.PerformClick()
                                      r.Close()
                                  End Sub)
        Assert.Equal({"Wrong Password", "Reset Successfully"}, Harness.Messages.ToArray())
        Assert.Equal(0, SetupCount("SELECT COUNT(*) FROM TTMaster"))
        Assert.Equal(0, SetupCount("SELECT MasterCode_CashBill FROM Code WHERE ID = 1"))
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM Customer"))
        Assert.Equal(0, SetupCount("SELECT Point FROM Customer WHERE ID = 1"))
        ' Items stay unless their box is ticked.
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM Items"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub SalesButtonAsksTheDefaultPanelThenOpensIt()
        SetupStart()
        Dim old = SYVARO.My.MySettings.Default.DefaultSalesPanel
        Try
            ' An empty default panel makes the Sales button first open the DefaultSalesPanel
            ' dialog to ask for one.
            SYVARO.My.MySettings.Default.DefaultSalesPanel = ""
            Dim m = SetupMain()
            ' The dialog's first choice, cash bill, is taken.
            SetupModal(Of DefaultSalesPanel)(Sub() m.btnSales.PerformClick(), Sub(d) d.btnSave.PerformClick())
            Assert.Equal("CASH BILL", SYVARO.My.MySettings.Default.DefaultSalesPanel)
            Assert.Equal("ADD", SetupChild(Of CASHBILL)().Action)
            ' The status bar combo changes the panel.
            m.cboDefaultSales.EditValue = "INVOICE"
            Assert.Equal("INVOICE", SYVARO.My.MySettings.Default.DefaultSalesPanel)
            m.btnSales.PerformClick()
            Assert.Equal("ADD", SetupChild(Of INVOICE)().Action)
            m.cboDefaultSales.EditValue = "POS"
            Dim posShown = False
            ' POS opens as a modal form, unlike CASHBILL and INVOICE, which are found as open
            ' children. posShown proves the dialog actually appeared.
            SetupModal(Of POSSALE)(Sub() m.btnSales.PerformClick(), Sub(p)
                                                                     posShown = True
                                                                     p.Close()
                                                                 End Sub)
            Assert.True(posShown)
            m.Dispose()
        Finally
            SYVARO.My.MySettings.Default.DefaultSalesPanel = old
            SYVARO.My.MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ImportsBringMemberDbRowsAcross()
        SetupStart()
        SetupItem("S1")
        Dim id = SetupItemID("S1")
        ' For each import, one row should come across and one should not: SN-002 is sold, GONE has
        ' Active 0, and OLD has Status 0.
        Harness.Execute("INSERT INTO MemberDB.dbo.ItemsSerialNo (ItemID, SerialNo, Sold) VALUES (" & id & ", 'SN-001', 0)")
        Harness.Execute("INSERT INTO MemberDB.dbo.ItemsSerialNo (ItemID, SerialNo, Sold) VALUES (" & id & ", 'SN-002', 1)")
        Harness.Execute("INSERT INTO MemberDB.dbo.People (ID, Name, NameRemark, Address1, Address2, Address3, Address4, Phone, MobilePhone, Email, Fax, Active) VALUES (501, 'MARY', 'VIP', 'A1', 'A2', 'A3', 'A4', '03-1', '012-1', 'm@x', 'F1', 1)")
        Harness.Execute("INSERT INTO MemberDB.dbo.People (ID, Name, Active) VALUES (502, 'GONE', 0)")
        Harness.Execute("INSERT INTO MemberDB.dbo.Users (ID, UserName, Commision, Status) VALUES (601, 'SAM', 5.5, 1)")
        Harness.Execute("INSERT INTO MemberDB.dbo.Users (ID, UserName, Commision, Status) VALUES (602, 'OLD', 1, 0)")
        Dim m As New Main
        m.btnImportSerialNo.PerformClick()
        m.btnImportCustomer.PerformClick()
        m.btnImportSalesPerson.PerformClick()
        ' The serial import creates a single receive named INITIAL-01 holding only the unsold
        ' SN-001. The total of 1 detail row confirms SN-002 was skipped.
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM TTMasterReceive WHERE ReceiveCode = 'INITIAL-01'"))
        Assert.Equal("SN-001", Harness.Scalar("SELECT SerialNo FROM TTDetailReceive WHERE MasterCode = 'INITIAL-01'"))
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM TTDetailReceive"))
        Assert.Equal("ITEM S1", Harness.Scalar("SELECT ItemName FROM TTDetailReceive WHERE SerialNo = 'SN-001'"))
        ' Field mapping as expected here: Name stays Name, NameRemark becomes ContactPerson,
        ' MobilePhone becomes MobileNo, Category is set to 2, and People ID 501 is kept as
        ' Customer ID.
        Assert.Equal("MARY|VIP|012-1|2", String.Join("|", Harness.Rows("SELECT Name, ContactPerson, MobileNo, Category FROM Customer WHERE ID = 501").Rows(0).ItemArray))
        Assert.Equal(0, SetupCount("SELECT COUNT(*) FROM Customer WHERE Name = 'GONE'"))
        ' The sales person keeps its source ID 601 and its commission of 5.5.
        Assert.Equal(5.5D, CDec(Harness.Scalar("SELECT Commision FROM SalesPerson WHERE ID = 601 AND Name = 'SAM'")))
        Assert.Equal(0, SetupCount("SELECT COUNT(*) FROM SalesPerson WHERE Name = 'OLD'"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub PaymentMethodIsAddedAndADuplicateRefused()
        SetupStart()
        Dim m As New Main
        SetupModal(Of Category_PaymentMethod)(Sub() m.btnPaymentMethod.PerformClick(),
                                           Sub(c)
                                               c.btnAdd.PerformClick()
                                               ' CASH is refused on the first save with "The
                                               ' Category Already Exists", so it must already exist
                                               ' in a fresh database. The count of 1 below shows no
                                               ' duplicate was written.
                                               c.txtCategoryName.Text = "CASH"
                                               c.btnSave.PerformClick()
                                               c.txtCategoryName.Text = "E-WALLET"
                                               c.btnSave.PerformClick()
                                               c.Close()
                                           End Sub)
        Assert.Equal({"The Category Already Exists", "Save Successfully"}, Harness.Messages.ToArray())
        ' E-WALLET is stored with Status = 1, the same flag the other category tests query on.
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM Category_PaymentMethod WHERE CategoryName = 'E-WALLET' AND Status = 1"))
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM Category_PaymentMethod WHERE CategoryName = 'CASH'"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub ItemCategoryBrandAndDescAreAdded()
        SetupStart()
        Dim m = SetupMain()
        ' Item Category and Item Desc are modal forms, driven through SetupModal. Item Brand is an
        ' MDI child of the shown Main, so it is driven directly.
        SetupModal(Of Category_Item)(Sub() m.btnItemCategory.PerformClick(),
                                  Sub(c)
                                      c.btnAdd.PerformClick()
                                      c.txtCategoryName.Text = "DRINKS"
                                      ' Ticking this box should set ShowInFnB on the saved row, as
                                      ' the assert further down checks.
                                      c.chkSHowOnFnb.Checked = True
                                      c.btnSave.PerformClick()
                                      c.Close()
                                  End Sub)
        m.btnItemBrand.PerformClick()
        Dim brand = SetupChild(Of ItemBrand)()
        brand.btnAdd.PerformClick()
        ' The brand name is typed into txtBranchName and saved into the BrandName column.
        brand.txtBranchName.Text = "ACME"
        brand.btnSave.PerformClick()
        SetupModal(Of Category_ItemDesc)(Sub() m.btnCategoryItemDesc.PerformClick(),
                                      Sub(c)
                                          c.btnAdd.PerformClick()
                                          c.txtCategoryName.Text = "LARGE"
                                          c.btnSave.PerformClick()
                                          c.Close()
                                      End Sub)
        ' One success message for each of the three screens. Other messages, if any, are not
        ' counted.
        Assert.Equal(3, Harness.Messages.Where(Function(s) s = "Save Successfully").Count())
        Assert.True(CBool(Harness.Scalar("SELECT ShowInFnB FROM Category_Item WHERE CategoryName = 'DRINKS' AND Status = 1")))
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM ItemBrand WHERE BrandName = 'ACME'"))
        ' Only the new brand is listed, so a fresh database has no brands.
        Assert.Equal(1, brand.GridView1.RowCount)
        Assert.Equal(1, SetupCount("SELECT COUNT(*) FROM Categoy_ItemDesc WHERE CategoryName = 'LARGE' AND Status = 1"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub ItemDescEditAfterAddRenamesTheSelectedRow()
        SetupStart()
        Dim m = SetupMain()
        SetupModal(Of Category_ItemDesc)(Sub() m.btnCategoryItemDesc.PerformClick(),
                                      Sub(c)
                                          c.btnAdd.PerformClick()
                                          c.txtCategoryName.Text = "LARGE"
                                          c.btnSave.PerformClick()
                                          ' Clicking the grid loads LARGE into the editor. This is
                                          ' the state that the next Add has to clear before SMALL
                                          ' is typed.
                                          ClickOn(c.GridView1) ' LARGE is loaded
                                          c.btnAdd.PerformClick()
                                          c.txtCategoryName.Text = "SMALL"
                                          c.btnSave.PerformClick()
                                          ' The row is focused only by its handle, with no grid
                                          ' click, yet Edit is expected to rename SMALL rather
                                          ' than the LARGE loaded earlier.
                                          c.GridView1.FocusedRowHandle = 1 ' SMALL, picked with the keyboard
                                          c.btnEdit.PerformClick()
                                          c.txtCategoryName.Text = "MEDIUM"
                                          c.btnSave.PerformClick()
                                          c.Close()
                                      End Sub)
        ' LARGE and MEDIUM remain, sorted by name. SMALL was renamed, and LARGE was left
        ' untouched.
        Assert.Equal({"LARGE", "MEDIUM"}, Harness.Rows("SELECT CategoryName FROM Categoy_ItemDesc WHERE Status = 1 ORDER BY CategoryName").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        m.Dispose()
    End Sub

    <Fact>
    Public Sub LadderPriceIsAddedForAnItem()
        SetupStart()
        SetupItem("L1")
        Dim m = SetupMain()
        m.btnItemLadderPrice.PerformClick()
        Dim f = SetupChild(Of ItemLadderPrice)()
        f.btnNew.PerformClick()
        f.txtQuantity.Text = "10"
        f.txtUnitPrice.Text = "8.50"
        ' Quantity and price are filled but no item is chosen. The save is refused with "Please
        ' Select An Item", and nothing reaches ItemPriceLadder.
        f.btnSave.PerformClick() ' no item chosen: refused
        Assert.Equal({"Please Select An Item"}, Harness.Messages.ToArray())
        Assert.Equal(0, SetupCount("SELECT COUNT(*) FROM ItemPriceLadder"))
        ' The item lookup's EditValue is the item's ID.
        f.cboItem.EditValue = SetupItemID("L1")
        f.btnSave.PerformClick()
        Assert.Contains("Save Successfully", Harness.Messages)
        Assert.Equal(8.5D, CDec(Harness.Scalar("SELECT UnitPrice FROM ItemPriceLadder WHERE Quantity = 10 AND ItemID = " & SetupItemID("L1"))))
        ' The grid shows the item's name for the ladder row, not only its ID.
        Assert.Equal("ITEM L1", f.GridView1.GetRowCellValue(0, f.GridView1.Columns("ItemName")))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub ShortageCaptionCountsAndListsItemsBelowReOrderLevel()
        SetupStart()
        ' LOW (2 on hand, level 5) is below its level. EVEN (5 and 5) is not, and NOLEVEL (0 and
        ' 0) is not either. So only strictly lower balances count, and the caption reads "
        ' Shortage (1)" with its leading space.
        SetupItem("LOW", 2, 5)
        SetupItem("EVEN", 5, 5)
        SetupItem("NOLEVEL", 0, 0)
        Dim m = SetupMain()
        Assert.Equal(" Shortage (1)", m.btnReOrder.Caption)
        m.btnReOrder.PerformClick()
        Dim f = SetupChild(Of ItemList_ReOrder)()
        Assert.Equal(1, f.GridView1.RowCount)
        Assert.Equal("LOW", f.GridView1.GetRowCellValue(0, f.GridView1.Columns("ItemCode")))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub RefreshRebuildsCostBalanceAndProfit()
        SetupStart()
        ' The balance of 99 is deliberately wrong. The refresh must rebuild it as 10 received
        ' minus 3 sold = 7, and take the unit cost of 4 from the receive.
        SetupItem("P1", 99)
        Dim id = SetupItemID("P1")
        Harness.Execute("INSERT INTO SalesPerson (Name, Commision) VALUES ('SAM', 10)")
        Dim sp = SetupCount("SELECT ID FROM SalesPerson WHERE Name = 'SAM'")
        Harness.Execute("INSERT INTO TTMasterReceive (ReceiveCode, TTDate) VALUES ('R0001', GETDATE())")
        Harness.Execute("INSERT INTO TTDetailReceive (MasterCode, ItemID, Qty, UnitCost) VALUES ('R0001', " & id & ", 10, 4)")
        Harness.Execute("INSERT INTO TTMaster (Category, MasterCode, TTDate, SalesPerson) VALUES ('CASH BILL', 'CB0001', GETDATE(), " & sp & ")")
        Harness.Execute("INSERT INTO TTDetail (MasterCode, ItemID, Quantity, SubTotal) VALUES ('CB0001', " & id & ", 3, 30)")
        Dim m As New Main
        SetupModal(Of RefreshUnitCostBalance)(Sub() m.btnRefreshPriceAndBalance.PerformClick(),
                                           Sub(r)
                                               r.btnRun.PerformClick()
                                               ' The run is judged finished when btnRun's caption
                                               ' becomes "Close". The next click then closes the
                                               ' dialog, ending the modal session.
                                               Harness.WaitFor(Function() r.btnRun.Text = "Close")
                                               r.btnRun.PerformClick()
                                           End Sub)
        Assert.Equal("7|4.00", String.Join("|", Harness.Rows("SELECT BalanceQty, UnitCost FROM Items WHERE ID = " & id).Rows(0).ItemArray))
        ' Profit is refreshed after the cost refresh, and the detail row's UnitCost is expected to
        ' read 4.00 as well.
        SetupModal(Of RefreshprofitLose)(Sub() m.btnRefreshProfitLost.PerformClick(),
                                      Sub(r)
                                          r.btnRun.PerformClick()
                                          Harness.WaitFor(Function() r.btnRun.Text = "Close")
                                          r.btnRun.PerformClick()
                                      End Sub)
        ' 30 - 3 x 4 = 18 profit, 10% of it to the bill's sales person.
        Assert.Equal("18.00|1.80|4.00", String.Join("|", Harness.Rows("SELECT Profit, Commision, UnitCost FROM TTDetail").Rows(0).ItemArray))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub CustomerCategoryIsAddedWithItsDiscount()
        SetupStart()
        Dim m As New Main
        SetupModal(Of Category_Customer)(Sub() m.btnCustomerCategory.PerformClick(),
                                      Sub(c)
                                          c.btnAdd.PerformClick()
                                          c.txtCategoryName.Text = "GOLD"
                                          ' "x" is not a number, so this save gives "Please Fill
                                          ' In Discount" and writes nothing.
                                          c.txtDiscount.Text = "x"
                                          c.btnSave.PerformClick()
                                          c.txtDiscount.Text = "10"
                                          c.btnSave.PerformClick()
                                          c.Close()
                                      End Sub)
        Assert.Equal({"Please Fill In Discount", "Save Successfully"}, Harness.Messages.ToArray())
        ' The discount of 10 typed on the second try is stored on the active GOLD row.
        Assert.Equal(10, SetupCount("SELECT Discount FROM Category_Customer WHERE CategoryName = 'GOLD' AND Status = 1"))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub CheckMemberFindsTheCardAndItsBills()
        SetupStart()
        ' The birth date 1990-05-17 should fill the year combo with "1990". Point 12 is shown as
        ' text.
        Harness.Execute("INSERT INTO Customer (Name, MemberCardNo, Address1, Address2, Address3, Address4, DOB, Point, Credit, MobileNo) VALUES ('BOB', 'M100', '1 JALAN', '', '', '', '1990-05-17', 12, 3.5, '0123')")
        Dim cid = SetupCount("SELECT ID FROM Customer WHERE MemberCardNo = 'M100'")
        ' Two bills belong to BOB, and CB0002 is cancelled. lblTotalTransaction is expected to
        ' show "1", so the cancelled bill is not counted.
        Harness.Execute("INSERT INTO TTMaster (Category, MasterCode, TTDate, CustomerID, NetAmount) VALUES ('CASH BILL', 'CB0001', GETDATE(), " & cid & ", 20)")
        Harness.Execute("INSERT INTO TTMaster (Category, MasterCode, TTDate, CustomerID, Cancelled) VALUES ('CASH BILL', 'CB0002', GETDATE(), " & cid & ", 1)")
        Dim m = SetupMain()
        m.btnCheckMember.PerformClick()
        Dim f = SetupChild(Of SearchMember)()
        ' OnKeyDown is protected, so it is invoked by reflection on the search box with an Enter
        ' key event. Control.OnKeyDown raises KeyDown, which runs the search.
        Dim press = Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtMemberCardNoSearch, {New KeyEventArgs(Keys.Enter)})
        f.txtMemberCardNoSearch.Text = "NOPE"
        press()
        ' An unknown card number gives "No Member Found".
        Assert.Contains("No Member Found", Harness.Messages)
        f.txtMemberCardNoSearch.Text = "M100"
        press()
        Assert.Equal("BOB", f.txtName.Text)
        Assert.Equal("12", f.txtPoint.Text)
        Assert.Equal("1990", f.cboDOBYear.Text)
        Assert.Equal("1", f.lblTotalTransaction.Text)
        ' After a successful find, the search box is expected to be emptied, ready for the next
        ' card.
        Assert.Equal("", f.txtMemberCardNoSearch.Text)
        m.Dispose()
    End Sub
End Class
