Imports System.Data.SqlClient

''' <summary>
''' The bills of the F&amp;B orders of a date range: the orders that FNB parks for a table (TTMaster
''' "SALES ORDER" rows with a table number). Open shows an order in FNB; Close Bill settles it in
''' cash (one payment row of its amount), marks it closed and frees its table.
''' </summary>
Public Class FnBBill
    ''' <summary>
    ''' daCode is shared by Close Bill: it hands out the next payment code and advances it once a
    ''' payment row is saved.
    ''' </summary>
    Dim daCode As New clsCode
    Dim daTable As New clsTable

    Private Sub FnBBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        ' Both ends start at today, so the grid first shows only today's orders.
        cboDateFrom.DateTime = Now.Date
        cboDateTo.DateTime = Now.Date
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        ' The filter leaves out orders whose table number is null, blank or "0". The left join
        ' keeps orders with no matching customer, whose CustomerName is then null.
        Dim sql As String = "SELECT TTMaster.ID, TTMaster.MasterCode, TTMaster.TTDate, TTMaster.TableNo, TTMaster.CustomerID, TTMaster.NetAmount, " & _
            "TTMaster.ReceivedAmount, TTMaster.TransferToCBIV, Customer.Name AS CustomerName FROM TTMaster LEFT OUTER JOIN Customer ON TTMaster.CustomerID = Customer.ID " & _
            "WHERE TTMaster.Category = @Category AND TTMaster.TableNo IS NOT NULL AND TTMaster.TableNo <> '' AND TTMaster.TableNo <> '0' " & _
            "AND TTMaster.TTDate >= @DateFrom AND TTMaster.TTDate < @DateTo ORDER BY TTMaster.TTDate DESC"
        Dim cmd As New SqlCommand(sql, gCnnPCE)
        cmd.Parameters.AddWithValue("@Category", "SALES ORDER")
        cmd.Parameters.AddWithValue("@DateFrom", cboDateFrom.DateTime.Date)
        ' The upper bound is exclusive and one day past the To date, so orders at any time on that
        ' date are included. Example: From and To both set to the 5th select TTDate from 5th 00:00
        ' up to, but not including, 6th 00:00.
        cmd.Parameters.AddWithValue("@DateTo", cboDateTo.DateTime.Date.AddDays(1))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        GridControl1.DataSource = dt
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click, GridView1.DoubleClick
        If GridView1.RowCount = 0 Then Exit Sub
        ' The selection is converted to a single Integer row handle, so this expects exactly one
        ' selected row.
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' FNB receives a one-row table with just the order's table number in a TableNo column.
        Dim dtTable As New DataTable
        dtTable.Columns.Add("TableNo", GetType(String))
        dtTable.Rows.Add(GridView1.GetRowCellValue(row, GridView1.Columns("TableNo")).ToString)
        Dim frm As New FNB
        frm.Action = "CLOSEBILL"
        frm.Category = "CLOSE BILL"
        frm.dtTable = dtTable
        frm.ShowDialog()
        ' The grid reloads after the dialog closes so changes made in FNB appear.
        RefreshGrid()
    End Sub

    Private Sub btnCloseBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseBill.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' The flag is read through Val on its text, so a null flag counts as 0 and the bill is
        ' treated as open.
        If Val(GridView1.GetRowCellValue(row, GridView1.Columns("TransferToCBIV")).ToString) = 1 Then
            MsgBox("This Bill Already Closed", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Close This Bill ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim ID As Integer = GridView1.GetRowCellValue(row, GridView1.Columns("ID"))
        ' A null NetAmount reads as 0. The whole amount is taken as received in cash.
        Dim Amount As Decimal = Val(GridView1.GetRowCellValue(row, GridView1.Columns("NetAmount")).ToString)
        Dim daPayment As New clsPayment
        ' The payment code advances only when the insert reports success, so a code is used up
        ' only by a saved payment. A blank CustomerID is passed as 0.
        If daPayment.INSERT2TTDetailPayment(daCode.GetNewPaymentCode, GridView1.GetRowCellValue(row, GridView1.Columns("MasterCode")).ToString, ID, "CASH", _
                                            Amount, "", "", Now, Val(GridView1.GetRowCellValue(row, GridView1.Columns("CustomerID")).ToString)) Then
            daCode.UpdatePaymentCode()
        End If
        ' Setting TransferToCBIV to 1 makes any later Close Bill on this order stop at the check
        ' above.
        Dim cmd As New SqlCommand("UPDATE TTMaster SET TransferToCBIV = 1, ReceivedAmount = @Amount WHERE ID = @ID", gCnnPCE)
        cmd.Parameters.AddWithValue("@Amount", Amount)
        cmd.Parameters.AddWithValue("@ID", ID)
        cmd.ExecuteNonQuery()
        daTable.UpdateTableStatus(GridView1.GetRowCellValue(row, GridView1.Columns("TableNo")).ToString, "READY", 0)
        MsgBox("Bill Closed Successfully", MsgBoxStyle.Information)
        ' The reload shows the order with its new flag and received amount.
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
