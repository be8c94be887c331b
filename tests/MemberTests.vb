''' <summary>
''' Member points and credit: Add Point, TOPUP, the redeemable items, redemption and their records.
''' </summary>
Friend Module MemberFixtures
    ''' <summary>Raises a key press on a control (an editor's Enter, a form's F-key).</summary>
    Sub PressKey(c As Control, key As Keys)
        ' OnKeyDown is protected on Control, so it is called through reflection. This runs the
        ' control's KeyDown handlers without focus or a real key press.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Adds a member with a card number through CustomerDetail, as Main's Add Member.</summary>
    Sub AddMember(card As String, name As String)
        ' Registered before ShowDialog, because ShowDialog blocks. The ticker finds the modal
        ' CustomerDetail and queues these steps on it.
        Harness.OnDialog(Of CustomerDetail)(Sub(d)
                                                d.txtName.Text = name
                                                ' The mobile number comes from the card: "M001"
                                                ' gives "01M001", so each test member gets its own
                                                ' number.
                                                d.txtMobileNo.Text = "01" & card
                                                d.txtMemberCardNo.Text = card
                                                d.btnSave.PerformClick()
                                            End Sub)
        Dim add As New CustomerDetail
        add.Action = "ADD"
        ' Returns only when the dialog closes. If a step fails, the harness closes the dialog and
        ' files the error in Harness.DialogErrors.
        add.ShowDialog()
    End Sub

    Function Points(card As String) As Integer
        ' The card is pasted straight into the SQL. Scalar returns Nothing when no row matches,
        ' and CInt(Nothing) is 0, so an unknown card reads as 0 points.
        Return CInt(Harness.Scalar("SELECT Point FROM Customer WHERE MemberCardNo = '" & card & "'"))
    End Function

    Sub GivePoints(card As String, amount As String)
        Dim ap As New AddPoint
        ap.Show()
        ap.txtMemberCardNo.Text = card
        ' Enter on the card field loads the member, and it must come before the amount is typed
        ' and the button clicked.
        PressKey(ap.txtMemberCardNo, Keys.Enter)
        ap.txtAmount.Text = amount
        ap.btnTopUp.PerformClick()
        ap.Close()
    End Sub
End Module

