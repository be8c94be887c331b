' Lists non-cancelled sales records for a date range in a grid, recalculates each record's
' commission and push money, and prints a commission report. Show loads the records into dtDetail,
' which Calculate then uses. Calculate first stores a temporary commission rate for every active
' sales person, based on their total sales in the range. It then starts DoWork on a background
' thread that writes the figures back row by row. Progress and the final grid reload return to the
' form through BeginInvoke, and the shared calcThread field blocks Show and Calculate while a
' calculation is alive.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPivotGrid
Imports System.Data.SqlClient
Imports System.IO

Public Class SalesCommision
    Dim dtDetail As New DataTable
    Dim daSales As New clsSales
    Dim intDsCount As Integer
    Dim _Commision As Double
    Dim _PushMoney As Double
    Dim daSalesPerson As New clsSalesPerson
    Dim calcThread As System.Threading.Thread
    ''' <summary>
    ''' One layout file is shared by Save Layout and Load Default.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\SalesCommision.xml"

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If File.Exists(Filename) Then
                ' Load Default only deletes the saved layout file and closes the form; the message
                ' asks the user to reopen it.
                File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' This sets the context menu on the form, not the grid, and it stays set for every
            ' later right click anywhere on the form.
            Me.ContextMenu = ContextMenu1
        End If
    End Sub

    Private Sub btnSHow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSHow.Click
        ' DoWork reads dtDetail row by row, so replacing the table here during a run is refused.
        If calcThread IsNot Nothing AndAlso calcThread.IsAlive Then
            MsgBox("Calculation Is Still Running", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If cboDate.EditValue = Nothing Then
            ' Empty pickers default to the last six months; btnPrint applies the same defaults.
            cboDate.DateTime = Now.AddMonths(-6)
        End If
        If cboDateTo.EditValue = Nothing Then
            cboDateTo.DateTime = Now
        End If
        ' The old table, still bound to the grid, is emptied before the reference is replaced by
        ' the freshly loaded one.
        dtDetail.Clear()
        dtDetail = daSales.GetAllMasteDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)
        GridControl1.DataSource = dtDetail
        ' The maximum matches the count that DoWork reports, so the bar ends full.
        ProgressBarControl1.Properties.Maximum = dtDetail.Rows.Count
    End Sub

    Private Sub SalesCommision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDataToLookUpEdit_Grid("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Dim mythrd As System.Threading.Thread
        If calcThread IsNot Nothing AndAlso calcThread.IsAlive Then
            MsgBox("Calculation Is Still Running", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' RowCount counts only rows left after the grid's filters, but DoWork processes every row in
        ' dtDetail.
        If GridView1.RowCount = 0 Then
            MsgBox("No Records Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want To Calculate ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' This runs to completion on the UI thread before the worker starts, so every active sales
        ' person's TempCommision is written before any row is processed. The date pickers already
        ' hold values here, because a non-empty grid means Show has run.
        UpdateAllSalesPersonTempCommisionRate()

        mythrd = New System.Threading.Thread(AddressOf DoWork)
        calcThread = mythrd
        ' The thread is kept in calcThread so that later clicks can check IsAlive.
        mythrd.Start()
    End Sub

    Private Sub UpdateAllSalesPersonTempCommisionRate()

        Dim mySelectCommand As SqlCommand
        Dim myDataAdapter As SqlDataAdapter
        Dim myDataSet As DataSet
        Dim TempCommision As Double
        Dim sql As String
        Dim TotalSales As Double
        ' Sales with TTDate from 00:00:00 on the first day up to, but not including, 00:00:00 on
        ' the day after the last day are summed.
        Dim DateFrom As DateTime = New DateTime(cboDate.DateTime.Year, cboDate.DateTime.Month, cboDate.DateTime.Day, 0, 0, 0)
        Dim DateTo As DateTime
        DateTo = New DateTime(cboDateTo.DateTime.Year, cboDateTo.DateTime.Month, cboDateTo.DateTime.Day, 0, 0, 0).AddDays(1)
        Dim SalesPersonID As Integer

        sql = "SELECT * FROM SalesPerson WHERE Status = 1"
        ' Fill opens and closes a closed connection itself, but ExecuteScalar and ExecuteNonQuery
        ' below need gCnnPCE to be open already.
        mySelectCommand = New SqlCommand(sql, gCnnPCE)

        myDataAdapter = New SqlDataAdapter(mySelectCommand)

        myDataSet = New DataSet
        myDataAdapter.Fill(myDataSet, "SalesPerson")

        For cnt As Integer = 0 To myDataSet.Tables("SalesPerson").Rows.Count - 1
            SalesPersonID = myDataSet.Tables("SalesPerson").Rows(cnt)("ID")
            ' ISNULL turns a sales person with no sales in the range into 0, so the conversion to
            ' Double never sees DBNull.
            sql = "SELECT ISNULL(SUM (TotalAmount),0) FROM TTMaster WHERE SalesPerson = @SalesPersonID"
            ' A sale at 23:59 on the last chosen day is still below DateTo and is counted.
            sql &= " AND TTMaster.TTDate >= @DateFrom AND TTMaster.TTDate < @DateTo "
            mySelectCommand.CommandText = sql
            ' The one command object is reused, so its parameters are cleared each time; adding
            ' the same names again would fail.
            mySelectCommand.Parameters.Clear()
            mySelectCommand.Parameters.AddWithValue("@SalesPersonID", SalesPersonID)
            mySelectCommand.Parameters.AddWithValue("@DateFrom", DateFrom)
            mySelectCommand.Parameters.AddWithValue("@DateTo", DateTo)
            TotalSales = mySelectCommand.ExecuteScalar
            TempCommision = daSalesPerson.GetSalesPersonCommisionFromManager(SalesPersonID, TotalSales)
            sql = "UPDATE SalesPerson SET TempCommision = @TempCommision WHERE ID = @SalesPersonID"
            mySelectCommand.CommandText = sql
            mySelectCommand.Parameters.Clear()
            mySelectCommand.Parameters.AddWithValue("@TempCommision", TempCommision)
            mySelectCommand.Parameters.AddWithValue("@SalesPersonID", SalesPersonID)
            mySelectCommand.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' These fields are written only by DoWork and carry each row's values into the calculation and
    ''' update calls.
    ''' </summary>
    Dim TotalSale As Double
    Dim TotalProfit As Double
    Dim SalesPersonID As Integer
    Dim ID As Integer
    Dim RefCommisionRate As Double
    ''' <summary>
    ''' This runs on a worker thread: grid and label updates go through BeginInvoke, and message
    ''' boxes through Invoke. The loop stops at the first failing row, and rows already updated
    ''' stay updated.
    ''' </summary>
    Sub DoWork()
        ' The count is taken once at the start; ShowProgress and the final message both use it.
        intDsCount = dtDetail.Rows.Count
        For i As Integer = 0 To intDsCount - 1
            Try
                TotalSale = dtDetail.Rows(i)("TotalAmount")
                SalesPersonID = dtDetail.Rows(i)("SalesPerson")
                _Commision = daSales.CalculateSalesCommisionByTempRate(TotalSale, SalesPersonID, RefCommisionRate)
                _PushMoney = daSales.CalculateSalesPushMoney(TotalSale, SalesPersonID)
                ID = dtDetail.Rows(i)("ID")
                daSales.UPDATE2TTMaster_Commision(ID, _Commision, _PushMoney, RefCommisionRate)
                ' The loop pauses 50 ms per row, so 200 rows take at least 10 seconds in total.
                System.Threading.Thread.Sleep(50)
                ' The 1-based count is passed as the sender, so the last row sets the bar to its
                ' maximum.
                Me.BeginInvoke(New EventHandler(AddressOf ShowProgress), i + 1)
            Catch ex As Exception
                ' Invoke blocks the worker until the message is dismissed, and i + 1 reports the
                ' failing row 1-based.
                Me.Invoke(New MethodInvoker(Sub() MsgBox(i + 1 & " Rows Data Was Invalid. Please Check- " & ex.Message, MsgBoxStyle.Exclamation)))
                Exit Sub
            End Try
        Next
        Me.Invoke(New MethodInvoker(Sub() MsgBox(intDsCount & " Records Data Calculate Successfully", MsgBoxStyle.Information)))
        ' The parameterless OnWorkDone is accepted as an EventHandler through Visual Basic relaxed
        ' delegate conversion.
        Me.BeginInvoke(New EventHandler(AddressOf OnWorkDone), 0)
    End Sub
    Sub ShowProgress(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender is the boxed row count from DoWork and is converted implicitly to the bar
        ' position.
        ProgressBarControl1.Position = sender
        ' For example, after row 37 of 120 the label reads "37/120 Records Calculated".
        lblProcessStatus.Text = sender & "/" & intDsCount & " Records Calculated"
    End Sub

    Sub OnWorkDone()
        ' The reload uses whatever dates the pickers hold now, so it shows the stored commission
        ' values for that range.
        dtDetail.Clear()
        dtDetail = daSales.GetAllMasteDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim i As New CommonPrint
        Dim ds As New DataSet
        Dim temp As New DataTable
        Dim ccol As DataColumn
        Dim dtMaster As New DataTable
        Dim mydataadapter As SqlDataAdapter
        Dim myCompany As New clsCompanyProfile
        Dim dtCompanyInfo As New DataTable
        Dim dtSalesPerson As New DataTable

        Dim dtRECORDS As New DataTable

        If cboDate.EditValue = Nothing Then
            cboDate.DateTime = Now.AddMonths(-6)
        End If
        If cboDateTo.EditValue = Nothing Then
            cboDateTo.DateTime = Now
        End If
        dtCompanyInfo = myCompany.GetCompanyProfile
        dtSalesPerson = daSales.GetSalesPerson
        ' The report loads its data afresh from the database, so the grid's filters and any
        ' unsaved grid state do not affect it.
        dtRECORDS = daSales.GetAllMasteDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)

        Dim dtSALESPERSON1 As New DataTable
        Dim dtRECORDS1 As New DataTable
        Dim DCOMPINFO1 As New DataTable
        ' The tables are copied before being added, because a DataTable can belong to only one
        ' DataSet and Tables.Add would throw for one already owned elsewhere.
        dtSALESPERSON1 = dtSalesPerson.Copy
        dtRECORDS1 = dtRECORDS.Copy
        DCOMPINFO1 = dtCompanyInfo.Copy

        ds.Tables.Add(dtSALESPERSON1)
        ds.Tables.Add(dtRECORDS1)
        ds.Tables.Add(DCOMPINFO1)
        ds.Tables.Add("DateFromTo")

        ds.Tables("DateFromTo").Columns.Add("DateFrom", GetType(DateTime))
        ds.Tables("DateFromTo").Columns.Add("DateTo", GetType(DateTime))
        ds.Tables("DateFromTo").Columns.Add("strDate", GetType(String))
        ds.Tables("DateFromTo").Rows.Add()
        ds.Tables("DateFromTo").Rows(0).Item("DateFrom") = cboDate.EditValue
        ds.Tables("DateFromTo").Rows(0).Item("DateTo") = cboDateTo.EditValue
        ' The dates are formatted as two-digit day, two-digit month and four-digit year, joined by
        ' "to".
        ds.Tables("DateFromTo").Rows(0).Item("strDate") = cboDate.DateTime.ToString("dd/MM/yyyy") & " to " & cboDateTo.DateTime.ToString("dd/MM/yyyy")
        ' The relation finds the copied tables by their TableName, so the loaded tables must be
        ' named SALESPERSON and RECORDS. Each record's SalesPerson value must also match a sales
        ' person ID, or adding the relation throws.
        ds.Relations.Add("SalesPersonDetail", ds.Tables("SALESPERSON").Columns("ID"), ds.Tables("RECORDS").Columns("SalesPerson"))


        i.Text = "SALES COMMISION REPORT"
        i.ReportCategory = ReportCategory.SalesCommision
        i.ds = ds
        i.ShowDialog()
    End Sub
End Class
