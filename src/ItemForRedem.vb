''' <summary>
''' The items that members can redeem and the points each costs: New clears the entry, Edit takes
''' the chosen row into it, Save adds or updates, Delete hides the item (clsRedem).
''' </summary>
Public Class ItemForRedem
    ''' <summary>
    ''' All reads and writes of the redeemable items go through this one instance.
    ''' </summary>
    Dim daRedem As New clsRedem
    ''' <summary>
    ''' The item in the entry boxes; 0 while a new item is typed.
    ''' </summary>
    Dim ID As Integer
    ''' <summary>
    ''' The picture of the item in the entry boxes, loaded by Edit and passed unchanged to insert or
    ''' update; it is an empty array when there is none.
    ''' </summary>
    Dim Picture() As Byte = New Byte() {}

    Private Sub ItemForRedem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        GridControl1.DataSource = daRedem.GetALLRedemItem
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ID = 0
        ' It is cleared along with the ID so that a picture read by an earlier Edit is not saved
        ' onto the new item.
        Picture = New Byte() {}
        txtItemName.Text = ""
        txtPoint.Text = ""
        txtItemName.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, GridView1.DoubleClick
        If GridView1.RowCount = 0 Then Exit Sub
        ' The result is used as the grid row handle of the selected row.
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' The item is read again by its ID, so the boxes show the stored values rather than the
        ' grid's copy.
        Dim dt As DataTable = daRedem.GetRedemItem(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        If dt.Rows.Count = 0 Then Exit Sub
        ID = dt.Rows(0)("ID")
        txtItemName.Text = dt.Rows(0)("ItemName").ToString
        txtPoint.Text = dt.Rows(0)("Point").ToString
        ' The picture is kept as stored, since the update writes it back.
        Picture = If(IsDBNull(dt.Rows(0)("Picture")), New Byte() {}, CType(dt.Rows(0)("Picture"), Byte()))
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtItemName.Text.Trim = "" Then
            MsgBox("Please Fill In Item Name", MsgBoxStyle.Exclamation)
            txtItemName.Focus()
            Exit Sub
        End If
        ' OrElse keeps CInt from running on text that is not a number. Zero and negatives are
        ' refused, and CInt rounds a fraction, so 2.5 is saved as 2.
        If Not IsNumeric(txtPoint.Text) OrElse CInt(txtPoint.Text) <= 0 Then
            MsgBox("Please Fill In Point In Numeric Format", MsgBoxStyle.Exclamation)
            txtPoint.Focus()
            Exit Sub
        End If
        Dim blnOK As Boolean
        ' An ID of 0 means the boxes hold a new item, so it is inserted; any other ID updates that
        ' item.
        If ID = 0 Then
            blnOK = daRedem.INSERT2ItemForRedem(txtItemName.Text.Trim, CInt(txtPoint.Text), Picture)
        Else
            blnOK = daRedem.UPDATE2ItemForRedem(ID, txtItemName.Text.Trim, CInt(txtPoint.Text), Picture)
        End If
        ' If the save fails, the boxes keep their text so the entry can be saved again.
        If blnOK Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            btnNew_Click(sender, e)
            RefreshGrid()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' The grid row's ID is deleted, not the ID field, so the boxes may show another item until
        ' they are cleared next.
        daRedem.DeleteItem(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        btnNew_Click(sender, e)
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
