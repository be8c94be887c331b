''' <summary>
''' Lists the active cars with their owners; CarProfile adds and edits them.
''' </summary>
Public Class CarList
    ''' <summary>
    ''' One clsCars instance serves both the grid reload and the delete for as long as the form is
    ''' open.
    ''' </summary>
    Dim daCars As New clsCars

    Private Sub CarList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Each add, edit and delete shows its result by rebinding the grid from GetAllCar. The rows
    ''' are not patched in place.
    ''' </summary>
    Private Sub RefreshGrid()
        GridControl1.DataSource = daCars.GetAllCar
    End Sub

    ''' <summary>
    ''' Returns 0 when the grid is empty or no row has focus (a negative handle). The callers treat
    ''' 0 as "nothing to act on", so an ID of 0 is never sent to CarProfile or DELETE2Cars.
    ''' </summary>
    Private Function FocusedID() As Integer
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then Return 0
        Return CInt(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("ID")))
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim oForm As New CarProfile
        oForm.Action = "ADD"
        ' ShowDialog blocks until CarProfile closes, so the reload sees anything it saved. The
        ' grid reloads even when the dialog is cancelled.
        oForm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim ID As Integer = FocusedID()
        If ID = 0 Then Exit Sub
        Dim oForm As New CarProfile
        ' CarProfile learns which car to edit from Action and ID, so both must be set before
        ' ShowDialog.
        oForm.Action = "EDIT"
        oForm.ID = ID
        oForm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' A double-click goes through the edit path, including its check for no selection.
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ID As Integer = FocusedID()
        If ID = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The grid reloads only when DELETE2Cars returns True. On False nothing more happens here.
        If daCars.DELETE2Cars(ID) Then
            MsgBox("Successfully Delete", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
