<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddNewItemByScanner
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtDiscountAmount = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtDiscountRate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtQuantity = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtSubTotal = New DevExpress.XtraEditors.TextEdit
        Me.lblItemName = New DevExpress.XtraEditors.LabelControl
        Me.lblItemCode = New DevExpress.XtraEditors.LabelControl
        Me.lblUnitPrice = New DevExpress.XtraEditors.LabelControl
        Me.lblLastSellingPrice = New DevExpress.XtraEditors.LabelControl
        Me.lblStockBalance = New DevExpress.XtraEditors.LabelControl
        Me.lblRemarks = New DevExpress.XtraEditors.LabelControl
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscountAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscountRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(289, 67)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(140, 130)
        Me.PictureEdit1.TabIndex = 0
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(8, 27)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Properties.Appearance.Options.UseFont = True
        Me.txtBarcode.Size = New System.Drawing.Size(421, 25)
        Me.txtBarcode.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Barcode"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Item Name :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 114)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Unit Price :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 137)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Last Selling Price :"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(8, 160)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Stock Balance :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 184)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Remarks :"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "Category :"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(8, 221)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl8.TabIndex = 10
        Me.LabelControl8.Text = "Discount ($)"
        '
        'txtDiscountAmount
        '
        Me.txtDiscountAmount.EditValue = "0"
        Me.txtDiscountAmount.Location = New System.Drawing.Point(77, 218)
        Me.txtDiscountAmount.Name = "txtDiscountAmount"
        Me.txtDiscountAmount.Size = New System.Drawing.Size(83, 20)
        Me.txtDiscountAmount.TabIndex = 11
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(8, 247)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl9.TabIndex = 12
        Me.LabelControl9.Text = "Discount (%)"
        '
        'txtDiscountRate
        '
        Me.txtDiscountRate.EditValue = "0"
        Me.txtDiscountRate.Location = New System.Drawing.Point(77, 244)
        Me.txtDiscountRate.Name = "txtDiscountRate"
        Me.txtDiscountRate.Size = New System.Drawing.Size(83, 20)
        Me.txtDiscountRate.TabIndex = 13
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 273)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl10.TabIndex = 14
        Me.LabelControl10.Text = "Quantity"
        '
        'txtQuantity
        '
        Me.txtQuantity.EditValue = "1"
        Me.txtQuantity.Location = New System.Drawing.Point(77, 270)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(83, 20)
        Me.txtQuantity.TabIndex = 15
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 299)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl11.TabIndex = 16
        Me.LabelControl11.Text = "Sub Total"
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Location = New System.Drawing.Point(77, 296)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Size = New System.Drawing.Size(83, 20)
        Me.txtSubTotal.TabIndex = 17
        '
        'lblItemName
        '
        Me.lblItemName.Location = New System.Drawing.Point(73, 67)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(59, 13)
        Me.lblItemName.TabIndex = 18
        Me.lblItemName.Text = "lblItemName"
        '
        'lblItemCode
        '
        Me.lblItemCode.Location = New System.Drawing.Point(66, 91)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.Size = New System.Drawing.Size(57, 13)
        Me.lblItemCode.TabIndex = 19
        Me.lblItemCode.Text = "lblItemCode"
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Location = New System.Drawing.Point(66, 114)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(52, 13)
        Me.lblUnitPrice.TabIndex = 20
        Me.lblUnitPrice.Text = "lblUnitPrice"
        '
        'lblLastSellingPrice
        '
        Me.lblLastSellingPrice.Location = New System.Drawing.Point(100, 137)
        Me.lblLastSellingPrice.Name = "lblLastSellingPrice"
        Me.lblLastSellingPrice.Size = New System.Drawing.Size(83, 13)
        Me.lblLastSellingPrice.TabIndex = 21
        Me.lblLastSellingPrice.Text = "lblLastSellingPrice"
        '
        'lblStockBalance
        '
        Me.lblStockBalance.Location = New System.Drawing.Point(87, 160)
        Me.lblStockBalance.Name = "lblStockBalance"
        Me.lblStockBalance.Size = New System.Drawing.Size(73, 13)
        Me.lblStockBalance.TabIndex = 22
        Me.lblStockBalance.Text = "lblStockBalance"
        '
        'lblRemarks
        '
        Me.lblRemarks.Location = New System.Drawing.Point(62, 184)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(51, 13)
        Me.lblRemarks.TabIndex = 23
        Me.lblRemarks.Text = "lblRemarks"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(289, 8)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(41, 13)
        Me.lblStatus.TabIndex = 24
        Me.lblStatus.Text = "lblStatus"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(354, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 25
        Me.btnOK.Text = "OK"
        '
        'AddNewItemByScanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 395)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.lblStockBalance)
        Me.Controls.Add(Me.lblLastSellingPrice)
        Me.Controls.Add(Me.lblUnitPrice)
        Me.Controls.Add(Me.lblItemCode)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtDiscountRate)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtDiscountAmount)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Name = "AddNewItemByScanner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add New Item (BARCODE)"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscountAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscountRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents txtBarcode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiscountAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiscountRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQuantity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblItemName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblItemCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUnitPrice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLastSellingPrice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStockBalance As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRemarks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
End Class
