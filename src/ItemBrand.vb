''' <summary>
''' Maintains the ItemBrand table through a grid and an edit box: the grid lists every brand, and
''' the selected row's ID and name flow into lblID and txtBranchName through data binding. Add and
''' Edit unlock the fields and set Action, and Save reads Action to choose an INSERT or an UPDATE
''' after a duplicate-name check, then reloads the grid. Delete refuses to remove a brand whose name
''' any row in Items still uses. Button availability depends on the current user level, and it is
''' reapplied after each grid reload because the reload enables every button.
''' </summary>
Public Class ItemBrand
    Public Action As String
    ''' <summary>
    ''' Brand name captured when Edit is pressed, so Save can skip the duplicate check when the name
    ''' did not change.
    ''' </summary>
    Dim TempStateName As String

    Private Sub ItemBrand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'SET THE APPLICATION ICON
        LoadIcon(Me)

        RefreshGrid()

        ' This must run after RefreshGrid, which enables all three buttons. The two OOS levels
        ' then lose buttons, and every other level keeps them.
        Select Case moPublicValue.CurrUserLevel
            Case "ADMIN"
            Case "FIRST LEVEL STAFF"
            Case "SECOND LEVEL STAFF"

            Case "FIRST LEVEL (OOS)".ToUpper
                btnEdit.Enabled = False
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Case "SECOND LEVEL (OOS)".ToUpper
                btnDelete.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Reloads all brands sorted by name and binds the grid, lblID and txtBranchName to the same
    ''' DataTable, so the fields follow the grid's current row. Any failure is shown in a message
    ''' box instead of being thrown.
    ''' </summary>
    Private Sub RefreshGrid()
        Try
            Dim SqlCmd_StateLocation As String = "SELECT * FROM ItemBrand ORDER BY BrandName "
            Dim SqlComm_StateLocation As New SqlClient.SqlCommand(SqlCmd_StateLocation, gCnnPCE)

            Dim SqlAdp_StateLocation As New SqlClient.SqlDataAdapter(SqlComm_StateLocation)
            Dim Ds_StateLocation As New DataSet

            SqlAdp_StateLocation.Fill(Ds_StateLocation, "RECORDS")
            GridControl1.DataSource = Ds_StateLocation.Tables("RECORDS")

            ' A control property can hold only one binding, so the old binding is cleared before
            ' the new table is bound on each reload.
            lblID.DataBindings.Clear()
            lblID.DataBindings.Add(New Binding("Text", Ds_StateLocation.Tables("RECORDS"), "ID", True))

            txtBranchName.DataBindings.Clear()
            txtBranchName.DataBindings.Add(New Binding("Text", Ds_StateLocation.Tables("RECORDS"), "BrandName", True))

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

        ' Unbinding stops the blank text from being written into the current row's BrandName, and
        ' the next RefreshGrid rebinds it.
        txtBranchName.DataBindings.Clear()
        txtBranchName.Text = ""
        txtLocation.Text = ""
        txtBranchName.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub

        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        txtBranchName.Properties.ReadOnly = False
        txtLocation.Properties.ReadOnly = False

        Action = "EDIT"
        ' Compared in Save against the edited text to decide whether the duplicate check is
        ' needed.
        TempStateName = txtBranchName.Text
        txtBranchName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtBranchName.Text = "" Then
            MsgBox("Please Fill In Brand Name", MsgBoxStyle.Exclamation)
            txtBranchName.Focus()
            Exit Sub
        End If

        Dim SqlComm_StateLocation As SqlClient.SqlCommand
        Dim SqlCmd_StateLocation As String

        If Action = "EDIT" Then
            ' For example, saving "Acme" unchanged skips the check, while renaming it to an
            ' existing "Zeta" finds a count of 1 and stops.
            If TempStateName <> txtBranchName.Text Then
                If CheckStateNameDuplicate(txtBranchName.Text) = True Then
                    MsgBox("The Brand Record Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            SqlCmd_StateLocation = "UPDATE ItemBrand SET BrandName = @BrandName WHERE ID = @ID"
        ElseIf Action = "ADD" Then
            If CheckStateNameDuplicate(txtBranchName.Text) = True Then
                MsgBox("The Brand Name Record Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            SqlCmd_StateLocation = "INSERT INTO ItemBrand (BrandName) VALUES (@BrandName)"
        End If

        SqlComm_StateLocation = New SqlClient.SqlCommand(SqlCmd_StateLocation, gCnnPCE)
        SqlComm_StateLocation.Parameters.Add("@BrandName", SqlDbType.NVarChar).Value = txtBranchName.Text
        If Action = "EDIT" Then
            ' lblID follows the current grid row through its binding, so the UPDATE targets the
            ' row that was selected when Edit was pressed.
            SqlComm_StateLocation.Parameters.AddWithValue("@ID", lblID.Text)
        End If

        ' The form leaves edit mode only when a row was written, and otherwise the fields stay
        ' editable.
        If SqlComm_StateLocation.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            txtBranchName.Properties.ReadOnly = True
            txtLocation.Properties.ReadOnly = True

            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False

            RefreshGrid()
            ' Reapplies the load-time limits that RefreshGrid just undid: FIRST LEVEL (OOS) loses
            ' Edit and Delete, and SECOND LEVEL (OOS) loses Delete.
            btnEdit.Enabled = moPublicValue.CurrUserLevel <> "FIRST LEVEL (OOS)".ToUpper
            btnDelete.Enabled = Not (moPublicValue.CurrUserLevel = "FIRST LEVEL (OOS)".ToUpper Or moPublicValue.CurrUserLevel = "SECOND LEVEL (OOS)".ToUpper)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one row already has this exact name. Whether case counts is
    ''' decided by the database column's collation.
    ''' </summary>
    Private Function CheckStateNameDuplicate(ByVal BrandName As String) As Boolean
        Dim SqlCmd_TestCustomer As String = "SELECT COUNT(*) FROM ItemBrand WHERE BrandName = @BrandName"
        Dim SqlComm_TestCustomer As New SqlClient.SqlCommand(SqlCmd_TestCustomer, gCnnPCE)
        SqlComm_TestCustomer.Parameters.Add("@BrandName", SqlDbType.NVarChar).Value = BrandName
        If SqlComm_TestCustomer.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim rowHandles As Integer = CInt(ArrayToString(GridView1.GetSelectedRows))
        Dim ID As Integer = CInt(GridView1.GetRowCellValue(rowHandles, GridView1.Columns("ID")))
        Dim BrandName As String = CStr(GridView1.GetRowCellValue(rowHandles, GridView1.Columns("BrandName")))

        ' Items refer to a brand by its name, so both this usage check and the delete below match
        ' on BrandName, not ID.
        Dim SqlCmd_TestSalesman As String = "SELECT COUNT(*) FROM Items WHERE ItemBrand = @BrandName"
        Dim SqlComm_TestSalesman As New SqlClient.SqlCommand(SqlCmd_TestSalesman, gCnnPCE)
        SqlComm_TestSalesman.Parameters.AddWithValue("@BrandName", BrandName)
        If SqlComm_TestSalesman.ExecuteScalar > 0 Then
            MsgBox("Some Items Belong To This Brand, Delete Fail", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The same command object is reused, so the @BrandName parameter added above also feeds
        ' the DELETE.
        SqlCmd_TestSalesman = "DELETE FROM ItemBrand WHERE BrandName = @BrandName"
        SqlComm_TestSalesman.CommandText = SqlCmd_TestSalesman
        If SqlComm_TestSalesman.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
