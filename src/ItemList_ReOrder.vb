' Lists shortage items in a DevExpress grid, filterable by a category list, with add, edit,
' delete, export and a saved grid layout. On load the saved layout is applied, the grid is filled
' with all shortage items, the category list is bound, and buttons are disabled by user level.
' Every add, edit or delete re-queries all shortage items afterwards, so any category filter is
' dropped. Resetting to default deletes the layout file and closes the form, so its next load
' finds no saved layout.
Imports System.IO
Imports DevExpress.XtraGrid.Export
Public Class ItemList_ReOrder
    ''' <summary>
    ''' Fixed machine-wide layout file shared by save, load and the default reset.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\ItemList_ReOrder.xml"
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' The live grid is not reset here; only the file is removed, which is why the form closes
        ' and must be reopened.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) = True Then
                System.IO.File.Delete(Filename)

            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
            Exit Sub


        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Once assigned, the menu stays on the form for later clicks of any button.
            Me.ContextMenu = ContextMenu1
        Else
        End If
    End Sub
    Private Sub ItemList_ReOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        moPublicFunction.loadLayout(GridControl1, Filename)
        RefreshGrid()
        RefreshItemCategory()
        ' Levels are matched as exact upper-case strings; ADMIN, the two staff levels and any
        ' unmatched level keep every button enabled, while SECOND LEVEL (OOS) still keeps Edit.
        Select Case moPublicValue.CurrUserLevel
            Case "ADMIN"

            Case "FIRST LEVEL STAFF"

            Case "SECOND LEVEL STAFF"

            Case "FIRST LEVEL (OOS)".ToUpper
                btnEdit.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnExport.Enabled = False
            Case "SECOND LEVEL (OOS)".ToUpper
                btnDelete.Enabled = False
                btnExport.Enabled = False
        End Select

    End Sub


    ''' <summary>
    ''' Single data-access instance used by every query and by delete.
    ''' </summary>
    Dim daItem As New clsItem
    Private Sub RefreshGrid()
        Dim tmpDt As New DataTable
        tmpDt = daItem.GetAllShortageItem()
        GridControl1.DataSource = tmpDt
    End Sub

    Private Sub RefreshGridByCategory()
        Dim tmpDt As New DataTable
        ' SelectedValue is the category ID because RefreshItemCategory sets ValueMember to "ID",
        ' so the list must be bound before this runs.
        tmpDt = daItem.GetAllShortageItemByCategory(lstCategory.SelectedValue)
        GridControl1.DataSource = tmpDt
    End Sub


    Private Sub RefreshItemCategory()
        Dim tmpDt As New DataTable
        tmpDt = daItem.GetItemCategory
        lstCategory.DataSource = tmpDt
        lstCategory.DisplayMember = "CategoryName"
        lstCategory.ValueMember = "ID"
        ' Each category's Status column picks its icon from the list's image list.
        lstCategory.ImageIndexMember = "Status"

    End Sub

   
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' With no rows the click does nothing and no dialog opens.
        If GridView1.RowCount = 0 Then

        Else
            Dim SaveFileDialog1 As New SaveFileDialog
            SaveFileDialog1.Title = "Export To "
            SaveFileDialog1.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Try
                    ' FilterIndex is 1-based and follows the order of the Filter string: 1 xls, 2
                    ' html, 3 txt, 4 xml.
                    Select Case SaveFileDialog1.FilterIndex
                        Case 1
                            ExportTo(New DevExpress.XtraExport.ExportXlsProvider(SaveFileDialog1.FileName), GridView1)
                        Case 2
                            ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(SaveFileDialog1.FileName), GridView1)
                        Case 3
                            ExportTo(New DevExpress.XtraExport.ExportTxtProvider(SaveFileDialog1.FileName), GridView1)
                        Case 4
                            ExportTo(New DevExpress.XtraExport.ExportXmlProvider(SaveFileDialog1.FileName), GridView1)
                    End Select
                    ' Reached after any chosen format; an exception from creating the provider or
                    ' exporting skips it and shows the failure message instead.
                    MsgBox("Successfully Retrive to " & SaveFileDialog1.FileName & ".", MsgBoxStyle.Information)

                Catch ex As Exception
                    MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
                End Try
            End If
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As BaseExportLink = grid.CreateExportLink(provider)
        ' Collapsed groups are not forced open in the output.
        CType(link, GridViewExportLink).ExpandAll = False

        link.ExportTo(True)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then

        Else
            Dim selectedRow As Integer
            selectedRow = (ArrayToString(GridView1.GetSelectedRows()))

            Dim ID As Integer
            ' The ID is read before confirmation, so cancelling changes nothing.
            ID = GridView1.GetRowCellValue(selectedRow, GridView1.Columns("ID"))

            If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            ' The grid reloads only when the delete reports success; a failed delete shows no
            ' message.
            If daItem.DeleteItem(ID) = True Then
                MsgBox("Successfully Delete", MsgBoxStyle.Information)
                Call RefreshGrid()
            End If
        End If

       
    End Sub

    
    Private Sub btnShowAllCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllCategory.Click
        Call RefreshGrid()
    End Sub

    Private Sub ImageListBoxControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCategory.Click
        ' Every click re-queries, even on the category already selected.
        Call RefreshGridByCategory()
    End Sub

    Private Sub lnkCreateNewCategory_OpenLink(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkCreateNewCategory.OpenLink
        Dim upForm As New Category_Item
        upForm.ShowDialog()
        ' The category list is rebound after the dialog closes, whether or not a category was
        ' added.
        RefreshItemCategory()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim upForm As New ItemDetail
        upForm.Action = "ADD"
        upForm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then

        Else
            Dim selectedRow As Integer
            selectedRow = (ArrayToString(GridView1.GetSelectedRows()))

            Dim ID As Integer
            ID = GridView1.GetRowCellValue(selectedRow, GridView1.Columns("ID"))

            Dim upForm As New ItemDetail

            upForm.Action = "EDIT"
            upForm.ID = ID
            upForm.ShowDialog()
            ' The reload lists all shortage items, replacing any category filter.
            Call RefreshGrid()
            ' Focus returns to the same row handle, which may now hold a different item if the
            ' reloaded order changed.
            GridView1.FocusedRowHandle = selectedRow
        End If
       
    End Sub

End Class
