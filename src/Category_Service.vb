' Lists active service categories and lets the user add, rename or soft-delete them. RefreshGrid
' loads rows with Status = 1 (except 'ALL') into the grid and binds lblID and txtCategoryName to
' the same table, so they follow its current row. Add and Edit set the Action field and unlock the
' text box. Save reads Action to pick INSERT or UPDATE, checks for duplicates and reloads the
' grid. Every command runs on the shared gCnnPCE connection, which this form uses without opening
' it.
Imports System.Data.SqlClient

Public Class Category_Service

    Public Action As String
    ''' <summary>
    ''' Holds the name as it was when Edit was pressed, so Save can tell whether the user changed
    ''' it.
    ''' </summary>
    Dim TempCategoryName As String

    Private Sub Category_Service_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        moPublicFunction.LoadIcon(Me)

        RefreshGrid()

    End Sub

    ''' <summary>
    ''' Any failure in loading or binding is shown as a message box and not raised. The buttons are
    ''' then left in whatever state they had.
    ''' </summary>
    Private Sub RefreshGrid()

        Try
            Dim lcStrSQL = "SELECT * FROM Category_Service WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName "
            Dim cmd As New SqlClient.SqlCommand(lcStrSQL, gCnnPCE)
            Dim cmdAdapt As New SqlClient.SqlDataAdapter(cmd)
            Dim ds As New DataSet

            cmdAdapt.Fill(ds, "RECORDS")

            GridControl1.DataSource = ds.Tables("RECORDS")

            ' Bindings are cleared first because each reload adds them again, and a control cannot
            ' hold two bindings on Text.
            lblID.DataBindings.Clear()
            lblID.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "ID", True))

            Me.txtCategoryName.DataBindings.Clear()
            Me.txtCategoryName.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "CategoryName", True))

            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False
        ' Save reads this value to choose INSERT or UPDATE.
        Action = "ADD"

        txtCategoryName.Text = ""
        txtCategoryName.Focus()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' With no rows there is no current ID to update, so Edit does nothing.
        If GridView1.RowCount = 0 Then Exit Sub

        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False
        Action = "EDIT"

        TempCategoryName = txtCategoryName.Text
        txtCategoryName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' An empty name is rejected before any database call.
        If txtCategoryName.Text = "" Then
            MsgBox("Please Fill In Category Name", MsgBoxStyle.Exclamation)
            txtCategoryName.Focus()
            Exit Sub

        End If

        Dim lcStrSQL As String

        If Action = "EDIT" Then
            ' Without this check, an unchanged name would match its own row and be reported as a
            ' duplicate. For example, renaming "A" to "B" checks "B", while saving "A" unchanged
            ' skips the check.
            If TempCategoryName <> txtCategoryName.Text Then
                If (CheckStateNameDuplicate(txtCategoryName.Text)) Then
                    MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            lcStrSQL = "UPDATE Category_Service SET CategoryName = @CategoryName WHERE ID = @ID"
        ElseIf Action = "ADD" Then
            If (CheckStateNameDuplicate(txtCategoryName.Text)) Then
                MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            lcStrSQL = "INSERT INTO Category_Service (CategoryName) VALUES (@CategoryName)"

        End If

        Dim cmd As New SqlClient.SqlCommand(lcStrSQL, gCnnPCE)

        cmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = txtCategoryName.Text
        ' @ID takes the bound lblID text, which is the ID of the grid's current row.
        cmd.Parameters.AddWithValue("@ID", lblID.Text)

        ' The form locks the text box and reloads only when a row was affected. Otherwise it stays
        ' in editing mode and shows no message.
        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            txtCategoryName.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            RefreshGrid()
        End If

    End Sub

    ''' <summary>
    ''' Counts active rows with exactly this name and returns True when the count is above zero.
    ''' Rows with Status 0 are not counted, so a deleted name can be used again.
    ''' </summary>
    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Category_Service WHERE Status = 1 AND CategoryName = @CategoryName", gCnnPCE)

        cmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = BranchName

        If cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub

        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        Dim lnIntRowHandle As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        ' The ID is read from the selected row's ID cell.
        Dim lnStateID As Integer = CInt(GridView1.GetRowCellValue(lnIntRowHandle, GridView1.Columns("ID")))

        ' The row with ID 1 is the default category and is refused here.
        If lnStateID = 1 Then
            MsgBox("Default Category Cannot Be Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' This is a soft delete: setting Status to 0 hides the row from RefreshGrid and from the
        ' duplicate check.
        Dim lcStrSQL As String = "UPDATE  Category_Service SET Status = 0 WHERE ID =  " & lnStateID

        Dim cmd As New SqlClient.SqlCommand(lcStrSQL, gCnnPCE)

        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If

    End Sub

End Class
