''' <summary>
''' Charts one active sales person's monthly sales totals. The sales person lookup is filled on
''' load. The Show button checks that both dates and a person are chosen and that the span is at
''' most six months. RefreshGrid then sums the amounts per month and binds them to the chart's first
''' series.
''' </summary>
Public Class SalesPersonPeformance
    Private Sub SalesPersonPeformance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
    End Sub
    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        If cboDateFrom.EditValue = Nothing Or cboDateTo.EditValue = Nothing Then
            MsgBox("Please Choose Date", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' DateDiff by month counts calendar month boundaries crossed, not elapsed days. Jan 31 to
        ' Jul 1 gives 6 and passes, while Jan 1 to Aug 1 gives 7 and is refused.
        If (DateDiff(DateInterval.Month, cboDateFrom.DateTime, cboDateTo.DateTime) > 6) Then
            MsgBox("Maximum Date Range is 6 Months", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If cboSalesPerson.EditValue = Nothing Then
            MsgBox("Please Select Sales Person", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Call RefreshGrid()
    End Sub
    Private Sub RefreshGrid()
        ' The query includes the start and compares strictly at the end, so the range runs from
        ' 00:00:00 on the first day to 23:59:59 on the last.
        Dim DateFrom As Date = New Date(cboDateFrom.DateTime.Year, cboDateFrom.DateTime.Month, cboDateFrom.DateTime.Day, 0, 0, 0)
        Dim DateTo As Date = New Date(cboDateTo.DateTime.Year, cboDateTo.DateTime.Month, cboDateTo.DateTime.Day, 23, 59, 59)
        ' Totals are grouped by year and month and ordered chronologically. Cancelled rows and
        ' quotations are left out.
        Dim sSQLCmd As String = "SELECT SUM(TotalAmount) AS Value,  DATEPART(MM,TTDate) AS Argument , DATEPART(YY,TTDate) AS ArgumentB" & _
                                " FROM TTMasterView " & _
                                " WHERE TTDate >= @DateFrom AND TTDate < @DateTo AND SalesPerson = @SalePersonID AND Cancelled = 0 AND Category <> 'QUOTATION'" & _
                                " GROUP BY DATEPART(MM,TTDate), DATEPART(YY,TTDate)" & _
                                " ORDER BY DATEPART(YY,TTDate),DATEPART(MM,TTDate)"
        Dim sCmd As New SqlClient.SqlCommand(sSQLCmd, moNetwork.gCnnPCE)

        sCmd.Parameters.AddWithValue("@DateFrom", DateFrom)
        sCmd.Parameters.AddWithValue("@DateTo", DateTo)
        sCmd.Parameters.AddWithValue("@SalePersonID", cboSalesPerson.EditValue)
        Dim dAdapter As New SqlClient.SqlDataAdapter(sCmd)
        Dim dsRecords As New DataSet
        dAdapter.Fill(dsRecords, "RECORDS")

        Me.ChartControl1.DataSource = dsRecords.Tables(0)

        ' Value sets each point's height and the month number labels it; the year column is not
        ' bound here.
        Me.ChartControl1.Series(0).ValueDataMembers.AddRange(New String() {"Value"})
        Me.ChartControl1.Series(0).ArgumentDataMember = "Argument"
    End Sub
End Class
