' Lists RMA detail records in a DevExpress grid and routes each action on the selected row to the
' handler for its RMACategory: REPAIR, REPLACE or RETURN. RefreshGrid (all records) and
' RefreshByMonth (one month) both bind a DataView sorted by TTDate descending, and every
' successful action reloads through RefreshGrid. The grid layout is loaded from the file at
' Filename when the form loads, saved there from the context menu, and deleted to return to the
' default. Edit, delete, close-case and return-to-stock each read the ID, MasterCode, Cancelled,
' Status or ReturnToStock cells of the row resolved from GetSelectedRows.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraExport
Public Class RMAStock

    ''' <summary>
    ''' The save, load and reset-layout handlers all use this one fixed path.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\RMAStock.xml"

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click

        saveLayout(GridControl1, Filename)

    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click

        ' Deleting the saved layout file only matters when the form is next opened, because
        ' RMAStock_Load calls loadLayout with this path; the form closes here so the current grid
        ' layout is not reused.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) Then
                System.IO.File.Delete(Filename)
            End If

            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()

        End If

    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown

        ' The context menu is attached only on a right-click; once assigned it stays on the form
        ' for later clicks as well.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = ContextMenu1
        Else
            Exit Sub
        End If

    End Sub

    Private Sub RMAStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The layout is loaded before any data is bound, and cboYear is pre-filled with the
        ' current year so a month can be picked from lstYear right away.
        loadLayout(GridControl1, Filename)
        cboYear.Text = Now.Year
        RefreshGrid()

    End Sub

    Private Sub RefreshGrid()

        Dim objCls As New clsRMA
        Dim dtReturn As New DataTable
        dtReturn = objCls.GetAllRMADetailRecords
        Dim dv As New DataView(dtReturn)
        ' Sorting by TTDate descending puts the newest records first, and assigning a new DataView
        ' replaces whatever the grid was bound to before.
        dv.Sort = "TTDate DESC"
        GridControl1.DataSource = dv

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' An add form that is already open among the MDI children is restored and focused instead
        ' of opening a second one; edit forms are never matched because their Action is "EDIT".
        For Each F As Form In Main.MdiChildren
            If TypeOf F Is RMARepair AndAlso DirectCast(F, RMARepair).Action = "ADD" Then
                F.WindowState = Windows.Forms.FormWindowState.Normal
                F.Focus()
                Exit Sub
            End If
        Next

        Dim myForm As New RMARepair

        myForm.Action = "ADD"
        myForm.MdiParent = Main
        myForm.Show()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        ' The value from ArrayToString over the selected rows is used as the grid row handle for
        ' every cell read below.
        Dim RowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("ID"))
        Dim MasterCode As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("MasterCode"))
        Dim Cancelled As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("Cancelled")).ToString
        Dim Category As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("RMACategory"))

        ' A DBNull cell gives an empty string from ToString, so a missing Cancelled value is
        ' treated as 0 before the CInt conversion.
        If Cancelled = "" Then
            Cancelled = 0
        End If

        ' The category decides which form opens; a category other than the three listed opens
        ' nothing.
        Select Case Category
            Case "REPAIR"

                Dim frm As New RMARepair
                frm.Action = "EDIT"
                frm.ID = ID
                frm.MasterCode = MasterCode
                frm.Cancelled = CInt(Cancelled)
                frm.MdiParent = Main

                ' A cancelled record (Cancelled = 1) still opens, but with Save disabled so it
                ' cannot be changed.
                If CDbl(Cancelled) = 1 Then
                    frm.btnSave.Enabled = False
                End If

                frm.Show()

            Case "REPLACE"

                Dim frm As New RMAReplace
                frm.Action = "EDIT"
                frm.ID = ID
                frm.MasterCode = MasterCode
                frm.Cancelled = CInt(Cancelled)
                frm.MdiParent = Main

                If CDbl(Cancelled) = 1 Then
                    frm.btnSave.Enabled = False
                End If

                frm.Show()

            Case "RETURN"

                Dim frm As New RMAReturn
                frm.Action = "EDIT"
                frm.ID = ID
                frm.MasterCode = MasterCode
                frm.Cancelled = CInt(Cancelled)
                frm.MdiParent = Main

                If CDbl(Cancelled) = 1 Then
                    frm.btnSave.Enabled = False
                End If

                frm.Show()

        End Select

    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' A double-click runs the same path as the Edit button, including its empty-grid check.
        btnEdit_Click(sender, e)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim sf As New SaveFileDialog
        sf.Title = "Export To "
        ' FilterIndex is 1-based and follows the order of the pairs in this filter, so choosing
        ' the second entry (HTML) gives case 2.
        sf.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If sf.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Select Case sf.FilterIndex
                    Case 1
                        ExportTo(New ExportXlsProvider(sf.FileName), GridView1)
                    Case 2
                        ExportTo(New ExportHtmlProvider(sf.FileName), GridView1)
                    Case 3
                        ExportTo(New ExportTxtProvider(sf.FileName), GridView1)
                    Case 4
                        ExportTo(New ExportXmlProvider(sf.FileName), GridView1)
                End Select
                ' The success message runs after any of the four cases, and an exception from a
                ' provider or from the export goes to the catch block instead.
                MsgBox("Successfully Retrive to " & sf.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As BaseExportLink = grid.CreateExportLink(provider)
        ' ExpandAll is set to False on the export link before the export runs, so the grid view's
        ' groups are not all expanded for the file.
        DirectCast(link, GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        ' Delete does not remove the row: it cancels the bill by MasterCode through the category's
        ' class.
        Dim RowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("ID"))
        Dim MasterCode As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("MasterCode"))
        Dim Category As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("RMACategory"))
        Dim Cancelled As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("Cancelled")).ToString

        Dim objclsMaster As New clsRMA
        Dim objclsReplace As New clsRMA_Replace
        Dim objclsReturn As New clsRMA_Return

        ' The already-cancelled check runs before the confirmation prompt, so the user is never
        ' asked about a record that is already cancelled.
        If Cancelled = "1" Then
            MsgBox("This RMA Record Already Cancelled", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Are You Sure Want to Delete The RMA Record", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Select Case Category

            Case "REPAIR"

                ' The grid reloads only when CancelBill returns True; on False no message is shown
                ' and the grid stays as it is.
                Dim Result As Boolean = objclsMaster.CancelBill(MasterCode)
                If Result = True Then
                    MsgBox("Cancel Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                End If

            Case "REPLACE"

                Dim Result As Boolean = objclsReplace.CancelBill(MasterCode)
                If Result = True Then
                    MsgBox("Cancel Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                End If

            Case "RETURN"

                Dim Result As Boolean = objclsReturn.CancelBill(MasterCode)
                If Result = True Then
                    MsgBox("Cancel Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                End If

        End Select

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        RefreshGrid()

    End Sub

    ''' <summary>
    ''' Show All only reloads every record, which undoes any month filter applied through lstYear.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        RefreshGrid()

    End Sub

    Private Sub lstYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstYear.Click

        If lstYear.ItemCount = 0 Then
            Exit Sub
        End If

        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        End If

        ' For example, with year Y and month 4, DateFrom is 1 April of Y; adding one month gives 1
        ' May, and subtracting a day gives DateTo = 30 April. Because the calculation steps back
        ' from the first day of the next month, it also handles 28-, 29- and 31-day months.
        Dim DateFrom As New DateTime(cboYear.Text, lstYear.SelectedValue, 1)
        Dim DateTo As New DateTime

        DateTo = DateFrom.AddMonths(1)
        DateTo = DateTo.AddDays(-1)

        RefreshByMonth(DateFrom, DateTo)


    End Sub

    Private Sub RefreshByMonth(ByVal DateFrom As Date, ByVal DateTo As Date)

        Dim objCls As New clsRMA
        Dim dtReturn As New DataTable
        ' The month filter goes through GetAllRepairDetailRecordsByMonth, while RefreshGrid uses
        ' GetAllRMADetailRecords, and the result is sorted the same way.
        dtReturn = objCls.GetAllRepairDetailRecordsByMonth(DateFrom, DateTo)
        Dim dv As New DataView(dtReturn)
        dv.Sort = "TTDate DESC"
        GridControl1.DataSource = dv

    End Sub

    Private Sub btnCloseCase_Click(sender As System.Object, e As System.EventArgs) Handles btnCloseCase.Click

        If MsgBox("Are You Sure Want to Close Case ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim RowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' Close-case is keyed by the row's ID, while delete is keyed by MasterCode.
        Dim ID As Integer = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("ID"))
        Dim Category As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("RMACategory"))

        Dim objclsMaster As New clsRMA
        Dim objclsReplace As New clsRMA_Replace
        Dim objclsReturn As New clsRMA_Return

        Select Case Category
            Case "REPAIR"

                Dim Result As Boolean = objclsMaster.CloseCase(ID)
                If Result = True Then
                    MsgBox("Close Case Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    ' After the reload, focus returns to the same row handle, which is a position
                    ' in the newly sorted view; it points to the same record only if the reload
                    ' kept that record at the same position.
                    GridView1.FocusedRowHandle = RowHandle
                End If
            Case "REPLACE"

                Dim Result As Boolean = objclsReplace.CloseCase(ID)
                If Result = True Then
                    MsgBox("Close Case Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = RowHandle
                End If

            Case "RETURN"

                Dim Result As Boolean = objclsReturn.CloseCase(ID)
                If Result = True Then
                    MsgBox("Close Case Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = RowHandle
                End If

        End Select

    End Sub

    Private Sub btnReturnToOwnStock_Click(sender As System.Object, e As System.EventArgs) Handles btnReturnToOwnStock.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim RowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("ID"))
        Dim Category As String = GridView1.GetRowCellValue(RowHandle, GridView1.Columns("RMACategory"))
        ' A DBNull Status or ReturnToStock is read as 0; IIf evaluates both branches, but only the
        ' chosen one is converted to Integer.
        Dim Status As Integer = IIf(IsDBNull(GridView1.GetRowCellValue(RowHandle, GridView1.Columns("Status"))), 0, GridView1.GetRowCellValue(RowHandle, GridView1.Columns("Status")))
        Dim ReturnToStock As Integer = IIf(IsDBNull(GridView1.GetRowCellValue(RowHandle, GridView1.Columns("ReturnToStock"))), 0, GridView1.GetRowCellValue(RowHandle, GridView1.Columns("ReturnToStock")))

        ' A closed case (Status = 1) or an item already returned (ReturnToStock = 1) is refused
        ' before the confirmation prompt.
        If Status = 1 Then
            MsgBox("This RMA Records Close Case Already", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If ReturnToStock = 1 Then
            MsgBox("This RMA Records Already Return To Stock", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Are You Sure Want to Return This Item To Own Stock ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim objclsMaster As New clsRMA
        Dim objclsReplace As New clsRMA_Replace
        Dim objclsReturn As New clsRMA_Return

        Select Case Category
            Case "REPAIR"

                ' REPAIR items are refused only after the user confirms, and no class method is
                ' called for them.
                MsgBox("Repair Item Cannot Turn To Stock", MsgBoxStyle.Exclamation)

            Case "REPLACE"

                Dim Result As Boolean = objclsReplace.ReturnItemToStock(ID)
                If Result = True Then
                    MsgBox("Return To Stock Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    ' As with close-case, the grid reloads and focus is restored only when
                    ' ReturnItemToStock returns True.
                    GridView1.FocusedRowHandle = RowHandle
                End If

            Case "RETURN"

                Dim Result As Boolean = objclsReturn.ReturnItemToStock(ID)
                If Result = True Then
                    MsgBox("Return To Stock Successfully", MsgBoxStyle.Information)
                    RefreshGrid()
                    GridView1.FocusedRowHandle = RowHandle
                End If

        End Select


    End Sub
End Class
