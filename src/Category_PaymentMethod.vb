' A Windows form that lists active payment-method categories and lets the user add, rename or
' retire them. RefreshGrid fills the grid from the table and binds lblID and txtCategoryName to
' that same table, so those two controls hold the current row's ID and name. Add and Edit set
' Action and unlock the text box. Save reads Action to choose INSERT or UPDATE, checks for
' duplicate names, and then reloads the grid. Delete sets Status to 0 instead of removing the row,
' and every command runs on the shared connection gCnnPCE.
Imports System.Data.SqlClient
Public Class Category_PaymentMethod
    ''' <summary>
    ''' Set to "ADD" or "EDIT" by the buttons; Save uses it to choose between INSERT and UPDATE.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Holds the category name as it was before editing, so Save can tell whether the name changed.
    ''' </summary>
    Dim TempCategoryName As String

    Private Sub Category_PaymentMethod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadIcon(Me)
        Call RefreshGrid()
    End Sub
    Private Sub RefreshGrid()
        Try
            ' Leaves out the 'ALL' row and retired rows (Status 0), so neither can be selected for
            ' editing or deleting.
            Dim sSQL As String = "SELECT * FROM Category_PaymentMethod WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName "
            Dim sCommand As New SqlCommand(sSQL, gCnnPCE)
            Dim sDataAdapter As New SqlDataAdapter(sCommand)
            Dim sDataSet As New DataSet

            sDataAdapter.Fill(sDataSet, "RECORDS")
            GridControl1.DataSource = sDataSet.Tables("RECORDS")

            ' Existing bindings are cleared first because adding a second binding for the same
            ' property throws on every refresh after the first.
            lblID.DataBindings.Clear()
            lblID.DataBindings.Add(New Binding("Text", sDataSet.Tables("RECORDS"), "ID", True))

            txtCategoryName.DataBindings.Clear()
            txtCategoryName.DataBindings.Add(New Binding("Text", sDataSet.Tables("RECORDS"), "CategoryName", True))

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

        Action = "ADD"
        txtCategoryName.Text = ""
        txtCategoryName.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False

        Action = "EDIT"
        ' Keeps the original name for the comparison in btnSave_Click.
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
            ' Skips the duplicate check when the name is unchanged, because the row's own name
            ' would otherwise count as a duplicate.
            If TempCategoryName <> txtCategoryName.Text Then
                If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                    MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            sSQL = "UPDATE Category_PaymentMethod SET CategoryName = @CategoryName WHERE ID = @ID"

        ElseIf Action = "ADD" Then
            If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            sSQL = "INSERT INTO Category_PaymentMethod (CategoryName) VALUES (@CategoryName)"
        End If

        Dim sCommand As New SqlCommand(sSQL, gCnnPCE)
        sCommand.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = txtCategoryName.Text
        ' Always added; the INSERT statement leaves it unused.
        sCommand.Parameters.AddWithValue("@ID", lblID.Text)

        ' Only a save that changes at least one row returns the form to view mode; otherwise Save
        ' stays enabled and the text box stays editable.
        If sCommand.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)

            txtCategoryName.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            Call RefreshGrid()
        End If

    End Sub
    ''' <summary>
    ''' Returns True when an active row already has this name.
    ''' </summary>
    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        ' Counts only rows with Status = 1, so the name of a retired category can be reused: a
        ' "Cash" row with Status 0 gives a count of 0 and the check returns False.
        Dim sSQL As String = "SELECT COUNT(*) FROM Category_PaymentMethod WHERE Status = 1 AND CategoryName = @CategoryName"
        Dim sCommand As New SqlCommand(sSQL, gCnnPCE)
        sCommand.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = BranchName

        If sCommand.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim sSQL As String = ""

        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim Index As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(Index, GridView1.Columns("ID"))

        ' The category with ID 1 is the default and is protected from deletion.
        If ID = 1 Then
            MsgBox("Default Category Cannot Be Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A soft delete: the row stays in the table with Status 0, so RefreshGrid and the
        ' duplicate check ignore it from then on.
        sSQL = "UPDATE  Category_PaymentMethod SET Status = 0 WHERE ID =  " & ID

        Dim sCommand As New SqlCommand(sSQL, gCnnPCE)
        If sCommand.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            Call RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
