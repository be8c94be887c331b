''' <summary>
''' Looks up a student by member card number when Enter is pressed. On a match, the form stores the
''' first row's ID in moStudent.PS_StudentID and closes. Otherwise it shows a message and keeps the
''' entry selected for retry.
''' </summary>
Public Class SearchMemberCardNo

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub SearchMemberCardNo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call moPublicFunction.LoadIcon(Me)

        Me.txtStudentCardNo.Focus()

    End Sub

    Private Sub txtStudentCardNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStudentCardNo.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim c As clsCustomer = New clsCustomer
            Dim dt As DataTable = New DataTable

            dt = c.GetCustomerDetailByMemberCardNo(txtStudentCardNo.Text)

            If dt.Rows.Count = 0 Then

                lblMsg.Text = "No Student Found !"
                ' Selecting the text lets the next typed number replace it.
                txtStudentCardNo.SelectAll()
                txtStudentCardNo.Focus()

            Else

                ' If several rows match, only the first row's ID is kept.
                moStudent.PS_StudentID = CInt(dt.Rows(0)("ID"))
                Me.Close()

            End If

        End If

    End Sub

End Class
