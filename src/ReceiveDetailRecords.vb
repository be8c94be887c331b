''' <summary>
''' The lines of the receipts that are not cancelled, itemised, for a date range.
''' </summary>
Public Class ReceiveDetailRecords
    Dim daStock As New clsStock

    Private Sub ReceiveDetailRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        cboDateFrom.DateTime = New Date(Now.Year, Now.Month, 1)
        cboDateTo.DateTime = Now
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GridControl1.DataSource = daStock.GetALLReceiveTTDetailBy_DateRange(cboDateFrom.DateTime, cboDateTo.DateTime)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
