''' <summary>
''' Shows a customer's school-fee months and lets the user mark them paid and print a receipt. The
''' caller sets CustomerID and dsDetail before the form loads, and Load shows only the rows whose
''' SelectMe is 1. btnPay marks each of those rows paid, prints, and then closes the form. btnPrint
''' builds the same four-table DataSet for CommonPrint but changes no payment status.
''' </summary>
Public Class PaySchoolFeeDetail
    Inherits DevExpress.XtraEditors.XtraForm
    Public CustomerID As Integer
    ''' <summary>
    ''' Must hold SelectMe, ID and the Total column's source field before Load runs, because the row
    ''' filter and later the pay loop read them by name.
    ''' </summary>
    Public dsDetail As New DataTable
    Dim daCustomer As New clsCustomer
    Dim daSchoolFeePaymentRecords As New clsSchoolFeePaymentRecords
    Private Sub PaySchoolFeeDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        Dim view As New DataView(dsDetail)
        ' The filter keeps only flagged rows, so RowCount and the Total summary count only those
        ' rows; three flagged months give 3.
        view.RowFilter = "SelectMe = 1"
        Me.GridControl1.DataSource = view
        lblTotalMonth.Text = GridView1.RowCount
        ' The summary value is computed over the filtered rows the grid is showing.
        lblTotalFee.Text = CDbl(GridColumn_Total.SummaryItem.SummaryValue)

    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()

    End Sub
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        Dim myArray As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        ' The loop walks every visible row, not the user's selection, and updates one ID per call
        ' before anything prints.
        For i As Integer = 0 To GridView1.RowCount - 1
            Dim ID As Integer = GridView1.GetRowCellValue(i, GridView1.Columns("ID"))
            daSchoolFeePaymentRecords.UpdatePaymentStatus(ID)
        Next

        Dim de As New CommonPrint
        Dim dsview As New DataSet
        Dim tableA As New DataTable
        Dim tableB As New DataTable
        Dim daCompanyProfile As New clsCompanyProfile
        Dim tableD As New DataTable
        Dim tableE As New DataTable
        tableA = daCompanyProfile.GetCompanyProfile()
        tableB = daCustomer.GetCustomerDetail(CustomerID)
        Dim nTableA As New DataTable
        Dim nTableB As New DataTable
        Dim nTableD As New DataTable
        Dim nTableE As New DataTable
        ' Copy gives standalone tables that the new DataSet can take; the order is customer
        ' detail, an empty table, company profile, another empty table.
        nTableA = tableB.Copy
        nTableB = tableE.Copy
        nTableD = tableA.Copy
        nTableE = tableD.Copy
        dsview.Tables.Add(nTableA)
        dsview.Tables.Add(nTableB)
        dsview.Tables.Add(nTableD)
        dsview.Tables.Add(nTableE)
        de.Text = "School Fee"
        de.ReportCategory = ReportCategory.SchoolFee
        de.ds = dsview
        de.ShowDialog()
        ' ShowDialog blocks, so the form closes only after the print window is dismissed.
        Me.Close()

    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim printForm As CommonPrint = New CommonPrint
        Dim dsview As DataSet = New DataSet
        Dim tableA As DataTable = New DataTable
        Dim tableB As DataTable = New DataTable
        Dim daCompanyProfile As clsCompanyProfile = New clsCompanyProfile
        Dim tableD As DataTable = New DataTable
        Dim tableE As DataTable = New DataTable

        tableA = daCompanyProfile.GetCompanyProfile()
        tableB = daCustomer.GetCustomerDetail(CustomerID)
        Dim nTableA As DataTable = New DataTable
        Dim nTableB As DataTable = New DataTable
        Dim nTableD As DataTable = New DataTable
        Dim nTableE As DataTable = New DataTable

        nTableA = tableB.Copy
        nTableB = tableE.Copy
        nTableD = tableA.Copy
        nTableE = tableD.Copy

        dsview.Tables.Add(nTableA)
        dsview.Tables.Add(nTableB)
        dsview.Tables.Add(nTableD)
        dsview.Tables.Add(nTableE)
        printForm.Text = "School Fee"
        printForm.ReportCategory = ReportCategory.SchoolFee
        printForm.ds = dsview
        ' No payment status changes here, and the form stays open.
        printForm.ShowDialog()

    End Sub
End Class