<Collection("db")>
Public Class MemberTests
    <Fact>
    Public Sub PointsAndCreditAreAddedAndShowInTheirRecords()
        Harness.Start()
        AddMember("M001", "ALICE")
        GivePoints("M001", "100")
        Assert.Equal(100, Points("M001"))

        Dim tu As New Topup
        tu.Show()
        tu.txtMemberCardNo.Text = "M001"
        PressKey(tu.txtMemberCardNo, Keys.Enter)
        tu.txtAmount.Text = "50"
        tu.btnTopUp.PerformClick()
        tu.Close()
        ' Top-ups go to Credit, not Point: 100 points and 50 credit sit side by side on M001.
        Assert.Equal(50D, CDec(Harness.Scalar("SELECT Credit FROM Customer WHERE MemberCardNo = 'M001'")))

        Dim pr As New AddPointRecords
        pr.Show()
        Assert.Equal({"M001"}, GridValues(pr.GridView1, "MemberCardNo"))
        Assert.Equal(100D, CDec(pr.GridView1.GetRowCellValue(0, pr.GridView1.Columns("Amount"))))
        pr.Close()
        Dim tr As New TopUpRecords
        tr.Show()
        Assert.Equal({"M001"}, GridValues(tr.GridView1, "MemberCardNo"))
        Assert.Equal(50D, CDec(tr.GridView1.GetRowCellValue(0, tr.GridView1.Columns("Amount"))))
        ' With the end date moved to yesterday, the refresh must return no rows. This shows the
        ' records are filtered by date and today's top-up falls outside the range.
        tr.cboDateTo.DateTime = Now.Date.AddDays(-1)
        tr.btnRefresh.PerformClick()
        Assert.Equal(0, tr.GridView1.RowCount)
        tr.Close()
    End Sub

    <Fact>
    Public Sub AnUnknownCardAfterAMemberTakesNoTopUpOrPoints()
        Harness.Start()
        AddMember("M003", "CARL")
        Dim tu As New Topup
        tu.Show()
        ' The real card is entered first and then an unknown one. Neither top-up nor points may
        ' land on M003, so the member loaded by the first Enter must not carry over past the
        ' failed lookup.
        For Each card In {"M003", "NOCARD"}
            tu.txtMemberCardNo.Text = card
            PressKey(tu.txtMemberCardNo, Keys.Enter)
        Next
        tu.txtAmount.Text = "50"
        tu.btnTopUp.PerformClick()
        tu.Close()
        Dim ap As New AddPoint
        ap.Show()
        For Each card In {"M003", "NOCARD"}
            ap.txtMemberCardNo.Text = card
            PressKey(ap.txtMemberCardNo, Keys.Enter)
        Next
        ap.txtAmount.Text = "100"
        ap.btnTopUp.PerformClick()
        ap.Close()
        ' M003 keeps the zero credit and zero points it was created with.
        Assert.Equal(0D, CDec(Harness.Scalar("SELECT Credit FROM Customer WHERE MemberCardNo = 'M003'")))
        Assert.Equal(0, Points("M003"))
    End Sub

    <Fact>
    Public Sub RedemptionTakesThePointsAndIsRefusedBeyondThem()
        Harness.Start()
        AddMember("M002", "BEN")
        GivePoints("M002", "100")

        Dim items As New ItemForRedem
        items.Show()
        ' Each entry is "name|points": MUG costs 30 and BAG costs 200.
        For Each it In {"MUG|30", "BAG|200"}
            items.btnNew.PerformClick()
            items.txtItemName.Text = it.Split("|"c)(0)
            items.txtPoint.Text = it.Split("|"c)(1)
            items.btnSave.PerformClick()
        Next
        ' The grid lists BAG before MUG even though MUG was saved first, so rows appear ordered by
        ' name.
        Assert.Equal({"BAG", "MUG"}, GridValues(items.GridView1, "ItemName"))
        ' Row 1 is MUG in that order; its cost is edited from 30 to 40.
        items.GridView1.FocusedRowHandle = 1
        items.btnEdit.PerformClick()
        items.txtPoint.Text = "40"
        items.btnSave.PerformClick()
        ' Point is read as text, so the expected values are strings.
        Assert.Equal({"200", "40"}, GridValues(items.GridView1, "Point"))
        items.Close()

        Dim r As New Redemption
        r.Show()
        r.txtMemberCardNo.Text = "M002"
        PressKey(r.txtMemberCardNo, Keys.Enter)
        Assert.Equal("BEN", r.txtName.Text)
        ' The row is found by name, not by a fixed index, so a different order in the redemption
        ' grid does not break the test.
        r.GridView1.FocusedRowHandle = GridValues(r.GridView1, "ItemName").IndexOf("MUG")
        r.btnRedeem.PerformClick()
        ' 100 points minus MUG's edited cost of 40 leaves 60.
        Assert.Equal(60, Points("M002"))
        r.GridView1.FocusedRowHandle = GridValues(r.GridView1, "ItemName").IndexOf("BAG")
        ' BAG's 200 points exceed the 60 left. The redemption is refused with a message, the
        ' points stay at 60, and GridView2 still holds only the MUG redemption.
        r.btnRedeem.PerformClick()
        Assert.Contains(Harness.Messages, Function(m) m.StartsWith("Not Enough Point"))
        Assert.Equal(60, Points("M002"))
        Assert.Equal({"MUG"}, GridValues(r.GridView2, "ItemName"))
        r.Close()

        Dim rr As New RedemptionRecords
        rr.Show()
        Assert.Equal({"MUG"}, GridValues(rr.GridView1, "ItemName"))
        Assert.Equal({"40"}, GridValues(rr.GridView1, "Point"))
        rr.Close()
    End Sub
End Class
