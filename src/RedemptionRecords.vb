''' <summary>
''' The redemptions of a date range (this month by default), newest first. Cancel marks the chosen
''' redemption cancelled and gives its points back to the member.
''' </summary>
Public Class RedemptionRecords
    Dim daRedem As New clsRedem
    Dim daMember As New clsMemberFunc

    Private Sub RedemptionRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        cboDateFrom.DateTime = New Date(Now.Year, Now.Month, 1)
        cboDateTo.DateTime = Now.Date
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Every redemption is fetched and then filtered in memory. The upper bound is the day after
    ''' To, and it is exclusive, so From 1 March and To 31 March keep everything through the end of
    ''' 31 March. The invariant MM/dd/yyyy format matches how # date literals are read in a filter
    ''' expression.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim dv As New DataView(daRedem.GetALLRedemRecord)
        dv.RowFilter = String.Format(Globalization.CultureInfo.InvariantCulture, "TTDate >= #{0:MM/dd/yyyy}# AND TTDate < #{1:MM/dd/yyyy}#", cboDateFrom.DateTime.Date, cboDateTo.DateTime.Date.AddDays(1))
        GridControl1.DataSource = dv.ToTable
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        ' Only a value of exactly 1 counts as cancelled. An empty cell gives 0.
        If Val(GridView1.GetRowCellValue(row, GridView1.Columns("Cancelled")).ToString) = 1 Then
            MsgBox("This Record Already Cancelled", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Are You Sure Want to Cancel ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If daRedem.CancelRedem(GridView1.GetRowCellValue(row, GridView1.Columns("ID"))) Then
            ' The row's Point is given back to its MemberID only when CancelRedem returns True.
            daMember.UpdateMemberPoint(GridView1.GetRowCellValue(row, GridView1.Columns("MemberID")), GridView1.GetRowCellValue(row, GridView1.Columns("Point")))
            MsgBox("Cancel Successfully", MsgBoxStyle.Information)
        End If
        ' The grid is reloaded whether or not the cancel went through.
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
