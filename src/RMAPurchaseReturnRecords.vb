' Lists purchase-return and RMA records in a DevExpress grid and routes row actions to the data
' classes. Data comes from clsPurchaseReturn, either unfiltered or for one month, and is always
' shown newest first by TTDate. On load the form applies the saved grid layout, sets the year box
' to the current year and fills the grid. Each row action reads columns such as ID, MasterCode,
' Cancelled and RMACategory by name from the selected row. When an action succeeds, the grid is
' reloaded.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO

Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid.Export

Public Class RMAPurchaseReturnRecords
    ''' <summary>
    ''' Layout file path shared by save, reset-to-default and form load, so all three act on the
    ''' same file.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\RMAPurchaseReturnRecords.xml"
    ''' <summary>
    ''' Writes the grid's current column layout to Filename, which the Load handler reapplies the
    ''' next time the form opens.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    ''' <summary>
    ''' The reset only deletes the file, so the open grid keeps its layout; the form closes so that
    ''' the next open finds no saved layout to apply.
    ''' </summary>
    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) Then
                System.IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' A right-click assigns ContextMenu1 to the whole form, and that assignment stays in place
        ' after later left-clicks.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = Me.ContextMenu1
        Else
        End If
    End Sub

    Private Sub RMAPurchaseReturnRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The layout is applied before the data is bound, and the year is set so that picking a
        ' month works without first choosing a year.
        moPublicFunction.loadLayout(Me.GridControl1, Filename)
        cboYear.Text = Now.Year
        RefreshGrid()
    End Sub
    ''' <summary>
    ''' Rebinds the grid to a new view each time, dropping the previous focus. For this reason,
    ''' callers that want to keep their place set FocusedRowHandle again afterwards.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim clsDO As New clsPurchaseReturn
        Dim dt As New DataTable
        dt = clsDO.GetAllMasterDetail()
        Dim dv As New DataView(dt)
        ' The sort needs a TTDate column in the returned table. The newest records come first
        ' whatever order the query returns.
        dv.Sort = "TTDate DESC"
        Me.GridControl1.DataSource = dv
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' If a CASHBILL child is already open, it is restored and focused instead of opening a new
        ' window.
        For Each frmMDI As Form In Me.MdiChildren
            If TypeOf frmMDI Is CASHBILL Then
                frmMDI.WindowState = FormWindowState.Normal
                frmMDI.Focus()
                Exit Sub
            End If
        Next
        Dim f As New RMARepair
        f.Action = "ADD"
        f.MdiParent = Main
        f.Show()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub
        ' The value ArrayToString returns for the selected row handles is used as the row handle
        ' for every cell read below.
        Dim p As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim sID As Integer = GridView1.GetRowCellValue(p, GridView1.Columns("ID"))
        Dim sMasterCode As String = GridView1.GetRowCellValue(p, GridView1.Columns("MasterCode"))
        ' Converted to text so it can be compared with "1" below; a DBNull cell becomes an empty
        ' string and counts as not cancelled.
        Dim Cancelled As String = GridView1.GetRowCellValue(p, GridView1.Columns("Cancelled")).ToString
        Dim f As New RMAPurchaseReturn
        f.Action = "EDIT"
        f.ID = sID
        f.MasterCode = sMasterCode
        f.Cancelled = Cancelled
        f.MdiParent = Main
        ' A cancelled record still opens, but with Save disabled, so it can be viewed but not
        ' changed.
        If Cancelled = "1" Then
            f.btnSave.Enabled = False
        End If
        f.Show()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Double-clicking a row takes the same path as the Edit button, including its empty-grid
        ' guard.
        Call btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim dialog As New SaveFileDialog()
        dialog.Title = "Export To "
        dialog.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter string; for example,
                ' choosing "Text Files" gives 3 and the TXT provider. Reordering the filter means
                ' renumbering these cases.
                Select Case dialog.FilterIndex
                    Case 1
                        ExportTo(New ExportXlsProvider(dialog.FileName), GridView1)
                    Case 2
                        ExportTo(New ExportHtmlProvider(dialog.FileName), GridView1)
                    Case 3
                        ExportTo(New ExportTxtProvider(dialog.FileName), GridView1)
                    Case 4
                        ExportTo(New ExportXmlProvider(dialog.FileName), GridView1)
                End Select
                ' Reached only if the export raised no exception; any failure goes to the Catch
                ' branch instead.
                MsgBox("Successfully Retrive to " & dialog.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub ExportTo(ByVal provider As IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As BaseExportLink = grid.CreateExportLink(provider)
        ' With ExpandAll off, grouped rows are exported in their current expanded or collapsed
        ' state rather than all expanded.
        CType(link, GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim p As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim sID As Integer = GridView1.GetRowCellValue(p, GridView1.Columns("ID"))
        Dim sMasterCode As String = GridView1.GetRowCellValue(p, GridView1.Columns("MasterCode"))
        Dim Cancelled As String = GridView1.GetRowCellValue(p, GridView1.Columns("Cancelled")).ToString
        Dim clsDO As New clsPurchaseReturn
        Dim clsRMA_Replace As New clsRMA_Replace
        Dim clsRMA_Return As New clsRMA_Return
        ' Cancelled records are rejected before the user is asked to confirm. Deleting a record
        ' means cancelling its bill by MasterCode, not removing the row.
        If Cancelled = "1" Then
            MsgBox("This Record Already Cancelled", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Are You Sure Want to Delete The Record", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The grid is refreshed only when CancelBill reports success; on False no message appears.
        If clsDO.CancelBill(sMasterCode) = True Then
            MsgBox("Cancel Successfully", MsgBoxStyle.Information)
            Call RefreshGrid()
            Exit Sub
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call RefreshGrid()
    End Sub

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
        ' The year comes from the combo text and the month from the list's SelectedValue, which
        ' must be 1 to 12. For month 2, DateF is the 1st of month 2 and DateT is one month later
        ' minus a day, so it is the last day of February in either a leap or a normal year.
        Dim DateF As Date = New Date(cboYear.Text, lstYear.SelectedValue, 1)
        Dim DateT As Date = DateF.AddMonths(1).AddDays(-1)
        Call RefreshByMonth(DateF, DateT)
    End Sub

    ''' <summary>
    ''' Same binding as RefreshGrid, but the rows come from the month query for the given range.
    ''' </summary>
    Private Sub RefreshByMonth(ByVal DateFrom As Date, ByVal DateTo As Date)
        Dim clsDO As New clsPurchaseReturn
        Dim dt As New DataTable
        dt = clsDO.GetAllMasteDetail_Month(DateFrom, DateTo)
        Dim dv As New DataView(dt)
        dv.Sort = "TTDate DESC"
        Me.GridControl1.DataSource = dv
    End Sub

    Private Sub btnCloseCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseCase.Click
        ' Confirmation is asked before the empty-grid check, so it appears even when there is no
        ' row to close.
        If MsgBox("Are You Sure Want to Close Case ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        If GridView1.RowCount = 0 Then Exit Sub
        Dim p As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim sID As Integer = GridView1.GetRowCellValue(p, GridView1.Columns("ID"))
        Dim sRMCategory As String = GridView1.GetRowCellValue(p, GridView1.Columns("RMACategory"))
        Dim clsRMA As New clsRMA
        Dim clsRMA_Replace As New clsRMA_Replace
        Dim clsRMA_Return As New clsRMA_Return
        ' RMACategory picks the class that closes the case; any other value does nothing and shows
        ' no message.
        Select Case sRMCategory
            Case "REPAIR"
                If clsRMA.CloseCase(sID) = True Then
                    MsgBox("Close Case Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    ' Restores focus by position in the reloaded, re-sorted view, which may now
                    ' hold a different record.
                    GridView1.FocusedRowHandle = p
                End If
            Case "REPLACE"
                If clsRMA_Replace.CloseCase(sID) = True Then
                    MsgBox("Close Case Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = p
                End If
            Case "RETURN"
                If clsRMA_Return.CloseCase(sID) = True Then
                    MsgBox("Close Case Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = p
                End If
        End Select
    End Sub

    Private Sub btnReturnToOwnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnToOwnStock.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim p As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim sID As Integer = GridView1.GetRowCellValue(p, GridView1.Columns("ID"))
        Dim sRMCategory As String = GridView1.GetRowCellValue(p, GridView1.Columns("RMACategory"))
        ' A DBNull Status or ReturnToStock is treated as 0; a value of 1 blocks the action below.
        Dim bClose As Integer = IIf(IsDBNull(GridView1.GetRowCellValue(p, GridView1.Columns("Status"))) = True, 0, GridView1.GetRowCellValue(p, GridView1.Columns("Status")))
        Dim bReturnToOwnStock As Integer = IIf(IsDBNull(GridView1.GetRowCellValue(p, GridView1.Columns("ReturnToStock"))) = True, 0, GridView1.GetRowCellValue(p, GridView1.Columns("ReturnToStock")))
        If bClose = 1 Then
            MsgBox("This RMA Records Close Case Already", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If bReturnToOwnStock = 1 Then
            MsgBox("This RMA Records Already Return To Stock", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Return This Item To Own Stock ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim clsRMA As New clsRMA
        Dim clsRMA_Replace As New clsRMA_Replace
        Dim clsRMA_Return As New clsRMA_Return
        Select Case sRMCategory
            Case "REPAIR"
                ' Repair records are rejected only after the user has confirmed, and nothing is
                ' changed.
                MsgBox("Repair Item Cannot Turn To Stock", MsgBoxStyle.Exclamation)
            Case "REPLACE"
                If clsRMA_Replace.ReturnItemToStock(sID) = True Then
                    MsgBox("Return To Stock Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = p
                End If
            Case "RETURN"
                If clsRMA_Return.ReturnItemToStock(sID) = True Then
                    MsgBox("Return To Stock Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = p
                End If
        End Select
    End Sub
End Class
