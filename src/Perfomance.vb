''' <summary>
''' Charts monthly sales totals and profit for a chosen date range. The Show button checks both
''' dates and the range, then RefreshGrid sums SubTotal and Profit per calendar month from
''' TTDetailView. It binds series 0 to the sales sum and series 1 to the profit sum.
''' </summary>
Public Class Perfomance
    Private Sub Perfomance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If cboDateFrom.EditValue = Nothing Or cboDateTo.EditValue = Nothing Then
            MsgBox("Please Choose Date", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf DateDiff(DateInterval.Month, cboDateFrom.DateTime, cboDateTo.DateTime) > 6 Then
            MsgBox("Maximum Date Range is 6 Months")
            Exit Sub
        Else
            RefreshGrid()

        End If
    End Sub
    Private Sub RefreshGrid()
        ' The query compares with >= and strict <, so the window runs from 00:00:00 on the first
        ' day up to, but not including, 00:00:00 on the day after the last.
        Dim DateFrom As New Date(cboDateFrom.DateTime.Year, cboDateFrom.DateTime.Month, cboDateFrom.DateTime.Day, 0, 0, 0)
        Dim DateTo As Date = New Date(cboDateTo.DateTime.Year, cboDateTo.DateTime.Month, cboDateTo.DateTime.Day, 0, 0, 0).AddDays(1)

        Dim MSQL As String

        ' Cancelled rows and the QUOTATION category are left out, and rows are ordered by year,
        ' then month, so they come back in date order.
        MSQL = "SELECT SUM(SubTotal) AS Value, SUM(Profit) AS Value2, DATEPART(MM,TTDate) AS Argument , DATEPART(YY,TTDate) AS ArgumentB" & _
                             " FROM TTDetailView " & _
                             " WHERE TTDate >= @DateFrom AND TTDate < @DateTo AND Cancelled = 0 AND Category <> 'QUOTATION'" & _
                             " GROUP BY DATEPART(MM,TTDate), DATEPART(YY,TTDate) ORDER BY DATEPART(YY,TTDate),DATEPART(MM,TTDate)"
        Dim cmd As New SqlClient.SqlCommand(MSQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@DateFrom", DateFrom)
        cmd.Parameters.AddWithValue("@DateTo", DateTo)
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        Dim ds As New DataSet
        da.Fill(ds, "RECORDS")
        ChartControl1.DataSource = ds.Tables(0)
        ChartControl1.Series(0).ValueDataMembers.AddRange(New String() {"Value"})
        ' Only the month number is bound as the argument, and ArgumentB is not bound here.
        ChartControl1.Series(0).ArgumentDataMember = "Argument"
        ChartControl1.Series(1).ValueDataMembers.AddRange(New String() {"Value2"})
        ChartControl1.Series(1).ArgumentDataMember = "Argument"

    End Sub
End Class
