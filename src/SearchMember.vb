''' <summary>
''' Looks up one member by the card number typed into the search box, then fills the form's fields,
''' picture and transaction grid from the first matching row. Pressing Enter in a non-empty search
''' box calls LoadDetail. F4 on the form, or the card-number button, moves focus back to the search
''' box. The class-level ID holds the loaded member's key, which is used to fetch that member's
''' transactions.
''' </summary>
Public Class SearchMember
    Dim ID As Integer
    Private Sub SearchMember_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then
            txtMemberCardNoSearch.Focus()
        End If
    End Sub

    Private Sub SearchMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
    End Sub

    Private Sub btnMemberCardNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemberCardNo.Click
        txtMemberCardNoSearch.Focus()
    End Sub

    Private Sub LoadDetail()
        Dim omcls As New clsCustomer
        Dim dt As New DataTable
        dt = omcls.GetCustomerDetailByMemberCardNo(txtMemberCardNoSearch.Text)
        If dt.Rows.Count = 0 Then
            ' The search box is cleared on both a miss and a hit, so the next card number starts
            ' from an empty box.
            txtMemberCardNoSearch.Text = ""
            MsgBox("No Member Found", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            txtMemberCardNoSearch.Text = ""
            ' ID is stored at class level and is the key passed to GetCustomerTransaction below.
            ID = dt.Rows(0)("ID")
            txtAddress1.Text = dt.Rows(0)("Address1").ToString
            txtAddress2.Text = dt.Rows(0)("Address2").ToString
            txtAddress3.Text = dt.Rows(0)("Address3").ToString
            txtContactPerson.Text = dt.Rows(0)("ContactPerson").ToString
            txtCredit.Text = dt.Rows(0)("Credit").ToString
            txtEmail.Text = dt.Rows(0)("Email").ToString
            txtMemberCardNo.Text = dt.Rows(0)("MemberCardNo").ToString
            txtMobileNo.Text = dt.Rows(0)("MobileNo").ToString
            txtName.Text = dt.Rows(0)("Name").ToString
            txtPoint.Text = dt.Rows(0)("Point").ToString
            txtRemark.Text = dt.Rows(0)("Remarks").ToString
            txtTelephone.Text = dt.Rows(0)("Telephone").ToString
            ' CDate needs a non-null DOB value, and the year, month and day go into three separate
            ' combo boxes.
            cboDOBYear.Text = CDate(dt.Rows(0)("DOB")).Year
            cboDOBMonth.Text = CDate(dt.Rows(0)("DOB")).Month
            cboDOBDay.Text = CDate(dt.Rows(0)("DOB")).Day
            cboSex.Text = dt.Rows(0)("Sex").ToString
            rbCategory.EditValue = dt.Rows(0)("Category")
            txtFaxNo.Text = dt.Rows(0)("FaxNo").ToString
            txtNRIC.Text = dt.Rows(0)("NRIC").ToString

            ' Clearing the picture first means a member with no image, or with bytes that fail to
            ' decode, shows nothing rather than the previous member's picture.
            PictureEdit1.Image = Nothing
            Try
                Dim bytes As Byte() = dt.Rows(0)("Picture")
                Dim ms As New System.IO.MemoryStream(bytes)
                PictureEdit1.Image = System.Drawing.Image.FromStream(ms)
            Catch ex As Exception

            End Try

            Dim dtTrx As New DataTable
            dtTrx = omcls.GetCustomerTransaction(ID)
            GridControl1.DataSource = dtTrx
            ' The label shows the number of transaction rows, so three rows display "3".
            lblTotalTransaction.Text = dtTrx.Rows.Count
        End If

    End Sub

    Private Sub txtMemberCardNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMemberCardNoSearch.KeyDown
        ' Any key is ignored while the search box is empty, so Enter only searches when some text
        ' is present.
        If txtMemberCardNoSearch.Text = "" Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            LoadDetail()
        End If
    End Sub
End Class
