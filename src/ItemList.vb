Imports DevExpress.XtraGrid.Export
''' <summary>
''' The item list of the stock panel (find, add, edit, deactivate, export) and, with SelectItem set,
''' the item picker of the sales screens: the chosen item goes back through moSALES.PV_SelectedItemID.
''' </summary>
Public Class ItemList
    ''' <summary>
    ''' The caller sets this before the form is shown. True turns the form into a picker: it shows
    ''' Select and makes double-click and Enter choose the item.
    ''' </summary>
    Public SelectItem As Boolean
    Dim daItem As New clsItem
    ''' <summary>
    ''' Holds the items last loaded, either all of them or one category; ShowItems filters this
    ''' table by the search text without reloading.
    ''' </summary>
    Dim dtItem As New DataTable

    Private Sub ItemList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        RefreshItemCategory()
        RefreshGrid()
        btnSelect.Visible = SelectItem
        If SelectItem Then
            ' A picker closed without a choice hands back 0.
            moSALES.PV_SelectedItemID = 0
            Me.Text = "Select Item"
        End If
        ' Levels not named here keep every button. The first level keeps Add but loses Edit,
        ' Delete and Export; the second loses Delete and Export.
        Select Case moPublicValue.CurrUserLevel
            Case "FIRST LEVEL (OOS)".ToUpper
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnExport.Enabled = False
            Case "SECOND LEVEL (OOS)".ToUpper
                btnDelete.Enabled = False
                btnExport.Enabled = False
        End Select
        txtSearch.Focus()
    End Sub

    Private Sub RefreshItemCategory()
        lstCategory.DataSource = daItem.GetItemCategory
        lstCategory.DisplayMember = "CategoryName"
        lstCategory.ValueMember = "ID"
    End Sub

    Private Sub RefreshGrid()
        dtItem = daItem.GetAllItem()
        ShowItems()
    End Sub

    Private Sub RefreshGridByCategory()
        If lstCategory.SelectedValue Is Nothing OrElse IsDBNull(lstCategory.SelectedValue) Then Exit Sub
        ' Category 1 (ALL) lists every item, as it does in the item combos.
        If CInt(lstCategory.SelectedValue) = 1 Then
            dtItem = daItem.GetAllItem()
        Else
            dtItem = daItem.GetAllItemByCategory(lstCategory.SelectedValue)
        End If
        ShowItems()
    End Sub

    ''' <summary>
    ''' Shows the loaded items whose code, name or barcode holds the text in Find.
    ''' </summary>
    Private Sub ShowItems()
        ' A new view is built over the current table each time, so the filter always applies to
        ' the latest load, whether all items or one category.
        Dim dv As New DataView(dtItem)
        Dim strFind As String = ""
        ' In a RowFilter LIKE, * and % are wildcards and [ ] are bracket characters, so each is
        ' wrapped in brackets to match itself, and a quote is doubled: "50%" becomes "50[%]" and
        ' "Kid's" becomes "Kid''s".
        For Each ch As Char In txtSearch.Text.Trim
            If "*%[]".Contains(ch) Then
                strFind &= "[" & ch & "]"
            ElseIf ch = "'"c Then
                strFind &= "''"
            Else
                strFind &= ch
            End If
        Next
        ' An empty search leaves the view unfiltered, so every loaded item is shown.
        If strFind <> "" Then
            dv.RowFilter = String.Format("ItemCode LIKE '%{0}%' OR ItemName LIKE '%{0}%' OR Barcode LIKE '%{0}%'", strFind)
        End If
        GridControl1.DataSource = dv
    End Sub

    Private Function FocusedItemID() As Integer
        ' 0 stands for no row; negative handles are not data rows, and every caller exits on 0.
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then Return 0
        Return CInt(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("ID")))
    End Function

    Private Sub txtSearch_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.EditValueChanged
        ShowItems()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter chooses the focused item only in picker mode.
        If e.KeyCode = Keys.Enter And SelectItem Then btnSelect_Click(sender, e)
    End Sub

    Private Sub lstCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCategory.Click
        RefreshGridByCategory()
    End Sub

    ''' <summary>
    ''' Reloads every item; the search text stays and is applied again by ShowItems.
    ''' </summary>
    Private Sub btnShowAllCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAllCategory.Click
        RefreshGrid()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim upForm As New ItemDetail
        upForm.Action = "ADD"
        upForm.ShowDialog()
        ' ShowDialog blocks until the detail form closes, so the reload shows what it saved. The
        ' reload covers all items and drops any category choice.
        RefreshGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim ID As Integer = FocusedItemID()
        If ID = 0 Then Exit Sub
        ' The handle is kept so the same position can be refocused after the reload; if the order
        ' changed, that position may hold a different item.
        Dim selectedRow As Integer = GridView1.FocusedRowHandle
        Dim upForm As New ItemDetail
        upForm.Action = "EDIT"
        upForm.ID = ID
        upForm.ShowDialog()
        RefreshGrid()
        GridView1.FocusedRowHandle = selectedRow
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ID As Integer = FocusedItemID()
        If ID = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Deactivates the item (Status 0); its documents keep it.
        If daItem.DeleteItem(ID) = True Then
            MsgBox("Successfully Delete", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim ID As Integer = FocusedItemID()
        If ID = 0 Then Exit Sub
        ' The sales screen reads these after the picker closes: the item, a quantity of 1 and no
        ' serial number.
        moSALES.PV_SelectedItemID = ID
        moSALES.PV_SelectedItemQty = 1
        moSALES.PV_SelectedItemSerialNo = ""
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Double-click picks the item in picker mode and opens it for editing otherwise.
        If SelectItem Then btnSelect_Click(sender, e) Else btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim dlg As New SaveFileDialog
        dlg.Title = "Export To "
        dlg.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        ' Cancelling the dialog exports nothing.
        If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' FilterIndex is 1-based and follows the order of the Filter string: Excel, HTML,
            ' text, XML.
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
            MsgBox("Successfully Retrive to " & dlg.FileName & ".", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Any failure while writing the file is shown with its message instead of being
            ' thrown.
            MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As BaseExportLink = grid.CreateExportLink(provider)
        ' ExpandAll is off, so group rows are not all expanded in the exported file.
        CType(link, GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub
End Class
