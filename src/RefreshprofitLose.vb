' Recalculates profit, commission and unit cost for sales detail rows and writes them back to the
' database. The Run click loads every row that is not cancelled and not a quotation into dsSales,
' then starts a background thread on DoWork. DoWork reads that shared DataSet row by row, updating
' each detail record. It posts progress and a completion call back to the form, and OnWorkDone
' turns the button into Close.
Imports System.Data.SqlClient
Imports System.Threading

Public Class RefreshprofitLose
    Private daItem As New clsItem
    Private daSales As New clsSales
    Private dsReceive As New DataSet
    ''' <summary>
    ''' Filled on the UI thread before the worker starts, then only read by DoWork, so the worker
    ''' never sees it half loaded.
    ''' </summary>
    Private dsSales As New DataSet


    Private Sub RefreshprofitLose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim stSQL As String
        Dim Cmd As SqlCommand
        Dim dap As SqlDataAdapter
        Dim T1 As Thread
        ' The button caption holds the state, and OnWorkDone switches it from "Run" to "Close", so both
        ' strings must match.
        Select Case btnRun.Text
            Case "Run"
                ' This stays disabled until OnWorkDone runs, so a second click cannot start another
                ' pass.
                btnRun.Enabled = False
                Cmd = New SqlCommand(stSQL, moNetwork.gCnnPCE)
                dap = New SqlDataAdapter(Cmd)

                stSQL = "SELECT * FROM TTDetailView WHERE Cancelled = 0 AND Category <> 'QUOTATION' "
                Cmd.CommandText = stSQL
                dap.Fill(dsSales, "RECORDS")

                ' Positions run from 0 to count minus one, so the bar stops one short of full
                ' before OnWorkDone resets it.
                ProgressBarControl1.Properties.Maximum = dsSales.Tables(0).Rows.Count

                ' Rows are updated off the UI thread, and DoWork reaches controls only through
                ' BeginInvoke.
                T1 = New Thread(AddressOf DoWork)
                T1.Start()
            Case "Close"
                Me.Close()
        End Select
    End Sub


    Public Sub DoWork()

        Dim ProgressCount As Integer
        Dim rCnt As Integer
        Dim stSQL As String

        Dim Cmd As New SqlCommand(stSQL, moNetwork.gCnnPCE)

        Dim i As Integer
        Dim Commision As Double
        Dim SORecID As Integer
        Dim ItemID As Integer
        Dim UnitCost As Double
        Dim Quantity As Double
        Dim amount As Double
        Dim Profit As Double

        For i = 0 To dsSales.Tables(0).Rows.Count - 1

            SORecID = CInt(dsSales.Tables(0).Rows(i)("ID"))
            ItemID = CInt(dsSales.Tables(0).Rows(i)("ItemID"))
            UnitCost = daItem.GetItemCost(ItemID)
            Quantity = CDbl(dsSales.Tables(0).Rows(i)("Quantity"))
            amount = CDbl(dsSales.Tables(0).Rows(i)("SubTotal"))

            ' For example, SubTotal 100, Quantity 4 and cost 15 give a profit of 100 - 60 = 40.
            Profit = amount - (Quantity * UnitCost)

            '-----------------Calculate Commision-------------------------
            Commision = daSales.CalculateCommision(Profit, CInt(dsSales.Tables(0).Rows(i)("SalesPerson")))

            stSQL = "UPDATE TTDetail SET Profit = @Profit, Commision = @Commision, UnitCost = @UnitCost WHERE ID = @ID"
            Cmd.CommandText = stSQL
            ' One command is reused for every row, so the old parameters must be removed or the
            ' names would repeat.
            Cmd.Parameters.Clear()

            Cmd.Parameters.AddWithValue("@Profit", Profit)
            Cmd.Parameters.AddWithValue("@Commision", Commision)
            Cmd.Parameters.AddWithValue("@UnitCost", UnitCost)
            Cmd.Parameters.AddWithValue("@ID", SORecID)
            Cmd.ExecuteNonQuery()

            ' The first array element reaches ShowProgress as sender.
            Me.BeginInvoke(New EventHandler(AddressOf ShowProgress), New Object() {ProgressCount + i})

        Next

        ' Posted after every progress call, so it runs only once all rows have been written.
        Me.BeginInvoke(New EventHandler(AddressOf OnWorkDone), New Object() {0})

    End Sub


    Public Sub ShowProgress(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is the row index that DoWork passed in.
        ProgressBarControl1.Position = CInt(sender)
    End Sub


    Public Sub OnWorkDone(ByVal sender As Object, ByVal e As System.EventArgs)
        ProgressBarControl1.Position = 0
        btnRun.Enabled = True
        btnRun.Text = "Close"
    End Sub

End Class
