Imports System.IO

Partial Public Class POSSALE
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The keys named on the buttons run the same handlers: F2 to F6, F12, Del, End (bill) and
    ''' Esc (new bill, once the bill is paid).
    ''' </summary>
    Private Sub POSSALE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                btnF2_Click(sender, e)
            Case Keys.F3
                btnF3_Click(sender, e)
            Case Keys.F4
                btnF4_Click(sender, e)
            Case Keys.F5
                btnF5_Click(sender, e)
            Case Keys.F6
                btnF6_Click(sender, e)
            Case Keys.F12
                btnF12_Click(sender, e)
            Case Keys.Delete
                ' Delete removes a bill line only when none of the four entry boxes has focus, so
                ' pressing Delete while typing edits the text instead of removing a line.
                If Not (txtBarcode.Focused Or txtCashReceived.Focused Or txtQuantity.Focused Or txtUnitPrice.Focused) Then DeleteAction()
            Case Keys.End
                btnBILL_Click(sender, e)
            Case Keys.Escape
                ' ClearBill hides btnNewBill, so Escape does nothing until the button is shown
                ' again.
                If btnNewBill.Visible Then btnNewBill_Click(sender, e)
        End Select
    End Sub

    Private Sub POSSALE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Restores the grid layout from Filename, the same file that mnuSaveLayout writes and
        ' mnuLoadDefault deletes.
        loadLayout(GridControl1, Filename)
        GridView1.IndicatorWidth = 30
        LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", Me.cboSalesPerson)
        Dim intSalesPersonID As Integer = daSales.GetSalesPersonIDByUserID()
        ' A user with no linked sales person (ID 0) falls back to sales person 1.
        cboSalesPerson.EditValue = IIf(intSalesPersonID = 0, 1, intSalesPersonID)

        ' An empty bill whose line IDs count from 1; lines added without GST get T0 and zeros.
        dtDetail = daSales.GetTTDetail(-1)
        dtDetail.Columns("ID").AutoIncrement = True
        dtDetail.Columns("ID").AutoIncrementSeed = 1
        For Each col As String In New String() {"Discount", "GSTAmount", "Point", "Commision", "Profit", "WarrantyMonth"}
            dtDetail.Columns(col).DefaultValue = 0
        Next
        dtDetail.Columns("GSTCode").DefaultValue = "T0"
        ' Binds the empty table to the grid before any line exists, so later rows show without
        ' rebinding.
        RefreshTTDetail()

        chkCash.Checked = True
        lblItemID.Visible = False
        LoadItemButtons()
        ' ClearBill runs last because it clears dtDetail's rows and focuses the barcode box, so
        ' dtDetail must already exist.
        ClearBill()
    End Sub

    ''' <summary>
    ''' The buttons show the active items in SeqNo order (then ID): name, cut to
    ''' My.Settings.ItemWidth characters when that is set, and the price below it. Buttons without
    ''' an item keep "Reserve" and stay disabled.
    ''' </summary>
    Private Sub LoadItemButtons()
        Dim dv As New DataView(daItem.GetAllItem)
        dv.Sort = "SeqNo, ID"
        Dim i As Integer = 0
        ' i walks the sorted view alongside the button array, so the first sorted item lands on
        ' btnItem01; with 21 buttons, items past the 21st get no button.
        For Each btn As DevExpress.XtraEditors.SimpleButton In ItemButtons()
            If i < dv.Count Then
                Dim strName As String = dv(i)("ItemName").ToString
                ' For example, with ItemWidth 10 a 13-character name keeps its first 10
                ' characters, and a price of 3.5 shows as "(3.50)".
                If My.Settings.ItemWidth > 0 AndAlso strName.Length > My.Settings.ItemWidth Then strName = strName.Substring(0, My.Settings.ItemWidth)
                btn.Text = strName & vbCrLf & "(" & FormatNumber(dv(i)("UnitPrice"), 2) & ")"
                ' The Tag holds the item ID that btnItem01_Click parses; 0 marks an empty button.
                btn.Tag = dv(i)("ID")
                btn.Enabled = True
            Else
                btn.Text = "Reserve"
                btn.Tag = 0
                btn.Enabled = False
            End If
            i += 1
        Next
    End Sub

    Private Function ItemButtons() As DevExpress.XtraEditors.SimpleButton()
        ' The array's order decides which button gets which item, so reordering it moves items
        ' between buttons.
        Return New DevExpress.XtraEditors.SimpleButton() {btnItem01, btnItem02, btnItem03, btnItem04, btnItem05, btnItem06, btnItem07, _
            btnItem08, btnItem09, btnItem10, btnItem11, btnItem12, btnItem13, btnItem14, btnItem15, btnItem16, btnItem17, btnItem18, _
            btnItem19, btnItem20, btnItem21}
    End Function

    ''' <summary>
    ''' An item button puts its item into the Quantity panel with quantity 1; Add To List then puts
    ''' it on the bill with the quantity and price shown there.
    ''' </summary>
    Private Sub btnItem01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem01.Click, btnItem02.Click, btnItem03.Click, btnItem04.Click, btnItem05.Click, btnItem06.Click, btnItem07.Click, btnItem08.Click, btnItem09.Click, btnItem10.Click, btnItem11.Click, btnItem12.Click, btnItem13.Click, btnItem14.Click, btnItem15.Click, btnItem16.Click, btnItem17.Click, btnItem18.Click, btnItem19.Click, btnItem20.Click, btnItem21.Click
        Dim ID As Integer
        ' Reserve buttons carry Tag 0, and a non-numeric Tag fails the parse, so both leave the
        ' panel untouched.
        If Not Integer.TryParse(CType(sender, Control).Tag.ToString, ID) OrElse ID = 0 Then Exit Sub
        ' While btnBILL is disabled, no item can be picked.
        If btnBILL.Enabled = False Then Exit Sub
        Dim dt As DataTable = daItem.GetItemDetailView(ID)
        If dt.Rows.Count = 0 Then Exit Sub
        ' lblItemID stays hidden but keeps the picked ID for the add step.
        lblItemID.Text = ID
        lblSelectedItem.Text = dt.Rows(0)("ItemName").ToString
        txtUnitPrice.Text = dt.Rows(0)("UnitPrice")
        txtQuantity.Text = 1
        ' With quantity 1, the subtotal starts equal to the unit price.
        txtSubTotal.Text = dt.Rows(0)("UnitPrice")
        txtQuantity.Focus()
    End Sub

    Private Sub txtBarcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyDown
        ' Only Enter with some text in the box starts a lookup; the text is trimmed before the
        ' search.
        If e.KeyCode <> Keys.Enter Or txtBarcode.Text = "" Then Exit Sub
        Dim dt As DataTable = daItem.GetItemByBarcode(txtBarcode.Text.Trim)
        ' An unknown barcode adds nothing.
        If dt.Rows.Count = 0 Then
            lblStatus.Text = "No Item Found !"
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            txtBarcode.Text = ""
            txtBarcode.Focus()
            Exit Sub
        End If

        ' The new row's index equals the old row count. This holds because DeleteAction accepts
        ' deletions, so no deleted rows linger in Rows; SeqNo is that index plus 1.
        Dim row As Integer = dtDetail.Rows.Count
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
        ' Each scan adds its own line of quantity 1, so scanning the same barcode twice gives two
        ' lines, not one line of 2.
        dtDetail.Rows(row)("Quantity") = 1
        dtDetail.Rows(row)("UOM") = "Units"
        ' The member discount and GST follow the same rules as the item search (btnSearch).
        If IsNumeric(txtDiscountRate.Text) AndAlso CDbl(txtDiscountRate.Text) <> 0 Then
            ' Example: price 10.00 and rate 5 give a discount of 0.50 and a subtotal of 9.50. An
            ' empty or non-numeric rate gives no discount.
            dtDetail.Rows(row)("Discount") = Math.Round(dt.Rows(0)("UnitPrice") * (CDbl(txtDiscountRate.Text) / 100), 2)
        Else
            dtDetail.Rows(row)("Discount") = 0
        End If
        dtDetail.Rows(row)("SubTotal") = dt.Rows(0)("UnitPrice") - dtDetail.Rows(row)("Discount")
        dtDetail.Rows(row)("ItemBrand") = dt.Rows(0)("ItemBrand").ToString
        ' The item's SupplyGST ID is looked up only to test for a zero percent. Any non-zero
        ' percent applies a fixed 6%, so a subtotal of 9.50 gives GST 0.57 and 10.07 inclusive.
        If IsDBNull(dt.Rows(0)("SupplyGST")) OrElse daGST.GetGSTPercentByID(CInt(dt.Rows(0)("SupplyGST"))) = 0 Then
            dtDetail.Rows(row)("GSTCode") = "T0"
            dtDetail.Rows(row)("GSTAmount") = 0
            dtDetail.Rows(row)("SubTotalIncGST") = dtDetail.Rows(row)("SubTotal")
        Else
            dtDetail.Rows(row)("GSTCode") = "T6"
            dtDetail.Rows(row)("GSTAmount") = Math.Round(dtDetail.Rows(row)("SubTotal") * 0.06, 2)
            dtDetail.Rows(row)("SubTotalIncGST") = dtDetail.Rows(row)("SubTotal") + dtDetail.Rows(row)("GSTAmount")
        End If

        ' The table is refreshed before the totals so CalculateNetTotal sees the new line's
        ' GST-inclusive subtotal.
        RefreshTTDetail()
        CalculateNetTotal()
        txtBarcode.Text = ""
        txtBarcode.Focus()
        lblStatus.Text = ""
        ' Focusing the new row shows the last scan and makes it the line Delete would remove.
        GridView1.FocusedRowHandle = row
    End Sub

    ''' <summary>
    ''' Asks for the cash once the bill has lines; the cash box's Enter settles it.
    ''' </summary>
    Private Sub btnBILL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBILL.Click
        ' The End key reaches here as well as the button, so the Enabled check also blocks billing
        ' from the keyboard once btnBILL is off.
        If btnBILL.Enabled = False Then Exit Sub
        If dtDetail.Rows.Count = 0 Then
            lblStatus.Text = "No Item !"
            txtBarcode.Focus()
            Exit Sub
        End If
        ' Recalculating first means the net amount on screen matches the current lines when the
        ' cash is entered.
        CalculateNetTotal()
        lblStatus.Text = "Please Enter Cash Received"
        txtCashReceived.Focus()
    End Sub

    Private Sub txtCashReceived_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCashReceived.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the cash box runs the same handler as that button.
            btnAfterCashReceiveEnter_Click(sender, e)
        End If
    End Sub

    Private Sub btnNewBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewBill.Click
        ClearBill()
    End Sub

    ''' <summary>
    ''' Empties the bill and its totals, so the next sale starts clean.
    ''' </summary>
    Private Sub ClearBill()
        ' The ID auto-increment is not reset, so line IDs keep rising across bills; DeleteAction
        ' needs them only to be unique.
        dtDetail.Rows.Clear()
        RefreshTTDetail()
        lblTotalAmount.Text = 0
        lblAdjustment.Text = 0
        lblNetAmount.Text = 0
        lblChange.Text = 0
        txtCashReceived.Text = ""
        txtDiscountRate.Text = ""
        txtMemberCardNo.Text = ""
        lblMemberCredit.Text = 0
        lblStatus.Text = ""
        lblItemID.Text = ""
        lblSelectedItem.Text = ""
        txtQuantity.Text = ""
        txtUnitPrice.Text = ""
        txtSubTotal.Text = ""
        dtMember.Clear()
        ' Re-enabling btnBILL and the barcode box reopens the item, delete and bill handlers,
        ' which all check btnBILL.Enabled or need the barcode box.
        btnBILL.Enabled = True
        txtBarcode.Enabled = True
        btnNewBill.Visible = False
        txtBarcode.Text = ""
        txtBarcode.Focus()
    End Sub

    Private Sub RefreshTTDetail()
        ' Lines added through Add To List carry no GST; their GST-inclusive subtotal is the
        ' subtotal plus GST.
        For Each dr As DataRow In dtDetail.Rows
            ' Only rows whose GST-inclusive subtotal is still null are filled, so barcode lines
            ' keep the values set when they were added. Val of a null's empty text is 0.
            If dr.RowState <> DataRowState.Deleted AndAlso IsDBNull(dr("SubTotalIncGST")) Then
                dr("SubTotalIncGST") = Val(dr("SubTotal").ToString) + Val(dr("GSTAmount").ToString)
            End If
        Next
        ' Reassigning the data source makes the grid show the rows changed above.
        GridControl1.DataSource = dtDetail
    End Sub

    ''' <summary>
    ''' The total is the sum of the GST-inclusive line subtotals; the amount due is rounded to 0.05
    ''' as the cash bill does, the rounding shown as the adjustment.
    ''' </summary>
    Private Sub CalculateNetTotal()
        Dim dblTotal As Double = 0
        For Each dr As DataRow In dtDetail.Rows
            ' Deleted rows are skipped because reading their fields would throw.
            If dr.RowState <> DataRowState.Deleted Then dblTotal += Val(dr("SubTotalIncGST").ToString)
        Next
        dblTotal = Math.Round(dblTotal, 2)
        Dim strRounding As String = "0"
        ' The total is passed without digit grouping (TriState.False), e.g. 1234.50 rather than
        ' 1,234.50. The labels use the same format, so CDbl in SaveBill_And_PrintReceipt can read
        ' them back. strRounding starts at "0" and is what the adjustment label shows after the
        ' call.
        Dim dblNet As Double = moPublicFunction.MalaysiaMoneyConvert(FormatNumber(dblTotal, 2, , , TriState.False), strRounding)
        lblTotalAmount.Text = FormatNumber(dblTotal, 2, , , TriState.False)
        lblAdjustment.Text = strRounding
        lblNetAmount.Text = FormatNumber(dblNet, 2, , , TriState.False)
    End Sub

    Private Sub DeleteAction()
        ' Nothing is removed when the grid is empty or the bill is already paid (btnBILL
        ' disabled).
        If GridView1.RowCount = 0 Or btnBILL.Enabled = False Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' The line's ID, not its grid position, finds the DataRow, so a sorted or regrouped grid
        ' still deletes the right line.
        Dim ID As Integer = GridView1.GetRowCellValue(row, GridView1.Columns("ID"))
        For Each dr As DataRow In dtDetail.Rows
            ' IDs are unique from the auto-increment, so the loop stops at the first match.
            If dr("ID") = ID Then
                dr.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges takes the deleted row out of Rows, so the renumbering below and the later
        ' Rows.Count see only live lines.
        dtDetail.AcceptChanges()
        ' The lines are numbered again so SeqNo keeps running 1, 2, 3.
        For i As Integer = 0 To dtDetail.Rows.Count - 1
            dtDetail.Rows(i)("SeqNo") = i + 1
        Next
        RefreshTTDetail()
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Saves the paid bill as a cash bill: header, lines (stock taken off), member points, and one
    ''' payment row of the net amount; then prints the receipt when the option says so.
    ''' </summary>
    Private Sub SaveBill_And_PrintReceipt()
        Dim MasterCode As String = daCode.GetNewCashBillCode
        Dim CustomerID As Integer = daSales.GetCashID()
        ' A loaded member replaces the cash customer, so the bill, the points and the payment all
        ' go to the member's ID.
        If dtMember.Rows.Count > 0 Then CustomerID = dtMember.Rows(0)("ID")
        ' These CDbl calls rely on the ungrouped number format that CalculateNetTotal writes.
        Dim NetTotal As Decimal = CDbl(lblNetAmount.Text)
        Dim TotalAmount As Decimal = CDbl(lblTotalAmount.Text)
        Dim Received As Decimal = CDbl(txtCashReceived.Text)
        Dim Change As Decimal = CDbl(lblChange.Text)
        Dim PaymentMethod As String = "CASH"
        ' The checks run in order and a later one overwrites an earlier one, so with several boxes
        ' ticked OTHER wins, then CREDIT, then CREDIT CARD.
        If chkCreditCard.Checked Then PaymentMethod = "CREDIT CARD"
        If chkCredit.Checked Then PaymentMethod = "CREDIT"
        If chkOther.Checked Then PaymentMethod = "OTHER"
        ' An empty sales person box falls back to sales person 1, the same default Load uses.
        Dim SalesPerson As Integer = IIf(cboSalesPerson.EditValue Is Nothing, 1, cboSalesPerson.EditValue)
        Dim CreateDate As Date = Now

        ' The header is saved first; if it fails, no lines, stock or payment are written and the
        ' bill code is not advanced.
        If daSales.INSERT2TTMaster("CASH BILL", MasterCode, CustomerID, 0, 0, TotalAmount, 0, NetTotal, 0, Received, Change, _
                                   dtDetail.Rows.Count, "", SalesPerson, 0, "", "", CreateDate, moPublicValue.CurrUserName, _
                                   PaymentMethod, "", "", "CASH", "", 0, 0, 0, 0, "", "", "", Val(lblAdjustment.Text), _
                                   daSales.GetT6Amount(dtDetail), daSales.GetT0Amount(dtDetail)) = False Then
            lblStatus.Text = "Save Failed !"
            Exit Sub
        End If
        ' The cash bill code advances only after the header is saved, so a failed save reuses the
        ' same code next time.
        daCode.UpdateCashBillCode()
        ' Points follow the net amount after rounding, and are also sent for the cash customer's
        ' ID when no member is loaded.
        daMember.UpdateMemberPoint(CustomerID, NetTotal)

        Dim xCost As Decimal
        ' The index loop is sound because deletions were already accepted, so every row here is a
        ' live line.
        For i As Integer = 0 To dtDetail.Rows.Count - 1
            Dim dr As DataRow = dtDetail.Rows(i)
            Dim ItemID As Integer = dr("ItemID")
            Dim Quantity As Double = dr("Quantity")
            Dim SubTotal As Decimal = dr("SubTotal")
            Dim Profit As Decimal = daSales.CalculateProfit(SubTotal, Quantity, ItemID, "", xCost, xCost)
            Dim Commission As Decimal = daSales.CalculateCommision(Profit, SalesPerson)
            ' Each line is tied to the header by MasterCode and keeps its SeqNo from the grid.
            daSales.INSERT2TTDetail(dr("SeqNo"), MasterCode, ItemID, dr("ItemCode").ToString, dr("ItemName").ToString, "", _
                                    dr("ItemCategory").ToString, dr("ItemCategoryID"), "", dr("UnitPrice"), Quantity, dr("UOM").ToString, _
                                    dr("Discount"), SubTotal, CInt(SubTotal), Commission, Profit, 0, dr("ItemBrand").ToString, xCost, _
                                    dr("GSTAmount"), dr("GSTCode").ToString, dr("SubTotalIncGST"))
            ' Stock falls by each line's quantity; two lines of the same item reduce it twice.
            daItem.UpdateItemStockBalance(ItemID, -Quantity)
        Next

        Dim daPayment As New clsPayment
        ' The payment code advances only when the payment row is saved.
        If daPayment.INSERT2TTDetailPayment(daCode.GetNewPaymentCode, MasterCode, 0, PaymentMethod, NetTotal, "", "", CreateDate, CustomerID) Then
            daCode.UpdatePaymentCode()
        End If

        If moOptionSetting.OS_PrintAfterSave = True Then
            Dim cmd As New SqlClient.SqlCommand("SELECT ReportFile FROM Reports WHERE ID = @ID", moNetwork.gCnnPCE)
            cmd.Parameters.AddWithValue("@ID", moOptionSetting.OS_DirectPrintReportID)
            Dim xInputFile As Object = cmd.ExecuteScalar
            ' When no report file is stored for the chosen report ID, the bill stays saved but
            ' nothing prints.
            If xInputFile Is Nothing OrElse IsDBNull(xInputFile) Then Exit Sub
            Dim moDataSet As New DataSet
            ' The tables go in as master, lines, company profile and customer, each as a copy
            ' because a DataTable can belong to only one DataSet.
            moDataSet.Tables.Add(daSales.GetMasterDetail(MasterCode).Copy)
            moDataSet.Tables.Add(dtDetail.Copy)
            moDataSet.Tables.Add(daCompanyProfile.GetCompanyProfile.Copy)
            moDataSet.Tables.Add(daCustomer.GetCustomerDetail(CustomerID).Copy)
            ' The report layout is loaded from the bytes stored in the Reports table.
            Dim report As DevExpress.XtraReports.UI.XtraReport = DevExpress.XtraReports.UI.XtraReport.FromStream(New MemoryStream(CType(xInputFile, Byte())), True)
            report.DataSource = moDataSet
            report.PrintingSystem.ShowMarginsWarning = False
            report.ShowPrintStatusDialog = False
            report.Print()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' A right click sets the form's context menu, which holds the layout save and reset items.
        If e.Button = MouseButtons.Right Then Me.ContextMenu = ContextMenu1
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' The row indicator shows 1-based row numbers in the 30-pixel column set in Load.
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
    End Sub

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        ' The file written here is what Load reads on the next open.
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Removing the saved layout file makes the next Load fall back to the grid's default
            ' layout; the form then closes so it can be reopened.
            If File.Exists(Filename) Then File.Delete(Filename)
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

End Class
