''' <summary>
''' Shows one supplier record for adding or editing and saves it through daSupplier. The caller sets
''' ID and Action before the form loads. On load, Action "EDIT" fills the text boxes and picture
''' from the row returned for ID. Saving validates the input, turns the picture into bytes, then
''' inserts or updates depending on Action, and closes the form only when that call returns True.
''' Any Action other than "ADD" or "EDIT" loads nothing and saves nothing.
''' </summary>
Public Class SupplierDetail
    ''' <summary>
    ''' Used only on the "EDIT" path, both to fetch the record and to identify it in the update.
    ''' </summary>
    Public ID As Integer
    ''' <summary>
    ''' Compared exactly, case included, with "ADD" and "EDIT".
    ''' </summary>
    Public Action As String
    Dim daSupplier As New clsSupplier

    Private Sub SupplierDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        If Action = "EDIT" Then
            LoadDetail()
        End If
    End Sub

#Region "LoadDetail"
    Private Sub LoadDetail()

        Dim dt As New DataTable
        ' Only the first row is read, so a row must exist for ID.
        dt = daSupplier.GetSupplierDetail(ID)
        ' A DBNull column becomes an empty string through ToString.
        txtAddress1.Text = dt.Rows(0).Item("Address1").ToString
        txtAddress2.Text = dt.Rows(0).Item("Address2").ToString
        txtAddress3.Text = dt.Rows(0).Item("Address3").ToString
        txtContactPerson.Text = dt.Rows(0).Item("ContactPerson").ToString
        txtEmail.Text = dt.Rows(0).Item("Email").ToString
        txtMobileNo.Text = dt.Rows(0).Item("MobileNo").ToString
        txtTelephone.Text = dt.Rows(0).Item("Telephone").ToString
        txtFaxNo.Text = dt.Rows(0).Item("Fax").ToString
        txtContactPerson2.Text = dt.Rows(0).Item("ContactPerson2").ToString
        txtEmail2.Text = dt.Rows(0).Item("Email2").ToString
        txtMobileNo2.Text = dt.Rows(0).Item("MobileNo2").ToString
        txtTelephone2.Text = dt.Rows(0).Item("Telephone2").ToString
        txtFaxNo2.Text = dt.Rows(0).Item("Fax2").ToString
        txtName.Text = dt.Rows(0).Item("Name").ToString
        txtRemarks.Text = dt.Rows(0).Item("Remarks").ToString
        txtGSTNo.Text = dt.Rows(0).Item("GSTNo").ToString

        ' Kept in its own Try so a null or unreadable Picture column leaves the picture box as it
        ' was while the text fields stay filled.
        Try
            'put it into the object
            Dim ImageByte As Byte() = dt.Rows(0).Item("Picture")
            ' The stream is left open because Image.FromStream needs it for as long as the image
            ' lives.
            Dim ms As New IO.MemoryStream(ImageByte)
            PictureEdit1.Image = Image.FromStream(ms)
        Catch ex As Exception

        End Try
    End Sub
#End Region
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When validation fails, the save stops before any image or data work is done.
        If Not DxValidationProvider1.Validate() Then Exit Sub

        Dim ImageByte As Byte()
        Try
            Dim ms As New System.IO.MemoryStream
            If Not PictureEdit1.Image Is Nothing Then
                Dim fmt As System.Drawing.Imaging.ImageFormat = PictureEdit1.Image.RawFormat
                ' MemoryBmp has no encoder, so an image drawn or pasted in memory would fail to
                ' save; it is written as PNG instead.
                If fmt.Equals(System.Drawing.Imaging.ImageFormat.MemoryBmp) Then fmt = System.Drawing.Imaging.ImageFormat.Png
                PictureEdit1.Image.Save(ms, fmt)
                ImageByte = ms.ToArray()
            Else
                ' With no picture set, PictureEdit2's image is stored instead. Any failure here,
                ' including an empty PictureEdit2, shows the message and cancels the save.
                PictureEdit2.Image.Save(ms, PictureEdit2.Image.RawFormat)
                ImageByte = ms.ToArray()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
            Exit Sub

        End Try
        ' Links the record to the brand held in the shared moPublicValue.
        Dim CurrBrandID As Integer = moPublicValue.CurrBrandID
        Dim Name As String = txtName.Text
        Dim ContactPerson As String = txtContactPerson.Text
        Dim Address1 As String = txtAddress1.Text
        Dim Address2 As String = txtAddress2.Text
        Dim Address3 As String = txtAddress3.Text
        Dim Telephone As String = txtTelephone.Text
        Dim MobileNo As String = txtMobileNo.Text
        Dim Email As String = txtEmail.Text
        Dim FaxNo As String = txtFaxNo.Text
        Dim ContactPerson2 As String = txtContactPerson2.Text
        Dim Telephone2 As String = txtTelephone2.Text
        Dim MobileNo2 As String = txtMobileNo2.Text
        Dim Email2 As String = txtEmail2.Text
        Dim FaxNo2 As String = txtFaxNo2.Text
        Dim Remarks As String = txtRemarks.Text
        Dim Picture As Byte() = ImageByte
        Dim GSTNo As String = txtGSTNo.Text

        If Action = "ADD" Then
            ' Remarks comes before FaxNo in this call and in the update, so keep both calls in the
            ' same order.
            Dim Inserted As Boolean = daSupplier.INSERT2Supplier(CurrBrandID, Name, ContactPerson, Address1, Address2, Address3, Telephone, MobileNo, Email, Remarks, FaxNo, Picture, ContactPerson2, Telephone2, MobileNo2, Email2, FaxNo2, GSTNo)
            ' On False the form stays open and this code shows no message.
            If Inserted Then
                MsgBox("Save Successfully", vbInformation)
                Me.Close()
            End If
        ElseIf Action = "EDIT" Then
            Dim Updated As Boolean = daSupplier.UPDATE2Supplier(ID, CurrBrandID, Name, ContactPerson, Address1, Address2, Address3, Telephone, MobileNo, Email, Remarks, FaxNo, Picture, ContactPerson2, Telephone2, MobileNo2, Email2, FaxNo2, GSTNo)
            If Updated Then
                MsgBox("Save Successfully", vbInformation)
                Me.Close()
            End If
        End If

    End Sub
End Class
