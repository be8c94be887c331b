' Lets the user pick a date range and print the service records that fall in it. On Print, both
' pickers are checked, then the records for the range and the company profile are fetched. Copies
' of both are packed into one DataSet with a one-row table describing the range. That DataSet is
' handed to a CommonPrint preview, which is shown modally.
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports QRCode.QRCodeGenerator
Imports System.Drawing.Imaging
Public Class ServiceRecordsReport

    Private Sub ServiceRecordsReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadIcon(Me)
        ' Both pickers start at the current date and time, so Print works without the user
        ' choosing anything.
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Each check stops the print and puts focus back on the empty picker.
        If cboDate.EditValue = Nothing Then
            MsgBox("Please Select Date From", MsgBoxStyle.Exclamation)
            cboDate.Focus()
            Exit Sub
        End If
        If cboDateTo.EditValue = Nothing Then
            MsgBox("Please Select Date To", MsgBoxStyle.Exclamation)
            cboDateTo.Focus()
            Exit Sub
        End If

        Dim oClsInventoryReport As New clsService
        Dim frmPrintPreview As New CommonPrint
        Dim dsReport As New DataSet
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim ocls As New clsCompanyProfile
        Dim dtMain As New DataTable
        dt = ocls.GetCompanyProfile

        dtMain = oClsInventoryReport.GETALLServiceRecordsByDate(cboDate.DateTime, cboDateTo.DateTime)

        Dim data As New DataTable
        Dim data1 As New DataTable

        ' A DataTable can belong to only one DataSet, so copies are added in place of the returned
        ' tables.
        data = dtMain.Copy
        data1 = dt.Copy

        dsReport.Tables.Add(data)
        dsReport.Tables.Add(data1)

        ' This table gives the report the range both as dates and as a ready label in the form
        ' "dd/MM/yyyy to dd/MM/yyyy".
        dsReport.Tables.Add("DateFromTo")
        dsReport.Tables("DateFromTo").Columns.Add("DateFrom", GetType(Date))
        dsReport.Tables("DateFromTo").Columns.Add("DateTo", GetType(Date))
        dsReport.Tables("DateFromTo").Columns.Add("strDate", GetType(String))
        dsReport.Tables("DateFromTo").Rows.Add()
        dsReport.Tables("DateFromTo").Rows(0)("DateFrom") = cboDate.EditValue
        dsReport.Tables("DateFromTo").Rows(0)("DateTo") = cboDateTo.EditValue
        dsReport.Tables("DateFromTo").Rows(0)("strDate") = cboDate.DateTime.ToString("dd/MM/yyyy") & " to " & cboDateTo.DateTime.ToString("dd/MM/yyyy")

        frmPrintPreview.Text = "SERVICE RECORDS REPORT"
        frmPrintPreview.ReportCategory = ReportCategory.GENERAL_REPORT
        ' The preview takes its data from ds, so ds is set before ShowDialog, which blocks until
        ' the preview closes.
        frmPrintPreview.ds = dsReport
        frmPrintPreview.ShowDialog()


    End Sub

End Class
