''' <summary>
''' A customer picker dialog that loads all customers into the grid, then restores the saved
''' student-only checkbox, whose change event reloads the grid from the student-only query. Choosing
''' a row, by button or double-click, stores its ID column value in moStudent.PS_StudentID and
''' closes the form. Closing always saves the checkbox state to settings.
''' </summary>
Public Class SearchCustomer

    Private Sub SearchCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.ShowStudentOnly = chkStudentOnly.CheckState
        My.Settings.Save()
    End Sub

    Private Sub SearchCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        RefreshGrid()
        ' Set after RefreshGrid, so a saved True fires CheckedChanged and swaps in the
        ' student-only list, while False leaves the full list.
        chkStudentOnly.Checked = My.Settings.ShowStudentOnly
    End Sub


    Private Sub RefreshGrid()

        Dim mo As New clsCustomer
        Dim dt As New DataTable

        dt = mo.GetAllCustomer()

        GridControl1.DataSource = dt
    End Sub

    Private Sub RefreshGrid_StudentOnly()
        Dim mo As New clsCustomer
        Dim dt As New DataTable

        dt = mo.GetAllCustomer_StudentOnly

        GridControl1.DataSource = dt
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        Dim c As Integer

        ' With an empty grid nothing is chosen and the dialog stays open.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        ' c is then used as the row handle for reading the ID cell.
        c = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        Dim ID As Integer

        ID = GridView1.GetRowCellValue(c, GridView1.Columns("ID"))
        moStudent.PS_StudentID = ID
        Me.Close()
    End Sub

   
    Private Sub chkStudentOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStudentOnly.CheckedChanged
        If chkStudentOnly.Checked = True Then
            RefreshGrid_StudentOnly()
        Else
            RefreshGrid()
        End If
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Double-clicking reuses the choose logic.
        btnChoose_Click(sender, e)
    End Sub
End Class
