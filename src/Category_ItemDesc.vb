''' <summary>
''' Lists, adds, renames and soft-deletes the item description categories in the Categoy_ItemDesc
''' table, shown in GridControl1. Clicking a grid row loads that record from the database into
''' txtCategoryName, chkSHowOnFnb and lblID. Edit replays that click. Add or Edit then unlocks the
''' fields and sets the shared Action field, which btnSave_Click reads to choose between INSERT and
''' UPDATE. TempCategoryName keeps the name as it was when Edit began, so a save that leaves the
''' name unchanged skips the duplicate check. RefreshGrid enables all three buttons, so the
''' user-level restrictions must be reapplied after each refresh.
''' </summary>
Public Class Category_ItemDesc

    ''' <summary>
    ''' Holds "ADD" or "EDIT", set by the button handlers and read by btnSave_Click to pick its SQL.
    ''' </summary>
    Public Action As String
    Dim TempCategoryName As String

    Private Sub Category_ItemDesc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        RefreshGrid()

        ' This runs after RefreshGrid because RefreshGrid enables every button. ADMIN and the two
        ' staff levels keep all buttons. Both OOS levels lose Delete, and FIRST LEVEL (OOS) also
        ' loses Edit.
        Select Case CurrUserLevel
            Case "ADMIN"
            Case "FIRST LEVEL STAFF"
                Exit Sub
            Case "SECOND LEVEL STAFF"
                Exit Sub
            Case "FIRST LEVEL (OOS)".ToUpper
                btnEdit.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Case "SECOND LEVEL (OOS)".ToUpper
                btnDelete.Enabled = False
        End Select

    End Sub

    Private Sub RefreshGrid()
        Try
            ' Soft-deleted rows (Status 0) and the 'ALL' row are left out, so neither shows in the
            ' grid.
            Dim sSQL As String = "SELECT * FROM Categoy_ItemDesc WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName "
            Dim SQLcom As New SqlClient.SqlCommand(sSQL, gCnnPCE)
            Dim SQLda As New SqlClient.SqlDataAdapter(SQLcom)
            Dim ds As New DataSet
            SQLda.Fill(ds, "RECORDS")
            GridControl1.DataSource = ds.Tables("RECORDS")
            ' Each successful refresh enables these buttons again, overriding the role limits set
            ' in the Load handler.
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Enters add mode: only Save stays enabled, the fields become editable and the name is
        ' cleared.
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False
        chkSHowOnFnb.Properties.ReadOnly = False
        Action = "ADD"
        txtCategoryName.Text = ""
        txtCategoryName.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Replaying the grid click loads the selected row fresh into the fields and lblID before
        ' TempCategoryName records the original name.
        If GridView1.RowCount = 0 Then Exit Sub
        GridView1_Click(sender, e)
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False
        chkSHowOnFnb.Properties.ReadOnly = False
        Action = "EDIT"
        TempCategoryName = txtCategoryName.Text
        txtCategoryName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtCategoryName.Text = "" Then
            MsgBox("Please Fill In Category Name", MsgBoxStyle.Exclamation)
            txtCategoryName.Focus()
            Exit Sub
        End If

        Dim sSQL As String
        If Action = "EDIT" Then
            ' The duplicate check runs only when the name changed. Otherwise the row would match
            ' itself and block a save that only toggles ShowInFnB.
            If TempCategoryName <> txtCategoryName.Text Then
                If (CheckStateNameDuplicate(txtCategoryName.Text) = True) Then
                    MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            ' The target row is the ID held in lblID, which a grid click sets. Edit reloads it
            ' from the selected grid row.
            sSQL = "UPDATE Categoy_ItemDesc SET CategoryName = @CategoryName, ShowInFnB = @ShowInFnB WHERE ID = @ID"
        ElseIf Action = "ADD" Then
            If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            sSQL = "INSERT INTO Categoy_ItemDesc (CategoryName, ShowInFnB) VALUES (@CategoryName,@ShowInFnB)"
        End If
        Dim SQLcommand As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        SQLcommand.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = txtCategoryName.Text
        SQLcommand.Parameters.Add("@ShowInFnB", SqlDbType.Bit).Value = chkSHowOnFnb.EditValue
        ' lblID.Text holds the ID written by the last grid click, and the Int parameter converts
        ' it.
        If Action = "EDIT" Then SQLcommand.Parameters.Add("@ID", SqlDbType.Int).Value = lblID.Text

        ' Buttons and the read-only state are restored only when a row was affected. With zero
        ' rows the form stays in add or edit mode.
        If SQLcommand.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", vbInformation)
            txtCategoryName.Properties.ReadOnly = True
            chkSHowOnFnb.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            RefreshGrid()
            ' These two lines reapply the OOS limits from the Load handler, because RefreshGrid
            ' has just enabled Edit and Delete.
            btnEdit.Enabled = CurrUserLevel <> "FIRST LEVEL (OOS)".ToUpper
            btnDelete.Enabled = Not (CurrUserLevel = "FIRST LEVEL (OOS)".ToUpper Or CurrUserLevel = "SECOND LEVEL (OOS)".ToUpper)
        End If
    End Sub

    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        Dim sSQL As String = "SELECT COUNT(*) FROM Categoy_ItemDesc WHERE Status = 1 AND CategoryName = @CategoryName"
        Dim SQLcom As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        SQLcom.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = BranchName
        ' Only active rows (Status = 1) are counted, so the name of a soft-deleted category can be
        ' reused.
        If SQLcom.ExecuteScalar > 0 Then Return True Else Return False
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim rowhandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = CInt(GridView1.GetRowCellValue(rowhandle, GridView1.Columns("ID")))
        ' ID 1 is kept as the default category.
        If ID = 1 Then
            MsgBox("Default Category Cannot Be Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Soft delete: Status becomes 0. RefreshGrid and CheckStateNameDuplicate both filter that
        ' row out, but it stays in the table.
        Dim sSQL As String = "UPDATE  Categoy_ItemDesc SET Status = 0 WHERE ID =  " & ID
        Dim SQLcom As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        If SQLcom.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If


    End Sub

    Private Sub GridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.RowCount = 0 Then Exit Sub

        ' The row handle comes from the grid's selected rows through ArrayToString. The ID read
        ' from that row is then used to re-read the record instead of using the grid's cell
        ' values.
        Dim rowhandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = CInt(GridView1.GetRowCellValue(rowhandle, GridView1.Columns("ID")))
        Dim dtCategoryInfo As New DataTable
        dtCategoryInfo = GetCategoryInfo(ID)
        ' Rows(0) requires the ID to still exist in the table.
        txtCategoryName.Text = dtCategoryInfo.Rows(0).Item("CategoryName").ToString
        chkSHowOnFnb.EditValue = dtCategoryInfo.Rows(0).Item("ShowInFnB")
        lblID.Text = ID
    End Sub

    ''' <summary>
    ''' No Status filter is applied, so soft-deleted rows are found too. Tables(0) is the table
    ''' filled as RECORDS.
    ''' </summary>
    Private Function GetCategoryInfo(ByVal ID As Integer) As DataTable
        Dim sSQL As String = "SELECT * FROM Categoy_ItemDesc WHERE ID = " & ID
        Dim SQLcom As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        Dim SQLda As New SqlClient.SqlDataAdapter(SQLcom)
        Dim ds As New DataSet
        SQLda.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function

End Class
