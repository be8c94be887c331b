''' <summary>
''' The F&amp;B tables (clsTable): New clears the entry, Edit takes the chosen table into it, Save
''' adds or updates it (with its SeqNo, the order of the table map), Delete removes it from use.
''' </summary>
Public Class TableManager
    Dim daTable As New clsTable
    ''' <summary>
    ''' The table in the entry boxes; 0 while a new table is typed.
    ''' </summary>
    Dim ID As Integer

    Private Sub TableManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        ' Load starts from the New defaults (ID 0, MaxPax 4, SeqNo 0, Active checked), so Save
        ' adds a table until one is taken for editing.
        btnNew_Click(sender, e)
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        GridControl1.DataSource = daTable.GetAllTable
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ID = 0
        txtTableNo.Text = ""
        txtMaxPax.Text = 4
        txtSeqNo.Text = 0
        txtTableDesc.Text = ""
        chkActive.Checked = True
        txtTableNo.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, GridView1.DoubleClick
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' Fetches the table again by its ID instead of reading the grid cells, so the entry shows
        ' the stored values.
        Dim dt As DataTable = daTable.GetTableInfo(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        If dt.Rows.Count = 0 Then Exit Sub
        ID = dt.Rows(0)("ID")
        txtTableNo.Text = dt.Rows(0)("TableNo").ToString
        txtMaxPax.Text = Val(dt.Rows(0)("MaxPax").ToString)
        txtSeqNo.Text = Val(dt.Rows(0)("SeqNo").ToString)
        txtTableDesc.Text = dt.Rows(0)("TableDesc").ToString
        ' Active is stored as 1 or 0, and any value other than 1 leaves the box unchecked.
        chkActive.Checked = (Val(dt.Rows(0)("Active").ToString) = 1)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtTableNo.Text.Trim = "" Then
            MsgBox("Please Fill In Table No", MsgBoxStyle.Exclamation)
            txtTableNo.Focus()
            Exit Sub
        End If
        ' Both values only have to be numeric; the CInt calls below round them, so "4.5" becomes 4
        ' (banker's rounding) and "5.5" becomes 6.
        If Not IsNumeric(txtMaxPax.Text) Or Not IsNumeric(txtSeqNo.Text) Then
            MsgBox("Please Fill In Max Pax And Seq No In Numeric Format", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A table number is used once among the tables in use.
        For Each dr As DataRow In daTable.GetAllTable.Rows
            ' The row with the same ID is skipped, so an edit that keeps its number passes; the
            ' match is an exact, case-sensitive comparison with the trimmed entry.
            If dr("TableNo").ToString = txtTableNo.Text.Trim And dr("ID") <> ID Then
                MsgBox("Table No Already Exist", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        Next
        Dim Active As Integer = If(chkActive.Checked, 1, 0)
        Dim blnOK As Boolean
        If ID = 0 Then
            blnOK = daTable.INSERT2TableList(txtTableNo.Text.Trim, CInt(txtMaxPax.Text), txtTableDesc.Text, Active)
            If blnOK Then
                ' The insert does not return the new ID, so it is found by TableNo in a fresh
                ' list; UpdateTableSeqNo below needs it, and if nothing matches, ID stays 0.
                For Each dr As DataRow In daTable.GetAllTable.Rows
                    If dr("TableNo").ToString = txtTableNo.Text.Trim Then ID = dr("ID")
                Next
            End If
        Else
            blnOK = daTable.UPDATE2TableList(ID, txtTableNo.Text.Trim, CInt(txtMaxPax.Text), txtTableDesc.Text, Active)
        End If
        If blnOK Then
            ' SeqNo is written by a separate call after either the insert or the update, because
            ' neither of those takes a SeqNo.
            daTable.UpdateTableSeqNo(ID, CInt(txtSeqNo.Text))
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            ' Resets the entry and ID to 0, so the next Save adds a new table.
            btnNew_Click(sender, e)
            RefreshGrid()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' A table whose grid status reads exactly "BUSY" cannot be deleted.
        If GridView1.GetRowCellValue(row, GridView1.Columns("TableStatus")).ToString = "BUSY" Then
            MsgBox("This Table Is Busy", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' SeqNo 0 takes the table off the table map, which shows SeqNo 1 and up.
        daTable.UpdateTableSeqNo(GridView1.GetRowCellValue(row, GridView1.Columns("ID")), 0)
        ' Runs after the SeqNo is set to 0, on the same ID.
        daTable.DeleteTable(GridView1.GetRowCellValue(row, GridView1.Columns("ID")))
        btnNew_Click(sender, e)
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
