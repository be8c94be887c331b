' Shows transaction detail rows from clsSales for a date range in a DevExpress grid. The range
' comes from the two date editors, through the Show and Today buttons, or from picking a month in
' lstYear for the year typed in cboYear. The grid layout is saved to and reset through one XML
' file. The visible rows can be exported to a chosen file format. Print sends the same query plus
' company profile data to CommonPrint, and Open Bill opens the selected row in a CASHBILL form.
' Action must be set before the form loads, because the Load handler reads it.
Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
Imports DevExpress.XtraEditors.ComboBoxEdit
Imports DevExpress.Utils

Public Class ProfitLoseReport
    ''' <summary>
    ''' Save, load and reset all use this one path. Reset deletes the file, so no saved layout
    ''' remains for the next load.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\ProfitLoseReport.xml" ' used to save the layout to this filename

    ''' <summary>
    ''' Read only in the Load handler. "CLOSING" hides the cost and profit columns and retitles the
    ''' form, so callers must set it before Show.
    ''' </summary>
    Public Action As String
    Dim daSales As New clsSales

    Private Sub mnuSaveLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' Deleting the file does not change the grid already on screen. The form closes instead,
        ' and the reset takes effect when it is reopened.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) Then
                System.IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu is attached to the form only after a right click on the grid, and it stays
            ' attached afterwards.
            Me.ContextMenu = Me.ContextMenu1
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToday.Click
        ' Sets both ends to the current moment and then reuses the Show path, so the rows come
        ' from the same query.
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
        btnSHow_Click(sender, e)
    End Sub

    Private Sub btnSHow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSHow.Click
        RefreshGrid()
    End Sub

    Private Sub ProfitLoseReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The saved layout is applied before the CLOSING branch runs, so in that mode the hidden
        ' columns override any visibility stored in the layout.
        loadLayout(GridControl1, Filename) 'load the last layout.
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now
        cboYear.Text = Now.Year
        If Action = "CLOSING" Then
            GridColumn_Commision.Visible = False
            GridColumn_Point.Visible = False
            GridColumn_Profit.Visible = False
            GridColumn_UnitCost.Visible = False
            Me.Text = "SALES CLOSING"
        End If
    End Sub

    Private Sub RefreshGrid()
        Dim dtSales As New DataTable
        ' The query result replaces the grid's data source outright. The empty table created above
        ' is discarded.
        dtSales = daSales.GetAllTransactionDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)
        GridControl1.DataSource = dtSales
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' An empty view has nothing to write, so no dialog is shown.
        If GridView1.RowCount = 0 Then Exit Sub
        Dim fileDialog As New SaveFileDialog
        fileDialog.Title = "Export To "
        fileDialog.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If fileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter pairs. For example,
                ' picking "HTML Documents" gives 2 and selects ExportHtmlProvider.
                Select Case fileDialog.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(fileDialog.FileName), Me.GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(fileDialog.FileName), Me.GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(fileDialog.FileName), Me.GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(fileDialog.FileName), Me.GridView1)
                End Select
                MsgBox("Successfully Retrive to " & fileDialog.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' The cast relies on CreateExportLink on a GridView returning a GridViewExportLink.
        CType(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnOpenBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenBill.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim Ridx As Integer = ArrayToString(GridView1.GetSelectedRows)

        ' Ridx is used as a row handle to read the bill's ID, MasterCode and Cancelled values.
        ' These names must match the grid's column field names.
        Dim nID As Integer = GridView1.GetRowCellValue(Ridx, GridView1.Columns("ID"))
        Dim nCode As String = GridView1.GetRowCellValue(Ridx, GridView1.Columns("MasterCode"))
        Dim Cancelled As String = GridView1.GetRowCellValue(Ridx, GridView1.Columns("Cancelled"))

        Dim newSales As New CASHBILL
        newSales.Action = "EDIT"
        newSales.ID = nID
        newSales.MasterCode = nCode
        ' Cancelled is read as text and converted with CInt, so an empty or non-numeric cell
        ' throws here.
        newSales.Cancelled = CInt(Cancelled)
        newSales.MdiParent = Main
        newSales.Show()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim cp As New CommonPrint
        Dim ds As New DataSet
        Dim dtB As New DataTable
        Dim dtBD As New DataTable
        Dim daComProfile As New clsCompanyProfile
        Dim dtSales As New DataTable

        dtB = daComProfile.GetCompanyProfile
        ' Print runs the query again instead of reading the grid. Grid filtering and sorting
        ' therefore do not affect the printed data.
        dtSales = daSales.GetAllTransactionDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)

        Dim dtI As New DataTable
        Dim dtID As New DataTable

        dtI = dtSales.Copy
        dtID = dtB.Copy

        ds.Tables.Add(dtI)
        ds.Tables.Add(dtID)

        ' Adds a third table with one row holding the range bounds, placed after the sales and
        ' company profile copies.
        ds.Tables.Add("DateFromTo")
        ds.Tables("DateFromTo").Columns.Add("DateFrom", GetType(DateTime))
        ds.Tables("DateFromTo").Columns.Add("DateTo", GetType(DateTime))
        ds.Tables("DateFromTo").Rows.Add()

        ds.Tables("DateFromTo").Rows(0).Item("DateFrom") = cboDate.EditValue
        ds.Tables("DateFromTo").Rows(0).Item("DateTo") = cboDateTo.EditValue

        cp.Text = "DAILY REPORT"
        cp.ReportCategory = ReportCategory.DailyReport
        cp.ds = ds
        cp.ShowDialog()
    End Sub

    Private Sub lstYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstYear.Click
        If lstYear.ItemCount = 0 Then Exit Sub
        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        End If
        ' cboYear.Text and SelectedValue are converted to year and month, and a non-numeric year
        ' throws. For example, month 2 of a leap year gives the 1st; adding a month gives the 1st
        ' of March, and subtracting a day gives the 29th.
        Dim dtFrom As DateTime = New DateTime(cboYear.Text, lstYear.SelectedValue, 1)
        Dim dtNext As DateTime = dtFrom.AddMonths(1)
        Dim dtTO As DateTime = dtNext.AddDays(-1)
        cboDate.DateTime = dtFrom
        cboDateTo.DateTime = dtTO
        ' The date editors already hold the same bounds, so this gives the same rows RefreshGrid
        ' would.
        RefreshGridByMonth(dtFrom, dtTO)
    End Sub

    Private Sub RefreshGridByMonth(ByVal DateFrom As DateTime, ByVal DateTo As DateTime)
        Dim dtSales As New DataTable
        dtSales = daSales.GetAllTransactionDetail_WithoutCancelled(DateFrom, DateTo)
        GridControl1.DataSource = dtSales
    End Sub
End Class
