''' <summary>
''' Lists the stock adjustments, newest first, and reopens one in ItemAdjustment for edit.
''' </summary>
Public Class AdjustmentRecords
    Dim daStock As New clsStock

    Private Sub AdjustmentRecords_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        ' With the moOOS setting on, only the caption changes; the grid still lists the same
        ' adjustment records.
        If My.Settings.moOOS Then Me.Text = "Stock-Out Records"
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        GridControl1.DataSource = daStock.GetALLAdjustmentTTMaster
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' The new form joins this form's MDI parent when there is one, and otherwise opens as a
    ''' separate window. Show does not wait for it to close, so this grid only refreshes when
    ''' Refresh is pressed.
    ''' </summary>
    Private Sub ShowChild(ByVal frm As Form)
        If Me.MdiParent IsNot Nothing Then frm.MdiParent = Me.MdiParent
        frm.Show()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New ItemAdjustment
        frm.Action = "ADD"
        ShowChild(frm)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Exits when the grid is empty or no data row has focus, because a negative handle such as
        ' a group row has no ID or code to pass.
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim frm As New ItemAdjustment
        frm.Action = "EDIT"
        ' The edit form needs both the record's ID and its AdjustmentCode, which goes in as
        ' MasterCode.
        frm.ID = CInt(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("ID")))
        frm.MasterCode = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("AdjustmentCode")).ToString
        ShowChild(frm)
    End Sub

    ''' <summary>
    ''' A double-click runs the Edit handler, so it keeps the same guards.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
