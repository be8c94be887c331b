Public Class RefreshUnitCostBalance
    ''' <summary>
    ''' daItem applies the per-row item updates in DoWork. dsReceive holds receipts, with
    ''' adjustments appended, and dsSales holds sales lines; both are filled once in btnRun_Click
    ''' and only read afterwards.
    ''' </summary>
    Dim daItem As New clsItem
    Dim dsReceive As New DataSet
    Dim dsSales As New DataSet
    Private Sub RefreshUnitCostBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        ' The button caption doubles as state: "Run" starts the rebuild once, and OnWorkDone later
        ' switches it to "Close".
        Select Case btnRun.Text
            Case "Run"
                ' Disabling the button stops a second click from starting another rebuild while
                ' the thread runs; OnWorkDone enables it again.
                btnRun.Enabled = False
                Dim sSql As String
                ' Every item is zeroed first, so unit cost and balance are rebuilt only from the
                ' rows loaded below.
                sSql = "UPDATE Items SET UnitCost = 0, BalanceQty = 0"
                Dim cmdcomm As New SqlClient.SqlCommand(sSql, gCnnPCE)
                cmdcomm.ExecuteNonQuery()
                sSql = "SELECT * FROM TTReceiveView WHERE Cancelled = 0 OR Cancelled IS NULL"
                cmdcomm.CommandText = sSql
                Dim da As New SqlClient.SqlDataAdapter(cmdcomm)
                da.Fill(dsReceive, "RECORDS")
                sSql = "SELECT * FROM TTDetailView WHERE Cancelled = 0 AND Category <> 'QUOTATION' "
                cmdcomm.CommandText = sSql
                da.SelectCommand = cmdcomm
                da.Fill(dsSales, "RECORDS")

                sSql = "SELECT     dbo.TTMasterAdjustment.Deleted, dbo.TTDetailAdjustment.* "
                sSql &= " FROM         dbo.TTMasterAdjustment INNER JOIN "
                sSql &= "  dbo.TTDetailAdjustment ON dbo.TTMasterAdjustment.AdjustmentCode = dbo.TTDetailAdjustment.MasterCode "
                sSql &= " WHERE Deleted = 0 "
                cmdcomm.CommandText = sSql
                da.SelectCommand = cmdcomm
                ' This fills the same "RECORDS" table again, so adjustment rows follow the
                ' receipts and DoWork reads their ItemID, Qty and UnitCost like receipt rows.
                da.Fill(dsReceive, "RECORDS")
                ' There is one progress step per receipt, adjustment and sales row.
                ProgressBarControl1.Properties.Maximum = dsReceive.Tables(0).Rows.Count + dsSales.Tables(0).Rows.Count

                Dim thr As Threading.Thread
                thr = New Threading.Thread(AddressOf DoWork)
                thr.Start()
            Case "Close"
                Me.Close()
        End Select
    End Sub

    Sub DoWork()
        ' nxCount offsets the sales progress. With 10 receipt rows and 5 sales rows, Maximum is 15
        ' and the sales positions run from 9 to 13.
        Dim nxCount As Integer = dsReceive.Tables(0).Rows.Count - 1
        For nCount As Integer = 0 To dsReceive.Tables(0).Rows.Count - 1
            Dim nItemID As Integer = dsReceive.Tables(0).Rows(nCount)("ItemID")
            Dim dbQTy As Double = dsReceive.Tables(0).Rows(nCount)("Qty")
            Dim dbCost As Double = dsReceive.Tables(0).Rows(nCount)("UnitCost")

            daItem.UpdateItemUnitCost_Balance(nItemID, dbQTy, dbCost)
            daItem.UpdateItemStockBalance(nItemID, dbQTy)
            ' BeginInvoke hands the update to the UI thread and passes the row index as sender.
            BeginInvoke(New EventHandler(AddressOf ShowProgress), nCount)
        Next
        For nCount As Integer = 0 To dsSales.Tables(0).Rows.Count - 1
            Dim nItemID As Integer = dsSales.Tables(0).Rows(nCount)("ItemID")
            Dim dbQTy As Double = dsSales.Tables(0).Rows(nCount)("Quantity")
            ' Sales lower the stock balance but leave unit cost unchanged.
            daItem.UpdateItemStockBalance(nItemID, -dbQTy)
            BeginInvoke(New EventHandler(AddressOf ShowProgress), nxCount + nCount)
        Next
        ' This call is queued after all the progress calls, so it runs after them on the UI
        ' thread.
        BeginInvoke(New EventHandler(AddressOf OnWorkDone), 0)


    End Sub


    Sub ShowProgress(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is the integer position passed by BeginInvoke.
        ProgressBarControl1.Position = sender
    End Sub
    Sub OnWorkDone(ByVal sender As Object, ByVal e As System.EventArgs)
        ProgressBarControl1.Position = 0
        btnRun.Enabled = True
        btnRun.Text = "Close"
    End Sub
End Class
