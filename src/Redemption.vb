''' <summary>
''' A member (by card number, or found through SearchMemberCardNo) redeems an item for its points
''' times the quantity. The member's points fall by that cost; a member without enough points is
''' refused. The member's earlier redemptions are listed below.
''' </summary>
Public Class Redemption
    Dim daRedem As New clsRedem
    Dim daMember As New clsMemberFunc
    Dim daCustomer As New clsCustomer
    Dim daCode As New clsCode
    ''' <summary>
    ''' The member shown; 0 until a member is found.
    ''' </summary>
    Dim MemberID As Integer

    ''' <summary>
    ''' The quantity starts at 1 and GridControl1 lists the redeemable items. GridControl2, the
    ''' member's past redemptions, stays empty until LoadMember fills it.
    ''' </summary>
    Private Sub Redemption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        txtName.Properties.ReadOnly = True
        txtPoint.Properties.ReadOnly = True
        txtQty.Text = 1
        lblStatus.Text = ""
        GridControl1.DataSource = daRedem.GetALLRedemItem
        txtMemberCardNo.Focus()
    End Sub

    Private Sub txtMemberCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMemberCardNo.KeyDown
        ' And evaluates both tests, so Enter on an empty box does nothing. The card number is
        ' trimmed only for the lookup, not in the box.
        If e.KeyCode = Keys.Enter And txtMemberCardNo.Text <> "" Then
            LoadMember(daMember.GetMemberDetailByMemberCardNo(txtMemberCardNo.Text.Trim))
        End If
    End Sub

    Private Sub btnSearchMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchMember.Click
        ' The ID is reset before the dialog, so a search closed without a choice leaves it at 0
        ' and loads nobody. Any positive value left afterwards is taken as the chosen member.
        moStudent.PS_StudentID = 0
        Dim frm As New SearchMemberCardNo
        frm.ShowDialog()
        If moStudent.PS_StudentID > 0 Then LoadMember(daCustomer.GetCustomerDetail(moStudent.PS_StudentID))
    End Sub

    Private Sub LoadMember(ByVal dt As DataTable)
        ' Both lookups end here, and only the first row is read. With no row, MemberID goes back
        ' to 0 so that Redeem refuses, while the history grid keeps what it showed.
        If dt.Rows.Count = 0 Then
            MsgBox("No Member Found", MsgBoxStyle.Exclamation)
            txtMemberCardNo.Text = ""
            MemberID = 0
            txtName.Text = ""
            txtPoint.Text = ""
            Exit Sub
        End If
        MemberID = dt.Rows(0)("ID")
        txtMemberCardNo.Text = dt.Rows(0)("MemberCardNo").ToString
        txtName.Text = dt.Rows(0)("Name").ToString
        ' ToString turns a null point value into an empty string, which Val reads as 0.
        txtPoint.Text = Val(dt.Rows(0)("Point").ToString)
        GridControl2.DataSource = daRedem.GetRedemRecord(MemberID)
    End Sub

    Private Sub btnRedeem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedeem.Click
        If MemberID = 0 Then
            lblStatus.Text = "No Member Found !"
            Exit Sub
        End If
        If GridView1.RowCount = 0 Then Exit Sub
        ' OrElse keeps CInt from running on text that is not numeric. Zero and negative quantities
        ' are refused.
        If Not IsNumeric(txtQty.Text) OrElse CInt(txtQty.Text) <= 0 Then
            lblStatus.Text = "Please Fill In Quantity In Numeric Format !"
            Exit Sub
        End If
        Dim row As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ItemID As Integer = GridView1.GetRowCellValue(row, GridView1.Columns("ID"))
        Dim Qty As Integer = CInt(txtQty.Text)
        ' For example, an item worth 50 points taken 3 times costs 150.
        Dim Cost As Integer = CInt(GridView1.GetRowCellValue(row, GridView1.Columns("Point"))) * Qty
        ' The balance is read again from the member's row, not from the screen.
        Dim dt As DataTable = daCustomer.GetCustomerDetail(MemberID)
        Dim Balance As Double = Val(dt.Rows(0)("Point").ToString)
        ' Only a balance below the cost is refused. A balance of 150 against a cost of 150 passes
        ' and leaves 0.
        If Balance < Cost Then
            lblStatus.Text = "Not Enough Point !"
            MsgBox("Not Enough Point ! (Point : " & Balance & ", Needed : " & Cost & ")", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim Code As String = daCode.GetNewRedemCode
        ' The code counter moves on, and the points are taken off, only after the insert returns
        ' True. A failed insert leaves both as they were here.
        If daRedem.INSERT2TTMasterRedem(Code, MemberID, ItemID, Qty, Cost, Now) Then
            daCode.UpdateRedemCode()
            daMember.UpdateMemberPoint(MemberID, -Cost)
            lblStatus.Text = "Redeem Successfully"
            MsgBox("Redeem Successfully", MsgBoxStyle.Information)
            ' Reloading the member shows the lowered balance and the new entry in the history.
            LoadMember(daCustomer.GetCustomerDetail(MemberID))
            txtQty.Text = 1
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
