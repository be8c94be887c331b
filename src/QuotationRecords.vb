' Lists every quotation master record in a grid and opens the QUOTATION window to add, edit or
' revise one, and can also cancel a bill, export the grid and save or reset the grid layout. On
' load, the saved layout is applied first and then RefreshGrid binds a fresh table. Users who are
' not ADMIN start with edit, delete and export disabled until an admin password typed into
' txtPassword is accepted. Edit, revision and delete all read ID, MasterCode and Cancelled from
' the selected row.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports System.IO
Public Class QuotationRecords

    ''' <summary>
    ''' Shared by the save, load and reset handlers; the reset works only by deleting this file.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\QuotationRecords.xml"
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub
    ''' <summary>
    ''' The layout already applied to the open grid is left as it is, so the form closes and the
    ''' user must reopen it.
    ''' </summary>
    Private Sub mnuLoadDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = Microsoft.VisualBasic.MsgBoxResult.Ok Then
            If File.Exists(Filename) Then File.Delete(Filename)
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Only a right click assigns ContextMenu1, which holds the save and reset layout items; the
    ''' assignment stays in place after that first right click.
    ''' </summary>
    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = ContextMenu1
        End If
    End Sub
    Private Sub QuotationRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The layout is restored before the data is bound, so the saved column setup is in place
        ' when rows arrive.
        loadLayout(GridControl1, Filename)
        RefreshGrid()

        ' Check whether user consist which level
        If CurrUserLevel <> "ADMIN" Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnExport.Enabled = False
            txtPassword.Visible = True
            txtPassword.Focus()

            '2012/03/30
            'Open open to edit quotation record by length of time
            If My.Settings.moOOS = True Then
                btnEdit.Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Each call builds a new clsSales and replaces the DataSource with a newly fetched table, so
    ''' any earlier table is no longer shown.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim daSales As New clsSales
        Dim dt As New DataTable
        dt = daSales.GetAllMasteDetail_Quotation

        GridControl1.DataSource = dt
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' For adding, only one QUOTATION child is used: an open one, even one opened for edit, is
        ' restored and focused instead of creating another. Edit and revision do not make this
        ' check.
        For Each ChildForm As System.Windows.Forms.Form In Main.MdiChildren
            If TypeOf (ChildForm) Is QUOTATION Then
                ChildForm.WindowState = FormWindowState.Normal
                ChildForm.Focus()
                Exit Sub
            End If
        Next

        Dim frmQUOTATION As New QUOTATION
        frmQUOTATION.Action = "ADD"
        frmQUOTATION.MdiParent = Main
        frmQUOTATION.Show()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub
        ' The selected row handle array goes through ArrayToString and CInt to become the single
        ' handle used for the three cell reads below.
        Dim intRowIndex = CInt(ArrayToString(GridView1.GetSelectedRows))
        Dim intID As Integer, strMasterBillNo As String, strCancelled As String
        intID = CInt(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("ID")))
        strMasterBillNo = CStr(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("MasterCode")))
        ' The value is read as text here and turned into an integer when it is passed to the form.
        strCancelled = CStr(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("Cancelled")))

        Dim frmQUOTATION As New QUOTATION
        frmQUOTATION.Action = "EDIT"
        frmQUOTATION.ID = intID
        frmQUOTATION.MasterCode = strMasterBillNo
        frmQUOTATION.Cancelled = CInt(strCancelled)
        frmQUOTATION.MdiParent = Main
        frmQUOTATION.Show()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' A double click follows the same permission as the Edit button, so locked users cannot
        ' get around it.
        If Not btnEdit.Enabled Then Exit Sub
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim dlg As New SaveFileDialog()
        dlg.Title = "Export To "
        dlg.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"

        If dlg.ShowDialog() = DialogResult.OK Then
            Try
                ' FilterIndex is 1-based in the order of the Filter pairs: Excel is 1, HTML is 2,
                ' Text is 3 and XML is 4.
                Select Case dlg.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(dlg.FileName), GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(dlg.FileName), GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(dlg.FileName), GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(dlg.FileName), GridView1)
                End Select
                MsgBox("Successfully Retrive to " + dlg.FileName + ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " + ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' With ExpandAll set to False, grouped rows are not forced open in the exported file.
        CType(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    ''' <summary>
    ''' Despite the name, no row is removed; the bill is cancelled by its MasterCode, and a row
    ''' whose Cancelled value is 1 is refused.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim intRowIndex = CInt(ArrayToString(GridView1.GetSelectedRows))
        Dim intYesOrNo, intCancelled As Integer, strMasterBillNo As String, intID As Integer

        intID = CInt(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("ID")))
        strMasterBillNo = CStr(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("MasterCode")))
        intCancelled = CInt(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("Cancelled")))

        If intCancelled = 1 Then
            MsgBox("This Records Already Cancel, Cannot Cancel Again", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The MsgBoxResult is stored as an Integer; only an explicit No stops the cancel.
        intYesOrNo = MsgBox("Are You Sure Want to Cancel The Bill", MsgBoxStyle.YesNo)
        If intYesOrNo = MsgBoxResult.No Then Exit Sub

        Dim daSales As New clsSales

        ' The grid is refreshed only when CancelBill returns True; on False nothing is shown.
        If daSales.CancelBill(strMasterBillNo) Then
            MsgBox("Cancel Syccessfully", MsgBoxStyle.Information)
            RefreshGrid() ' Refresh Grid
        End If


    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub
    ''' <summary>
    ''' Created once with the form and reused for every password check.
    ''' </summary>
    Dim daUser As New clsUser
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        ' Only the Enter key triggers a check; a match unlocks edit, delete and export together
        ' for the rest of the form's life.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If daUser.CheckWhetherADMIN_Password(txtPassword.Text) Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnExport.Enabled = True
            Else
                MsgBox("Wrong Password", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like Edit but opens the form with Action "REV"; this button is never disabled by the
    ''' user-level checks in this class.
    ''' </summary>
    Private Sub btnRevision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevision.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim intRowIndex = CInt(ArrayToString(GridView1.GetSelectedRows))
        Dim intID As Integer, strMasterBillNo As String, strCancelled As String
        intID = CInt(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("ID")))
        strMasterBillNo = CStr(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("MasterCode")))
        strCancelled = CStr(GridView1.GetRowCellValue(intRowIndex, GridView1.Columns("Cancelled")))

        Dim frmQUOTATION As New QUOTATION
        frmQUOTATION.Action = "REV"
        frmQUOTATION.ID = intID
        frmQUOTATION.MasterCode = strMasterBillNo
        frmQUOTATION.Cancelled = CInt(strCancelled)
        frmQUOTATION.MdiParent = Main
        frmQUOTATION.Show()
    End Sub
End Class
