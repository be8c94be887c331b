''' <summary>
''' Finds a customer for the F&amp;B order by name, card number or mobile number (typed into
''' txtNote). OK, or a double-click, hands the chosen card number back through
''' moFNB.FNB_strMemberCardNo, which FNB reads after the dialog closes; New Member registers one
''' through FnB_NewMember, which hands its card number back the same way.
''' </summary>
Public Class FnB_SearchCustomer
    Dim daCustomer As New clsCustomer

    Private Sub FnB_SearchCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)
        moFNB.FNB_strMemberCardNo = ""
        GridControl1.DataSource = daCustomer.GetAllCustomer
        txtNote.Focus()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dv As New DataView(daCustomer.GetAllCustomer)
        Dim s As String = txtNote.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        If s <> "" Then dv.RowFilter = "Name LIKE '%" & s & "%' OR MemberCardNo LIKE '%" & s & "%' OR MobileNo LIKE '%" & s & "%'"
        GridControl1.DataSource = dv.ToTable
    End Sub

    Private Sub txtNote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNote.KeyDown
        If e.KeyCode = Keys.Enter Then btnSearch_Click(sender, e)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, GridView1.DoubleClick
        If GridView1.RowCount = 0 Then Exit Sub
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim CardNo As String = GridView1.GetRowCellValue(row, GridView1.Columns("MemberCardNo")).ToString
        If CardNo = "" Then
            MsgBox("This Customer Has No Member Card No", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        moFNB.FNB_strMemberCardNo = CardNo
        Me.Close()
    End Sub

    Private Sub btnNewMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMember.Click
        Dim frm As New FnB_NewMember
        frm.ShowDialog()
        If moFNB.FNB_strMemberCardNo <> "" Then Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        moFNB.FNB_strMemberCardNo = ""
        Me.Close()
    End Sub
End Class
