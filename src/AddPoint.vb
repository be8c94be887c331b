''' <summary>
''' Credits points to a member account found by card number. Pressing Enter in the card box runs the
''' lookup, which fills the member fields (ID, name, card number, current points) and clears the
''' scan box for the next scan. The top-up button works only from those filled fields. It updates
''' the member's points and then writes an add-point record under a newly issued code. The receipt
''' checkbox is saved to settings when the form closes and restored when it loads.
''' </summary>
Public Class AddPoint
    Dim daCustomer As New clsCustomer
    Dim daMember As New clsMemberFunc
    Dim daCode As New clsCode

    Private Sub AddPoint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.TopUpPrint = chkPrintReceipt.EditValue
    End Sub
    Private Sub AddPoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        chkPrintReceipt.Checked = My.Settings.TopUpPrint
        lblStatus.Text = ""
    End Sub
    
    ''' <summary>
    ''' A failed lookup clears every member field, so a later top-up stops at the empty-card check.
    ''' </summary>
    Private Sub LoadMemberInfo(ByVal MemberCardNo As String)
        Dim dtCustomer As New DataTable
        dtCustomer = daCustomer.GetCustomerDetailByMemberCardNo(MemberCardNo)
        If dtCustomer.Rows.Count = 0 Then
            MsgBox("No Member Found", MsgBoxStyle.Exclamation)
            txtMemberCardNo.Text = ""
            lblMemberID.Text = ""
            txtCurrentPoint.Text = ""
            txtName.Text = ""
            txtMemberCardNo2.Text = ""
        Else
            lblMemberID.Text = CStr(dtCustomer.Rows(0)("ID"))
            txtMemberCardNo.Text = ""
            txtCurrentPoint.Text = dtCustomer.Rows(0)("Point").ToString
            txtName.Text = dtCustomer.Rows(0)("Name").ToString
            txtMemberCardNo2.Text = dtCustomer.Rows(0)("MemberCardNo").ToString
            txtAmount.Focus()
        End If
    End Sub

    Private Sub txtMemberCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMemberCardNo.KeyDown
        ' The empty check runs before the key test, so Enter on a blank box does nothing.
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
        ' The amount must be numeric before it reaches the update and the total.
        If txtAmount.Text = "" Or IsNumeric(txtAmount.Text) = False Then
            lblStatus.Text = "Please Fill In Amount In Numeric Format !"
            Exit Sub
        End If


        If daMember.UpdateMemberPoint(lblMemberID.Text, txtAmount.Text) = True Then
            Dim _code As String

            Dim _totalpoint As Double
            ' The code is read here but only advanced after the record insert succeeds.
            _code = daCode.GetNewAddPointCode
            ' VB turns the point text into a number, so 120 plus an amount of 30 gives 150.
            _totalpoint = txtCurrentPoint.Text + CDbl(txtAmount.Text)
            If daMember.INSERT2AddPointRecords(_code, txtMemberCardNo2.Text, _
                                               txtName.Text, txtAmount.Text, txtCurrentPoint.Text, _
                                               _totalpoint, Now, moPublicValue.CurrUserName) = True Then

                daCode.UpdateAddPointCode()
                MsgBox("Top Up Successfully", MsgBoxStyle.Information)
                ' The reload uses the second card field because the scan box was already cleared;
                ' it shows the new balance.
                LoadMemberInfo(txtMemberCardNo2.Text)
                txtAmount.Text = ""

            End If


        End If
    End Sub

    Private Sub txtAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the amount box runs the same checks as the button.
            btnTopUp_Click(sender, e)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
