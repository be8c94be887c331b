''' <summary>
''' Items, customers, suppliers, sales persons and cars, through the screens that Main opens.
''' </summary>
Friend Module PartyFixtures
    ''' <summary>Runs the steps on a dialog after the harness hands it over, so that the message
    ''' boxes they raise are answered too.</summary>
    Sub Later(f As Form, steps As Action)
        ' Posts the steps once more onto the dialog's message queue. The harness's own queued call
        ' then returns first, and the steps run inside the dialog's modal loop, where a message
        ' box they show is closed by the answerer thread.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            Try
                                                steps()
                                            Catch ex As Exception
                                                ' A failing step closes the dialog, so the test goes on to fail instead of hanging.
                                                LaterError = ex
                                                f.Close()
                                            End Try
                                        End Sub))
    End Sub
    ''' <summary>
    ''' Shared by every Later call and holds only the most recent failure. AddItem clears it before
    ''' each click.
    ''' </summary>
    Public LaterError As Exception

    ''' <summary>Adds an item through the item list's Add (ItemDetail), category GENERAL, taxes TX/SR.</summary>
    Sub AddItem(list As ItemList, code As String, price As String, Optional balance As String = "0")
        ' Category and tax combos get their IDs by looking up seeded rows by name or code, not
        ' from fixed numbers.
        Harness.OnDialog(Of ItemDetail)(Sub(d) Later(d, Sub()
                                            d.cboCategory.EditValue = CInt(Harness.Scalar("SELECT ID FROM Category_Item WHERE CategoryName = 'GENERAL'"))
                                            d.txtItemCode.Text = code
                                            d.txtItemName.Text = "ITEM " & code
                                            d.txtUnitCost.Text = "4"
                                            d.txtUnitPrice.Text = price
                                            d.txtPoint.Text = "0"
                                            d.txtLastSellingPrice.Text = price
                                            d.txtBalanceQty.Text = balance
                                            d.txtWarrantyMonth.Text = "0"
                                            d.txtReOrderLevel.Text = "0"
                                            d.cboPurchaseTax.EditValue = CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'TX'"))
                                            d.cboSuppllyTax.EditValue = CInt(Harness.Scalar("SELECT ID FROM GSTSetting WHERE GSTCode = 'SR'"))
                                            d.btnSave.PerformClick()
                                        End Sub))
        ' Cleared before the click, so an error from an earlier AddItem is not reported again.
        LaterError = Nothing
        ' btnAdd opens ItemDetail modally and the click returns only once it closes. By then the
        ' steps have run, and LaterError holds their failure, if any.
        list.btnAdd.PerformClick()
        If LaterError IsNot Nothing Then Throw New Exception("ItemDetail: " & LaterError.Message, LaterError)
    End Sub

    Function ItemID(code As String) As Integer
        ' An unknown code makes Scalar return Nothing, which CInt turns into 0.
        Return CInt(Harness.Scalar("SELECT ID FROM Items WHERE ItemCode = '" & code & "'"))
    End Function

    ''' <summary>
    ''' Reads rows 0 to RowCount − 1 of the view, in its current sort and filter. Results therefore
    ''' follow searches and ordering, and an empty grid gives an empty list.
    ''' </summary>
    Function GridValues(view As DevExpress.XtraGrid.Views.Grid.GridView, field As String) As List(Of String)
        Dim l As New List(Of String)
        For i As Integer = 0 To view.RowCount - 1
            l.Add(CStr(view.GetRowCellValue(i, view.Columns(field))))
        Next
        Return l
    End Function
End Module

