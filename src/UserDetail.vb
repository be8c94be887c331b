Imports System.IO
Imports System.Data.SqlClient

''' <summary>
''' Form for adding or editing one Users record. The caller must set Action, and for edits also ID,
''' before the form loads.
''' </summary>
Public Class UserDetail

    ''' <summary>
    ''' Primary key of the record to show and update. It is read only when Action is "EDIT".
    ''' </summary>
    Public ID As Integer
    ''' <summary>
    ''' Case-sensitive mode: "ADD" inserts and "EDIT" loads and then updates. Any other value leaves
    ''' the fields empty and saves nothing after validation passes.
    ''' </summary>
    Public Action As String

    Private Sub UserDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        If Action = "EDIT" Then
            LoadDetail()
        End If

        ' The extra levels are added in upper case, for example "FIRST LEVEL (OOS)", so a stored
        ' level matches a list item only in that form.
        If My.Settings.moOOS = True Then
            Me.cboUserLevel.Properties.Items.Add("First Level (OOS)".ToUpper)
            Me.cboUserLevel.Properties.Items.Add("Second Level (OOS)".ToUpper)
        End If
    End Sub

    Private Sub LoadDetail()
        ' ID is joined into the query text. With ID 7 the command reads "SELECT * FROM Users WHERE
        ' ID =  7".
        Dim msSELECT As String = "SELECT * FROM Users WHERE ID =  " & ID
        ' Runs on the shared connection gCnnPCE, which must already be open when the form loads.
        Dim oCmd As New SqlCommand(msSELECT, gCnnPCE)
        Dim oDtr As SqlDataReader = oCmd.ExecuteReader

        ' Every matching row overwrites the controls, so the last row wins. No match leaves the
        ' controls as they were.
        While oDtr.Read

            txtEmail.Text = oDtr("Email").ToString
            txtLoginID.Text = oDtr("UserLoginID").ToString
            txtMobileNo.Text = oDtr("MobileNo").ToString
            txtName.Text = oDtr("UserName").ToString
            txtPassword.Text = oDtr("UserLoginPassword").ToString
            cboUserLevel.Text = oDtr("UserLevel").ToString

            txtICNo.Text = oDtr("ICNo").ToString
            txtEPFNo.Text = oDtr("EPFNo").ToString
            txtEmployeeID.Text = oDtr("EmployeeID").ToString
            txtIncomeTaxNo.Text = oDtr("IncomeTaxNo").ToString
            txtSoscoNo.Text = oDtr("SoscoNo").ToString
            txtBankAccNo.Text = oDtr("BankAccountNo").ToString
            txtBankName.Text = oDtr("BankName").ToString

            ' A missing or DBNull image makes the cast or the decode throw. The empty Catch keeps
            ' the current picture and lets loading finish.
            Try
                Dim UserPhoto As Byte() = CType(oDtr("UserImage"), Byte())
                Dim strmToPictureEdit As New System.IO.MemoryStream(UserPhoto)
                Me.PictureEdit1.Image = Image.FromStream(strmToPictureEdit)
            Catch ex As Exception

            End Try

        End While

        oDtr.Close()
    End Sub

    Private Sub chkShowPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPassword.CheckedChanged
        ' An empty PasswordChar shows the text plainly, and "*" masks each character.
        If chkShowPassword.Checked = True Then
            txtPassword.Properties.PasswordChar = ""
        Else
            txtPassword.Properties.PasswordChar = "*"
        End If
    End Sub

    ''' <summary>
    ''' Clicking the link picks an image file. Cancelling leaves FileName empty, so the picture
    ''' stays unchanged.
    ''' </summary>
    Private Sub HyperLinkEdit1_OpenLink(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles HyperLinkEdit1.OpenLink
        Dim f As New OpenFileDialog
        f.Filter = "JPEG File Interchange Format(*.jpeg;*.jpg)|*.jpeg;*.jpg|Bitmap Files(*.bmp)|*.bmp|Graphic Interchange Format(*.gif)|*.gif|Png Files(*.png)|*.png"
        f.ShowDialog()
        If f.FileName <> "" Then PictureEdit1.Image = Image.FromFile(f.FileName)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' All rules on the validation provider must pass, otherwise nothing is read or saved.
        If DxValidationProvider1.Validate = False Then Exit Sub

        Dim msLoginID As String = txtLoginID.Text
        Dim msName As String = txtName.Text
        Dim msPassword As String = txtPassword.Text
        Dim msEmail As String = txtEmail.Text
        Dim msMobileNo As String = txtMobileNo.Text
        Dim msUserLevel As String = cboUserLevel.Text

        Dim msICNo As String = txtICNo.Text
        Dim msEPFNo As String = txtEPFNo.Text
        Dim msIncomeTaxNo As String = txtIncomeTaxNo.Text
        Dim msSoscoNo As String = txtSoscoNo.Text
        Dim msEmployeeID As String = txtEmployeeID.Text
        Dim msBankAccountNo As String = txtBankAccNo.Text
        Dim msBankName As String = txtBankName.Text

        Try
            Dim ms As New System.IO.MemoryStream
            Dim Buffer() As Byte

            ' Uses PictureEdit1's image when one is set, otherwise the image in PictureEdit2, so
            ' one of them must hold an image. RawFormat keeps the image's original encoding in the
            ' saved bytes.
            If PictureEdit1.Image Is Nothing = False Then
                PictureEdit1.Image.Save(ms, PictureEdit1.Image.RawFormat)
                Buffer = ms.ToArray
            Else
                PictureEdit2.Image.Save(ms, PictureEdit2.Image.RawFormat)
                Buffer = ms.ToArray
            End If

            ' Both calls return True on success. Only then does the form close, so a failed save
            ' keeps the entered data for another try.
            Dim moUser As New clsUser

            If Action = "ADD" Then
                If moUser.INSERT2Users(msLoginID, msName, msPassword, msEmail, msMobileNo, msUserLevel, Buffer, msICNo, msEPFNo, msIncomeTaxNo, msSoscoNo, msEmployeeID, msBankName, msBankAccountNo) = True Then
                    MsgBox("Save Successfully", MsgBoxStyle.Information)
                    Me.Close()
                Else
                    MsgBox("Fail To Save", MsgBoxStyle.Exclamation)
                End If
            ElseIf Action = "EDIT" Then
                If moUser.UPDATE2Users(ID, msLoginID, msName, msPassword, msEmail, msMobileNo, msUserLevel, Buffer, msICNo, msEPFNo, msIncomeTaxNo, msSoscoNo, msEmployeeID, msBankName, msBankAccountNo) = True Then
                    MsgBox("Save Successfully", MsgBoxStyle.Information)
                    Me.Close()
                Else
                    MsgBox("Fail To Save", MsgBoxStyle.Exclamation)
                End If
            End If

        Catch ex As Exception
            ' Exceptions from encoding the image or from the database end here. The form shows
            ' ex.Message and stays open.
            MsgBox("ERROR ! But Please Do Not Tension, Please Email To support@helpdesk.example " & " | " & "ERROR Message : " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
