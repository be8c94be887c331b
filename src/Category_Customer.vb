' Maintains the customer category list: each category has a name and a whole-number discount, and
' a row is hidden rather than removed when deleted. Load clears NULL discounts and calls
' RefreshGrid, which fills the grid with active rows and binds the ID label and the two text boxes
' to the same table. Add or Edit unlocks the boxes and records the mode in Action, then Save
' checks the input and the name's uniqueness before running an INSERT or an UPDATE. A successful
' save or delete calls RefreshGrid again.
Imports System.Data.SqlClient

Public Class Category_Customer
    ''' <summary>
    ''' Holds "ADD" or "EDIT" to tell btnSave_Click which statement to build; it is empty until one
    ''' of those buttons is clicked.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Name of the row when Edit was clicked, so Save runs the duplicate check only when the name
    ''' has changed.
    ''' </summary>
    Dim TempCategoryName As String

#Region "Load"

    Private Sub Category_Customer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)

        ' Sets NULL discounts to 0 before the grid loads, so every row shows a number in
        ' txtDiscount.
        Dim sql As String = "UPDATE Category_Customer SET Discount = 0 WHERE Discount IS NULL"
        Dim oCmd As New SqlCommand(sql, gCnnPCE)
        oCmd.ExecuteNonQuery()

        RefreshGrid()

        ' CHECK USER PERMISSION
        Select Case CurrUserLevel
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


    Private Sub RefreshGrid()
        Try
            Dim sql As String
            ' Rows with Status 0 are soft-deleted and drop out here, and the 'ALL' row is never
            ' listed.
            sql = "SELECT * FROM Category_Customer WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName "

            Dim oCmd As New SqlCommand(sql, gCnnPCE)
            Dim oDa As New SqlDataAdapter(oCmd)
            Dim oDS As New DataSet
            oDa.Fill(oDS, "RECORDS")
            GridControl1.DataSource = oDS.Tables("RECORDS")

            ' Clearing first stops a second binding on Text being added on each refresh; the boxes
            ' then follow the grid's current row.
            lblID.DataBindings.Clear()
            lblID.DataBindings.Add(New Binding("Text", oDS.Tables("RECORDS"), "ID", True))
            txtCategoryName.DataBindings.Clear()
            txtCategoryName.DataBindings.Add(New Binding("Text", oDS.Tables("RECORDS"), "CategoryName", True))
            txtDiscount.DataBindings.Clear()
            txtDiscount.DataBindings.Add(New Binding("Text", oDS.Tables("RECORDS"), "Discount", True))

            btnAdd.Enabled = True
            ' Add is always enabled; Delete is off for both OOS levels and Edit only for the
            ' first.
            btnDelete.Enabled = Not (CurrUserLevel = "FIRST LEVEL (OOS)".ToUpper Or CurrUserLevel = "SECOND LEVEL (OOS)".ToUpper)
            btnEdit.Enabled = CurrUserLevel <> "FIRST LEVEL (OOS)".ToUpper
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

#Region "Add/Edit"

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False
        txtDiscount.Properties.ReadOnly = False

        Action = "ADD"

        txtCategoryName.Text = ""
        ' A new category starts at discount 0, so Save accepts it if the user changes only the
        ' name.
        txtDiscount.Text = 0
        txtCategoryName.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' With an empty grid there is no bound row to edit.
        If GridView1.RowCount = 0 Then Exit Sub
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        txtCategoryName.Properties.ReadOnly = False
        txtDiscount.Properties.ReadOnly = False

        Action = "EDIT"
        TempCategoryName = txtCategoryName.Text
        txtCategoryName.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Save"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If txtCategoryName.Text = "" Then
            MsgBox("Please Fill In Category Name", MsgBoxStyle.Exclamation)
            txtCategoryName.Focus()
            Exit Sub
        End If

        ' A blank, non-numeric or non-whole-number discount is rejected before any database call.
        Dim DiscountValue As Integer
        If txtDiscount.Text = "" Or IsNumeric(txtDiscount.Text) = False Or Integer.TryParse(txtDiscount.Text, DiscountValue) = False Then
            MsgBox("Please Fill In Discount", MsgBoxStyle.Exclamation)
            txtDiscount.Focus()
            Exit Sub
        End If

        Dim sql As String
        ' For EDIT with the name unchanged the duplicate check is skipped, because the row would
        ' match itself.
        If Action = "EDIT" Then
            If TempCategoryName <> txtCategoryName.Text Then
                If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                    MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            sql = "UPDATE Category_Customer SET CategoryName = @CategoryName, Discount = @Discount WHERE ID = @ID"

        ElseIf Action = "ADD" Then
            ' CHECK RECORD IF EXIST
            If CheckStateNameDuplicate(txtCategoryName.Text) = True Then
                MsgBox("The Category Already Exists", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            sql = "INSERT INTO Category_Customer (CategoryName, Discount) VALUES (@CategoryName, @Discount)"
        End If

        ' If neither ADD nor EDIT was clicked, sql is still Nothing here.
        Dim oCmd As New SqlCommand(sql, gCnnPCE)
        oCmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = txtCategoryName.Text
        oCmd.Parameters.Add("@Discount", SqlDbType.Int).Value = txtDiscount.Text
        ' Added for both modes; the INSERT does not reference @ID, so it only takes effect for the
        ' UPDATE.
        oCmd.Parameters.AddWithValue("@ID", lblID.Text)

        ' When no row is affected the form stays in edit mode with Save still enabled.
        If oCmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            txtCategoryName.Properties.ReadOnly = True
            txtDiscount.Properties.ReadOnly = True
            btnAdd.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True
            btnSave.Enabled = False
            RefreshGrid()
        End If
    End Sub

    Private Function CheckStateNameDuplicate(ByVal BranchName As String) As Boolean
        ' The count covers rows of any Status, so the name of a soft-deleted category still counts
        ' as taken.
        Dim sql As String = "SELECT COUNT(*) FROM Category_Customer WHERE CategoryName = @CategoryName"
        Dim oCmd As New SqlCommand(sql, gCnnPCE)
        oCmd.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = BranchName

        If oCmd.ExecuteScalar() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "Delete"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub

        ' Clicking No stops here; Yes goes on to the delete.
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim Row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' Reads the ID from the row the grid reports as selected, not from lblID.
        Dim ID As Integer = GridView1.GetRowCellValue(Row, GridView1.Columns("ID"))

        ' The category with ID 1 is the default and is refused before any database call.
        If ID = 1 Then
            MsgBox("Default Category Cannot Be Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A soft delete: the row stays in the table, so its name still blocks reuse in
        ' CheckStateNameDuplicate.
        Dim sql As String = "UPDATE  Category_Customer SET Status = 0 WHERE ID =  @ID"
        Dim oCmd As New SqlCommand(sql, gCnnPCE)
        oCmd.Parameters.Add("@ID", SqlDbType.Int).Value = ID

        If oCmd.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Exclamation)
        End If
    End Sub

#End Region

End Class
