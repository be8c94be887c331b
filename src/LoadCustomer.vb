''' <summary>
''' Picks a customer for the order: the chosen ID goes back through moPublicValue.FGT_MemberID
''' (0 when the form closes without a pick).
''' </summary>
Public Class LoadCustomer
    ''' <summary>
    ''' The full customer list, loaded once on open; each search only re-filters a view over it,
    ''' with no new query.
    ''' </summary>
    Dim dtCustomer As New DataTable

    Private Sub LoadCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        moPublicValue.FGT_MemberID = 0
        Dim daCustomer As New clsCustomer
        dtCustomer = daCustomer.GetAllCustomer
        ShowCustomers()
        txtSearch.Focus()
    End Sub

    Private Sub ShowCustomers()
        Dim dv As New DataView(dtCustomer)
        Dim strFind As String = ""
        For Each ch As Char In txtSearch.Text.Trim
            ' Wildcards *, %, [ and ] are bracketed so LIKE matches them literally, and an
            ' apostrophe is doubled so it cannot end the quoted string; for example 50%' becomes
            ' 50[%]''.
            If "*%[]".Contains(ch) Then strFind &= "[" & ch & "]" Else strFind &= IIf(ch = "'"c, "''", ch)
        Next
        ' An empty or all-space search leaves the view unfiltered, showing every customer.
        If strFind <> "" Then
            dv.RowFilter = String.Format("Name LIKE '%{0}%' OR MemberCardNo LIKE '%{0}%' OR NRIC LIKE '%{0}%' OR MobileNo LIKE '%{0}%'", strFind)
        End If
        GridControl1.DataSource = dv
    End Sub

    Private Sub txtSearch_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.EditValueChanged
        ShowCustomers()
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then btnSelect_Click(sender, e)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no rows or no focused data row, the form stays open and the ID stays 0.
        If GridView1.RowCount = 0 Or GridView1.FocusedRowHandle < 0 Then Exit Sub
        moPublicValue.FGT_MemberID = CInt(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, GridView1.Columns("ID")))
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' A double-click picks the focused row under the same checks as the button.
        btnSelect_Click(sender, e)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
