Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

''' <summary>
''' The report categories: Reports.Category and Category_Report.CategoryID. Every print button
''' names its category from this one list or by the same number.
''' </summary>
Public Enum ReportCategory
    CashBill = 1
    Invoice = 3
    SalesOrder = 5
    Payroll = 24
    ServiceReportO3 = 25 ' Service Form
    REPAIR = 26 ' Repair Form
    RMAReturn = 27 ' Return Form
    ReplaceForm = 28
    PurchaseReturn = 30
    CustomerLabel = 32
    DeliveryAddressLabel = 33
    DailyReport = 34
    PaymentReceive = 35
    StudentRegister = 36 ' Register Form
    SchoolFee = 37
    SalesLoanOut = 38 ' Loan Out
    DAILY_COLLECTION = 39 ' Collection
    SalesCommision = 40
    DailyPaymentReceived = 41
    GENERAL_REPORT = 42 ' Service Records Report
    GST03 = 43
    GSTGAF = 44
    GSTTransactionListing = 45
    GSTSummary = 46
End Enum

''' <summary>
''' Lists the layouts that Report Manager keeps in table Reports for ReportCategory, and previews
''' or prints the chosen one with ds as its data.
''' </summary>
Public Class CommonPrint
    Public ReportCategory As Integer
    Public ds As DataSet

    Private Sub CommonPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        Dim cmd As New SqlCommand("SELECT ID, ReportName, Remark FROM Reports WHERE Category = @Category ORDER BY ReportName", gCnnPCE)
        cmd.Parameters.AddWithValue("@Category", ReportCategory)
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter(cmd)
        adp.Fill(dt)
        GridControl1.DataSource = dt
        ' The layout marked DEFAULT in Report Manager is chosen first.
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("Remark").ToString = "DEFAULT" Then GridView1.FocusedRowHandle = i
        Next
        If dt.Rows.Count = 0 Then
            lblMessage.Text = "No report layout saved for this category (" & ReportCategory & "). Add one in Report Manager."
            btnPreview.Enabled = False
            btnPrint.Enabled = False
        Else
            lblMessage.Text = dt.Rows.Count & " layout(s) found"
        End If
    End Sub

    ''' <summary>
    ''' The chosen layout with ds as its data, or Nothing when no layout is chosen.
    ''' </summary>
    Private Function LoadReport() As XtraReport
        If GridView1.RowCount = 0 Then
            MsgBox("No Report Found, Please Add Report In Report Manager", MsgBoxStyle.Exclamation)
            Return Nothing
        End If
        Dim row As Integer = GridView1.FocusedRowHandle
        If row < 0 Then row = 0
        moReport.intReportID = CInt(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        Dim cmd As New SqlCommand("SELECT ReportFile FROM Reports WHERE ID = @ID", gCnnPCE)
        cmd.Parameters.AddWithValue("@ID", moReport.intReportID)
        Dim bytes As Byte() = CType(cmd.ExecuteScalar, Byte())
        Dim report As XtraReport = XtraReport.FromStream(New System.IO.MemoryStream(bytes), True)
        report.DataSource = ds
        report.PrintingSystem.ShowMarginsWarning = False
        Return report
    End Function

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim report As XtraReport = LoadReport()
        If report IsNot Nothing Then report.ShowPreview()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim report As XtraReport = LoadReport()
        If report Is Nothing Then Exit Sub
        report.Print()
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnPreview_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
