' Shows "LOAN OUT" records from clsSales in two grids and lets the user filter the first grid by a
' month of the chosen year, open LOANFORM to add or edit a record, cancel a record by its master
' code, and export the first grid to a file. The grid layout is saved to the XML path in Filename,
' read back on Load before any data is bound, and reset by deleting that file. Only GridControl1
' is rebound after Load; GridControl2 is filled once.
Imports System.IO
Public Class LoanOutRecords
    ''' <summary>
    ''' The same path is written by the save menu, read on Load and deleted by the reset menu.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\LoanOutRecords.xml"
    Private Sub mnuSaveLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' The layout is read only in LoanOutRecords_Load, so after the file is deleted the form
        ' closes and the user must reopen it to see the change.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If File.Exists(Filename) Then
                File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu is assigned only on a right-click, and a later left-click does not remove
            ' it.
            Me.ContextMenu = Me.ContextMenu1
        Else
        End If
    End Sub

    Private Sub LoanOutRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.loadLayout(GridControl1, Filename)
        ' The year is converted to text, and lstYear_Click reads it back to build a date.
        cboYear.Text = Now.Year
        Call RefreshGrid()
        Call RefreshGrid_Items()
    End Sub

    Private Sub RefreshGrid_Items()
        Dim mo As New clsSales
        Dim dt As New DataTable
        ' This is the same query as RefreshGrid but bound to GridControl2, which nothing else
        ' refreshes.
        dt = mo.GetAllMasteDetail_CATEGORY("LOAN OUT")
        GridControl2.DataSource = dt
    End Sub
    Private Sub RefreshGrid()
        Dim mo As New clsSales
        Dim dt As New DataTable
        dt = mo.GetAllMasteDetail_CATEGORY("LOAN OUT")
        GridControl1.DataSource = dt
    End Sub

    
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Allows one LOANFORM at a time for adding: any open LOANFORM, even one opened by Edit, is
        ' restored and focused instead of creating a new one.
        For Each form As Form In Main.MdiChildren
            If TypeOf form Is LOANFORM Then
                form.WindowState = FormWindowState.Normal
                form.Focus()
                Exit Sub
            End If
        Next

        Dim ofrm As New LOANFORM
        ofrm.Action = "ADD"
        ofrm.MdiParent = Main
        ofrm.Show()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If Me.GridView1.RowCount = 0 Then Exit Sub
        ' The selected row handles go through ArrayToString, and the result is implicitly
        ' converted to the Integer row handle that the three reads below use.
        Dim intselectRow As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        Dim intid As Integer = GridView1.GetRowCellValue(intselectRow, GridView1.Columns("ID"))
        Dim strcode As String = GridView1.GetRowCellValue(intselectRow, GridView1.Columns("MasterCode"))
        ' Cancelled is passed on as a String here, while btnDelete_Click reads the same column as
        ' an Integer.
        Dim INTCancelled As String = GridView1.GetRowCellValue(intselectRow, GridView1.Columns("Cancelled"))

        Dim ofrm As New LOANFORM
        ofrm.Action = "EDIT"
        ofrm.ID = intid
        ofrm.MasterCode = strcode
        ofrm.Cancelled = INTCancelled
        ofrm.MdiParent = Main
        ofrm.Show()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' A double-click takes the same path as the Edit button, including the empty-grid check.
        Call btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim saveform As New SaveFileDialog
        saveform.Title = "Export To "
        saveform.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"

        If saveform.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter entries, so choosing
                ' "Text Files" gives 3 and uses the text provider.
                Select Case saveform.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(saveform.FileName), GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(saveform.FileName), GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(saveform.FileName), GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(saveform.FileName), GridView1)
                End Select
                ' The message shows only when no exception was raised, and any failure goes to the
                ' Catch branch.
                MsgBox("Successfully Retrive to " & saveform.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' The link is cast to the grid-view link type to set ExpandAll before it exports.
        DirectCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim intselectRow As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        Dim intId As Integer = GridView1.GetRowCellValue(intselectRow, GridView1.Columns("ID"))
        Dim strCode As String = GridView1.GetRowCellValue(intselectRow, GridView1.Columns("MasterCode"))
        Dim INTCancelled As Integer = GridView1.GetRowCellValue(intselectRow, GridView1.Columns("Cancelled"))

        ' A Cancelled value of 1 marks a record that was already cancelled, so it cannot be
        ' cancelled twice.
        If INTCancelled = 1 Then
            MsgBox("This Records Already Cancel, Cannot Cancel Again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Cancel The Bill", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim mo As New clsSales
        ' The record is cancelled by MasterCode, not by ID. The grid reloads only when CancelBill
        ' returns True, and the reload replaces any month filter with the full list.
        If mo.CancelBill(strCode) Then
            MsgBox("Cancel Syccessfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call RefreshGrid()
    End Sub

    ''' <summary>
    ''' Show All does the same reload as Refresh, which clears any month filter.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Call RefreshGrid()
    End Sub

    Private Sub lstYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstYear.Click
        If lstYear.ItemCount = 0 Then Exit Sub
        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        End If
        ' The year text and the month value are converted to numbers, and text that is not a
        ' number throws. For month 12, FromDate is the 1st of December. Adding one month rolls
        ' over to January of the next year, and taking away one day gives the 31st of December.
        Dim FromDate As New DateTime(cboYear.Text, lstYear.SelectedValue, 1)
        Dim FirstDayOfNextMonth As DateTime = FromDate.AddMonths(1)
        Dim LastDayOfMonth As DateTime = FirstDayOfNextMonth.AddDays(-1)

        Call RefreshByMonth(FromDate, LastDayOfMonth)
    End Sub

    Private Sub RefreshByMonth(ByVal DateFrom As Date, ByVal DateTo As Date)
        Dim mo As New clsSales
        Dim dt As New DataTable
        ' The same category is limited to the date range and bound only to GridControl1.
        dt = mo.GetAllMasteDetail_CATEGORY_DateRange("LOAN OUT", DateFrom, DateTo)
        GridControl1.DataSource = dt
    End Sub
End Class
