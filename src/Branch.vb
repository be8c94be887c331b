''' <summary>
''' Maintains the Branch table through a grid and two text boxes that are bound to the grid's
''' current row. On load, RefreshGrid fills the grid. Add and Edit unlock the fields and set Action,
''' which Save reads to choose between INSERT and UPDATE after a duplicate-name check. Delete sets
''' Status to 0, so the row drops out of the grid, which shows only Status = 1 rows. Save and Delete
''' both call RefreshGrid afterwards to reload the data and rebind the controls.
''' </summary>
Public Class Branch
    Public Action As String
    ''' <summary>
    ''' Holds the branch name as it was when Edit was pressed, so Save can skip the duplicate check
    ''' when the name is unchanged.
    ''' </summary>
    Dim TempStateName As String
    Private Sub Branch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        RefreshGrid()
    End Sub
    ''' <summary>
    ''' Loads only active rows, those with Status = 1, and binds the label and text boxes to the
    ''' same table, so they follow whichever row is current in the grid. Rebinding here also
    ''' restores the bindings that Add removes.
    ''' </summary>
    Private Sub RefreshGrid()
        Try
            Dim strSql As String = "SELECT * FROM Branch WHERE Status = 1 ORDER BY BranchName "
            Dim pcmd As New SqlClient.SqlCommand(strSql, gCnnPCE)
            Dim adp As New SqlClient.SqlDataAdapter(pcmd)
            Dim ds As New DataSet
            adp.Fill(ds, "RECORDS")
            GridControl1.DataSource = ds.Tables("RECORDS")
            ' Clearing before adding is needed because a control property cannot hold two
            ' bindings, so a second refresh would otherwise throw.
            lblID.DataBindings.Clear()
            lblID.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "ID", True))
            txtBranchName.DataBindings.Clear()
            txtBranchName.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "BranchName", True))
            txtLocation.DataBindings.Clear()
            txtLocation.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "Location", True))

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
        txtBranchName.Properties.ReadOnly = False
        txtLocation.Properties.ReadOnly = False
        Action = "ADD"
        ' Unbinding first keeps the blanked text from being written back into the currently
        ' selected row.
        txtBranchName.DataBindings.Clear()
        txtLocation.DataBindings.Clear()
        txtBranchName.Text = ""
        txtLocation.Text = ""
        txtBranchName.Focus()
    End Sub

    ''' <summary>
    ''' lblID keeps its binding, so the later UPDATE targets the row that was selected when Edit was
    ''' pressed.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        txtBranchName.Properties.ReadOnly = False
        txtLocation.Properties.ReadOnly = False
        Action = "EDIT"
        TempStateName = txtBranchName.Text
        txtBranchName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtBranchName.Text = "" Then
            MsgBox("Please Fill In Branch Name", MsgBoxStyle.Exclamation)
            txtBranchName.Focus()
            Exit Sub
        End If
        If txtLocation.Text = "" Then
            MsgBox("Please Fill In Location", MsgBoxStyle.Exclamation)
            txtLocation.Focus()
            Exit Sub
        End If
        Dim strSql As String
        If Action = "EDIT" Then
            ' An unchanged name would match its own row and be reported as a duplicate, so the
            ' check runs only when the name differs.
            If TempStateName <> txtBranchName.Text Then
                If CheckStateNameDuplicate(txtBranchName.Text) = True Then
                    MsgBox("The Branch Record Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            strSql = "UPDATE Branch SET BranchName = @BranchName, Location = @Location WHERE ID = @ID"

        ElseIf Action = "ADD" Then
            If CheckStateNameDuplicate(txtBranchName.Text) = True Then
                MsgBox("The Branch Record Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            strSql = "INSERT INTO Branch (BranchName, Location) VALUES (@BranchName, @Location)"

        End If
        Dim pcmd As New SqlClient.SqlCommand(strSql, gCnnPCE)
        pcmd.Parameters.Add("@BranchName", SqlDbType.NVarChar).Value = txtBranchName.Text
        pcmd.Parameters.Add("@Location", SqlDbType.NVarChar).Value = txtLocation.Text
        If Action = "EDIT" Then pcmd.Parameters.Add("@ID", SqlDbType.NVarChar).Value = lblID.Text
        ' If no row is affected, the fields stay unlocked and Save stays enabled, so the user can
        ' retry.
        If pcmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            txtBranchName.Properties.ReadOnly = True
            txtLocation.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            Call RefreshGrid()
        End If
    End Sub

    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        ' Counts every row with this name, whatever its Status, so a name used by a deleted branch
        ' is still treated as taken. A count of 1 or more returns True.
        Dim strSql As String = "SELECT COUNT(*) FROM Branch WHERE BranchName = @BranchName"
        Dim pcmd As New SqlClient.SqlCommand(strSql, gCnnPCE)
        pcmd.Parameters.Add("@BranchName", SqlDbType.NVarChar).Value = BranchName
        If pcmd.ExecuteScalar > 0 Then Return True Else Return False

    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim RowIndex As Integer = CInt(ArrayToString(GridView1.GetSelectedRows))
        Dim ID As Integer = CInt(GridView1.GetRowCellValue(RowIndex, GridView1.Columns("ID")))
        ' Marks the row inactive rather than removing it. RefreshGrid then leaves it out because
        ' it filters on Status = 1.
        Dim strSql As String = "UPDATE  Branch SET Status = 0 WHERE ID =  " & ID
        Dim pcmd As New SqlClient.SqlCommand(strSql, gCnnPCE)
        If pcmd.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            Call RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
