' Registers a new member in a dialog. After validation, it rejects an existing card or mobile
' number, turns the picture into bytes and inserts a customer with fixed defaults. On success it
' passes the card number on through moFNB and closes.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class FnB_NewMember

    ''' <summary>
    ''' One clsCustomer instance serves both duplicate checks and the insert.
    ''' </summary>
    Dim daMember As New clsCustomer

    Private Sub FnB_NewMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)
        txtName.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAVE.Click
        If Not DxValidationProvider1.Validate() Then Exit Sub

        ' The card number is checked before the mobile number, so when both already exist only the
        ' card message appears.
        If daMember.CheckCardNoExist(txtCardNo.Text.Trim) Then
            MsgBox("Member Card No. Already Exist", MsgBoxStyle.Exclamation)
            txtCardNo.Focus()
            Return
        End If

        If daMember.CheckMobileNoExist(txtMobileNo.Text.Trim) Then
            MsgBox("Mobile No. Already Exist", MsgBoxStyle.Exclamation)
            txtMobileNo.Focus()
            Return
        End If

        Dim data As Byte()
        Dim ms As New System.IO.MemoryStream()
        ' The image is saved in its own raw format.
        PictureEdit2.Image.Save(ms, PictureEdit2.Image.RawFormat)

        data = ms.ToArray

        ' The insert counts as successful only when the returned customer ID is above zero. The
        ' name is passed twice, with fixed birth date and gender.
        If daMember.INSERT2Customer_ReturnCustomerID(1, _
                                                 txtCardNo.Text.Trim, _
                                                 txtName.Text, _
                                                 txtName.Text, moPublicValue.CurrBrandID, "", "", "", "", "1/1/1900", "MALE", "", txtMobileNo.Text.Trim, "", data, 0, 0, "", "", "", "Default", 0) > 0 Then
            'successful
            moFNB.FNB_strMemberCardNo = txtCardNo.Text.Trim
            ' The card number is stored before closing so it stays available afterwards.
            Me.Close()
        Else
            'fail 
            MsgBox("Fail", MsgBoxStyle.Exclamation)
        End If
    End Sub
End Class
