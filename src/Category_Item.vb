' Maintains the item categories stored in the Category_Item table through a grid and an editor
' panel. Loading fills the grid and then narrows the Add, Edit and Delete buttons by the current
' user level. Clicking a row reloads that row by ID into the editor and keeps its ID in lblID. Add
' or Edit unlocks the editor and sets Action, which the save handler reads to choose an INSERT or
' an UPDATE after a duplicate-name check. Deleting sets Status to 0 rather than removing the row,
' so the row leaves both the grid and the duplicate check.
Imports System.Data.SqlClient

Public Class Category_Item
    Public Action As String
    ''' <summary>
    ''' Name as loaded when Edit was pressed, compared at save time to decide whether the duplicate
    ''' check is needed.
    ''' </summary>
    Private TempCategoryName As String

    Private Sub Category_Item_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        ' RefreshGrid enables Add, Edit and Delete, so it runs before the level checks, which can
        ' then only disable buttons; ADMIN and both staff levels keep all three.
        Call RefreshGrid()

        'set permission here
        Select Case moPublicValue.CurrUserLevel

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
        Dim sSQL As String
        Dim sqlDb As SqlCommand
        Dim dbDA As SqlDataAdapter
        Dim dbDS As DataSet

        Try
            ' Rows with Status 0 and the row named ALL never reach the grid, so they cannot be
            ' selected for editing or deleting.
            sSQL = "SELECT * FROM Category_Item WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName "

            sqlDb = New SqlCommand(sSQL, moNetwork.gCnnPCE)
            dbDA = New SqlDataAdapter(sqlDb)
            dbDS = New DataSet
            dbDA.Fill(dbDS, "RECORDS")

            GridControl1.DataSource = dbDS.Tables("RECORDS")

            btnAdd.Enabled = True
            btnDelete.Enabled = True
            btnEdit.Enabled = True
        Catch ex As Exception
            ' On failure the grid and buttons keep their previous state.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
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
        If GridView1.RowCount = 0 Then Exit Sub
        ' Reloads the selected row into the editor and lblID first, so TempCategoryName below
        ' captures the stored name rather than any unsaved text.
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
        Dim sSQL As String
        If txtCategoryName.Text = "" Then
            MsgBox("Please Fill In Category Name", MsgBoxStyle.Exclamation)
            txtCategoryName.Focus()
            Exit Sub
        End If

        If Action = "EDIT" Then
            ' Keeping the same name skips the check; otherwise the row being edited would count
            ' itself, for example editing "Drinks" to "Drinks" would find one match and be
            ' refused.
            If TempCategoryName <> txtCategoryName.Text Then
                If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                    MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If
            sSQL = "UPDATE Category_Item SET CategoryName = @CategoryName, ShowInFnB = @ShowInFnB WHERE ID = @ID"
        ElseIf Action = "ADD" Then
            If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                sSQL = "INSERT INTO Category_Item (CategoryName, ShowInFnB) VALUES (@CategoryName,@ShowInFnB)"
            End If
        End If

        Dim sqlCmd As New SqlCommand(sSQL, moNetwork.gCnnPCE)
        sqlCmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = txtCategoryName.Text
        sqlCmd.Parameters.Add("@ShowInFnB", SqlDbType.Bit).Value = chkSHowOnFnb.EditValue
        ' lblID.Text was set from the clicked row's ID in GridView1_Click and is converted to an
        ' integer for the parameter.
        If Action = "EDIT" Then sqlCmd.Parameters.Add("@ID", SqlDbType.Int).Value = lblID.Text
        ' If no row is affected, the editor stays unlocked and no message is shown.
        If sqlCmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            txtCategoryName.Properties.ReadOnly = True
            chkSHowOnFnb.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            RefreshGrid()
            ' RefreshGrid has just re-enabled every button, so the level restrictions are applied
            ' again: FIRST LEVEL (OOS) loses Edit and Delete, SECOND LEVEL (OOS) loses Delete.
            btnEdit.Enabled = moPublicValue.CurrUserLevel <> "FIRST LEVEL (OOS)".ToUpper
            btnDelete.Enabled = Not (moPublicValue.CurrUserLevel = "FIRST LEVEL (OOS)".ToUpper Or moPublicValue.CurrUserLevel = "SECOND LEVEL (OOS)".ToUpper)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any active row already has this category name; inactive rows are ignored,
    ''' so a deleted name can be reused. How letter case is compared depends on the database
    ''' collation.
    ''' </summary>
    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        Dim sSQL As String
        Dim sqlDb As SqlCommand

        sSQL = "SELECT COUNT(*) FROM Category_Item WHERE Status = 1 AND CategoryName = @CategoryName"

        sqlDb = New SqlCommand(sSQL, moNetwork.gCnnPCE)
        sqlDb.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = BranchName

        If sqlDb.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim iSelectedRowsIndex As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        ' The row handle comes from the moPublicFunction.ArrayToString result for the selected
        ' rows, and the ID is read from that row's ID column.
        Dim iID As Integer = GridView1.GetRowCellValue(iSelectedRowsIndex, GridView1.Columns("ID"))

        ' ID 1 is refused here as the default category.
        If iID = 1 Then
            MsgBox("Default Category Cannot Be Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Marks the row inactive instead of deleting it, which hides it from RefreshGrid and from
        ' CheckStateNameDuplicate.
        Dim sSQL As String = "UPDATE  Category_Item SET Status = 0 WHERE ID =  " & iID
        Dim sqlCmd As New SqlCommand(sSQL, moNetwork.gCnnPCE)
        If sqlCmd.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub GridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim iSelectedRowsIndex As Integer = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        Dim iID As Integer = GridView1.GetRowCellValue(iSelectedRowsIndex, GridView1.Columns("ID"))

        Dim dtCureencyInfo As New DataTable
        dtCureencyInfo = GetCategoryInfo(iID)
        ' Rows(0) expects the ID to exist; GetCategoryInfo returns at most one row per ID.
        txtCategoryName.Text = dtCureencyInfo.Rows(0).Item("CategoryName").ToString
        chkSHowOnFnb.EditValue = dtCureencyInfo.Rows(0).Item("ShowInFnB")
        lblID.Text = iID
    End Sub

    ''' <summary>
    ''' Reads every column of the row with this ID straight from the database, whatever its Status,
    ''' and returns the first table filled.
    ''' </summary>
    Private Function GetCategoryInfo(ByVal ID As Integer) As DataTable
        Dim sSQL As String
        Dim sqlDb As SqlCommand
        Dim dbDA As SqlDataAdapter
        Dim dbDS As DataSet

        sSQL = "SELECT * FROM Category_Item WHERE ID = " & ID

        sqlDb = New SqlCommand(sSQL, moNetwork.gCnnPCE)
        dbDA = New SqlDataAdapter(sqlDb)
        dbDS = New DataSet
        dbDA.Fill(dbDS, "RECORDS")

        Return dbDS.Tables(0)
    End Function
End Class
