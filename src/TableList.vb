''' <summary>
''' The F&amp;B tables and the order of the one that is open (clsTable): members check in to a table
''' (it turns BUSY), items are ordered for it, and Bill hands its guests and order to the cash
''' bill (Action "PASS"). Once that bill is saved the order and guests are cleared and the table
''' is READY again.
''' </summary>
Public Class TableList
    Dim daTable As New clsTable
    Dim daItem As New clsItem
    Dim daMember As New clsMemberFunc
    ''' <summary>
    ''' The table that is open; "" until one is opened.
    ''' </summary>
    Dim TableNo As String = ""

    Private Sub TableList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        LoadDataToLookUpEdit("SELECT * FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        txtQty.Text = 1
        RefreshTables()
        OpenTable("")
    End Sub

    Private Sub RefreshTables()
        GridControl1.DataSource = daTable.GetAllTable
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshTables()
        OpenTable(TableNo)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click, GridView1.DoubleClick
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        OpenTable(GridView1.GetRowCellValue(row, GridView1.Columns("TableNo")).ToString)
    End Sub

    ''' <summary>
    ''' Shows the guests and the order of a table and its total.
    ''' </summary>
    Private Sub OpenTable(ByVal No As String)
        TableNo = No
        lblTableNo.Text = No
        lblStatus.Text = ""
        GridControl2.DataSource = daTable.GetAllPaxByTableNo(No)
        Dim dtOrder As DataTable = daTable.GetOrderByTableNo(No)
        GridControl3.DataSource = dtOrder
        Dim dblTotal As Double = 0
        For Each dr As DataRow In dtOrder.Rows
            dblTotal += Val(dr("SubTotal").ToString)
        Next
        lblTotal.Text = FormatNumber(dblTotal, 2)
    End Sub

    Private Function TableOpened() As Boolean
        If TableNo = "" Then lblStatus.Text = "Please Open A Table !"
        Return TableNo <> ""
    End Function

    Private Sub btnCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckIn.Click
        If Not TableOpened() Then Exit Sub
        Dim dtMember As DataTable = daMember.GetMemberDetailByMemberCardNo(txtMemberCardNo.Text.Trim)
        If dtMember.Rows.Count = 0 Then
            MsgBox("No Member Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A member sits at one table at a time.
        If daTable.ValidateExistMemberCardNo(txtMemberCardNo.Text.Trim) Then
            MsgBox("This Member Already Check In", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        daTable.INSERT2TablePax(TableNo, txtMemberCardNo.Text.Trim, dtMember.Rows(0)("Name").ToString, Now, Now)
        daTable.UpdateTableStatus(TableNo, "BUSY", daTable.GetAllPaxByTableNo(TableNo).Rows.Count)
        txtMemberCardNo.Text = ""
        RefreshTables()
        OpenTable(TableNo)
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        If Not TableOpened() Then Exit Sub
        If cboItem.EditValue Is Nothing OrElse Not IsNumeric(txtQty.Text) OrElse CInt(txtQty.Text) <= 0 Then
            lblStatus.Text = "Please Select Item And Quantity !"
            Exit Sub
        End If
        Dim dt As DataTable = daItem.GetItemDetailView(cboItem.EditValue)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim Qty As Integer = CInt(txtQty.Text)
        Dim UnitPrice As Decimal = dt.Rows(0)("UnitPrice")
        daTable.INSERT2TableOrder(TableNo, dt.Rows(0)("ID"), dt.Rows(0)("ItemCode").ToString, dt.Rows(0)("ItemName").ToString, _
                                  dt.Rows(0)("Category"), dt.Rows(0)("CategoryName").ToString, Qty, UnitPrice, UnitPrice * Qty, Now, CurrUserName)
        ' An order marks the table busy, guests or not.
        If daTable.GetTableByTableStatus("READY").Select("TableNo = '" & TableNo.Replace("'", "''") & "'").Length > 0 Then
            daTable.UpdateTableStatus(TableNo, "BUSY", daTable.GetAllPaxByTableNo(TableNo).Rows.Count)
            RefreshTables()
        End If
        cboItem.EditValue = Nothing
        txtQty.Text = 1
        OpenTable(TableNo)
    End Sub

    Private Sub btnDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteItem.Click
        If GridView3.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView3.GetSelectedRows)
        daTable.Delete2TableOrder(GridView3.GetRowCellValue(row, GridView3.Columns("ID")))
        OpenTable(TableNo)
    End Sub

    ''' <summary>
    ''' The cash bill takes the first guest as its customer and the order as its lines.
    ''' </summary>
    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBill.Click
        If Not TableOpened() Then Exit Sub
        Dim dtOrder As DataTable = daTable.GetOrderByTableNo(TableNo)
        If dtOrder.Rows.Count = 0 Then
            lblStatus.Text = "No Order !"
            Exit Sub
        End If
        Dim dtPax As DataTable = daTable.GetAllPaxByTableNo(TableNo)
        If dtPax.Rows.Count = 0 Then dtPax.Rows.Add(dtPax.NewRow)
        ' The cash bill also reads an item description, which a table order doesn't keep.
        If Not dtOrder.Columns.Contains("ItemDesc") Then dtOrder.Columns.Add("ItemDesc", GetType(String))
        For Each dr As DataRow In dtOrder.Rows
            If IsDBNull(dr("ItemDesc")) Then dr("ItemDesc") = ""
        Next

        moPublicValue.FGT_CashBillSaveYesNo = False
        Dim frm As New CASHBILL
        frm.Action = "PASS"
        frm.dtPax = dtPax
        frm.dtOrder = dtOrder
        frm.ShowDialog()
        If moPublicValue.FGT_CashBillSaveYesNo Then
            moPublicValue.FGT_CashBillSaveYesNo = False
            daTable.CheckOut_ALL(TableNo, Now)
            daTable.Delete2TableOrderByTableNo(TableNo)
            daTable.CancelTable(TableNo)
            lblStatus.Text = "Bill Saved, Table Ready"
        End If
        RefreshTables()
        OpenTable(TableNo)
    End Sub

    Private Sub btnCancelTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTable.Click
        If Not TableOpened() Then Exit Sub
        If MsgBox("Are You Sure Want to Cancel This Table ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        daTable.Delete2TableOrderByTableNo(TableNo)
        daTable.CancelTable(TableNo)
        RefreshTables()
        OpenTable(TableNo)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
