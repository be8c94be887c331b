Imports System.Data.SqlClient
Public Class ItemLadderPrice

    Private Action As String

    ''' <summary>
    ''' ID of the tier whose values were last loaded into the edit fields by GridView1_Click.
    ''' </summary>
    Private LoadedID As Integer

    ''' <summary>
    ''' Copies the clicked row's values into the edit fields by querying the ItemPriceLadder table
    ''' again by the row's ID. The fields are filled from the first row that query returns, and
    ''' LoadedID is set to the same ID.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        ' An empty grid has no row to read, so the click is ignored.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim rowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim lintID As Integer = GridView1.GetRowCellValue(rowHandle, GridView1.Columns("ID"))

        Dim strSQL As String = "SELECT * FROM ItemPriceLadder WHERE ID = @ID"
        Dim cmd As New SqlCommand(strSQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@ID", lintID)
        Dim gDatasetRecords As New DataSet
        Dim adapter As New SqlDataAdapter(cmd)
        adapter.Fill(gDatasetRecords, "Records")

        txtUnitPrice.Text = gDatasetRecords.Tables(0).Rows(0).Item("UnitPrice").ToString()
        txtQuantity.Text = gDatasetRecords.Tables(0).Rows(0).Item("Quantity").ToString()
        cboItem.EditValue = gDatasetRecords.Tables(0).Rows(0).Item("ItemID")
        LoadedID = lintID

    End Sub

    ''' <summary>
    ''' Clears the fields and switches the form into add mode. Only Save stays enabled, so the next
    ''' Save inserts a new tier.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        cboItem.EditValue = Nothing
        txtQuantity.Text = ""
        txtUnitPrice.Text = ""

        txtQuantity.Enabled = True
        txtUnitPrice.Enabled = True
        cboItem.Enabled = True

        btnSave.Enabled = True
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnNew.Enabled = False
        Action = "ADD"
    End Sub

    ''' <summary>
    ''' Unlocks the fields without changing their contents. The next Save then updates the tier
    ''' whose ID is held in LoadedID.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        txtQuantity.Enabled = True
        txtUnitPrice.Enabled = True
        cboItem.Enabled = True

        btnSave.Enabled = True
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnNew.Enabled = False

        Action = "EDIT"
    End Sub

    ''' <summary>
    ''' Validates the fields, then inserts or updates through clsItemLadderPrice depending on
    ''' Action. On success it reloads the grid.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim pintItemID As Integer
        Dim pdblQuantity As Double
        Dim pdecUnitPrice As Decimal

        ' The checks run in the order quantity, unit price, item. Focus goes to the first field
        ' that fails, and nothing is saved.
        If IsNumeric(txtQuantity.Text) = False Then
            MsgBox("Please Fill In Quantity In Numeric", MsgBoxStyle.Exclamation)
            txtQuantity.Focus()
            Exit Sub
        End If

        If IsNumeric(txtUnitPrice.Text) = False Then
            MsgBox("Please Fill In Unit Price In Numeric", MsgBoxStyle.Exclamation)
            txtUnitPrice.Focus()
            Exit Sub
        End If

        If cboItem.EditValue Is Nothing Then
            MsgBox("Please Select An Item", MsgBoxStyle.Exclamation)
            cboItem.Focus()
            Exit Sub
        End If

        ' The text conversions rely on the IsNumeric checks above. For example, "12.5" becomes
        ' 12.5 for quantity, and "3.20" becomes 3.20D for unit price.
        pintItemID = cboItem.EditValue
        pdblQuantity = txtQuantity.Text
        pdecUnitPrice = txtUnitPrice.Text

        Dim clsItemLadderPrice As New clsItemLadderPrice

        ' If Action is neither "ADD" nor "EDIT", nothing is written. The controls below are still
        ' reset.
        If Action = "ADD" Then

            If clsItemLadderPrice.INSERT2ItemPriceLadder(pintItemID, pdblQuantity, pdecUnitPrice) = True Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Call refreshGrid()
            End If

        ElseIf Action = "EDIT" Then

            ' In edit mode, an empty grid ends the save here, before the buttons and fields are
            ' reset.
            If GridView1.RowCount = 0 Then
                Exit Sub
            End If

            Dim lintID As Integer
            Dim pintRowHandle As Integer
            ' The ID comes from the row whose values were loaded, so that is the row updated.
            pintRowHandle = ArrayToString(GridView1.GetSelectedRows)
            lintID = LoadedID

            If clsItemLadderPrice.UPDATE2ItemPriceLadder(lintID, pintItemID, pdblQuantity, pdecUnitPrice) = True Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Call refreshGrid()
            End If
        End If

        ' This reset runs whether the insert or update returned True or not. It locks the fields
        ' and re-enables New, Edit and Delete.
        btnSave.Enabled = False
        btnDelete.Enabled = True
        btnEdit.Enabled = True
        btnNew.Enabled = True

        txtQuantity.Enabled = False
        txtUnitPrice.Enabled = False
        cboItem.Enabled = False

    End Sub

    ''' <summary>
    ''' The item lookup is filled before the grid, so cboItem can hold an ItemID when a row is
    ''' clicked.
    ''' </summary>
    Private Sub ItemLadderPrice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' Only items with Status = 1 are offered, sorted by ItemName. ID is the stored value and
        ' ItemName is the text shown.
        Call LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        Call refreshGrid()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh DataSet read from ItemPriceLadderView. Inserts, updates and
    ''' deletes go to the ItemPriceLadder table, so this reload is what shows their results.
    ''' </summary>
    Private Sub refreshGrid()
        Dim strSQL As String = "SELECT * FROM ItemPriceLadderView ORDER BY ItemName"
        Dim gCMDRecords As New SqlCommand(strSQL, gCnnPCE)
        Dim gDatasetRecords As New DataSet
        Dim adapter As New SqlDataAdapter(gCMDRecords)
        adapter.Fill(gDatasetRecords, "RECORDS")
        GridControl1.DataSource = gDatasetRecords.Tables(0)
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim pintRowHandle As Integer
        Dim lintID As Integer

        pintRowHandle = ArrayToString(GridView1.GetSelectedRows)
        ' The ID is taken from the selected row before the user is asked to confirm.
        lintID = GridView1.GetRowCellValue(pintRowHandle, GridView1.Columns("ID"))

        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strSQL As String = "DELETE FROM ItemPriceLadder WHERE ID = @ID"
        Dim cmd As New SqlCommand(strSQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@ID", lintID)
        ' The success message and the grid reload happen only when at least one row was deleted.
        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Successfully Delete", MsgBoxStyle.Information)
            Call refreshGrid()
        End If
    End Sub
End Class
