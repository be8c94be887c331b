' Shows items in a DevExpress grid that can be filtered by category, with buttons to add, edit,
' delete, export and choose an item. On load the saved grid layout is applied first, then the grid
' and the category list are filled through the shared daItem object. Add, edit and new category
' each open a modal dialog and reload the grid or list when it closes. Choosing an item, by button
' or double-click, writes its ID and code into shared module fields and closes the form.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Runtime.InteropServices.Marshal
Imports DevExpress.XtraGrid
Imports System.Xml
Imports System.IO
Imports DevExpress.XtraGrid.Columns

Public Class SearchItem

    ''' <summary>
    ''' The grid layout file: the save-layout menu writes it, Load reads it, and the load-default
    ''' menu deletes it.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\ItemList.xml"
    ''' <summary>
    ''' The one data-access object used by every grid refresh, the category list and delete.
    ''' </summary>
    Dim daItem As New clsItem
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' The form closes after the file is deleted because the layout is only applied in the Load
        ' handler, so the default layout appears only when the form is reopened.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If IO.File.Exists(Filename) Then
                IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub
    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Once assigned on a right-click, the context menu stays on the form for later clicks
            ' too.
            Me.ContextMenu = ContextMenu1
        End If
    End Sub

    Private Sub SearchItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        moPublicFunction.LoadIcon(Me)
        ' The layout is applied before any data is bound to the grid.
        moPublicFunction.loadLayout(Me.GridControl1, Me.Filename)
        Me.RefreshGrid()
        Me.RefreshItemCategory()
    End Sub
    Private Sub RefreshGrid()
        Dim dtItem As New DataTable
        dtItem = daItem.GetAllItem()
        Me.GridControl1.DataSource = dtItem
    End Sub
    Private Sub RefreshGridByCategory()
        Dim dtItem As New DataTable
        ' SelectedValue is the category's ID, because RefreshItemCategory sets ValueMember to the
        ' ID column.
        dtItem = daItem.GetAllItemByCategory(CInt(Me.lstCategory.SelectedValue))
        Me.GridControl1.DataSource = dtItem
    End Sub

    Private Sub RefreshItemCategory()
        Dim dtItemCatagory As New DataTable
        dtItemCatagory = daItem.GetItemCategory
        Me.lstCategory.DataSource = dtItemCatagory
        Me.lstCategory.DisplayMember = "CategoryName"
        Me.lstCategory.ValueMember = "ID"
        ' The Status column of each category row chooses that entry's image index.
        Me.lstCategory.ImageIndexMember = "Status"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' With no rows the save dialog is never shown.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim sfdDialog As New SaveFileDialog
        sfdDialog.Title = "Export To "
        sfdDialog.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"

        If sfdDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the Filter pairs: 1 is xls, 2
                ' html, 3 txt, 4 xml. Any exception from a provider or from the export is caught
                ' below and shown in a message.
                Select Case sfdDialog.FilterIndex

                    Case 1
                        Me.ExportTo(New DevExpress.XtraExport.ExportXlsProvider(sfdDialog.FileName), GridView1)

                    Case 2

                        Me.ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(sfdDialog.FileName), GridView1)

                    Case 3

                        Me.ExportTo(New DevExpress.XtraExport.ExportTxtProvider(sfdDialog.FileName), GridView1)

                    Case 4

                        Me.ExportTo(New DevExpress.XtraExport.ExportXmlProvider(sfdDialog.FileName), GridView1)
                End Select
                MsgBox("Successfully Retrive to " + sfdDialog.FileName + ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " + ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' Grouped rows are exported without being expanded.
        CType(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        ' The selected row handles pass through moPublicFunction.ArrayToString, and CInt must then
        ' read the result as one integer row handle.
        Dim rowHandle As Int32 = CInt(moPublicFunction.ArrayToString(Me.GridView1.GetSelectedRows))
        Dim ID As Integer = CInt(Me.GridView1.GetRowCellValue(rowHandle, Me.GridView1.Columns("ID")))
        ' The ID is read before the user confirms, so an answer of No leaves everything unchanged.
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The grid reloads only when DeleteItem returns True, and it reloads all items, which
        ' drops any category filter.
        If daItem.DeleteItem(ID) Then
            MsgBox("Successfully Delete", MsgBoxStyle.Information)
            Me.RefreshGrid()
        End If
    End Sub

    Private Sub btnShowAllCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllCategory.Click
        ' This clears the category filter by loading every item again.
        Me.RefreshGrid()
    End Sub

    Private Sub ImageListBoxControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCategory.Click
        ' Each click on the list reloads the grid with the selected category's items.
        Me.RefreshGridByCategory()
    End Sub

    Private Sub lnkCreateNewCategory_OpenLink(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkCreateNewCategory.OpenLink
        Dim myForm As New Category_Item
        myForm.ShowDialog()
        myForm.Dispose()
        ' The list is reloaded after the dialog closes so that a category added there appears.
        Me.RefreshItemCategory()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim myForm As New ItemDetail
        ' The grid is reloaded after the dialog closes, whatever was done in it.
        myForm.Action = "ADD"
        myForm.ShowDialog()
        myForm.Dispose()
        Me.RefreshGrid()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim rowHandle As Int32 = CInt(moPublicFunction.ArrayToString(Me.GridView1.GetSelectedRows))
        Dim ID As Integer = CInt(Me.GridView1.GetRowCellValue(rowHandle, Me.GridView1.Columns("ID")))
        Dim myForm As New ItemDetail
        myForm.Action = "EDIT"
        myForm.ID = ID
        myForm.ShowDialog()
        myForm.Dispose()
        Me.RefreshGrid()
        ' Focus goes back to the same row handle, which is a position in the reloaded grid, so it
        ' lands on the edited item only while the row order stays the same.
        GridView1.FocusedRowHandle = rowHandle
    End Sub

    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim rowHandle As Int32 = CInt(moPublicFunction.ArrayToString(Me.GridView1.GetSelectedRows))
        Dim ID As Integer = CInt(Me.GridView1.GetRowCellValue(rowHandle, Me.GridView1.Columns("ID")))
        Dim ItemCode As String = CStr(Me.GridView1.GetRowCellValue(rowHandle, Me.GridView1.Columns("ItemCode")))
        ' The ID and item code are left in shared module fields before the form closes.
        moSALES.PV_SelectedItemID = ID
        moPassValue.FGT_SearchItemCode = ItemCode
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' Double-click does the same as Choose: it reads the row the same way, sets the same two
        ' fields and closes the form.
        Dim rowHandle As Int32 = CInt(moPublicFunction.ArrayToString(Me.GridView1.GetSelectedRows))
        Dim ID As Integer = CInt(Me.GridView1.GetRowCellValue(rowHandle, Me.GridView1.Columns("ID")))
        Dim ItemCode As String = CStr(Me.GridView1.GetRowCellValue(rowHandle, Me.GridView1.Columns("ItemCode")))
        moPassValue.FGT_SearchItemCode = ItemCode
        moSALES.PV_SelectedItemID = ID
        Me.Close()
    End Sub
End Class