<Collection("db")>
Public Class PartyTests
    <Fact>
    Public Sub ItemsAreAddedFoundAndPickedIntoACashBill()
        Harness.Start()
        Dim list As New ItemList
        list.Show()
        ' A001 costs 10.50 and has a balance of 5; A002 uses the default balance of "0".
        AddItem(list, "A001", "10.50", "5")
        AddItem(list, "A002", "20")
        Assert.Equal(2, list.GridView1.RowCount)
        ' Setting the search text alone filters the grid, with no button pressed, down to A002's
        ' row.
        list.txtSearch.Text = "A002"
        Assert.Equal({"ITEM A002"}, GridValues(list.GridView1, "ItemName"))
        list.Close()

        Dim bill As New CASHBILL
        bill.Action = "ADD"
        bill.Show()
        ' Registered before the click, because btnSearchItem opens ItemList modally and blocks
        ' until btnSelect closes it.
        Harness.OnDialog(Of ItemList)(Sub(l) Later(l, Sub()
                                          l.txtSearch.Text = "A001"
                                          l.btnSelect.PerformClick()
                                      End Sub))
        bill.btnSearchItem.PerformClick()
        ' Selecting from the list sets the bill's item combo to that item's ID.
        Assert.Equal(ItemID("A001"), CInt(bill.cboItem.EditValue))
        bill.btnAddToList.PerformClick()
        Assert.Equal(1, bill.GridView1.RowCount)
        ' The price typed as "10.50" comes back as the bill line's unit price, 10.5.
        Assert.Equal(10.5D, CDec(bill.GridView1.GetRowCellValue(0, bill.GridView1.Columns("UnitPrice"))))
        bill.Close()
    End Sub

    <Fact>
    Public Sub MemberIsAddedThenEditedFromTheCustomerList()
        Harness.Start()
        Dim before = CInt(Harness.Scalar("SELECT COUNT(*) FROM Customer"))
        Dim afterRefused As Integer
        Harness.OnDialog(Of CustomerDetail)(Sub(d) Later(d, Sub()
                                                ' The count is taken right after the refused save;
                                                ' it must equal the count before, so nothing was
                                                ' inserted without a name.
                                                d.btnSave.PerformClick() ' no name: refused
                                                afterRefused = CInt(Harness.Scalar("SELECT COUNT(*) FROM Customer"))
                                                d.txtName.Text = "ALICE"
                                                d.txtMobileNo.Text = "0123"
                                                d.btnSave.PerformClick()
                                            End Sub))
        Dim add As New CustomerDetail ' as Main's Add Member
        add.Action = "ADD"
        add.ShowDialog()
        Assert.Equal(before, afterRefused)
        Assert.Equal(before + 1, CInt(Harness.Scalar("SELECT COUNT(*) FROM Customer")))
        Dim tu As New Topup ' credit of 50 and 25.50, as Main's TOPUP
        tu.Show()
        tu.txtMemberCardNo.Text = CStr(Harness.Scalar("SELECT MemberCardNo FROM Customer WHERE Name = 'ALICE'"))
        PressKey(tu.txtMemberCardNo, Keys.Enter)
        ' Two top-ups on the same loaded member add up: 50 + 25.50 = 75.50. This is checked after
        ' the rename, so the edit keeps the credit.
        For Each amount In {"50", "25.50"}
            tu.txtAmount.Text = amount
            tu.btnTopUp.PerformClick()
        Next
        tu.Close()

        Dim list As New CustomerList
        list.Show()
        ' The index in GridValues is the visible row handle, so it can be focused directly.
        Dim row = GridValues(list.GridView1, "Name").IndexOf("ALICE")
        Assert.True(row >= 0)
        list.GridView1.FocusedRowHandle = row
        Dim mobile As String = Nothing
        Harness.OnDialog(Of CustomerDetail)(Sub(d) Later(d, Sub()
                                                mobile = d.txtMobileNo.Text
                                                d.txtName.Text = "ALICE TAN"
                                                d.btnSave.PerformClick()
                                            End Sub))
        list.btnEdit.PerformClick()
        ' The mobile number read from the edit dialog shows that it loaded the saved member.
        Assert.Equal("0123", mobile)
        Assert.Contains("ALICE TAN", GridValues(list.GridView1, "Name"))
        Assert.DoesNotContain("ALICE", GridValues(list.GridView1, "Name"))
        Assert.Equal(75.5D, CDec(Harness.Scalar("SELECT Credit FROM Customer WHERE Name = 'ALICE TAN'")))
        list.Close()
    End Sub

    <Fact>
    Public Sub PrintAddressLabelsAChangedRowWhole()
        Harness.Start()
        ' Inserted straight into the table, without going through CustomerDetail.
        Harness.Execute("INSERT INTO Customer (Name, Address1) VALUES ('ANN', '1 ANN ROAD')")
        SYVARO.My.MySettings.Default.moZenbetor = True ' Print Address shown
        Dim list As New CustomerList
        list.Show()
        ' Set back to False once the list has loaded, so the setting does not stay on for the
        ' tests that follow in this process.
        SYVARO.My.MySettings.Default.moZenbetor = False
        Dim printed As New List(Of String)
        ' Captures each row of the print dataset as "Name/Address1", then closes the print form.
        Harness.OnDialog(Of CommonPrint)(Sub(p)
                                             printed.AddRange(p.ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("Name").ToString() & "/" & r("Address1").ToString()))
                                             p.Close()
                                         End Sub)
        ' The DataRow bound to the grid. Editing it changes the data the label job reads.
        Dim ann = CType(list.GridControl1.DataSource, DataTable).Select("Name = 'ANN'")(0)
        list.btnPrintAddress.PerformClick()
        ' While the labels are made, the form's thread moves ANN: her name, then (a second later) her address.
        ann("Name") = "ANNA"
        ' The one-second gap between the two edits widens the window in which labels made from a
        ' half-changed row would show "ANNA/1 ANN ROAD".
        Threading.Thread.Sleep(1000)
        ann("Address1") = "2 ANNA ROAD"
        ' WaitFor pumps messages, so the print form can open and the handler above can run.
        Harness.WaitFor(Function() printed.Count > 0)
        Assert.DoesNotContain("ANNA/1 ANN ROAD", printed) ' half moved
        list.Close()
    End Sub

    <Fact>
    Public Sub SupplierIsAddedAndListed()
        Harness.Start()
        moPublicValue.CurrBrandID = New clsCompanyProfile().GetBranchID() ' as Main's start does after Login
        Dim list As New SupplierList
        list.Show()
        Harness.OnDialog(Of SupplierDetail)(Sub(d) Later(d, Sub()
                                                d.txtName.Text = "ACME TRADING"
                                                d.btnSave.PerformClick()
                                            End Sub))
        list.btnAdd.PerformClick()
        Assert.Contains("ACME TRADING", GridValues(list.GridView1, "Name"))
        list.Close()
    End Sub

    <Fact>
    Public Sub SalesPersonIsAddedAndListed()
        Harness.Start()
        Dim list As New SalesPersonList
        list.Show()
        Harness.OnDialog(Of SalesPersonDetail)(Sub(d) Later(d, Sub()
                                                   d.txtCommision.Text = "5"
                                                   ' A commission alone is not enough; the refusal must
                                                   ' show "Please Fill In Name" before the second save
                                                   ' succeeds.
                                                   d.btnSave.PerformClick() ' no name: refused
                                                   d.txtName.Text = "BOB"
                                                   d.btnSave.PerformClick()
                                               End Sub))
        list.btnAdd.PerformClick()
        Assert.Contains("Please Fill In Name", Harness.Messages)
        Assert.Contains("BOB", GridValues(list.GridView1, "Name"))
        list.Close()
    End Sub

    <Fact>
    Public Sub CarIsAddedAndListed()
        Harness.Start()
        Dim list As New CarList
        list.Show()
        Harness.OnDialog(Of CarProfile)(Sub(d) Later(d, Sub()
                                            ' In a fresh database, customer ID 1 is the one listed
                                            ' as CASH, as the last assertion checks.
                                            d.cboCustomerName.EditValue = 1
                                            d.txtCarNo.Text = "WXY 1234"
                                            d.btnSave.PerformClick()
                                        End Sub))
        list.btnAdd.PerformClick()
        Assert.Equal({"WXY 1234"}, GridValues(list.GridView1, "CarNo"))
        Assert.Equal("CASH", CStr(list.GridView1.GetRowCellValue(0, list.GridView1.Columns("CustomerName"))))
        list.Close()
    End Sub
End Class
