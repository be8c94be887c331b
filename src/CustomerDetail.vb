Imports System.Data.SqlClient
''' <summary>
''' Adds (Action "ADD") or edits (Action "EDIT", ID) a customer or member with the fields that
''' clsCustomer saves. rbCategory may be set by the caller before the form is shown.
''' </summary>
Public Class CustomerDetail
    ''' <summary>
    ''' On load, "EDIT" fills the fields from row ID and any other value sets up a new customer. On
    ''' save, only "ADD" inserts and only "EDIT" updates. Any other value saves nothing and shows no
    ''' message.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Dim daCustomer As New clsCustomer
    Dim daCode As New clsCode
    ''' <summary>
    ''' Holds the number offered on ADD so that Save can tell whether it was kept. It stays empty on
    ''' EDIT.
    ''' </summary>
    Dim NewCardNo As String = ""
    ''' <summary>
    ''' Holds the card number and NRIC loaded for EDIT. On ADD both are empty, so Save checks any
    ''' non-empty value for duplicates.
    ''' </summary>
    Dim TempCardNo As String = ""
    Dim TempNRIC As String = ""
    ''' <summary>
    ''' Loaded on EDIT and passed back unchanged to UPDATE2Customer, so editing a customer keeps its
    ''' points and credit. ADD saves 0 for both.
    ''' </summary>
    Dim Point As Integer
    Dim Credit As Decimal
    ''' <summary>
    ''' Holds the stored picture bytes. It stays Nothing until LoadDetail finds a picture or Save
    ''' puts a blank one in.
    ''' </summary>
    Dim Picture As Byte()

    Private Sub CustomerDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        moPublicFunction.LoadDatoToComboBox("SELECT * FROM Category_Customer WHERE Status = 1 ORDER BY CategoryName", "CategoryName", cboCustomerCategory)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Teacher WHERE Status = 1 ORDER BY TName", "ID", "TName", "Name", cboBelongTo)
        If Action = "EDIT" Then
            LoadDetail()
        Else
            ' The next member card number is offered; it is taken only when the customer is saved with it.
            NewCardNo = daCode.GetNewMemberCardNo
            txtMemberCardNo.Text = NewCardNo
            ' A DOB in 1900 is read as unknown by the customer list.
            cboDOB.DateTime = New Date(1900, 1, 1)
            cboSex.Text = "MALE"
            cboCustomerCategory.Text = "Default"
        End If
        txtName.Focus()
    End Sub

    Private Sub LoadDetail()
        ' When no row is found the form stays blank. TempCardNo and TempNRIC stay empty, so Save
        ' checks both values for duplicates.
        Dim dt As DataTable = daCustomer.GetCustomerDetail(ID)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        rbCategory.EditValue = CInt(Nz(r("Category"), 1))
        txtMemberCardNo.Text = r("MemberCardNo").ToString
        txtName.Text = r("Name").ToString
        txtContactPerson.Text = r("ContactPerson").ToString
        txtNRIC.Text = r("NRIC").ToString
        ' A null DOB leaves the date editor at the value it already holds.
        If Not IsDBNull(r("DOB")) Then cboDOB.DateTime = r("DOB")
        cboSex.Text = r("Sex").ToString
        cboCustomerCategory.Text = r("CustomerCategory").ToString
        ' A BelongTo of 0 or null leaves the teacher lookup unselected.
        If Not IsDBNull(r("BelongTo")) AndAlso r("BelongTo") <> 0 Then cboBelongTo.EditValue = r("BelongTo")
        txtTelephone.Text = r("Telephone").ToString
        txtMobileNo.Text = r("MobileNo").ToString
        txtFaxNo.Text = r("FaxNo").ToString
        txtEmail.Text = r("Email").ToString
        txtGSTNo.Text = r("GSTNo").ToString
        txtAddress1.Text = r("Address1").ToString
        txtAddress2.Text = r("Address2").ToString
        txtAddress3.Text = r("Address3").ToString
        txtAddress4.Text = r("Address4").ToString
        txtRemarks.Text = r("Remarks").ToString
        Point = CInt(Nz(r("Point"), 0))
        Credit = CDec(Nz(r("Credit"), 0))
        If Not IsDBNull(r("Picture")) Then Picture = r("Picture")
        lblPoint.Text = "Point : " & Point
        lblCredit.Text = "Credit : " & Credit
        ' These are recorded after the fields are filled, so Save skips the duplicate checks for
        ' an unchanged card number and NRIC.
        TempCardNo = txtMemberCardNo.Text
        TempNRIC = txtNRIC.Text
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The name is the one required field (the validation rule set in the designer).
        If Not DxValidationProvider1.Validate() Then Exit Sub

        ' The trimmed values are the ones checked for duplicates and the ones saved.
        Dim CardNo As String = txtMemberCardNo.Text.Trim
        Dim NRIC As String = txtNRIC.Text.Trim
        ' Duplicates are checked only for a filled-in value that changed, so a customer keeps its own.
        If CardNo <> "" And CardNo <> TempCardNo Then
            If daCustomer.CheckCardNoExist(CardNo) Then
                MsgBox("Member Card No. Already Exist", MsgBoxStyle.Exclamation)
                txtMemberCardNo.Focus()
                Exit Sub
            End If
        End If
        If NRIC <> "" And NRIC <> TempNRIC Then
            If daCustomer.CheckICNoExist(NRIC) Then
                MsgBox("IC No. Already Exist", MsgBoxStyle.Exclamation)
                txtNRIC.Focus()
                Exit Sub
            End If
        End If

        If Picture Is Nothing Then
            ' A customer without a picture of its own gets a blank one.
            Dim ms As New IO.MemoryStream
            ' A 1x1 bitmap is written to the stream as PNG. ToArray still works after the bitmap
            ' is disposed because the bytes are already in the stream.
            Using bmp As New Bitmap(1, 1)
                bmp.Save(ms, Imaging.ImageFormat.Png)
            End Using
            Picture = ms.ToArray
        End If

        Dim Category As Integer = CInt(Nz(rbCategory.EditValue, 1))
        ' An empty date editor saves 1 January 1900, the same placeholder a new customer starts
        ' with.
        Dim DOB As Date = IIf(cboDOB.EditValue Is Nothing, New Date(1900, 1, 1), cboDOB.DateTime)
        Dim BelongTo As Integer = CInt(Nz(cboBelongTo.EditValue, 0))
        Dim Saved As Boolean
        If Action = "ADD" Then
            ' A new customer starts with 0 points and 0 credit and takes the shared CurrBrandID as
            ' its branch.
            Saved = daCustomer.INSERT2Customer(Category, CardNo, txtName.Text, txtContactPerson.Text, moPublicValue.CurrBrandID, _
                txtAddress1.Text, txtAddress2.Text, txtAddress3.Text, txtAddress4.Text, DOB, cboSex.Text, txtTelephone.Text, _
                txtMobileNo.Text, txtEmail.Text, Picture, 0, 0, txtRemarks.Text, txtFaxNo.Text, NRIC, cboCustomerCategory.Text, BelongTo, txtGSTNo.Text)
            If Saved Then
                ' The card-number counter advances only when the offered number was saved
                ' unchanged. A number typed in by hand leaves the counter alone, so the same
                ' number is offered next time.
                If CardNo = NewCardNo Then daCode.UpdateMemberCardNo()
                ' @@IDENTITY gives the last identity value created on gCnnPCE. It is stored in
                ' LatestCustomerID for other code to read.
                Dim cmd As New SqlCommand("SELECT @@IDENTITY", gCnnPCE)
                moPublicValue.LatestCustomerID = CInt(cmd.ExecuteScalar)
            End If
        ElseIf Action = "EDIT" Then
            Saved = daCustomer.UPDATE2Customer(ID, Category, CardNo, txtName.Text, txtContactPerson.Text, moPublicValue.CurrBrandID, _
                txtAddress1.Text, txtAddress2.Text, txtAddress3.Text, txtAddress4.Text, DOB, cboSex.Text, txtTelephone.Text, _
                txtMobileNo.Text, txtEmail.Text, Picture, Point, Credit, txtRemarks.Text, txtFaxNo.Text, NRIC, cboCustomerCategory.Text, BelongTo, txtGSTNo.Text)
        End If
        ' When the save fails, the form stays open with its input and shows no message here.
        If Saved Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub
End Class
