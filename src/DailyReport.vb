''' <summary>
''' Daily Report: the sales documents of the chosen days (clsSales, cancelled ones, quotations,
''' sales orders and loan outs left out) with their totals, printed through CommonPrint.
''' </summary>
Public Class DailyReport
    Private daSales As New clsSales

    Private Sub DailyReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' Both ends start at today, so the first list shows only today's documents.
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' The grid, the totals and the print all go through this call. Printing queries again with the
    ''' dates in the editors at that moment, not the dates of the last Show.
    ''' </summary>
    Private Function GetDocuments() As DataTable
        Return daSales.GetAllMasteDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)
    End Function

    Private Sub RefreshGrid()
        Dim dt As DataTable = GetDocuments()
        GridControl1.DataSource = dt
        ' Null amounts are skipped and add nothing. Format keeps two decimals, so amounts of 10.5
        ' and 4 show a total of 14.50.
        Dim Total As Double = 0, Received As Double = 0
        For Each dr As DataRow In dt.Rows
            If Not IsDBNull(dr("NetAmount")) Then Total += CDbl(dr("NetAmount"))
            If Not IsDBNull(dr("ReceivedAmount")) Then Received += CDbl(dr("ReceivedAmount"))
        Next
        lblTotal.Text = "Documents : " & dt.Rows.Count & "     Net Total : " & Format(Total, "0.00") & "     Received : " & Format(Received, "0.00")
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        RefreshGrid()
    End Sub

    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
        RefreshGrid()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ds As New DataSet
        ' Copies are added because a DataTable can belong to only one DataSet.
        ds.Tables.Add(GetDocuments.Copy)
        ds.Tables.Add(New clsCompanyProfile().GetCompanyProfile.Copy)
        ' This one-row table carries the chosen date range to the layout.
        ds.Tables.Add("DateFromTo")
        ds.Tables("DateFromTo").Columns.Add("DateFrom", GetType(Date))
        ds.Tables("DateFromTo").Columns.Add("DateTo", GetType(Date))
        ds.Tables("DateFromTo").Rows.Add(cboDate.DateTime, cboDateTo.DateTime)

        Dim cp As New CommonPrint
        cp.Text = "DAILY REPORT"
        ' CommonPrint lists only the layouts saved under category 34.
        cp.ReportCategory = ReportCategory.DailyReport
        cp.ds = ds
        cp.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
