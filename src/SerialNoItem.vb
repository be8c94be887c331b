' Shows serial-numbered items from clsSerialNoItem in a DevExpress grid and lets the user open the
' selected row's receive or bill form, edit it, or export the grid. The grid layout is read from a
' fixed XML file on load and written back on demand; deleting that file restores the default. The
' open, edit and export actions do nothing when the grid has no rows. The selected row is found by
' passing the view's selected row handles through ArrayToString.
Imports DevExpress.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class SerialNoItem
    ''' <summary>
    ''' One path is shared by the save, load and default-layout handlers, so all three act on the
    ''' same file.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\SerialNoItem.xml"
    Private Sub mnuSaveLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub


    ''' <summary>
    ''' Only deletes the saved layout; the grid still shows the current layout until the form is
    ''' reopened, which is why it closes itself afterwards.
    ''' </summary>
    Private Sub mnuLoadDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        Dim answer As Long
        answer = MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel)
        If answer = MsgBoxResult.Ok Then
            If IO.File.Exists(Filename) Then
                IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Once a right click sets ContextMenu1, it stays attached to the form for later
            ' clicks, because nothing resets it.
            Me.ContextMenu = ContextMenu1
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' One instance serves every RefreshGrid call, on load and on each refresh.
    ''' </summary>
    Private daSerialNo As New clsSerialNoItem
    Private Sub SerialNoItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The saved layout is applied before RefreshGrid binds the data.
        loadLayout(GridControl1, Filename)
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        Dim daTable As New DataTable
        daTable = daSerialNo.GetAllSerialNoItem
        GridControl1.DataSource = daTable
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOpenFile_Receive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFile_Receive.Click
        ' Stops before any row lookup when the view is empty.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' The value ArrayToString returns from the selected row handles is used as the row handle
        ' for the cell reads below.
        Dim i As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim nID As Integer = GridView1.GetRowCellValue(i, GridView1.Columns("ID"))
        Dim MasterCode As String = GridView1.GetRowCellValue(i, GridView1.Columns("MasterCode"))

        Dim frm As New ReceiveBySerialNo
        frm.MdiParent = Main
        frm.Action = "EDIT"
        frm.Cancelled = 0
        frm.MasterCode = MasterCode
        frm.ID = nID
        frm.Show()
    End Sub

    Private Sub btnOpenFille_Bill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFille_Bill.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim nID As Integer = GridView1.GetRowCellValue(i, GridView1.Columns("ID"))
        ' A DBNull cell becomes an empty string through ToString, so an empty BillNo marks a row
        ' with no bill.
        Dim BillNo As String = CType(GridView1.GetRowCellValue(i, GridView1.Columns("BillNo")), Object).ToString
        If BillNo = "" Then
            MsgBox("This Item Not Yet Sold", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim frm As New CASHBILL
        frm.Action = "EDIT"
        frm.ID = nID
        frm.MasterCode = BillNo
        frm.Cancelled = 0
        frm.MdiParent = Main
        frm.Show()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim i As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim nID As Integer = GridView1.GetRowCellValue(i, GridView1.Columns("ID"))

        Dim frm As New EditSerialNoItem
        frm.Action = "EDIT"
        frm.ID = nID
        ' ShowDialog blocks until the edit form closes, so the refresh on the next line shows the
        ' edited values.
        frm.ShowDialog()
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim dlg As New SaveFileDialog
        dlg.Title = "Export To "
        dlg.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If dlg.ShowDialog() = DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the order of the filter pairs, so 1 is xls, 2
                ' html, 3 txt and 4 xml.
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
                ' The success message appears after any Case runs without throwing; an exception
                ' from the export skips it and goes to the Catch.
                MsgBox("Successfully Retrive to " & dlg.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' The cast assumes the view builds a GridViewExportLink, which is needed to set ExpandAll;
        ' with False, groups are not all expanded for the export.
        CType(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub
End Class
