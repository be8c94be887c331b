' Shows invoice records in a DevExpress grid and lets the user open, cancel or export them.
' RefreshGrid fills the grid with all invoices, and RefreshGrid_Monthly fills it with one month
' chosen from cboYear and lstYear. Each row action reads the ID, MasterCode and Cancelled columns
' of the selected row. The grid layout is kept in the XML file at Filename: it is read on load and
' written from the context menu. For users whose level is not ADMIN, Edit, Delete and Export start
' disabled until the admin password is entered in txtPassword, and Edit and Delete disable them
' again after each use.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DialogResult
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class InvoiceRecords
    ''' <summary>
    ''' Single layout path shared by the save, load and reset handlers, so all three act on the same
    ''' file.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\InvoiceRecords.xml"
    Dim daUser As New clsUser
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' Removing the saved file means the next Load calls loadLayout with no file at Filename.
        ' The form closes so that the user reopens it and gets that state.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If IO.File.Exists(Filename) Then
                IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu is attached only on a right click, and once set it stays on the form for
            ' later clicks.
            Me.ContextMenu = ContextMenu1
        Else

        End If
    End Sub

    Private Sub InvoiceRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The layout is restored before any data is bound to the grid.
        moPublicFunction.loadLayout(GridControl1, Filename)

        cboYear.Text = Now.Year
        RefreshGrid()

        ' Non-admin users get the restricted buttons plus the password box, focused so they can
        ' type at once.
        If moPublicValue.CurrUserLevel <> "ADMIN" Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnExport.Enabled = False
            txtPassword.Visible = True
            txtPassword.Focus()
            ' The moOOS setting re-enables only Edit. Delete and Export still need the password.
            If My.Settings.moOOS = True Then
                btnEdit.Enabled = True
            End If
        End If
    End Sub

    Private Sub RefreshGrid()
        Dim moSales As New clsSales
        Dim dtSales As New DataTable
        ' Each call binds a new table, replacing whatever month or full list was shown before.
        dtSales = moSales.GetAllMasteDetail_Invoice
        GridControl1.DataSource = dtSales
    End Sub
    Private Sub RefreshGrid_Monthly(ByVal DateFrom As Date, ByVal DateTo As Date)
        Dim moSales As New clsSales
        Dim dtSales As New DataTable
        dtSales = moSales.GetAllMasteDetail_Invoice_Monthly(DateFrom, DateTo)
        GridControl1.DataSource = dtSales
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Only one INVOICE child is allowed. An existing one is restored and focused instead of
        ' opening a second.
        For Each frm As Form In Main.MdiChildren
            If TypeOf frm Is INVOICE Then
                frm.WindowState = FormWindowState.Normal
                frm.Focus()
                Exit Sub
            End If
        Next

        Dim CashBill As INVOICE
        CashBill = New INVOICE
        CashBill.Action = "ADD"
        CashBill.MdiParent = Main
        CashBill.Show()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub
        ' This check is needed because GridView1_DoubleClick calls this handler directly, which
        ' would otherwise bypass the disabled button.
        If btnEdit.Enabled = False Then Exit Sub

        Dim intRow As Integer
        intRow = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        ' These column names must exist in the table returned by clsSales, or the lookups fail.
        Dim intID As Integer = GridView1.GetRowCellValue(intRow, GridView1.Columns("ID"))
        Dim MasterCode As String = GridView1.GetRowCellValue(intRow, GridView1.Columns("MasterCode"))
        Dim Cancelled As String = GridView1.GetRowCellValue(intRow, GridView1.Columns("Cancelled"))

        Dim CashBill As INVOICE
        CashBill = New INVOICE
        CashBill.Action = "EDIT"
        CashBill.ID = intID
        CashBill.MasterCode = MasterCode
        CashBill.Cancelled = CInt(Cancelled)
        CashBill.MdiParent = Main
        CashBill.Show()
        ' Edit access lasts for one use only, so the password must be entered again before the
        ' next edit or cancel.
        If moPublicValue.CurrUserLevel <> "ADMIN" Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            txtPassword.Text = ""
        End If
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim dlgSave As New SaveFileDialog
        dlgSave.Title = "Export To "
        dlgSave.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"

        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter string: 1 is xls, 2
                ' html, 3 txt, 4 xml.
                Select Case dlgSave.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(dlgSave.FileName), Me.GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(dlgSave.FileName), Me.GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(dlgSave.FileName), Me.GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(dlgSave.FileName), Me.GridView1)
                End Select

                MsgBox("Successfully Retrive to " & dlgSave.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' With ExpandAll off, the export does not force every group row open.
        CType(link, Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim intRow As Integer
        intRow = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        Dim intID As Integer = GridView1.GetRowCellValue(intRow, GridView1.Columns("ID"))
        Dim MasterCode As String = GridView1.GetRowCellValue(intRow, GridView1.Columns("MasterCode"))
        Dim Cancelled As Integer = GridView1.GetRowCellValue(intRow, GridView1.Columns("Cancelled"))

        ' A Cancelled value of 1 marks an invoice that was already cancelled, so it is refused
        ' before the confirmation prompt.
        If Cancelled = 1 Then
            MsgBox("This Records Already Cancel, Cannot Cancel Again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Cancel The Invoice", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim moSales As New clsSales
        ' The invoice is cancelled by MasterCode, not ID. The grid reloads the full list only on
        ' success, which drops any month filter.
        If moSales.CancelBill(MasterCode) = True Then
            MsgBox("Cancel Syccessfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If
        If moPublicValue.CurrUserLevel <> "ADMIN" Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            txtPassword.Text = ""
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub lstYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstYear.Click
        If lstYear.ItemCount = 0 Then Exit Sub

        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        End If

        ' For example, month 2 gives StartDate as the first of February. AddMonths(1) gives the
        ' first of March, and subtracting one day gives the 28th or 29th of February, so each
        ' month's true length is covered.
        Dim StartDate As New Date(CInt(cboYear.Text), CInt(lstYear.SelectedValue), 1)
        Dim EndDate As Date = StartDate.AddMonths(1)
        EndDate = EndDate.AddDays(-1)

        RefreshGrid_Monthly(StartDate, EndDate)
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        RefreshGrid()
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Return Then
            ' A correct password unlocks all three restricted buttons. A wrong one only warns and
            ' changes nothing.
            If daUser.CheckWhetherADMIN_Password(txtPassword.Text) = True Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnExport.Enabled = True
            Else
                MsgBox("Wrong Password", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
End Class
