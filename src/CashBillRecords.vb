' Lists cash bills in a grid and lets the user add, edit, cancel or export them. The grid shows
' all bills, or one month picked from a year box and a month list. The grid layout is read from an
' XML file when the form loads and written back from the context menu; the reset option deletes
' that file. Non-admin users start with edit, cancel and export disabled until an admin password
' is entered in the password box. Each edit or cancel disables edit and cancel again, so an unlock
' lasts for one such action.
Imports System.IO
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraGrid

Public Class CashBillRecords
    ''' <summary>
    ''' Layout file shared by the load, save and reset handlers; loadLayout and saveLayout get the
    ''' same path, so a saved layout returns on the next opening.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\CashBillRecords.xml"
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        'SaveLayout

        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' Deletes the saved layout instead of changing the grid in place, then closes the form so
        ' the user reopens it without that file.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If File.Exists(Filename) Then
                File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub
    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' The context menu is set only on a right press; the other branch does nothing, so once
        ' set it stays for later clicks.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = ContextMenu1
        Else

        End If
    End Sub

    Private Sub CashBillRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The layout is applied before data is bound; the year box starts at the current year, but
        ' the first load shows all bills, not just that year.
        loadLayout(GridControl1, Filename)
        Me.cboYear.Text = Now.Year
        RefreshGrid()

        ' Non-admins get edit, cancel and export locked, and the password box is shown and
        ' focused; the moOOS setting re-enables edit at load only, and it is locked again after
        ' the first edit.
        If CurrUserLevel <> "ADMIN" Then
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False
            Me.txtPassword.Visible = True
            Me.txtPassword.Focus()
            btnExport.Enabled = False
            If My.Settings.moOOS = True Then
                Me.btnEdit.Enabled = True
            End If


        End If

    End Sub
    ''' <summary>
    ''' Replaces the grid's data source with a fresh table on each call, which drops any month
    ''' filter; load, refresh, show all and a successful cancel all use it.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim daSales As New clsSales

        Dim dt As New DataTable

        dt = daSales.GetAllMasteDetail_CashBill

        GridControl1.DataSource = dt

    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim chidForm As Form

        ' Only one CASHBILL child may exist under Main: an open one is restored and focused with
        ' its current action left as is, and no new form is made.
        For Each chidForm In Main.MdiChildren
            If TypeOf chidForm Is CASHBILL Then
                chidForm.WindowState = FormWindowState.Normal
                chidForm.Focus()
                Return
            End If
        Next
        chidForm = New CASHBILL
        CType(chidForm, CASHBILL).Action = "ADD"
        chidForm.MdiParent = Main
        chidForm.Show()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim chidForm As Form
        Dim ID As Integer
        Dim MasterCode As String
        Dim sCancelled As String


        ' Empty grid or disabled edit ends here; this also guards the double-click path, which
        ' calls this handler directly.
        If GridView1.RowCount = 0 Then Return
        If btnEdit.Enabled = False Then Return

        Dim nRow As Integer = CType(ArrayToString(GridView1.GetSelectedRows), Integer)

        ID = CType(GridView1.GetRowCellValue(nRow, GridView1.Columns("ID")), Integer)
        MasterCode = GridView1.GetRowCellValue(nRow, GridView1.Columns("MasterCode"))
        sCancelled = GridView1.GetRowCellValue(nRow, GridView1.Columns("Cancelled"))


        ' Unlike Add, every edit opens a new CASHBILL, even if one is already open.
        chidForm = New CASHBILL

        CType(chidForm, CASHBILL).Action = "EDIT"
        CType(chidForm, CASHBILL).ID = ID
        CType(chidForm, CASHBILL).MasterCode = MasterCode
        CType(chidForm, CASHBILL).Cancelled = sCancelled
        chidForm.MdiParent = Main
        chidForm.Show()
        ' Non-admins lose edit and cancel after opening one bill, and the password text is
        ' cleared, so another unlock is needed.
        If CurrUserLevel <> "ADMIN" Then
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False
            txtPassword.Text = ""
        End If
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        'Export  to excel

        If GridView1.RowCount = 0 Then Return

        Dim dlg As New SaveFileDialog()
        dlg.Title = "Export To "
        dlg.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If dlg.ShowDialog = DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter entries: 1 xls, 2
                ' html, 3 txt, 4 xml. Any export error is caught and shown rather than rethrown.
                Select Case dlg.FilterIndex
                    Case 1
                        ExportTo(New ExportXlsProvider(dlg.FileName), GridView1)
                    Case 2
                        ExportTo(New ExportHtmlProvider(dlg.FileName), GridView1)
                    Case 3
                        ExportTo(New ExportTxtProvider(dlg.FileName), GridView1)
                    Case 4
                        ExportTo(New ExportXmlProvider(dlg.FileName), GridView1)
                End Select
                MsgBox("Successfully Retrive to " & dlg.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As IExportProvider, ByVal grid As GridView)
        ' Builds the grid's export link for the given provider, with groups left collapsed, then
        ' ExportTo(True) writes the file through that provider.
        Dim link As BaseExportLink = grid.CreateExportLink(provider)
        CType(link, GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Return
        Dim nRow As Integer = CType(ArrayToString(GridView1.GetSelectedRows), Integer)
        Dim ID As Integer
        Dim MasterCode As String
        Dim Cancelled As Integer
        ID = CType(GridView1.GetRowCellValue(nRow, GridView1.Columns("ID")), Integer)
        MasterCode = GridView1.GetRowCellValue(nRow, GridView1.Columns("MasterCode"))
        Cancelled = CType(GridView1.GetRowCellValue(nRow, GridView1.Columns("Cancelled")), Integer)
        ' Cancelled is read as an integer; a value of 1 stops here before any confirmation.
        If Cancelled = 1 Then
            MsgBox("This Records Already Cancel, Cannot Cancel Again", MsgBoxStyle.Exclamation)
            Return
        End If

        If MsgBox("Are You Sure Want to Cancel The Bill", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

        Dim daSale As New clsSales
        ' The grid refreshes only when CancelBill returns True. The non-admin relock below runs
        ' whether or not the cancel succeeded, but not when the user answers No or the bill was
        ' already cancelled.
        If daSale.CancelBill(MasterCode) Then
            MsgBox("Cancel Syccessfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If
        If CurrUserLevel <> "ADMIN" Then
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False
            txtPassword.Text = ""
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        RefreshGrid()
    End Sub

    Private Sub lstYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstYear.Click
        ' An empty month list is ignored, and a blank year prompts for one.
        If lstYear.ItemCount = 0 Then Return
        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Return
        End If

        Dim DateTo As Date
        Dim FromDate As Date
        Dim ToDate As Date
        ' The range runs from the first day of the chosen month to the day before the next month
        ' starts. For month 12, AddMonths rolls into January of the following year, and one day
        ' back gives the 31st.
        FromDate = New Date(CType(cboYear.Text, Integer), CType(lstYear.SelectedValue, Integer), 1)
        ToDate = FromDate.AddMonths(1)
        DateTo = ToDate.AddDays(-1)

        RefreshByMonth(FromDate, DateTo)
    End Sub

    ''' <summary>
    ''' Works like RefreshGrid but limited to a date range; the caller computes the last day of the
    ''' month.
    ''' </summary>
    Private Sub RefreshByMonth(ByVal DateFrom As Date, ByVal DateTo As Date)

        Dim daSales As New clsSales

        Dim dt As New DataTable

        dt = daSales.GetAllMasteDetail_CashBill_Month(DateFrom, DateTo)

        GridControl1.DataSource = dt


    End Sub
    Private daUser As New clsUser
    ''' <summary>
    ''' The password is checked only on Enter. A match enables edit, cancel and export until the
    ''' next edit or cancel and clears the box; a wrong password stays in the box.
    ''' </summary>
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            If daUser.CheckWhetherADMIN_Password(txtPassword.Text) Then
                Me.btnEdit.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnExport.Enabled = True
                txtPassword.Text = ""
                Me.btnEdit.Enabled = True
            Else
                MsgBox("Wrong Password", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
End Class
