' Lists active GST codes in two grids, Purchase and Supply, lets the user add, edit or delete
' codes through the GSTDetail dialog, and stores the default purchase and supply tax in the
' OptionSetting row whose ID is 1. On load, both grids are filled, then both default lookups, and
' last the saved defaults are selected, so the lookups must hold their lists before LoadDefaulGST
' sets their values. Every query runs on the shared gCnnPCE connection, and none of these methods
' opens or closes it. After any dialog or delete, both grids are reloaded from the database rather
' than changed in place. The chosen defaults can also be written onto every row of Items.
Imports System.Data.SqlClient
Public Class GSTSetting
    ''' <summary>
    ''' Used only by the delete handler, whose success message and reload depend on its True result.
    ''' </summary>
    Dim daGST As New clsGST

    Private Sub GSTSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        RefreshGridSupply()
        RefreshGridPurchase()
        ' Each lookup offers only the active codes of its own category, so a default can only be
        ' picked from that category's list.
        LoadDataToLookUpEdit("SELECT * FROM GSTSetting WHERE Status = 1 AND Category = 'Purchase' ", "ID", "GSTCode", "GST", cboDefaultPurchaseTax)
        LoadDataToLookUpEdit("SELECT * FROM GSTSetting WHERE Status = 1 AND Category = 'Supply' ", "ID", "GSTCode", "GST", cbodefaultSuppllyTax)
        ' Runs last because it sets EditValue on lookups that must already be loaded.
        LoadDefaulGST()
    End Sub
    Private Sub LoadDefaulGST()
        Dim strSQL As String
        strSQL = "SELECT * FROM OptionSetting WHERE ID = 1"
        Dim cmdTmpSupply As New SqlCommand(strSQL, gCnnPCE)
        Dim drTmpSupply As SqlDataReader
        ' Unlike Fill, ExecuteReader needs gCnnPCE to be open already.
        drTmpSupply = cmdTmpSupply.ExecuteReader
        ' Only the row with ID 1 can match. If it is missing, neither lookup gets a value and Save
        ' will ask for both.
        While drTmpSupply.Read
            cboDefaultPurchaseTax.EditValue = drTmpSupply("OS_DefultPurchaseTax")
            cbodefaultSuppllyTax.EditValue = drTmpSupply("OS_DefaultSupplyTax")
        End While
        drTmpSupply.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()
    End Sub
    Private Sub RefreshGridSupply()
        Dim strSQL As String
        strSQL = "SELECT * FROM GSTSetting WHERE Status = 1 AND Category = @Category"
        Dim cmdTmpSupply As New SqlCommand(strSQL, gCnnPCE)
        cmdTmpSupply.Parameters.AddWithValue("@Category", "Supply")
        Dim dtaTmpSupply As New SqlDataAdapter(cmdTmpSupply)
        Dim dstTmpSupply As New DataSet
        ' Fill opens and closes the connection itself when it is closed. The table is named
        ' RECORDS but is bound by index 0.
        dtaTmpSupply.Fill(dstTmpSupply, "RECORDS")
        ' GridControl2 holds the Supply codes, and GridControl1 holds the Purchase codes.
        GridControl2.DataSource = dstTmpSupply.Tables(0)

    End Sub
    Private Sub RefreshGridPurchase()
        Dim strSQL As String
        strSQL = "SELECT * FROM GSTSetting WHERE Status = 1 AND  Category = @Category"
        Dim cmdTmpSupply As New SqlCommand(strSQL, gCnnPCE)
        cmdTmpSupply.Parameters.AddWithValue("@Category", "Purchase")
        Dim dtaTmpSupply As New SqlDataAdapter(cmdTmpSupply)
        Dim dstTmpSupply As New DataSet
        dtaTmpSupply.Fill(dstTmpSupply, "RECORDS")
        GridControl1.DataSource = dstTmpSupply.Tables(0)

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Both defaults are required. The checks run in order, so focus goes to the first empty
        ' lookup.
        If cboDefaultPurchaseTax.EditValue = Nothing Then
            MsgBox("Please Fill In Default Purchase Tax", MsgBoxStyle.Exclamation)
            cboDefaultPurchaseTax.Focus()
            Exit Sub
        End If
        If cbodefaultSuppllyTax.EditValue = Nothing Then
            MsgBox("Please Fill In Default Supply Tax", MsgBoxStyle.Exclamation)
            cbodefaultSuppllyTax.Focus()
            Exit Sub
        End If
        ' Only the option row changes here. Items keep their own GST until Update All Item is
        ' used.
        SaveDefaultTax()
        MsgBox("Save Successfully", MsgBoxStyle.Information)
        Me.Close()
    End Sub
    Private Sub SaveDefaultTax()
        Dim strSQL As String
        strSQL = "UPDATE OptionSetting SET OS_DefultPurchaseTax = @OS_DefultPurchaseTax, OS_DefaultSupplyTax = @OS_DefaultSupplyTax WHERE ID = 1"
        Dim cmdTmpSupply As New SqlCommand(strSQL, gCnnPCE)
        cmdTmpSupply.Parameters.AddWithValue("@OS_DefultPurchaseTax", cboDefaultPurchaseTax.EditValue)
        cmdTmpSupply.Parameters.AddWithValue("@OS_DefaultSupplyTax", cbodefaultSuppllyTax.EditValue)
        ' The affected row count is not checked, so the success message shows even if no row with
        ' ID 1 exists.
        cmdTmpSupply.ExecuteNonQuery()

    End Sub

    Private Sub btnUpdateAllItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAllItem.Click
        If cboDefaultPurchaseTax.EditValue = Nothing Then
            MsgBox("Please Fill In Default Purchase Tax", MsgBoxStyle.Exclamation)
            cboDefaultPurchaseTax.Focus()
            Exit Sub
        End If
        If cbodefaultSuppllyTax.EditValue = Nothing Then
            MsgBox("Please Fill In Default Supply Tax", MsgBoxStyle.Exclamation)
            cbodefaultSuppllyTax.Focus()
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Update All Item To Default GST", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim strSQL As String
            ' There is no WHERE clause, so after confirmation every row in Items gets both
            ' defaults, replacing any per-item values.
            strSQL = "UPDATE Items SET PurchseGST = @PurchseGST, SupplyGST = @SupplyGST"
            Dim cmdTmpSupply As New SqlCommand(strSQL, gCnnPCE)
            cmdTmpSupply.Parameters.AddWithValue("@PurchseGST", cboDefaultPurchaseTax.EditValue)
            cmdTmpSupply.Parameters.AddWithValue("@SupplyGST", cbodefaultSuppllyTax.EditValue)
            cmdTmpSupply.ExecuteNonQuery()
            MsgBox("Update Successfully", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnADDNEWGST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim GSTDetail As New GSTDetail
        ' The category follows the open tab: index 0 gives Purchase, and any other index gives
        ' Supply.
        GSTDetail.Action = "ADD"
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            'Purchase GST
            GSTDetail.Category = "Purchase"
        Else
            GSTDetail.Category = "Supply"
        End If
        ' ShowDialog blocks until the dialog closes, so both grids reload afterwards whether or
        ' not anything was saved.
        GSTDetail.ShowDialog()
        'Refresh Grid
        RefreshGridSupply()
        RefreshGridPurchase()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGridSupply()
        RefreshGridPurchase()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            If GridView1.RowCount = 0 Then
                Exit Sub
            End If
            ' The selected row handle comes from ArrayToString over the selected rows. The ID cell
            ' of that row is then handed to the dialog as the record to edit.
            Dim intSelectedRow As Integer = ArrayToString(GridView1.GetSelectedRows)
            Dim intID As Integer = GridView1.GetRowCellValue(intSelectedRow, GridView1.Columns("ID"))
            Dim GSTDetail As New GSTDetail
            GSTDetail.Action = "EDIT"
            GSTDetail.Category = "Purchase"
            GSTDetail.ID = intID
            GSTDetail.ShowDialog()
            'Refresh Grid
            RefreshGridSupply()
            RefreshGridPurchase()
        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
            ' Tab index 1 uses GridView2 and the Supply category. Otherwise the steps are the same
            ' as for Purchase.
            If GridView2.RowCount = 0 Then
                Exit Sub
            End If
            Dim intSelectedRow As Integer = ArrayToString(GridView2.GetSelectedRows)
            Dim intID As Integer = GridView2.GetRowCellValue(intSelectedRow, GridView2.Columns("ID"))
            Dim GSTDetail As New GSTDetail
            GSTDetail.Action = "EDIT"
            GSTDetail.Category = "Supply"
            GSTDetail.ID = intID
            GSTDetail.ShowDialog()
            'Refresh Grid
            RefreshGridSupply()
            RefreshGridPurchase()

        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            If GridView1.RowCount = 0 Then
                Exit Sub
            End If
            Dim intSelectedRow As Integer = ArrayToString(GridView1.GetSelectedRows)
            Dim intID As Integer = GridView1.GetRowCellValue(intSelectedRow, GridView1.Columns("ID"))
            ' No confirmation is asked before deleting. The message and the reload happen only
            ' when DELETE2GSTSetting returns True.
            If daGST.DELETE2GSTSetting(intID) = True Then
                MsgBox("Delete Successfully", MsgBoxStyle.Information)
                RefreshGridSupply()
                RefreshGridPurchase()
            End If

        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
            If GridView2.RowCount = 0 Then
                Exit Sub
            End If
            Dim intSelectedRow As Integer = ArrayToString(GridView2.GetSelectedRows)
            Dim intID As Integer = GridView2.GetRowCellValue(intSelectedRow, GridView2.Columns("ID"))
            If daGST.DELETE2GSTSetting(intID) = True Then
                MsgBox("Delete Successfully", MsgBoxStyle.Information)
                'Refresh Grid
                RefreshGridSupply()
                RefreshGridPurchase()
            End If
            ' On the Supply tab, both grids reload here again, whether or not the delete
            ' succeeded.
            RefreshGridSupply()
            RefreshGridPurchase()
        End If
    End Sub
End Class
