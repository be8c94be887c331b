''' <summary>
''' Locations, receive, adjustment and the stock card, through the screens that Main opens.
''' </summary>
<Collection("db")>
Public Class StockTests
    ''' <summary>
    ''' Reads the stored BalanceQty for an item code straight from Items, so the checks see what the
    ''' screens wrote to the database rather than what they display.
    ''' </summary>
    Private Shared Function Balance(code As String) As Integer
        Return CInt(Harness.Scalar("SELECT BalanceQty FROM Items WHERE ItemCode = '" & code & "'"))
    End Function

    Private Shared Sub PickItem(category As DevExpress.XtraEditors.LookUpEdit, item As DevExpress.XtraEditors.LookUpEdit, code As String)
        ' The category is set to GENERAL before the item is chosen, so the item lookup sees the
        ' category first.
        category.EditValue = CInt(Harness.Scalar("SELECT ID FROM Category_Item WHERE CategoryName = 'GENERAL'"))
        item.EditValue = ItemID(code)
    End Sub

    ''' <summary>
    ''' Builds one receive from supplier 1 on the given date, adds each code as its own line with
    ''' the same quantity and saves once; the form is returned still open so the caller can read its
    ''' generated code before closing it.
    ''' </summary>
    Private Shared Function Receive(codes As String(), qty As String, at As Date) As ItemReceive
        Dim r As New ItemReceive
        ' Action is set to ADD before Show, the same order the adjustment and cash bill screens
        ' below follow.
        r.Action = "ADD"
        r.Show()
        r.cboDate.DateTime = at
        r.cboSupplier.EditValue = 1
        For Each code In codes
            PickItem(r.cboCategory, r.cboItem, code)
            r.txtQty.Text = qty
            r.btnAddToList.PerformClick()
        Next
        r.btnSave.PerformClick()
        Return r
    End Function

    Private Shared Sub AddItems(ParamArray codes As String())
        Dim list As New ItemList
        list.Show()
        For Each code In codes
            ' The last argument is 5 only for B001, which the adjustment test needs: its balance
            ' of 3 after a -2 adjustment means it starts at 5, while the other items start at 0.
            AddItem(list, code, "10", If(code = "B001", "5", "0"))
        Next
        list.Close()
    End Sub

    <Fact>
    Public Sub LocationIsAddedAndListed()
        Harness.Start()
        Dim listed As List(Of String) = Nothing
        ' ShowDialog below blocks until this handler closes the form, so the handler does the
        ' whole exercise and passes the grid values out through listed.
        Harness.OnDialog(Of StockLocation)(Sub(f) Later(f, Sub()
                                               f.btnAdd.PerformClick()
                                               f.btnSave.PerformClick() ' empty: refused
                                               f.txtLocationName.Text = "SHELF A"
                                               f.btnSave.PerformClick()
                                               listed = GridValues(f.GridView1, "LocationName")
                                               f.Close()
                                           End Sub))
        Dim loc As New StockLocation
        loc.ShowDialog()
        Assert.Contains("Please Fill In Location", Harness.Messages)
        ' Exactly one row, in the grid and in the table, shows the refused empty save wrote
        ' nothing.
        Assert.Equal({"SHELF A"}, listed)
        Assert.Equal(1, CInt(Harness.Scalar("SELECT COUNT(*) FROM StockLocation")))
    End Sub

    <Fact>
    Public Sub ReceiveRaisesBalancesAndShowsInTheRecords()
        Harness.Start()
        AddItems("A001", "A002")
        ' A save with no lines, after an add with no item chosen, must be refused and leave
        ' TTMasterReceive empty.
        Dim empty As New ItemReceive
        empty.Action = "ADD"
        empty.Show()
        empty.cboSupplier.EditValue = 1
        empty.btnAddToList.PerformClick()
        empty.btnSave.PerformClick()
        Assert.Contains("No Item Found", Harness.Messages)
        Assert.Equal(0, CInt(Harness.Scalar("SELECT COUNT(*) FROM TTMasterReceive")))
        empty.Close()

        ' Two lines of 2 on one receive; starting from 0, each item's balance becomes 2.
        Dim r = Receive({"A001", "A002"}, "2", Now)
        Assert.Equal(2, Balance("A001"))
        Assert.Equal(2, Balance("A002"))
        Dim code = r.txtCode.Text
        r.Close()

        Dim records As New ReceiveRecords
        records.Show()
        Assert.Equal({code}, GridValues(records.GridView1, "ReceiveCode"))
        records.Close()
        Dim lines As New ReceiveDetailRecords
        lines.Show()
        ' The names are sorted first, so the check does not depend on the grid's row order.
        Assert.Equal({"ITEM A001", "ITEM A002"}, GridValues(lines.GridView1, "ItemName").OrderBy(Function(s) s))
        ' Both detail lines carry the one receive code, so both items belong to the same master.
        Assert.Equal({code, code}, GridValues(lines.GridView1, "MasterCode"))
        lines.Close()
    End Sub

    <Fact>
    Public Sub AdjustmentLowersBalanceAndShowsInTheRecords()
        Harness.Start()
        AddItems("B001")
        Dim a As New ItemAdjustment
        a.Action = "ADD"
        a.Show()
        PickItem(a.cboCategory, a.cboItem, "B001")
        a.txtQty.Text = "-2"
        a.btnAddToList.PerformClick()
        a.btnSave.PerformClick()
        Assert.Equal(3, Balance("B001"))
        Dim code = a.txtCode.Text
        a.Close()
        Dim records As New AdjustmentRecords
        records.Show()
        Assert.Equal({code}, GridValues(records.GridView1, "AdjustmentCode"))
        records.Close()
    End Sub

    <Fact>
    Public Sub StockCardListsReceiveAdjustmentAndSaleWithRunningBalance()
        Harness.Start()
        AddItems("C001")
        ' Dates are staggered, receive two minutes ago, adjustment one minute ago and the sale
        ' now, so the card's rows come in that order.
        Receive({"C001"}, "3", Now.AddMinutes(-2)).Close()
        Dim a As New ItemAdjustment
        a.Action = "ADD"
        a.Show()
        a.cboDate.DateTime = Now.AddMinutes(-1)
        PickItem(a.cboCategory, a.cboItem, "C001")
        a.txtQty.Text = "-1"
        a.btnAddToList.PerformClick()
        a.btnSave.PerformClick()
        a.Close()

        Dim bill As New CASHBILL
        bill.Action = "ADD"
        bill.Show()
        bill.cboCustomer.EditValue = 1
        PickItem(bill.cboCategory, bill.cboItem, "C001")
        ' No quantity is typed for the sale; the balance going from 2 to 1 shows the line is added
        ' with a quantity of 1.
        bill.btnAddToList.PerformClick()
        bill.txtReceivedAmount.Text = "100"
        bill.btnSave.PerformClick()
        bill.Close()
        Assert.Equal(1, Balance("C001"))

        Dim card As New StockCard
        card.Show()
        card.cboItem.EditValue = ItemID("C001")
        Assert.Equal("RECEIVE", CStr(card.GridView1.GetRowCellValue(0, card.GridView1.Columns("Type"))))
        Assert.Equal("ADJUSTMENT", CStr(card.GridView1.GetRowCellValue(1, card.GridView1.Columns("Type"))))
        Assert.Equal(3, card.GridView1.RowCount)
        ' Running balance traced: the receive of 3 gives 3, the adjustment of -1 gives 2 and the
        ' sale of 1 gives 1.
        Assert.Equal({"3", "2", "1"}, GridValues(card.GridView1, "Balance"))
        card.Close()
    End Sub
End Class
