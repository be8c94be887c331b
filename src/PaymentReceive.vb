''' <summary>
''' Payment Records: the payments that Add Payment keeps (clsPayment), with add, edit, delete
''' and the printed list of the payments received in a date range.
''' </summary>
Public Class PaymentReceive
    Private daPayment As New clsPayment

    ''' <summary>
    ''' Both dates start on today, so the printed range covers one day until changed.
    ''' </summary>
    Private Sub PaymentReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' The grid lists every payment from GetAll. The date range is used only when printing.
    ''' </summary>
    Private Sub RefreshGrid()
        GridControl1.DataSource = daPayment.GetAll
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' The grid is reloaded after the dialog closes, whether or not anything was saved.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New AddPayment
        frm.Action = "ADD"
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Edit works on the focused row, passing its ID with Action "EDIT".
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim frm As New AddPayment
        frm.Action = "EDIT"
        frm.ID = CInt(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("ID")))
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Double-clicking reuses the Edit handler, including its empty-grid check.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The row's ID, bill and amount are read before the delete so the bill can be adjusted
        ' afterward.
        Dim row As Integer = GridView1.FocusedRowHandle
        Dim ID As Integer = CInt(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        Dim BillNo As String = GridView1.GetRowCellValue(row, GridView1.Columns("BillNo")).ToString
        Dim Amount As Double = CDbl(GridView1.GetRowCellValue(row, GridView1.Columns("Amount")))
        ' The bill is adjusted only when the delete returns True. For example, deleting a 150.00
        ' payment passes -150.00.
        If daPayment.Delete2Payment(ID) Then
            ' The bill's received amount gives back what this payment had added.
            daPayment.UpdateInvoiceReceivedPaymentAmount(BillNo, -Amount)
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ds As New DataSet
        ' The report gets three tables in this order: payments in the range, company profile, and
        ' a one-row DateFromTo table holding the two bounds.
        ds.Tables.Add(daPayment.GetAll_DateRange(cboDate.DateTime, cboDateTo.DateTime).Copy)
        ds.Tables.Add(New clsCompanyProfile().GetCompanyProfile.Copy)
        ds.Tables.Add("DateFromTo")
        ds.Tables("DateFromTo").Columns.Add("DateFrom", GetType(Date))
        ds.Tables("DateFromTo").Columns.Add("DateTo", GetType(Date))
        ds.Tables("DateFromTo").Rows.Add(cboDate.DateTime, cboDateTo.DateTime)

        Dim frm As New CommonPrint
        frm.Text = "DAILY PAYMENT RECEIVED"
        frm.ReportCategory = ReportCategory.DailyPaymentReceived
        frm.ds = ds
        frm.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
