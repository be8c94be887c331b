''' <summary>
''' Acts as a menu whose buttons each open a new modal dialog: an FnB order form set to add a dining
''' or takeaway order, an FnB_Table form given a category string, or the FnBBill form. Each handler
''' sets the dialog's properties before ShowDialog and waits until it closes, and no state is kept
''' between clicks.
''' </summary>
Public Class FnBMenu
    Private Sub FnBMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)
    End Sub

    Private Sub btnDiningIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiningIn.Click
        Dim DiningIn As New FnB
        DiningIn.OrderCategory = "DINING"
        DiningIn.Action = "ADD"
        ' ShowDialog runs the dialog's Load, so the values above have to be set before this call.
        DiningIn.ShowDialog()

    End Sub

    Private Sub btnTakeAway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakeAway.Click
        Dim TakeAway As New FnB
        TakeAway.OrderCategory = "TAKEAWAY"
        TakeAway.Action = "ADD"
        TakeAway.ShowDialog()
    End Sub

    Private Sub btnTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTable.Click
        Dim Table As New FnB_Table
        Table.Category = "VIEW"
        Table.ShowDialog()
    End Sub

    Private Sub btnCloseBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseBill.Click
        Dim CloseBill As New FnBBill
        ' This dialog is the only one shown without setting any properties first.
        CloseBill.ShowDialog()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim Table As New FnB_Table
        ' The category is passed exactly as written, including the space.
        Table.Category = "CLOSE BILL"
        Table.ShowDialog()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim Table As New FnB_Table
        Table.Category = "ORDER"
        Table.ShowDialog()
    End Sub

    Private Sub btnBooking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBooking.Click
        Dim Table As New FnB_Table
        Table.Category = "BOOKING"
        Table.ShowDialog()
    End Sub


End Class
