' A Windows form that lists the active case-status categories from the Category_CaseStatus table
' in a grid and lets the user add, rename or soft-delete them. RefreshGrid loads the rows and
' binds lblID and txtCategoryName to the same table as the grid, so they show the current record.
' Add and Edit set the shared Action field and unlock the text box. Save reads Action to choose
' INSERT or UPDATE, runs the duplicate check first and then reloads the grid. Every query runs on
' the shared connection gCnnPCE.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Public Class Category_CaseStatus
    Public Action As String
    ''' <summary>
    ''' Holds the name as it was when Edit was pressed, so Save can skip the duplicate check when
    ''' the name has not changed.
    ''' </summary>
    Private TempCategoryName As String

    Private Sub Category_CaseStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadIcon(Me)
        RefreshGrid()

    End Sub

    Private Sub RefreshGrid()
        Try
            Dim cmd As SqlCommand
            Dim adp As SqlDataAdapter
            Dim ds As DataSet
            Dim sSql As String

            ' Rows soft-deleted by btnDelete_Click (Status = 0) and the 'ALL' row never reach the
            ' grid.
            sSql = "SELECT * FROM Category_CaseStatus WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName "
            cmd = New SqlCommand(sSql, gCnnPCE)
            adp = New SqlDataAdapter(cmd)
            ds = New DataSet()
            adp.Fill(ds, "RECORDS")
            GridControl1.DataSource = ds.Tables("RECORDS")

            ' RefreshGrid runs again after each save and delete, and adding a second binding to
            ' the same Text property would throw, so the old bindings are cleared first.
            lblID.DataBindings.Clear()
            lblID.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "ID", True))

            txtCategoryName.DataBindings.Clear()
            txtCategoryName.DataBindings.Add(New Binding("Text", ds.Tables("RECORDS"), "CategoryName", True))

            ' btnSave is not touched here; only the Add, Edit and Delete paths change it.
            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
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
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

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

        If txtCategoryName.Text = "" Then
            MsgBox("Please Fill In Category Name", vbExclamation)
            txtCategoryName.Focus()
            Exit Sub
        End If

        Dim cmd As SqlCommand
        Dim sSql As String

        If Action = "EDIT" Then

            ' Renaming "Open" to "Open" skips the check, while renaming it to an existing "Closed"
            ' stops with a message.
            If TempCategoryName <> txtCategoryName.Text Then
                If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                    MsgBox("The Category Already Exists", vbExclamation)
                    Exit Sub
                End If
            End If

            sSql = "UPDATE Category_CaseStatus SET CategoryName = @CategoryName WHERE ID = @ID"

        ElseIf Action = "ADD" Then

            If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                MsgBox("The Category Already Exists", vbExclamation)
                Exit Sub
            End If

            sSql = "INSERT INTO Category_CaseStatus (CategoryName) VALUES (@CategoryName)"

        End If

        cmd = New SqlCommand(sSql, gCnnPCE)
        cmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = txtCategoryName.Text
        ' The ID comes from the bound label's text, so the UPDATE targets the record currently
        ' shown in the form.
        If Action = "EDIT" Then cmd.Parameters.Add("@ID", SqlDbType.Int).Value = lblID.Text

        ' When no row is affected, the form stays in edit mode and no message is shown.
        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", vbInformation)
            txtCategoryName.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            RefreshGrid()
        End If


    End Sub


    ''' <summary>
    ''' Only active rows are counted, so a name held by a soft-deleted row counts as free; how case
    ''' and spacing are compared depends on the database collation.
    ''' </summary>
    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        Dim cmd As SqlCommand
        Dim sSql As String

        sSql = "SELECT COUNT(*) FROM Category_CaseStatus WHERE Status = 1 AND CategoryName = @CategoryName"
        cmd = New SqlCommand(sSql, gCnnPCE)
        cmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = BranchName

        If cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim SelectRowHandle As Integer
        Dim CategoryID As Integer
        Dim cmd As SqlCommand
        Dim sSql As String

        ' The selected row handle from GetSelectedRows is passed through ArrayToString and
        ' converted to Integer before it is used to read the ID cell.
        SelectRowHandle = ArrayToString(GridView1.GetSelectedRows)
        CategoryID = GridView1.GetRowCellValue(SelectRowHandle, GridView1.Columns.Item("ID"))

        ' ID 1 is treated as the default category and can never be removed here.
        If CategoryID = 1 Then
            MsgBox("Default Category Cannot Be Delete", vbExclamation)
            Exit Sub
        End If

        ' This is a soft delete: the row stays in the table, but RefreshGrid and
        ' CheckStateNameDuplicate ignore it from now on.
        sSql = "UPDATE  Category_CaseStatus " & _
               "SET Status = 0 " & _
               "WHERE ID =  " & CategoryID

        cmd = New SqlCommand(sSql, gCnnPCE)


        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", vbInformation)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", vbExclamation)
        End If

    End Sub
End Class
