''' <summary>
''' Transaction Listing: the supply (sales) and purchase lines of a date range with their value
''' and GST (clsGST), and their totals. Action "SUPPLY" or "PURCHASE" lists one side only; any
''' other value lists both.
''' </summary>
Public Class GSTListing
    ''' <summary>
    ''' The caller sets Action before the form loads. A Nothing or empty value lists both sides,
    ''' because it differs from both "SUPPLY" and "PURCHASE".
    ''' </summary>
    Public Action As String
    Private daGST As New clsGST
    ''' <summary>
    ''' The grid, the totals and Print all read this table, so a print shows what the last refresh
    ''' produced.
    ''' </summary>
    Private dtList As DataTable

    Private Sub GSTListing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        dtList = New DataTable("TransactionListing")
        For Each c As String In New String() {"DocType", "RefNo", "Name", "ItemCode", "ItemName", "GSTCode"}
            dtList.Columns.Add(c, GetType(String))
        Next
        ' Rows.Add in AddLines fills columns by position, so this column order must match its
        ' argument order.
        dtList.Columns.Add("RefDate", GetType(Date))
        dtList.Columns.Add("Value", GetType(Double))
        dtList.Columns.Add("GSTAmount", GetType(Double))
        ' Supply lines are added before purchase lines.
        If Action <> "PURCHASE" Then AddLines(daGST.GetSupplyData(cboDate.DateTime, cboDateTo.DateTime))
        If Action <> "SUPPLY" Then AddLines(daGST.GetPurchaseData(cboDate.DateTime, cboDateTo.DateTime))
        GridControl1.DataSource = dtList

        ' Each DocType maps to {value sum, GST sum}. Example: two rows of one type with values 100
        ' and 50 and GST 6 and 3 show as 150.00 (GST 9.00).
        Dim Totals As New Dictionary(Of String, Double())
        For Each dr As DataRow In dtList.Rows
            If Not Totals.ContainsKey(dr("DocType")) Then Totals(dr("DocType")) = New Double() {0, 0}
            Totals(dr("DocType"))(0) += dr("Value")
            Totals(dr("DocType"))(1) += dr("GSTAmount")
        Next
        lblTotal.Text = ""
        For Each k As String In Totals.Keys
            lblTotal.Text &= k & " : " & Format(Totals(k)(0), "0.00") & " (GST " & Format(Totals(k)(1), "0.00") & ")     "
        Next
    End Sub

    Private Sub AddLines(ByVal dt As DataTable)
        For Each dr As DataRow In dt.Rows
            ' The source's GSTCode2 fills the GSTCode column. Null amounts become 0 so the totals
            ' never add a DBNull.
            dtList.Rows.Add(dr("DocType"), dr("RefNo"), dr("Name"), dr("ItemCode"), dr("ItemName"), dr("GSTCode2"), dr("RefDate"), _
                IIf(IsDBNull(dr("Value")), 0, dr("Value")), IIf(IsDBNull(dr("GSTAmount")), 0, dr("GSTAmount")))
        Next
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        RefreshGrid()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ds As New DataSet
        ' The report receives copies of the listing and the company profile, plus a one-row
        ' DateFromTo table with the range.
        ds.Tables.Add(dtList.Copy)
        ds.Tables.Add(New clsCompanyProfile().GetCompanyProfile.Copy)
        ds.Tables.Add("DateFromTo")
        ds.Tables("DateFromTo").Columns.Add("DateFrom", GetType(Date))
        ds.Tables("DateFromTo").Columns.Add("DateTo", GetType(Date))
        ds.Tables("DateFromTo").Rows.Add(cboDate.DateTime, cboDateTo.DateTime)

        Dim cp As New CommonPrint
        cp.Text = "TRANSACTION LISTING"
        cp.ReportCategory = ReportCategory.GSTTransactionListing
        cp.ds = ds
        cp.ShowDialog()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
