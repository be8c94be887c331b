''' <summary>
''' The add-point records of a date range (this month by default), newest first. Cancel reverses
''' the chosen record through clsMemberFunc and marks it cancelled.
''' </summary>
Public Class AddPointRecords
    Dim daMember As New clsMemberFunc

    Private Sub AddPointRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        cboDateFrom.DateTime = New Date(Now.Year, Now.Month, 1)
        cboDateTo.DateTime = Now.Date
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        Dim dv As New DataView(daMember.GetALLAddPointRecords)
        ' The range takes whole days: from the first day's start to the end of the last day.
        dv.RowFilter = String.Format(Globalization.CultureInfo.InvariantCulture, "TTDate >= #{0:MM/dd/yyyy}# AND TTDate < #{1:MM/dd/yyyy}#", cboDateFrom.DateTime.Date, cboDateTo.DateTime.Date.AddDays(1))
        GridControl1.DataSource = dv.ToTable
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        If Val(GridView1.GetRowCellValue(row, GridView1.Columns("Cancelled")).ToString) = 1 Then
            MsgBox("This Record Already Cancelled", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Cancel ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If daMember.CancelAddPointTransaction(GridView1.GetRowCellValue(row, GridView1.Columns("Code")).ToString) Then
            MsgBox("Cancel Successfully", MsgBoxStyle.Information)
        End If
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
