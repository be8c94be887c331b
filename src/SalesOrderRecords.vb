' A sales order list form that shows orders in a DevExpress grid and lets the user add, edit,
' cancel, export and filter them by month. On load it restores the grid layout from the file in
' Filename, puts the current year in the year box and fills the grid with every order from
' clsSales. Picking a month replaces the grid's data with that month's orders, and Refresh, Show
' All and a successful cancel reload all orders. Edit and cancel read ID, MasterCode and Cancelled
' from the selected row; edit hands them to a new SALESORDER MDI child, and cancel hands
' MasterCode to clsSales.CancelBill.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Public Class SalesOrderRecords
    ''' <summary>
    ''' Fixed path used in three places: loadLayout on form load, saveLayout from the menu, and the
    ''' delete in the default-layout reset.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\SalesOrderRecords.xml"

    Private Sub mnuSaveLayout_Click(sender As System.Object, e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(sender As System.Object, e As System.EventArgs) Handles mnuLoadDefault.Click
        ' The reset deletes the saved file only if it exists, then closes the form, because the
        ' layout is read only in the Load handler and the change can only show once the form is
        ' opened again.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) Then
                System.IO.File.Delete(Filename)
            End If

            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The context menu is assigned on the first right click and is never cleared by other
            ' buttons, so it stays attached afterwards.
            Me.ContextMenu = Me.ContextMenu1
        Else : End If
    End Sub

    Private Sub SalesOrderRecords_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        loadLayout(GridControl1, Filename)

        ' The year box is only set here; the grid still shows every year until a month is picked.
        cboYear.Text = Now.Year

        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        Dim clsSale As New clsSales
        Dim dt As New DataTable

        ' The empty DataTable created above is replaced by the table that clsSales returns.
        dt = clsSale.GetAllMasteDetail_SalesOrder
        GridControl1.DataSource = dt
    End Sub

    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        ' If a SALESORDER form is already open among the main window's MDI children, it is brought forward and
        ' no new one is created.
        For Each frm As Form In Main.MdiChildren
            If TypeOf frm Is SALESORDER Then
                frm.WindowState = FormWindowState.Normal
                frm.Focus()
                Exit Sub
            End If
        Next

        Dim frmCom As New SALESORDER
        frmCom.Action = "ADD"
        frmCom.MdiParent = Main
        frmCom.Show()
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then : Exit Sub : End If

        Dim RowIndex As Integer

        ' The selected row handles go through ArrayToString, and the result, converted to Integer,
        ' is the row handle for the three cell reads below.
        RowIndex = ArrayToString(Me.GridView1.GetSelectedRows())

        Dim ID As Integer = Me.GridView1.GetRowCellValue(RowIndex, Me.GridView1.Columns("ID"))
        Dim MasterCode As String = Me.GridView1.GetRowCellValue(RowIndex, Me.GridView1.Columns("MasterCode"))
        ' Cancelled is read as a String here and passed on as is, while the cancel handler reads
        ' the same column as an Integer.
        Dim Cancel As String = Me.GridView1.GetRowCellValue(RowIndex, Me.GridView1.Columns("Cancelled"))


        Dim frmCom As New SALESORDER
        frmCom.Action = "EDIT"
        frmCom.ID = ID
        frmCom.MasterCode = MasterCode
        frmCom.Cancelled = Cancel
        frmCom.MdiParent = Main
        frmCom.Show()
    End Sub

    Private Sub GridView1_DoubleClick(sender As Object, e As System.EventArgs) Handles GridView1.DoubleClick
        ' Double-clicking follows the same path as the Edit button, including its empty-grid
        ' check.
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then : Exit Sub : End If

        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.Title = "Export To "
        saveFileDialog.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter string, so choosing
                ' "Text Files" gives 3 and the TXT provider.
                Select Case saveFileDialog.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(saveFileDialog.FileName), Me.GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(saveFileDialog.FileName), Me.GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(saveFileDialog.FileName), Me.GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(saveFileDialog.FileName), Me.GridView1)
                End Select
                ' Any exception from creating a provider or from writing the file skips this
                ' message and goes to the Catch block.
                MsgBox("Successfully Retrive to " & saveFileDialog.FileName & ".", MsgBoxStyle.Information)
            Catch ex As System.Exception
                MsgBox("Fail To Retrive : " & ex.Message.ToString, MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub ExportTo(provider As DevExpress.XtraExport.IExportProvider, grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' The cast requires the link to be a GridViewExportLink; ExpandAll is set to False before
        ' ExportTo writes the file.
        DirectCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then : Exit Sub : End If

        Dim RowIndex As Integer

        RowIndex = ArrayToString(Me.GridView1.GetSelectedRows())

        Dim ID As Integer = Me.GridView1.GetRowCellValue(RowIndex, Me.GridView1.Columns("ID"))
        Dim MasterCode As String = Me.GridView1.GetRowCellValue(RowIndex, Me.GridView1.Columns("MasterCode"))
        Dim Cancel As Integer = Me.GridView1.GetRowCellValue(RowIndex, Me.GridView1.Columns("Cancelled"))

        ' A Cancelled value of 1 stops the handler before any confirmation is shown.
        If Cancel = 1 Then
            MsgBox("This Records Already Cancel, Cannot Cancel Again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Are You Sure Want to Cancel The Bill", vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim clsSale As New clsSales

        ' Only MasterCode is sent to CancelBill. The grid reloads all orders only when it returns
        ' True, so any month filter is lost; a False result shows no message.
        If clsSale.CancelBill(MasterCode) = True Then
            MsgBox("Cancel Syccessfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnShowAll_Click(sender As System.Object, e As System.EventArgs) Handles btnShowAll.Click
        ' Show All and Refresh both reload every order, dropping any month filter.
        RefreshGrid()
    End Sub

    Private Sub lstYear_Click(sender As System.Object, e As System.EventArgs) Handles lstYear.Click
        If lstYear.ItemCount = 0 Then : Exit Sub : End If

        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        End If

        ' For example, year 2024 and month value 2 give sDate 1 Feb 2024, eDate1 1 Mar 2024 and
        ' eDate 29 Feb 2024. Year text that is not numeric makes CInt throw, and a month value
        ' outside 1 to 12 makes the Date constructor throw.
        Dim sDate As Date = New Date(CInt(cboYear.Text), CInt(lstYear.SelectedValue), 1)
        Dim eDate, eDate1 As Date

        eDate1 = sDate.AddMonths(1)
        eDate = eDate1.AddDays(-1)

        RefreshByMonth(sDate, eDate)
    End Sub

    Private Sub RefreshByMonth(DateFrom As Date, DateTo As Date)
        Dim clsSale As New clsSales
        Dim dtMaster As New DataTable

        ' Both ends of the range are midnight dates, so DateTo is the last day of the month with
        ' no time part.
        dtMaster = clsSale.GetAllMasteDetail_SalesOrder_Month(DateFrom, DateTo)

        GridControl1.DataSource = dtMaster

    End Sub

End Class
