' Keeps per-salesperson commission rules in the CommisionManager table. The list of salespeople is
' filled on load, and clicking one fills the grid with that person's rules through the shared
' DataSet ds. Add buttons insert a Category 1 rule (amount and commission rate) or a Category 2
' rule (single-sale amount and push money), delete buttons remove one rule or all of that person's
' rules, and save writes every row's Amount and Commision back by ID. Copy keeps a snapshot of ds
' in dsCOpy so paste can insert those rules under whichever salesperson is selected later, and
' every change ends by reloading the grid.
Imports System.Data.SqlClient

Public Class CommisionManager

    Dim daSalesPerson As New clsSalesPerson
    ''' <summary>
    ''' Holds the selected salesperson's rules in table "RECORDS" and is the grid's data source, so
    ''' grid edits land here for the save button to read.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Snapshot taken by copy and read by paste; it stays empty with no tables until copy is first
    ''' clicked.
    ''' </summary>
    Dim dsCOpy As New DataSet

    Private Sub CommisionManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        LoadSalesPerson()
    End Sub
    Private Sub LoadSalesPerson()
        Dim dt As New DataTable
        dt = daSalesPerson.GetAllSalesPerson
        lstSalesPerson.DataSource = dt
        ' Because ValueMember is "ID", every later use of lstSalesPerson.SelectedValue passes the
        ' salesperson's ID, not the display name.
        lstSalesPerson.ValueMember = "ID"
        lstSalesPerson.DisplayMember = "Name"
    End Sub

    Private Sub btnAddToListCommision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToListCommision.Click
        If lstSalesPerson.ItemCount = 0 Then Exit Sub
        ' The IsNumeric checks matter because the text is converted implicitly to Decimal when
        ' passed to INSERT2CommisionManager.
        If txtAmount.Text = "" Or Not IsNumeric(txtAmount.Text) Then MsgBox("Please Fill In Total Amount", MsgBoxStyle.Exclamation) : txtAmount.Focus() : Exit Sub
        If txtCommisionRate.Text = "" Or Not IsNumeric(txtCommisionRate.Text) Then MsgBox("Please Fill In Commision Rate", MsgBoxStyle.Exclamation) : txtCommisionRate.Focus() : Exit Sub

        ' Category 1 marks a commission-rate rule: txtAmount goes to Amount and txtCommisionRate
        ' goes to Commision.
        If INSERT2CommisionManager(1, lstSalesPerson.SelectedValue, txtAmount.Text, txtCommisionRate.Text) Then
            MsgBox("Add Successfully", MsgBoxStyle.Information)
            LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
            txtAmount.Focus()
        End If
    End Sub

    Private Sub btnAddToListPushMoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToListPushMoney.Click
        If lstSalesPerson.ItemCount = 0 Then Exit Sub
        If txtSingleSaleAmount.Text = "" Or Not IsNumeric(txtSingleSaleAmount.Text) Then MsgBox("Please Fill In Total Amount", MsgBoxStyle.Exclamation) : txtSingleSaleAmount.Focus() : Exit Sub
        If txtPushMoney.Text = "" Or Not IsNumeric(txtPushMoney.Text) Then MsgBox("Please Fill In Push Money Amount", MsgBoxStyle.Exclamation) : txtPushMoney.Focus() : Exit Sub

        ' Category 2 marks a push money rule, stored in the same Amount and Commision columns as
        ' Category 1.
        If INSERT2CommisionManager(2, lstSalesPerson.SelectedValue, txtSingleSaleAmount.Text, txtPushMoney.Text) Then
            MsgBox("Add Successfully", MsgBoxStyle.Information)
            LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
            txtSingleSaleAmount.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one row was inserted. ExecuteNonQuery needs gCnnPCE to be open,
    ''' and a database error propagates to the caller.
    ''' </summary>
    Private Function INSERT2CommisionManager(ByVal Category As Integer, ByVal SalesPersonID As Integer, ByVal Amount As Decimal, ByVal Commision As Decimal) As Boolean
        Dim Cmdcommand As SqlCommand, SQL As String
        SQL = "INSERT INTO CommisionManager(Category, SalesPersonID, Amount, Commision) VALUES ( @Category, @SalesPersonID, @Amount, @Commision) "
        Cmdcommand = New SqlCommand(SQL, gCnnPCE)
        Cmdcommand.CommandText = SQL
        Cmdcommand.Parameters.AddWithValue("@Category", Category)
        Cmdcommand.Parameters.AddWithValue("@SalesPersonID", SalesPersonID)
        Cmdcommand.Parameters.AddWithValue("@Amount", Amount)
        Cmdcommand.Parameters.AddWithValue("@Commision", Commision)

        If Cmdcommand.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Changes only Amount and Commision for the row with this ID, returning True when a row was
    ''' affected; Category and SalesPersonID stay as stored.
    ''' </summary>
    Private Function UPDATE2CommisionManager(ByVal ID As Integer, ByVal Amount As Decimal, ByVal Commision As Decimal) As Boolean
        Dim Cmdcommand As SqlCommand, SQL As String
        SQL = "UPDATE CommisionManager SET  Amount= @Amount, Commision= @Commision WHERE ID = @ID"

        Cmdcommand = New SqlCommand(SQL, gCnnPCE)
        Cmdcommand.CommandText = SQL
        Cmdcommand.Parameters.AddWithValue("@Amount", Amount)
        Cmdcommand.Parameters.AddWithValue("@Commision", Commision)
        Cmdcommand.Parameters.AddWithValue("@ID", ID)

        If Cmdcommand.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub lstSalesPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSalesPerson.Click
        If lstSalesPerson.ItemCount = 0 Then Exit Sub
        LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
    End Sub
    ''' <summary>
    ''' Rows come sorted by Category, then Amount: rules (2, 500), (1, 1000), (1, 200) show as (1,
    ''' 200), (1, 1000), (2, 500).
    ''' </summary>
    Private Sub LoadSalesPErsonRules(ByVal SalesPersonID As Integer)
        Dim strSQL As String = "SELECT * FROM CommisionManager WHERE SalesPersonID = @SalesPersonID ORDER BY Category, Amount"


        Dim sqlConmm As New SqlCommand(strSQL, gCnnPCE)
        sqlConmm.Parameters.AddWithValue("@SalesPersonID", SalesPersonID)
        Dim custDA As New SqlDataAdapter(sqlConmm)

        ' Clearing first stops Fill from adding this salesperson's rows after those of the
        ' previously shown salesperson.
        ds.Clear()

        custDA.Fill(ds, "RECORDS")

        ' Tables(0) is the "RECORDS" table filled above, because ds holds no other table.
        GridControl1.DataSource = ds.Tables(0)
    End Sub

    Private Sub btnDeleteRules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRules.Click
        If GridView1.RowCount = 0 Then Exit Sub


        Dim iRowChoose As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' Takes the database ID from the chosen grid row so the DELETE targets exactly that rule.
        Dim iID As Integer = GridView1.GetRowCellValue(iRowChoose, GridView1.Columns("ID"))

        Dim sqlComd As SqlClient.SqlCommand, dst As String
        dst = "DELETE FROM CommisionManager WHERE ID = @ID"
        sqlComd = New SqlClient.SqlCommand(dst, gCnnPCE)
        sqlComd.Parameters.AddWithValue("@ID", iID)
        sqlComd.ExecuteNonQuery()
        LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
    End Sub

    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If lstSalesPerson.ItemCount = 0 Then Exit Sub
        ' Asks for confirmation because this removes every rule of the selected salesperson in one
        ' statement.
        If MsgBox("Are You Sure Want To Delete All Rules ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim strSQL As String = "DELETE FROM CommisionManager WHERE SalesPersonID = @SalesPersonID"
        Dim sqlComd As SqlClient.SqlCommand
        sqlComd = New SqlClient.SqlCommand(strSQL, gCnnPCE)
        sqlComd.Parameters.AddWithValue("@SalesPersonID", lstSalesPerson.SelectedValue)
        sqlComd.ExecuteNonQuery()
        LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
    End Sub

    Private Sub btnCopyRules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyRules.Click
        ' DataSet.Copy duplicates both schema and rows, so the snapshot keeps its rows when ds is
        ' cleared by a later reload.
        dsCOpy = ds.Copy

    End Sub

    Private Sub btnPasteRules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasteRules.Click
        ' Stops when nothing has been copied yet (no tables) or the copied salesperson had no
        ' rules.
        If dsCOpy.Tables.Count = 0 OrElse dsCOpy.Tables(0).Rows.Count = 0 Then Exit Sub
        If MsgBox("Are You Sure Want To Paste The Rules To This Sales Person", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim iCategory As Integer
        Dim iSalesPersonID As Integer
        Dim dcAmount As Decimal
        Dim dcCommision As Decimal
        For X As Integer = 0 To dsCOpy.Tables(0).Rows.Count - 1
            iCategory = dsCOpy.Tables(0).Rows(X).Item("Category")
            ' Each pasted rule keeps its Category, Amount and Commision but is stored under the
            ' salesperson selected now.
            iSalesPersonID = lstSalesPerson.SelectedValue
            dcAmount = dsCOpy.Tables(0).Rows(X).Item("Amount")
            dcCommision = dsCOpy.Tables(0).Rows(X).Item("Commision")
            INSERT2CommisionManager(iCategory, iSalesPersonID, dcAmount, dcCommision)
        Next
        MsgBox("Paste Successfully", MsgBoxStyle.Information)
        LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
    End Sub

    Private Sub btnSaveAllCHange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAllCHange.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim iID As Integer
        Dim dcAmount As Decimal
        Dim dcCommision As Decimal
        ' Every row is written back, whether or not it was edited, using the values the grid left
        ' in ds.
        For X As Integer = 0 To ds.Tables(0).Rows.Count - 1
            iID = ds.Tables(0).Rows(X).Item("ID")
            dcAmount = ds.Tables(0).Rows(X).Item("Amount")
            dcCommision = ds.Tables(0).Rows(X).Item("Commision")
            UPDATE2CommisionManager(iID, dcAmount, dcCommision)
        Next
        MsgBox("Save Successfully", MsgBoxStyle.Information)
        ' Reloading replaces ds with the stored values, so the grid shows what the table now
        ' holds.
        LoadSalesPErsonRules(lstSalesPerson.SelectedValue)
    End Sub
End Class
