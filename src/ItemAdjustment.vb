''' <summary>
''' Stock adjustment (Action "ADD", or "EDIT" with ID and MasterCode from AdjustmentRecords): each
''' line's signed quantity moves the item's balance and unit cost. Called "Stock-Out" in OOS mode.
''' </summary>
Public Class ItemAdjustment
    ''' <summary>
    ''' Action must be "EDIT", with MasterCode and ID set, before the form loads. Any other value is
    ''' turned into "ADD" on load.
    ''' </summary>
    Public Action As String
    Public MasterCode As String
    Public ID As Integer
    Dim daItem As New clsItem
    Dim daStock As New clsStock
    Dim daCode As New clsCode
    Dim dtDetail As New DataTable
    ''' <summary>
    ''' Holds the lines as stored when editing began, so that save can reverse their effect on
    ''' stock.
    ''' </summary>
    Dim dtDetailTemp As New DataTable

    Private Sub ItemAdjustment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        If My.Settings.moOOS Then Me.Text = "Stock-Out"
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        cboDate.DateTime = Now
        If Action = "EDIT" Then
            Dim dtMaster As DataTable = daStock.GetAdjustmentTTMaster(MasterCode)
            dtDetail = daStock.GetAdjustmentTTDetail(MasterCode)
            ' Copy makes a separate table, so lines added or deleted in dtDetail leave this
            ' snapshot unchanged.
            dtDetailTemp = dtDetail.Copy
            If dtMaster.Rows.Count > 0 Then
                cboDate.DateTime = dtMaster.Rows(0)("TTDate")
                txtRemarks.Text = dtMaster.Rows(0)("Remarks").ToString
            End If
            txtCode.Text = MasterCode
        Else
            Action = "ADD"
            txtCode.Text = "<<New Code>>"
            ' Querying with "-1" gives dtDetail the detail table's column layout, which
            ' btnAddToList relies on when it creates new rows.
            dtDetail = daStock.GetAdjustmentTTDetail("-1")
        End If
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue Is Nothing OrElse IsDBNull(cboCategory.EditValue) Then Exit Sub
        ' Category 1 lists every active item.
        If CInt(cboCategory.EditValue) = 1 Then
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        Else
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        End If
        ' Clearing the item drops any choice from the previous category. The item handler ignores
        ' the Nothing value this sets.
        cboItem.EditValue = Nothing
    End Sub

    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue Is Nothing OrElse IsDBNull(cboItem.EditValue) Then Exit Sub
        ' The unit cost is only a suggestion that the user may overwrite before adding the line.
        Dim dtItem As DataTable = daItem.GetItemDetailView(cboItem.EditValue)
        If dtItem.Rows.Count = 0 Then Exit Sub
        lblItemCode.Text = dtItem.Rows(0)("ItemCode").ToString
        txtUnitCost.Text = dtItem.Rows(0)("UnitCost").ToString
        lblBalance.Text = "Balance : " & dtItem.Rows(0)("BalanceQty").ToString
    End Sub

    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        If cboItem.EditValue Is Nothing OrElse IsDBNull(cboItem.EditValue) Then Exit Sub
        ' The quantity must be a non-zero whole number. A positive value adds stock and a negative
        ' one removes it, so "2.5" and "0" are rejected but "-3" is accepted.
        If Not IsNumeric(txtQty.Text) OrElse CDbl(txtQty.Text) = 0 OrElse CDbl(txtQty.Text) <> Int(CDbl(txtQty.Text)) Then
            MsgBox("Please Fill In Quantity In Numeric", MsgBoxStyle.Exclamation)
            txtQty.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtUnitCost.Text) Then
            MsgBox("Please Fill In Unit Cost In Numeric Format", MsgBoxStyle.Exclamation)
            txtUnitCost.Focus()
            Exit Sub
        End If
        Dim Qty As Integer = CInt(txtQty.Text)
        ' Stock taken out may not exceed the balance (less what this adjustment already takes).
        If Qty < 0 Then
            Dim Balance As Double = daItem.GetItemDetailView(cboItem.EditValue).Rows(0)("BalanceQty")
            ' SUM gives DBNull when the item has no lines yet, and Nz turns that into 0. With a
            ' balance of 10 and -4 already listed, a quantity of -7 gives -1 and is refused, while
            ' -6 gives 0 and is allowed.
            Dim Listed As Object = dtDetail.Compute("SUM(Qty)", "ItemID = " & CInt(cboItem.EditValue))
            If Balance + CDbl(Nz(Listed, 0)) + Qty < 0 Then
                MsgBox("Balance Not Enough", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        Dim r As DataRow = dtDetail.NewRow
        ' Sequence numbers run from 1 in list order and are renumbered after each delete.
        r("SeqNo") = dtDetail.Rows.Count + 1
        r("MasterCode") = ""
        r("ItemID") = cboItem.EditValue
        r("ItemCode") = lblItemCode.Text
        r("ItemName") = cboItem.Text
        r("Qty") = Qty
        r("UnitCost") = CDec(txtUnitCost.Text)
        ' The subtotal keeps the quantity's sign, so -3 at 2.50 gives -7.50.
        r("SubTotal") = Qty * CDec(txtUnitCost.Text)
        dtDetail.Rows.Add(r)
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Row As Integer = GridView1.FocusedRowHandle
        ' The focused row handle is used directly as the index into dtDetail.
        If GridView1.RowCount < 1 Or Row < 0 Or Row >= dtDetail.Rows.Count Then Exit Sub
        dtDetail.Rows(Row).Delete()
        ' AcceptChanges removes the deleted row from Rows, so the count and the indexes in the
        ' renumbering loop cover only the remaining lines.
        dtDetail.AcceptChanges()
        For i As Integer = 0 To dtDetail.Rows.Count - 1
            dtDetail.Rows(i)("SeqNo") = i + 1
        Next
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If dtDetail.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Code As String
        If Action = "ADD" Then
            ' The new code is advanced only after the master insert succeeds. A failed insert
            ' leaves it for the next save.
            Code = daCode.GetNewAdjustmentCode
            If Not daStock.INSERT2TTMasterAdjustment(Code, cboDate.DateTime, txtRemarks.Text, moPublicValue.CurrUserName, 0) Then Exit Sub
            daCode.UpdateAdjutsmentCode()
        Else
            Code = MasterCode
            If Not daStock.UPDATE2TTMasterAdjustment(ID, cboDate.DateTime, txtRemarks.Text) Then Exit Sub
            ' The stored lines are undone before the current ones are applied.
            For Each r As DataRow In dtDetailTemp.Rows
                ' Each stored line is reversed by applying its quantity negated, together with its
                ' stored unit cost.
                daItem.UpdateItemUnitCost_Balance(r("ItemID"), -r("Qty"), r("UnitCost"))
                daItem.UpdateItemStockBalance(r("ItemID"), -r("Qty"))
            Next
            ' All stored lines for the code are deleted, so the loop below can insert every
            ' current line afresh with its new sequence numbers.
            daStock.DELETE2AdjustmentDetail(Code)
        End If
        For Each r As DataRow In dtDetail.Rows
            ' Every line is saved and then applied to both the item's unit cost and its balance,
            ' in that order.
            daStock.INSERT2TTDetailAdjustment(r("SeqNo"), Code, r("ItemID"), r("ItemCode").ToString, r("ItemName").ToString, r("Qty"), r("UnitCost"), r("SubTotal"))
            daItem.UpdateItemUnitCost_Balance(r("ItemID"), r("Qty"), r("UnitCost"))
            daItem.UpdateItemStockBalance(r("ItemID"), r("Qty"))
        Next
        MsgBox("Save Successfully", MsgBoxStyle.Information)
        txtCode.Text = Code
        ' Disabling Save keeps this form from applying the same lines to stock a second time.
        btnSave.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
