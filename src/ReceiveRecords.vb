''' <summary>
''' Lists the receipts (all, or by date range) and reopens one in ItemReceive for edit, as
''' CashBillRecords does for bills; Cancel takes a receipt's quantities back out of stock.
''' </summary>
Public Class ReceiveRecords
    Dim daStock As New clsStock

    ''' <summary>
    ''' The date pickers start at the first of the current month through now, but the grid opens
    ''' with every receipt. The range is applied only when Refresh is pressed.
    ''' </summary>
    Private Sub ReceiveRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        cboDateFrom.DateTime = New Date(Now.Year, Now.Month, 1)
        cboDateTo.DateTime = Now
        GridControl1.DataSource = daStock.GetALLReceiveTTMaster
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GridControl1.DataSource = daStock.GetALLReceiveTTMaster_DateRange(cboDateFrom.DateTime, cboDateTo.DateTime)
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        GridControl1.DataSource = daStock.GetALLReceiveTTMaster
    End Sub

    Private Sub ShowChild(ByVal frm As Form)
        ' Opened in Main's window area when this list is there.
        If Me.MdiParent IsNot Nothing Then frm.MdiParent = Me.MdiParent
        ' Show is modeless, so this list stays open and usable while the receipt form is open, and
        ' the grid is not reloaded when that form closes.
        frm.Show()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New ItemReceive
        frm.Action = "ADD"
        ShowChild(frm)
    End Sub

    Private Function FocusedValue(ByVal Field As String) As Object
        Return GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns(Field))
    End Function

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Nothing is opened when the grid is empty or the focused handle is negative, because a
        ' negative handle is not a data row.
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim frm As New ItemReceive
        frm.Action = "EDIT"
        frm.ID = CInt(FocusedValue("ID"))
        frm.MasterCode = FocusedValue("ReceiveCode").ToString
        ' The Cancelled cell is turned into 1 or 0 for the form: a true flag gives 1 and a false
        ' one gives 0.
        frm.Cancelled = IIf(CBool(Nz(FocusedValue("Cancelled"), 0)), 1, 0)
        ShowChild(frm)
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then Exit Sub
        ' A receipt already flagged as cancelled is turned away before the prompt, so its cancel
        ' cannot run a second time.
        If CBool(Nz(FocusedValue("Cancelled"), 0)) Then
            MsgBox("This Records Already Cancel, Cannot Cancel Again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Cancel The Receive", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The receipt is found by its ReceiveCode. When the call returns False, nothing is shown
        ' and the grid is left as it was.
        If daStock.CancelTTReceive(FocusedValue("ReceiveCode").ToString) Then
            MsgBox("Cancel Successfully", MsgBoxStyle.Information)
            ' Reloading through Show All lists every receipt again, so any date range that was
            ' applied is dropped.
            btnShowAll_Click(sender, e)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
