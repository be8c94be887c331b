' A form for creating a new stock item or editing an existing one, chosen by the Action string the
' caller sets before the form loads. On load it fills the category, brand and two tax pickers from
' the database, then either applies the default tax settings (ADD) or copies the row for ID into
' the controls (EDIT). Saving runs the validation provider, then numeric checks, then duplicate
' code and barcode lookups against active items. It then turns the picture into bytes and passes
' every field to clsItem's insert or update method. ID and Action must be set before the form is
' shown, because Load reads them once.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
Public Class ItemDetail

    '==================================================================
    '-------------------- Declare Varaible And Class ------------------
    '==================================================================

#Region "Varaible Declaration"

    ''' <summary>
    ''' Row key of the item being edited; it is read only on the EDIT path, by LoadDetail and
    ''' UPDATE2Items.
    ''' </summary>
    Public ID As Integer
    ''' <summary>
    ''' Compared case-sensitively with "ADD" and "EDIT". Any other value leaves the form unfilled on
    ''' load and makes Save perform no write.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Data access object that reads, inserts and updates item rows for this form.
    ''' </summary>
    Private daItem As New clsItem

    'Temp Item Code incase if user change item code
    Dim TempItemCode As String

    ''' <summary>
    ''' Barcode as it was loaded in EDIT mode, so Save can skip the duplicate check when the barcode
    ''' is unchanged.
    ''' </summary>
    Dim TempBarcode As String

#End Region

    '==================================================================
    '--------------------  Form Event ---------------------------------
    '==================================================================

#Region "Form Event"

    ''' <summary>
    ''' The pickers are filled before any EditValue is assigned below, so the default or stored IDs
    ''' can match rows in their lists.
    ''' </summary>
    Private Sub ItemDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-------- Custom Add ---------------------------------------

        moPublicFunction.LoadIcon(Me)

        '----------------- End Custom ------------------------------

        moPublicFunction.LoadDataToLookUpEdit _
        ("SELECT * FROM Category_Item WHERE CategoryName <> 'ALL' AND Status = 1 ORDER BY CategoryName", _
        "ID", _
        "CategoryName", _
        "Category", _
        cboCategory)

        ' Brands are loaded as plain names, and the item keeps its brand as text rather than as a
        ' key.
        moPublicFunction.LoadDatoToComboBox _
        ("SELECT * FROM ItemBrand ORDER BY BrandName", _
         "BrandName", _
         cboItemBrand)

        ' Both tax pickers read the same table, split by its Category column; the selected ID is
        ' what gets stored on the item.
        moPublicFunction.LoadDataToLookUpEdit _
         ("SELECT * FROM GSTSetting WHERE Category = 'Purchase' ", _
         "ID", _
         "GSTCode", _
         "GST", _
         Me.cboPurchaseTax)
        moPublicFunction.LoadDataToLookUpEdit _
            ("SELECT * FROM GSTSetting WHERE Category = 'Supply' ", _
            "ID", _
            "GSTCode", _
            "GST", _
            cboSuppllyTax)

        ' A new item starts with the purchase and supply tax defaults from the option settings;
        ' other fields stay blank.
        If Action = "ADD" Then

            cboPurchaseTax.EditValue = moOptionSetting.OS_DefultPurchaseTax
            cboSuppllyTax.EditValue = moOptionSetting.OS_DefaultSupplyTax

        ElseIf Action = "EDIT" Then
            LoadDetail()
        End If

    End Sub

#End Region

    '==================================================================
    '-------------------- Form Function And Sub -----------------------
    '==================================================================

