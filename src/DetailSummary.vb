''' <summary>
''' Form that fetches transaction details for a chosen date range into a pivot grid and can export
''' that grid to an .xls file. Show first checks both date pickers, and export writes whatever the
''' grid last received.
''' </summary>
Public Class DetailSummary
    Private daSales As New clsSales
    Private Sub DetailSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "SUB & FUNCTION"
    Private Sub RefreshGrid()
        Dim dt As New DataTable
        ' cboDate is the start and cboDateTo the end; the returned table replaces the empty one
        ' created above.
        dt = daSales.GetAllTransactionDetail_WithoutCancelled(cboDate.DateTime, cboDateTo.DateTime)
        PivotGridControl1.DataSource = dt
    End Sub

#End Region


#Region "OBJECT EVENT"

    Private Sub btnSHow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSHow.Click
        ' Either empty picker stops the query before RefreshGrid runs.
        If cboDate.EditValue = Nothing Or cboDateTo.EditValue = Nothing Then
            MsgBox("Please Select Date Range", MsgBoxStyle.Exclamation)
        Else
            RefreshGrid()
        End If
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim Save_file As New System.Windows.Forms.SaveFileDialog()

        Save_file.Filter = "Excel Files (*.xls)|*.xls"
        Save_file.FilterIndex = 1
        Save_file.RestoreDirectory = True
        ' Cancelling the dialog writes no file.
        If Save_file.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PivotGridControl1.ExportToXls(Save_file.FileName)
        End If

    End Sub
#End Region


End Class
