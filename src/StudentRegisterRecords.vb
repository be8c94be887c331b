' Shows master register records in a DevExpress grid, filled from daSubjct.GetAllMasterRegisterTT
' when the form loads and again after a successful cancel. The grid layout is restored from a
' fixed XML path on load, saved there from the context menu, and reset by deleting that file and
' closing the form. Export writes the grid view in one of four formats picked in a save dialog.
' Cancel and edit act on the row handle taken from the selected rows, and edit opens
' StudentRegister under the Main MDI parent.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraExport
Imports System.Data.SqlClient
Public Class StudentRegisterRecords
    Dim daSubjct As clsSubject = New clsSubject
    ''' <summary>
    ''' Layout file shared by save, load and reset; the reset handler deletes it so no saved layout
    ''' remains for the next load.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\StudentRegisterRecords.xml"

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub
    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' Only OK goes ahead; the form then closes instead of reloading, so the user has to reopen
        ' it to see the default layout.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = vbOK Then
            If System.IO.File.Exists(Filename) Then
                System.IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub GridControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' Right-click attaches ContextMenu1 to the whole form, and it stays attached afterwards;
        ' other buttons do nothing.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = ContextMenu1
            Exit Sub
        End If
    End Sub
    Private Sub RefreshGrid()
        ' The new table is discarded for the returned one; rebinding DataSource shows the current
        ' rows.
        Dim data As DataTable = New DataTable
        data = daSubjct.GetAllMasterRegisterTT()
        GridControl1.DataSource = data
    End Sub
    Private Sub StudentRegisterRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The layout is applied before the data is bound.
        moPublicFunction.loadLayout(GridControl1, Filename)
        RefreshGrid()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' With no rows, no dialog is shown.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim sf As SaveFileDialog = New SaveFileDialog
        sf.Title = "Export To "
        sf.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"

        If sf.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' FilterIndex is 1-based and follows the filter order, e.g. choosing "Text Files"
                ' gives 3 and ExportTxtProvider; any exception from the export is caught and
                ' reported instead of the success message.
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
                MsgBox("Successfully Retrive to " + sf.FileName + ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " + ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub
    Private Sub ExportTo(ByVal provider As IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        CType(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim rowHandleArray As Integer
        If MsgBox("Are You Sure Want to Cancel ?", MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' The result of ArrayToString on the selected handles is kept as an Integer and used as
        ' the row handle for reading ID.
        rowHandleArray = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(rowHandleArray, GridView1.Columns("ID"))
        ' The grid is refreshed only when the cancel reports success; otherwise nothing is shown.
        If daSubjct.CancelMasterRegisterTT(ID) Then
            MsgBox("Cancel Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim rowHandleArray As Integer
        rowHandleArray = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(rowHandleArray, GridView1.Columns("ID"))
        Dim MasterCode As String = GridView1.GetRowCellValue(rowHandleArray, GridView1.Columns("MasterCode"))
        ' A new StudentRegister is made on each edit, with Action, ID and MasterCode set before
        ' Show.
        Dim FRM As StudentRegister = New StudentRegister
        FRM.Action = "EDIT"
        FRM.ID = ID
        FRM.MasterCode = MasterCode
        FRM.MdiParent = Main
        FRM.Show()
    End Sub
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Double-click reuses the edit path, including its empty-grid check.
        btnEdit_Click(sender, e)
    End Sub
End Class