#Region "Form Function and Sub"

    ''' <summary>
    ''' Reads only the first row returned for ID, so at least one row must exist or the Rows(0)
    ''' access throws. Each column is copied into its matching control.
    ''' </summary>
    Private Sub LoadDetail()
        Dim dt As New DataTable
        dt = daItem.GetItemDetail(Me.ID)
        cboCategory.EditValue = dt.Rows(0).Item("Category")
        txtItemCode.Text = dt.Rows(0).Item("ItemCode").ToString
        txtBarcode.Text = dt.Rows(0).Item("Barcode").ToString
        ' Keeps the loaded code and barcode so Save can tell whether the user changed them.
        TempBarcode = dt.Rows(0).Item("Barcode").ToString
        TempItemCode = dt.Rows(0).Item("ItemCode").ToString
        txtItemName.Text = dt.Rows(0).Item("ItemName").ToString
        txtLastSellingPrice.Text = dt.Rows(0).Item("LastSellingPrice").ToString
        txtPoint.Text = dt.Rows(0).Item("UnitPoint").ToString
        txtRemarks.Text = dt.Rows(0).Item("Remarks").ToString
        txtUnitCost.Text = dt.Rows(0).Item("UnitCost").ToString
        txtUnitPrice.Text = dt.Rows(0).Item("UnitPrice").ToString
        txtWarrantyMonth.Text = dt.Rows(0).Item("WarrantyMonth").ToString
        txtBalanceQty.Text = dt.Rows(0).Item("BalanceQty").ToString
        txtReOrderLevel.Text = dt.Rows(0).Item("ReOrderLevel").ToString
        cboItemBrand.Text = dt.Rows(0).Item("ItemBrand").ToString
        ' NULL flag and tax columns become 0, so the check boxes and tax pickers always receive a
        ' value instead of DBNull.
        chkNoCalculateMe.EditValue = IIf(IsDBNull(dt.Rows(0).Item("NoCalculateMe")) = True, 0, dt.Rows(0).Item("NoCalculateMe"))
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dt.Rows(0).Item("NoStockControl")) = True, 0, dt.Rows(0).Item("NoStockControl"))
        Me.cboPurchaseTax.EditValue = IIf(IsDBNull(dt.Rows(0).Item("PurchseGST")) = True, 0, dt.Rows(0).Item("PurchseGST"))
        Me.cboSuppllyTax.EditValue = IIf(IsDBNull(dt.Rows(0).Item("SupplyGST")) = True, 0, dt.Rows(0).Item("SupplyGST"))
        ' A NULL picture or bytes that are not an image make the cast or FromStream throw; the
        ' empty Catch swallows this and the picture box keeps its current image. The stream is
        ' left open, which Image.FromStream requires while the image is in use.
        Try
            Dim m_arrImage() As Byte = CType(dt.Rows(0).Item("Picture"), Byte())
            Dim m_ImageStream As New System.IO.MemoryStream(m_arrImage)
            Me.PictureEdit1.Image = Image.FromStream(m_ImageStream)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks only cost, price, last selling price and re-order level, in that order. The first
    ''' failure shows a message, focuses that box and returns False, so the user fixes one field at
    ''' a time.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If txtUnitCost.Text = "" Or IsNumeric(txtUnitCost.Text) = False Then
            MsgBox("Please Fill In Unit Cost In Numeric Format", vbExclamation)
            txtUnitCost.Focus()
            Return False
        End If

        If txtUnitPrice.Text = "" Or IsNumeric(txtUnitPrice.Text) = False Then
            MsgBox("Please Fill In Unit Price In Numeric Format", vbExclamation)
            txtUnitPrice.Focus()
            Return False
        End If

        If txtLastSellingPrice.Text = "" Or IsNumeric(txtLastSellingPrice.Text) = False Then
            MsgBox("Please Fill In Last Selling Price In Numeric Format", vbExclamation)
            txtLastSellingPrice.Focus()
            Return False
        End If

        If txtReOrderLevel.Text = "" Or IsNumeric(txtReOrderLevel.Text) = False Then
            MsgBox("Please Fill In Re Order Level In Numeric Format", vbExclamation)
            txtReOrderLevel.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Counts only active rows (Status = 1), so a code held by an inactive item does not block
    ''' reuse. The query runs on the shared gCnnPCE connection, which must already be open.
    ''' </summary>
    Private Function CheckExistItemCode(ByVal ItemCode As String) As Boolean
        Dim sSQL As String
        sSQL = "SELECT COUNT(ID) FROM Items WHERE ItemCode = @ItemCode AND Status = 1"
        Dim cmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        If cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same rule as the item code check: only active items count as holding a barcode.
    ''' </summary>
    Private Function CheckExistBarcode(ByVal Barcode As String) As Boolean
        Dim sSQL As String
        sSQL = "SELECT COUNT(ID) FROM Items WHERE Barcode = @Barcode AND Status = 1"
        Dim cmd As New SqlClient.SqlCommand(sSQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@Barcode", Barcode)
        If cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    '==================================================================
    '-------------------- Button And Menu -----------------------------
    '==================================================================

#Region "Button and Menu"

    ''' <summary>
    ''' Order matters here: control validation, then numeric checks, then the duplicate lookups.
    ''' Each can stop the save before any value is converted or written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If Me.DxValidationProvider1.Validate = False Then
            Exit Sub
        End If

        If Not DataValidate() Then
            Exit Sub
        End If

        If Action = "ADD" Then
            If CheckExistItemCode(txtItemCode.Text) Then
                MsgBox("Code Already Exist, Please Use Another", vbExclamation)
                Exit Sub
            Else

                ' A blank barcode is never looked up, so any number of items may have no barcode.
                If txtBarcode.Text <> "" Then
                    If CheckExistBarcode(txtBarcode.Text) Then
                        MsgBox("BarCode Already Exist, Please Use Another", vbExclamation)
                        Exit Sub
                    End If
                End If

            End If
        ElseIf Action = "EDIT" Then
            ' The item's own code would always count as a duplicate, so the lookup runs only when
            ' the code changed. For example, a code loaded as A100 and left alone skips the check;
            ' changed to A200 while an active A200 exists, it is rejected.
            If Me.txtItemCode.Text <> TempItemCode Then
                If CheckExistItemCode(txtItemCode.Text) Then
                    MsgBox("Code Already Exist, Please Use Another", vbExclamation)
                    Exit Sub
                End If
            End If

            ' Same idea for the barcode: it is checked only when it changed and is not blank.
            If txtBarcode.Text <> TempBarcode AndAlso txtBarcode.Text <> "" Then
                If CheckExistBarcode(txtBarcode.Text) Then
                    MsgBox("Code Already Exist, Please Use Another", vbExclamation)
                    Exit Sub
                End If
            End If
        End If


        Dim CategoryID As Integer
        Dim ItemCode As String
        Dim Barcode As String
        Dim ItemName As String
        Dim UnitCost As Decimal
        Dim UnitPrice As Decimal
        Dim Point As Integer
        Dim LastSellingPrice As Decimal
        Dim Remarks As String
        Dim BalanceQty As Integer
        Dim WarrantyMonth As Integer
        Dim Status As Integer = 1
        Dim RevisionDate As DateTime = Now
        Dim RevisionUser As String = moPublicValue.CurrUserName
        Dim ReOrderLevel As Integer
        Dim ItemBrand As String
        Dim NoCalculateMe As Boolean
        Dim NoStockControl As Boolean
        Dim GSTSupply As Integer
        Dim GSTPurchase As Integer

        ' Text is converted implicitly by Visual Basic conversion rules. For example, "12.50"
        ' becomes 12.5 for a Decimal, and "2.5" becomes 2 for an Integer because of banker's
        ' rounding.
        CategoryID = cboCategory.EditValue
        ItemCode = txtItemCode.Text
        Barcode = txtBarcode.Text
        ItemName = txtItemName.Text
        UnitCost = txtUnitCost.Text
        UnitPrice = txtUnitPrice.Text
        Point = txtPoint.Text
        LastSellingPrice = txtLastSellingPrice.Text
        Remarks = txtRemarks.Text
        BalanceQty = txtBalanceQty.Text
        WarrantyMonth = txtWarrantyMonth.Text
        ReOrderLevel = txtReOrderLevel.Text
        ItemBrand = Me.cboItemBrand.Text
        ' The check boxes' values become Booleans, so a value of 0 set by LoadDetail saves as
        ' False.
        NoCalculateMe = chkNoCalculateMe.EditValue
        NoStockControl = chkNoNeedStockControl.EditValue
        GSTSupply = cboSuppllyTax.EditValue
        GSTPurchase = cboPurchaseTax.EditValue

        ' Images made in memory report the MemoryBmp format, which has no encoder, so they are
        ' saved as PNG. Loaded images keep their own format.
        Dim ImageStream As New System.IO.MemoryStream
        Dim arrImage() As Byte

        If PictureEdit1.Image IsNot Nothing Then
            Dim fmt As System.Drawing.Imaging.ImageFormat = PictureEdit1.Image.RawFormat
            If fmt.Equals(System.Drawing.Imaging.ImageFormat.MemoryBmp) Then fmt = System.Drawing.Imaging.ImageFormat.Png
            PictureEdit1.Image.Save(ImageStream, fmt)
            arrImage = ImageStream.ToArray()
        Else
            ' With no picture chosen, the image in PictureEdit2 is stored in its place, in that
            ' image's own format.
            PictureEdit2.Image.Save(ImageStream, PictureEdit2.Image.RawFormat)
            arrImage = ImageStream.ToArray()
        End If


        ' Insert stamps Status 1 plus the current time and user. The form closes only when the
        ' insert reports success; otherwise it stays open with the entered values.
        If Action = "ADD" Then
            If daItem.INSERT2Items( _
                                   CategoryID, _
                                   ItemCode, _
                                   Barcode, _
                                   ItemName, _
                                   UnitCost, _
                                   UnitPrice, _
                                   Point, _
                                   LastSellingPrice, _
                                   Remarks, _
                                   arrImage, _
                                   BalanceQty, _
                                   WarrantyMonth, _
                                   Status, _
                                   RevisionDate, _
                                   RevisionUser, _
                                   ReOrderLevel, _
                                   ItemBrand, _
                                   NoCalculateMe, _
                                   NoStockControl, _
                                   GSTPurchase, _
                                   GSTSupply) Then

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Me.Close()

            End If
            Exit Sub
        ElseIf Action = "EDIT" Then

            ' The update receives no Status, RevisionDate or RevisionUser; those values set above
            ' are used only by the insert.
            If daItem.UPDATE2Items( _
                                    ID, _
                                   CategoryID, _
                                   ItemCode, _
                                   Barcode, _
                                   ItemName, _
                                   UnitCost, _
                                   UnitPrice, _
                                   Point, _
                                   LastSellingPrice, _
                                   Remarks, _
                                   arrImage, _
                                   BalanceQty, _
                                   WarrantyMonth, _
                                   ReOrderLevel, _
                                   ItemBrand, _
                                   NoCalculateMe, _
                                   NoStockControl, _
                                   GSTPurchase, _
                                   GSTSupply) Then

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Me.Close()

            End If

        End If

    End Sub

#End Region

End Class
