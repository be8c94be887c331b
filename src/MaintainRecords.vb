''' <summary>
''' The maintenance tickets (clsService), newest first. Add and Edit open MaintainAddEdit; the list is read
''' again when it closes.
''' </summary>
Public Class MaintainRecords
    Dim daService As New clsService

    Private Sub MaintainRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Each call replaces the DataSource with a fresh result from daService, so after adding,
    ''' editing or deleting, the grid shows what is stored rather than the old rows.
    ''' </summary>
    Private Sub RefreshGrid()
        GridControl1.DataSource = daService.GETALLMaintainRecords
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New MaintainAddEdit
        frm.Action = "ADD"
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Runs for both the Edit button and a double click on the grid. The RowCount guard stops an
    ''' empty grid from reaching the row lookup. The ID cell of the row given by ArrayToString
    ''' identifies the record to edit.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, GridView1.DoubleClick
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim frm As New MaintainAddEdit
        frm.Action = "EDIT"
        frm.ID = GridView1.GetRowCellValue(row, GridView1.Columns("ID"))
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' Only the answer No cancels. The ID is read and the delete runs only after the user
        ' confirms.
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        daService.DELETE2ServicesRecords(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        RefreshGrid()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
