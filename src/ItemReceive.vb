''' <summary>
''' Receives stock from a supplier (Action "ADD"), or reopens a receipt (Action "EDIT" with ID,
''' MasterCode and Cancelled) as ReceiveBySerialNo does. Each line raises the item's balance and
''' moves its unit cost as clsItem computes them. Called "Stock-In" in OOS mode.
''' </summary>
Public Class ItemReceive
    ''' <summary>
    ''' The caller sets these before showing the form. Action picks add or edit; for an edit,
    ''' MasterCode names the receipt, ID its master row, and a Cancelled value of 1 makes it
    ''' read-only.
    ''' </summary>
    Public Action As String
    Public MasterCode As String
    Public ID As Integer
    Public Cancelled As Integer
    Dim daItem As New clsItem
    Dim daStock As New clsStock
    Dim daCode As New clsCode
    Dim daGST As New clsGST
    ''' <summary>
    ''' Holds the lines shown in the grid and written on Save; the grid row handle is used as its
    ''' row index.
    ''' </summary>
    Dim dtDetail As New DataTable
    ''' <summary>
    ''' A snapshot of the stored lines, read by Load to find sold ones and by Save to reverse them
    ''' on edit.
    ''' </summary>
    Dim dtDetailTemp As New DataTable
    ''' <summary>
    ''' These two are set when an item is chosen and read by btnAddToList for the next line.
    ''' </summary>
    Dim ItemGSTCode As String = ""
    Dim ItemNeedSerialNo As Boolean

    Private Sub ItemReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        If My.Settings.moOOS Then Me.Text = "Stock-In"
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Supplier WHERE Status = 1 ORDER BY Name", "ID", "Name", "Supplier", cboSupplier)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        moPublicFunction.LoadDatoToComboBox("SELECT * FROM StockLocation ORDER BY LocationName", "LocationName", cboLocation)
        ' Defaults to today; on edit, LoadDetail replaces it with the stored date.
        cboDate.DateTime = Now
        If Action = "EDIT" Then
            LoadDetail()
            If Cancelled = 1 Then
                btnSave.Enabled = False
                lblStatus.Text = "This Transaction Was Cancelled"
            End If
            ' A receipt whose serial numbers were partly sold keeps its lines as they are.
            For i As Integer = 0 To dtDetailTemp.Rows.Count - 1
                If CInt(Nz(dtDetailTemp.Rows(i)("SoldYesNo"), 0)) = 1 Then
                    btnSave.Enabled = False
                    lblStatus.Text = "This Transaction Cannot Be Edit Since Some Item Was Sold"
                    Exit For
                End If
            Next
        Else
            ' Any Action other than EDIT is treated as a new receipt from here on, including on
            ' Save.
            Action = "ADD"
            txtCode.Text = "<<New Code>>"
            ' btnAddToList writes this table's columns, so even a new receipt loads its detail
            ' table through the same call as a stored one.
            dtDetail = daStock.GetReceiveTTDetail("-1")
        End If
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub LoadDetail()
        Dim dtMaster As DataTable = daStock.GetReceiveTTMaster(MasterCode)
        dtDetail = daStock.GetReceiveTTDetail(MasterCode)
        ' The lines as stored, so Save can take exactly them back out of stock.
        dtDetailTemp = dtDetail.Copy
        ' With no master row, the lines still load but the header boxes keep their defaults.
        If dtMaster.Rows.Count = 0 Then Exit Sub
        cboDate.DateTime = dtMaster.Rows(0)("TTDate")
        cboSupplier.EditValue = dtMaster.Rows(0)("SupplierID")
        txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString
        txtCode.Text = MasterCode
    End Sub

    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue Is Nothing OrElse IsDBNull(cboCategory.EditValue) Then Exit Sub
        ' Category 1 lists every active item.
        If CInt(cboCategory.EditValue) = 1 Then
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        Else
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        End If
        ' Clearing the item stops one from another category from staying chosen; its change
        ' handler exits on Nothing.
        cboItem.EditValue = Nothing
    End Sub

    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue Is Nothing OrElse IsDBNull(cboItem.EditValue) Then Exit Sub
        Dim dtItem As DataTable = daItem.GetItemDetail(cboItem.EditValue)
        If dtItem.Rows.Count = 0 Then Exit Sub
        lblItemCode.Text = dtItem.Rows(0)("ItemCode").ToString
        txtUnitCost.Text = dtItem.Rows(0)("UnitCost").ToString
        ItemGSTCode = dtItem.Rows(0)("PurchaseGSTCode").ToString
        ' Items whose remarks hold $SERIAL are received one serial number per unit.
        ItemNeedSerialNo = dtItem.Rows(0)("Remarks").ToString.ToUpper.Contains("$SERIAL")
        ' The item's location fills the box only when it is empty, so a location the user picked
        ' carries over to later lines.
        If cboLocation.Text = "" Then cboLocation.Text = dtItem.Rows(0)("Location").ToString
    End Sub

    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        If cboItem.EditValue Is Nothing OrElse IsDBNull(cboItem.EditValue) Then Exit Sub
        ' The quantity must be a positive whole number: "2.5" fails because 2.5 differs from
        ' Int(2.5), which is 2.
        If Not IsNumeric(txtQty.Text) OrElse CDbl(txtQty.Text) <= 0 OrElse CDbl(txtQty.Text) <> Int(CDbl(txtQty.Text)) Then
            MsgBox("Please Fill In Quantity In Numeric", MsgBoxStyle.Exclamation)
            txtQty.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtUnitCost.Text) Then
            MsgBox("Please Fill In Unit Cost In Numeric Format", MsgBoxStyle.Exclamation)
            txtUnitCost.Focus()
            Exit Sub
        End If
        Dim SerialNo As String = txtSerialNo.Text.Trim
        If ItemNeedSerialNo And SerialNo = "" Then
            MsgBox("This Item Must Have Serial No", MsgBoxStyle.Exclamation)
            txtSerialNo.Focus()
            Exit Sub
        End If
        Dim Qty As Integer = CInt(txtQty.Text)
        If SerialNo <> "" Then
            ' A serial is refused if it is already stored or already in this list; quotes are
            ' doubled for the Select filter.
            If daStock.CheckExistSerialNo(SerialNo) Or dtDetail.Select("SerialNo = '" & SerialNo.Replace("'", "''") & "'").Length > 0 Then
                MsgBox("Serial No Exist Already", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' One serial number is one unit.
            Qty = 1
        End If
        Dim UnitCost As Decimal = CDec(txtUnitCost.Text)
        Dim SubTotal As Decimal = Qty * UnitCost
        Dim GSTAmount As Double = 0
        ' GST is the percent of the item's purchase GST code, rounded to cents: 3 units at 10.00
        ' with 6% give a subtotal of 30.00, GST of 1.80 and 31.80 with GST. No code or no percent
        ' gives 0.
        If ItemGSTCode <> "" Then GSTAmount = Math.Round(SubTotal * CDbl(Nz(daGST.GetGSTPercent(ItemGSTCode), 0)) / 100, 2)

        Dim r As DataRow = dtDetail.NewRow
        ' SeqNo follows the row count, so lines are numbered 1, 2, 3 in the order added; Delete
        ' renumbers them.
        r("SeqNo") = dtDetail.Rows.Count + 1
        r("MasterCode") = ""
        r("ItemID") = cboItem.EditValue
        r("ItemCode") = lblItemCode.Text
        r("ItemName") = cboItem.Text
        r("Qty") = Qty
        r("Location") = cboLocation.Text
        r("SerialNo") = SerialNo
        r("UnitCost") = UnitCost
        r("SubTotal") = SubTotal
        r("GSTCode") = ItemGSTCode
        r("GSTAmount") = GSTAmount
        r("SubTotalIncGST") = SubTotal + GSTAmount
        dtDetail.Rows.Add(r)
        GridControl1.DataSource = dtDetail
        txtSerialNo.Text = ""
        ' Focus returns to the serial box so the next unit can be scanned, and Enter there adds
        ' it.
        If ItemNeedSerialNo Then txtSerialNo.Focus()
    End Sub

    Private Sub txtSerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSerialNo.KeyDown
        If e.KeyCode = Keys.Enter And txtSerialNo.Text <> "" Then btnAddToList_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Row As Integer = GridView1.FocusedRowHandle
        ' The handle is used as an index into dtDetail, so it must lie within the table.
        If GridView1.RowCount < 1 Or Row < 0 Or Row >= dtDetail.Rows.Count Then Exit Sub
        ' Lines whose serial was already sold stay; a missing flag counts as not sold.
        If CInt(Nz(dtDetail.Rows(Row)("SoldYesNo"), 0)) = 1 Then
            MsgBox("This Item Already Sold, Cannot Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        dtDetail.Rows(Row).Delete()
        ' AcceptChanges removes the deleted row at once, so the renumbering loop and later indexes
        ' see only the remaining lines: 1, 2, 3 with 2 deleted becomes 1, 2.
        dtDetail.AcceptChanges()
        For i As Integer = 0 To dtDetail.Rows.Count - 1
            dtDetail.Rows(i)("SeqNo") = i + 1
        Next
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The supplier is required (the designer's validation rule), and so is at least one line.
        If Not DxValidationProvider1.Validate Then Exit Sub
        If dtDetail.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' IIf evaluates both arms, so GetNewReceiveCode is also called on edit, but an edit keeps
        ' the code shown.
        Dim Code As String = IIf(Action = "ADD", daCode.GetNewReceiveCode, txtCode.Text)
        Dim SupplierID As Integer = cboSupplier.EditValue
        ' SerialType is 1 when any line carries a serial number, and 0 otherwise.
        Dim SerialType As Integer = IIf(dtDetail.Select("SerialNo <> ''").Length > 0, 1, 0)
        If Action = "ADD" Then
            ' If the master row is not written, no line, code or stock changes.
            If Not daStock.INSERT2TTMasterReceive(Code, SupplierID, cboDate.DateTime, txtOrderNo.Text, moPublicValue.CurrUserName, SerialType) Then Exit Sub
            ' The number is taken only once the receipt is stored.
            daCode.UpdateReceiveCode()
        Else
            If Not daStock.UPDATE2TTMasterReceive(ID, Code, SupplierID, cboDate.DateTime, txtOrderNo.Text, moPublicValue.CurrUserName) Then Exit Sub
            ' The stored lines come out of stock before the current ones go in.
            daStock.DeleteReceiveDetail(MasterCode)
            ' Reversing the snapshot and then adding every current line nets out: 5 units stored
            ' and 3 now give -5 then +3, a change of -2.
            For Each r As DataRow In dtDetailTemp.Rows
                daItem.UpdateItemUnitCost_Balance(r("ItemID"), -r("Qty"), r("UnitCost"))
                daItem.UpdateItemStockBalance(r("ItemID"), -r("Qty"))
            Next
        End If
        For Each r As DataRow In dtDetail.Rows
            daStock.INSERT2TTDetailReceive(r("SeqNo"), Code, r("ItemID"), r("ItemCode").ToString, r("ItemName").ToString, r("Qty"), _
                r("Location").ToString, r("SerialNo").ToString, r("UnitCost"), r("SubTotal"), CDbl(Nz(r("SubTotalIncGST"), 0)), CDbl(Nz(r("GSTAmount"), 0)), r("GSTCode").ToString)
            ' The cost is averaged on the balance before this line raises it.
            daItem.UpdateItemUnitCost_Balance(r("ItemID"), r("Qty"), r("UnitCost"))
            daItem.UpdateItemStockBalance(r("ItemID"), r("Qty"))
        Next
        MsgBox("Save Successfully", MsgBoxStyle.Information)
        ' The new code is shown so the receipt can be identified after saving.
        txtCode.Text = Code
        ' Save is disabled so a second click cannot receive the same lines again.
        btnSave.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
