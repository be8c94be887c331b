''' <summary>
''' Runs a member credit top-up screen. A card number typed in the entry box and confirmed with
''' Enter loads the member's name and credit, and the card number is copied to a second box that
''' later steps use as the selected member. A top-up checks that box and the amount, credits the
''' member, then writes a record under a fresh top-up code. The print-receipt checkbox is saved on
''' close and restored on load.
''' </summary>
Public Class Topup

    Dim daCustomer As New clsCustomer()
    Dim daMember As New clsMemberFunc()
    Dim daCode As New clsCode()

    Private Sub Topup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.TopUpPrint = chkPrintReceipt.EditValue
    End Sub
    Private Sub Topup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        chkPrintReceipt.Checked = My.Settings.TopUpPrint
        lblStatus.Text = ""
    End Sub
    Private Sub LoadMemberInfo(ByVal MemberCardNo As String)
        Dim dt As New DataTable()
        dt = daCustomer.GetCustomerDetailByMemberCardNo(MemberCardNo)
        ' When no member matches, every field is cleared, so btnTopUp's check on txtMemberCardNo2
        ' blocks a top-up until a valid card is loaded.
        If dt.Rows.Count = 0 Then
            MsgBox("No Member Found", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            txtMemberCardNo.Text = ""
            txtMemberCardNo2.Text = ""
            txtName.Text = ""
            txtCurrentCredit.Text = ""
            Exit Sub
        End If

        ' The entry box is emptied for the next scan, and the chosen card stays in
        ' txtMemberCardNo2.
        txtMemberCardNo.Text = ""
        txtCurrentCredit.Text = dt.Rows(0)("Credit").ToString
        txtName.Text = dt.Rows(0)("Name").ToString
        txtMemberCardNo2.Text = dt.Rows(0)("MemberCardNo").ToString

        txtAmount.Focus()
    End Sub

    Private Sub txtMemberCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMemberCardNo.KeyDown
        ' With an empty box, every key is ignored, Enter included.
        If txtMemberCardNo.Text = "" Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            LoadMemberInfo(txtMemberCardNo.Text)
        End If
    End Sub

    Private Sub btnTopUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopUp.Click
        If txtMemberCardNo2.Text = "" Then
            lblStatus.Text = "No Member Found !"
            Exit Sub
        End If
        If txtAmount.Text = "" Or IsNumeric(txtAmount.Text) = False Then
            lblStatus.Text = "Please Fill In Amount In Numeric Format !"
            Exit Sub
        End If
        If daMember.Topup(txtMemberCardNo2.Text, txtAmount.Text) Then
            Dim TrxNoTopup As String
            TrxNoTopup = daCode.GetNewTopupCode()
            Dim CurrentCredit As Double
            ' The new balance is the shown credit plus the amount, e.g. 50 + 20 = 70, and the
            ' record stores both the old and new figures.
            CurrentCredit = CDbl(txtCurrentCredit.Text) + CDbl(txtAmount.Text)
            If daMember.INSERT2TopupRecords(TrxNoTopup, txtMemberCardNo2.Text, txtName.Text, txtAmount.Text, txtCurrentCredit.Text, CurrentCredit, Now, CurrUserName, 0) = True Then              'Sucess Topup
                ' The code fetched before the insert is advanced only after the record is written,
                ' so a failed insert leaves it unused.
                daCode.UpdateTopupCode()
                MsgBox("Top Up Successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                ' Reloading shows the credit as now stored, not the figure worked out on this
                ' form.
                LoadMemberInfo(txtMemberCardNo2.Text)
                txtAmount.Text = ""
            End If
        End If
    End Sub

    Private Sub txtAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the amount box runs the same checks and steps as the button.
            btnTopUp_Click(sender, e)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
