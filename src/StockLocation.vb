Imports System.Data.SqlClient
''' <summary>
''' The stock locations (table StockLocation) that the receive lines and items name: list, add,
''' edit and delete, as the item brand and category screens do.
''' </summary>
Public Class StockLocation
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the Add and Edit buttons and read by btnSave_Click, where any
    ''' value other than "EDIT" leads to an INSERT.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' The name as it stood when Edit was pressed; btnSave_Click skips the duplicate check when the
    ''' name is unchanged, so an edit does not clash with its own row.
    ''' </summary>
    Dim TempLocationName As String

    Private Sub StockLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        RefreshGrid()
        ' Matches exact upper-case text: first level loses Edit and Delete, second level loses
        ' Delete, and any other level keeps every button.
        Select Case moPublicValue.CurrUserLevel
            Case "FIRST LEVEL (OOS)".ToUpper
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Case "SECOND LEVEL (OOS)".ToUpper
                btnDelete.Enabled = False
        End Select
    End Sub

    Private Sub RefreshGrid()
        Try
            ' Reloads the whole table, sorted by name; on a database error only the message shows
            ' and the grid keeps its old data.
            Dim cmd As New SqlCommand("SELECT * FROM StockLocation ORDER BY LocationName", gCnnPCE)
            Dim ds As New DataSet
            Dim adp As New SqlDataAdapter(cmd)
            adp.Fill(ds, "RECORDS")
            GridControl1.DataSource = ds.Tables("RECORDS")
            ' After rebinding, the entry boxes and lblID follow the newly focused row.
            ShowFocusedRow()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ShowFocusedRow()
        ' With no usable row, lblID becomes "0" and the name box is cleared; lblID holds the ID
        ' that the UPDATE and DELETE statements use.
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then
            lblID.Text = "0"
            txtLocationName.Text = ""
        Else
            lblID.Text = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("ID")).ToString
            txtLocationName.Text = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("LocationName")).ToString
        End If
    End Sub

    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        ' While Save is enabled (editing), clicks on the grid leave the typed name alone.
        If Not btnSave.Enabled Then ShowFocusedRow()
    End Sub

    ''' <summary>
    ''' Switches between browsing and editing: in edit mode only Save is enabled and the name box is
    ''' writable, and in browse mode the reverse holds.
    ''' </summary>
    Private Sub SetEditing(ByVal Editing As Boolean)
        btnAdd.Enabled = Not Editing
        btnEdit.Enabled = Not Editing
        btnDelete.Enabled = Not Editing
        btnSave.Enabled = Editing
        txtLocationName.Properties.ReadOnly = Not Editing
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        SetEditing(True)
        Action = "ADD"
        txtLocationName.Text = ""
        txtLocationName.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Reloads the focused row first so lblID and TempLocationName match the row being edited.
        If GridView1.RowCount = 0 Then Exit Sub
        ShowFocusedRow()
        SetEditing(True)
        Action = "EDIT"
        TempLocationName = txtLocationName.Text
        txtLocationName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A blank or whitespace-only name is refused, but the value saved below is the untrimmed
        ' text.
        If txtLocationName.Text.Trim = "" Then
            MsgBox("Please Fill In Location", MsgBoxStyle.Exclamation)
            txtLocationName.Focus()
            Exit Sub
        End If
        ' Checks for duplicates on every add, and on an edit only when the name changed: editing
        ' "Shelf A" and keeping "Shelf A" skips the check, while changing it to "Shelf B" runs it.
        If Action = "ADD" Or TempLocationName <> txtLocationName.Text Then
            If CheckLocationDuplicate(txtLocationName.Text) Then
                MsgBox("The Location Record Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        ' Uses the shared connection gCnnPCE as it is, and there is no Try here, so a database
        ' error leaves this handler as an exception.
        Dim cmd As New SqlCommand("", gCnnPCE)
        If Action = "EDIT" Then
            cmd.CommandText = "UPDATE StockLocation SET LocationName = @LocationName WHERE ID = @ID"
            cmd.Parameters.AddWithValue("@ID", CInt(lblID.Text))
        Else
            cmd.CommandText = "INSERT INTO StockLocation (LocationName) VALUES (@LocationName)"
        End If
        cmd.Parameters.AddWithValue("@LocationName", txtLocationName.Text)
        ' Edit mode ends and the grid reloads only when a row was written; otherwise the form
        ' stays in edit mode.
        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            SetEditing(False)
            RefreshGrid()
        End If
    End Sub

    Private Function CheckLocationDuplicate(ByVal LocationName As String) As Boolean
        ' Counts rows with exactly this name; any count above zero counts as a duplicate.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM StockLocation WHERE LocationName = @LocationName", gCnnPCE)
        cmd.Parameters.AddWithValue("@LocationName", LocationName)
        Return cmd.ExecuteScalar > 0
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        ' Reloads the focused row so that the usage check and the delete act on the row the user
        ' sees.
        ShowFocusedRow()
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Receive lines and items name their location as text, so a location in use stays.
        Dim cmd As New SqlCommand("SELECT (SELECT COUNT(*) FROM TTDetailReceive WHERE Location = @LocationName) + (SELECT COUNT(*) FROM Items WHERE Location = @LocationName)", gCnnPCE)
        cmd.Parameters.AddWithValue("@LocationName", txtLocationName.Text)
        ' Location is stored as text in both tables, so the check matches by name; a total above
        ' zero blocks the delete.
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Some Items Belong To This Location, Delete Fail", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The same command is reused: @LocationName stays in place, unused, and @ID is added for
        ' the delete by ID.
        cmd.CommandText = "DELETE FROM StockLocation WHERE ID = @ID"
        cmd.Parameters.AddWithValue("@ID", CInt(lblID.Text))
        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
