' Lists rows of the Orders table in a grid backed by the shared DataSet ds, showing either all
' orders or those within a day range, and sends the selected or typed sales order number to the
' Order form for editing. RefreshGrid and RefreshGrid_Montly both clear ds and refill its single
' RECORDS table, which the other handlers read through GridView1 or ds.Tables(0). The month list
' and the date buttons set cboDate and cboDateTo before filtering, and the collection report
' reuses those two values.
Imports System.Data.SqlClient
Public Class SalesOrderList

    ''' <summary>
    ''' Shared by the refresh methods and the collection report; its first table holds whatever the
    ''' last refresh loaded.
    ''' </summary>
    Dim ds As New DataSet


    Private Sub SalesOrderList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadIcon(Me)

        ' The year box defaults to the current year, so a month click works without choosing a
        ' year first.
        cboYear.Text = Now.Year
        Call RefreshGrid()
        txtSONo.Focus()

        If My.Settings.moOOS = True Then

            ' The user level is compared with upper-cased literals, so it must already be upper
            ' case to match; both levels lose the same buttons, while btnPaid and the show buttons
            ' stay enabled.
            Select Case moPublicValue.CurrUserLevel
                Case "FIRST LEVEL (OOS)".ToUpper
                    btnEdit.Enabled = False
                    btnEdit.Enabled = False
                    btnCancel.Enabled = False
                    btnExport.Enabled = False
                    btnPrintCollection.Enabled = False
                Case "SECOND LEVEL (OOS)".ToUpper
                    btnEdit.Enabled = False
                    btnEdit.Enabled = False
                    btnCancel.Enabled = False
                    btnExport.Enabled = False
                    btnPrintCollection.Enabled = False
            End Select

        End If


    End Sub

    Private Sub RefreshGrid()
        ' Clear empties the rows but keeps the RECORDS table, so Fill reloads into that same table
        ' and Tables(0) still points at it.
        ds.Clear()
        ' Clearing both pickers marks the grid as unfiltered, which the collection report checks
        ' before adding a date range.
        cboDate.EditValue = Nothing
        cboDateTo.EditValue = Nothing

        Dim strSQL As String
        strSQL = "SELECT * FROM Orders ORDER BY TTDate DESC"
        Dim cmd As New SqlCommand(strSQL, gCnnPCE)
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(ds, "RECORDS")
        GridControl1.DataSource = ds.Tables(0)


    End Sub

    Private Sub RefreshGrid_Montly(ByVal DateFrom As Date, ByVal DateTo As Date)

        ' Only the calendar day of each argument is used. For example, 15/03 14:20 to 15/03 09:00
        ' becomes 15/03 00:00:00 up to, but not including, 16/03 00:00:00.
        Dim Date_From As New DateTime(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim Date_To As DateTime = New DateTime(DateTo.Year, DateTo.Month, DateTo.Day, 0, 0, 0).AddDays(1)

        ds.Clear()

        Dim strSQL As String
        strSQL = "SELECT * FROM Orders WHERE TTDate >= @DateFrom AND TTDate < @DateTo ORDER BY TTDate DESC"
        Dim cmd As New SqlCommand(strSQL, gCnnPCE)

        cmd.Parameters.AddWithValue("@DateFrom", Date_From)
        cmd.Parameters.AddWithValue("@DateTo", Date_To)

        Dim da As New SqlDataAdapter(cmd)
        da.Fill(ds, "RECORDS")
        GridControl1.DataSource = ds.Tables(0)


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' With an empty grid there is no selected row to read, so the handler stops here.
        If GridView1.RowCount = 0 Then Exit Sub

        Dim Row As Integer
        Dim ID As Integer
        Dim SONo As String

        Row = ArrayToString(GridView1.GetSelectedRows)
        ' ID is read, but only SONo is handed to the Order form.
        ID = GridView1.GetRowCellValue(Row, GridView1.Columns("ID"))
        SONo = GridView1.GetRowCellValue(Row, GridView1.Columns("SONo"))

        Dim frmEdit As New Order
        frmEdit.Action = "EDIT"
        frmEdit.SONo = SONo
        frmEdit.ShowDialog()

        ' The grid reloads after the modal dialog closes so that edits appear; this also drops any
        ' month or date filter.
        Call RefreshGrid()

    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        Call btnEdit_Click(sender, e)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim Row As Integer
        Dim ID As Integer
        Row = ArrayToString(GridView1.GetSelectedRows)
        ID = GridView1.GetRowCellValue(Row, GridView1.Columns("ID"))
        Dim xSQL As String
        If MsgBox("Are You Sure Want Cancel Order ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Cancelling sets Status to 0 rather than removing the row, and RefreshGrid does not
        ' filter on Status, so the order stays listed.
        xSQL = "UPDATE Orders SET Status = 0 WHERE ID = " & ID
        Dim cmd1 As New SqlCommand(xSQL, gCnnPCE)
        ' The message and refresh happen only when at least one row was updated; an unmatched ID
        ' ends silently.
        If cmd1.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            Call RefreshGrid()
        End If

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim fileDialog As New SaveFileDialog()
        fileDialog.Title = "Export To "
        fileDialog.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If fileDialog.ShowDialog() = DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter string: 1 xls, 2
                ' html, 3 txt, 4 xml.
                Select Case fileDialog.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(fileDialog.FileName), GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(fileDialog.FileName), GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(fileDialog.FileName), GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(fileDialog.FileName), GridView1)
                End Select

                MsgBox("Successfully Retrive to " & fileDialog.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If


    End Sub
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim BaseExportLink1 As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' The cast is needed because ExpandAll is set through GridViewExportLink rather than the
        ' base link type.
        CType(BaseExportLink1, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        BaseExportLink1.ExportTo(True)

    End Sub

    Private Sub txtSONo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSONo.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' Pressing Enter on an empty grid does nothing, even when a number has been typed.
            If GridView1.RowCount = 0 Then Exit Sub

            Dim Row As Integer
            Dim ID As Integer
            Dim SONo As String
            Dim Transfered As Integer

            Row = ArrayToString(GridView1.GetSelectedRows)
            ID = GridView1.GetRowCellValue(Row, GridView1.Columns("ID"))
            SONo = GridView1.GetRowCellValue(Row, GridView1.Columns("SONo"))
            ' The Transfered check reads the order typed in txtSONo, which is the one opened.
            Dim cmdT As New SqlCommand("SELECT Transfered FROM Orders WHERE SONo = @SONo", gCnnPCE)
            cmdT.Parameters.AddWithValue("@SONo", txtSONo.Text)
            Dim objT As Object = cmdT.ExecuteScalar()
            ' A missing order or a null Transfered value leaves Transfered at 0, so the Order form
            ' still opens.
            If objT IsNot Nothing AndAlso Not IsDBNull(objT) Then Transfered = CInt(objT)

            If Transfered = 1 Then
                MsgBox("This Sales Order Already Transfered", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' This check runs after the lookup, so an empty number is first queried, finds no row,
            ' and then stops here.
            If txtSONo.Text = "" Then Exit Sub

            Dim frmEdit As New Order
            frmEdit.Action = "EDIT"
            frmEdit.SONo = txtSONo.Text
            frmEdit.ShowDialog()
            ' The list closes once the Order dialog returns, so this path does not refresh the
            ' grid.
            Me.Close()
        End If
    End Sub

    Private Sub btnPaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaid.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim Row As Integer
        Dim ID As Integer
        Dim SONo As String
        Dim Transfered As Integer

        Row = ArrayToString(GridView1.GetSelectedRows)
        ID = GridView1.GetRowCellValue(Row, GridView1.Columns("ID"))
        SONo = GridView1.GetRowCellValue(Row, GridView1.Columns("SONo"))
        ' On this path the flag comes from the grid row as loaded at the last refresh, rather than
        ' from a fresh query.
        Transfered = GridView1.GetRowCellValue(Row, GridView1.Columns("Transfered"))

        If Transfered = 1 Then
            MsgBox("This Sales Order Already Transfered", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim frmEdit As New Order
        frmEdit.Action = "EDIT"
        frmEdit.SONo = SONo
        frmEdit.ShowDialog()

        Call RefreshGrid()

    End Sub

    Private Sub lstYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstYear.Click
        If lstYear.ItemCount = 0 Then Exit Sub

        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        End If

        Dim Date_To, Date_From, Date_Temp_AddMonths As Date

        ' The year text and the selected month value are converted for the Date constructor, so
        ' the list values must be month numbers from 1 to 12.
        Date_From = New Date(cboYear.Text, lstYear.SelectedValue, 1)
        Date_Temp_AddMonths = Date_From.AddMonths(1)
        ' Moving forward a month and then back a day gives the month's last day; for example,
        ' month 2 goes from 01/02 to 01/03 and back to the last day of February, whether that is
        ' the 28th or the 29th.
        Date_To = Date_Temp_AddMonths.AddDays(-1)

        ' The pickers keep the range so that a later collection report can include it.
        cboDate.DateTime = Date_From
        cboDateTo.DateTime = Date_To

        Call RefreshGrid_Montly(Date_From, Date_To)
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Call RefreshGrid()
    End Sub

    Private Sub btnPrintCollection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCollection.Click
        Dim frmReport As New CommonPrint
        Dim ds1 As New DataSet
        Dim dt_Cpy_Profile, dt_DateFromNTo As New DataTable
        Dim CpProfile As New clsCompanyProfile

        Dim dtSorting As New DataTable
        dt_Cpy_Profile = CpProfile.GetCompanyProfile
        ' The report covers the grid's current table, whether it is filtered or not.
        dtSorting = ds.Tables(0)

        Dim dt1, dt2 As New DataTable

        ' Copies are required because a DataTable already owned by one DataSet cannot be added to
        ' another, and ds.Tables(0) belongs to ds.
        dt1 = dtSorting.Copy
        dt2 = dt_Cpy_Profile.Copy


        ' The order of adding sets the indexes: order rows are table 0 and the company profile is
        ' table 1.
        ds1.Tables.Add(dt1)
        ds1.Tables.Add(dt2)

        ' The DateFromTo table is added only when both pickers hold a value, so after RefreshGrid
        ' clears them the report receives just two tables.
        If cboDate.EditValue <> Nothing And cboDateTo.EditValue <> Nothing Then

            'Here will create a dataset for passing date where need to use in the report
            ds1.Tables.Add("DateFromTo")
            ds1.Tables("DateFromTo").Columns.Add("DateFrom", GetType(Date))
            ds1.Tables("DateFromTo").Columns.Add("DateTo", GetType(Date))

            ' One empty row is added first so that Rows(0) exists before its two columns are set.
            ds1.Tables("DateFromTo").Rows.Add()

            ds1.Tables("DateFromTo").Rows(0).Item("DateFrom") = cboDate.EditValue
            ds1.Tables("DateFromTo").Rows(0).Item("DateTo") = cboDateTo.EditValue

        End If


        frmReport.Text = "DAILY COLLECTION REPORT"
        frmReport.ReportCategory = ReportCategory.DAILY_COLLECTION
        frmReport.ds = ds1
        frmReport.ShowDialog()
    End Sub

    Private Sub btnShowToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowToday.Click

        ' Both pickers get the current moment, and RefreshGrid_Montly drops the time, so the grid
        ' shows today from midnight to the next midnight.
        cboDate.DateTime = Now
        cboDateTo.DateTime = Now

        Call RefreshGrid_Montly(cboDate.DateTime, cboDateTo.DateTime)
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Both dates are required, and focus moves to the first one that is missing.
        If cboDate.EditValue = Nothing Then
            MsgBox("Please Fill In Date", MsgBoxStyle.Exclamation)
            cboDate.Focus()
            Exit Sub
        End If
        If cboDateTo.EditValue = Nothing Then
            MsgBox("Please Fill In Date", MsgBoxStyle.Exclamation)
            cboDateTo.Focus()
            Exit Sub
        End If

        'Select All Between Two Dates Given
        Call RefreshGrid_Montly(cboDate.DateTime, cboDateTo.DateTime)
    End Sub
End Class
