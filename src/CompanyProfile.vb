Imports System.Data.SqlClient

''' <summary>
''' Shows and saves the company profile row (ID 1) that clsCompanyProfile reads for the printed
''' headers and that moPublicFunction.LoadCompanyProfile loads into moPublicValue.ComPro_*.
''' </summary>
Public Class CompanyProfile
    Private daCompanyProfile As New clsCompanyProfile

    Private Sub CompanyProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' The branch list is filled before the saved row is read, so the BranchID set below has
        ' items to match. Only branches with Status 1 are listed.
        LoadDataToLookUpEdit("SELECT ID, BranchName FROM Branch WHERE Status = 1 ORDER BY BranchName", "ID", "BranchName", "Branch", cboBranch)
        Dim dt As DataTable = daCompanyProfile.GetCompanyProfile
        ' With no profile row the fields stay blank. Save still runs its UPDATE, and when no row 1
        ' exists it shows "Fail to Save".
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        txtCompanyName.Text = dr("CompanyName").ToString
        txtAddress1.Text = dr("Address1").ToString
        txtAddress2.Text = dr("Address2").ToString
        txtAddress3.Text = dr("Address3").ToString
        txtAddress4.Text = dr("Address4").ToString
        txtTelephone.Text = dr("Telephone").ToString
        txtFax.Text = dr("Fax").ToString
        txtEmail.Text = dr("Email").ToString
        txtWebsite.Text = dr("Website").ToString
        txtGSTRegNo.Text = dr("GSTRegNo").ToString
        txtRemark.Text = dr("Remark").ToString
        txtReceiptFooter.Text = dr("ReceiptFooter").ToString
        ' A null BranchID leaves the lookup empty, and a later save writes null back.
        If Not IsDBNull(dr("BranchID")) Then cboBranch.EditValue = dr("BranchID")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Only the company name is required. A name of spaces alone passes, because the text is
        ' not trimmed.
        If txtCompanyName.Text = "" Then
            MsgBox("Please Fill In Company Name", MsgBoxStyle.Exclamation)
            txtCompanyName.Focus()
            Exit Sub
        End If
        ' The statement only updates row 1 and never inserts, so the profile row must already
        ' exist for a save to succeed.
        Dim strSQL As String = "UPDATE CompanyProfile SET CompanyName = @CompanyName, Address1 = @Address1, Address2 = @Address2, Address3 = @Address3, Address4 = @Address4," & _
            " Telephone = @Telephone, Fax = @Fax, Email = @Email, Website = @Website, GSTRegNo = @GSTRegNo, Remark = @Remark, ReceiptFooter = @ReceiptFooter, BranchID = @BranchID WHERE ID = 1"
        Dim cmd As New SqlCommand(strSQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@CompanyName", txtCompanyName.Text)
        cmd.Parameters.AddWithValue("@Address1", txtAddress1.Text)
        cmd.Parameters.AddWithValue("@Address2", txtAddress2.Text)
        cmd.Parameters.AddWithValue("@Address3", txtAddress3.Text)
        cmd.Parameters.AddWithValue("@Address4", txtAddress4.Text)
        cmd.Parameters.AddWithValue("@Telephone", txtTelephone.Text)
        cmd.Parameters.AddWithValue("@Fax", txtFax.Text)
        cmd.Parameters.AddWithValue("@Email", txtEmail.Text)
        cmd.Parameters.AddWithValue("@Website", txtWebsite.Text)
        cmd.Parameters.AddWithValue("@GSTRegNo", txtGSTRegNo.Text)
        cmd.Parameters.AddWithValue("@Remark", txtRemark.Text)
        cmd.Parameters.AddWithValue("@ReceiptFooter", txtReceiptFooter.Text)
        ' When no branch is chosen (EditValue is Nothing), BranchID is stored as null.
        cmd.Parameters.AddWithValue("@BranchID", IIf(cboBranch.EditValue Is Nothing, DBNull.Value, cboBranch.EditValue))
        ' ExecuteNonQuery returns the count of rows changed. 0 means no row has ID 1.
        If cmd.ExecuteNonQuery > 0 Then
            ' The shared values follow the saved row at once.
            moPublicFunction.LoadCompanyProfile()
            ' CurrBrandID is re-read after the save, so later inserts that pass it, such as new
            ' customers in CustomerDetail, use the branch saved here.
            moPublicValue.CurrBrandID = daCompanyProfile.GetBranchID()
            MsgBox("Save Successfully", MsgBoxStyle.Information)
        Else
            MsgBox("Fail to Save", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
