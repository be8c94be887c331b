<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemDetail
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
        Me.components = New System.ComponentModel.Container
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule3 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule4 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule5 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule6 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule7 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule8 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule9 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemDetail))
        Dim ConditionValidationRule10 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboCategory = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtItemCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit
        Me.txtItemName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtUnitCost = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtUnitPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtPoint = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtLastSellingPrice = New DevExpress.XtraEditors.TextEdit
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtBalanceQty = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtWarrantyMonth = New DevExpress.XtraEditors.SpinEdit
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.txtReOrderLevel = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.cboItemBrand = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkNoCalculateMe = New DevExpress.XtraEditors.CheckEdit
        Me.chkNoNeedStockControl = New DevExpress.XtraEditors.CheckEdit
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.cboPurchaseTax = New DevExpress.XtraEditors.LookUpEdit
        Me.cboSuppllyTax = New DevExpress.XtraEditors.LookUpEdit
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastSellingPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarrantyMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReOrderLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboItemBrand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoCalculateMe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoNeedStockControl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPurchaseTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSuppllyTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(13, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Category"
        '
        'cboCategory
        '
        Me.cboCategory.EnterMoveNextControl = True
        Me.cboCategory.Location = New System.Drawing.Point(87, 12)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCategory.Properties.NullText = ""
        Me.cboCategory.Size = New System.Drawing.Size(259, 20)
        Me.cboCategory.TabIndex = 1
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboCategory, ConditionValidationRule1)
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(13, 67)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Item Code"
        '
        'txtItemCode
        '
        Me.txtItemCode.EnterMoveNextControl = True
        Me.txtItemCode.Location = New System.Drawing.Point(87, 64)
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(129, 20)
        Me.txtItemCode.TabIndex = 3
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule2.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtItemCode, ConditionValidationRule2)
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(13, 93)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Barcode"
        '
        'txtBarcode
        '
        Me.txtBarcode.EnterMoveNextControl = True
        Me.txtBarcode.Location = New System.Drawing.Point(87, 90)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(129, 20)
        Me.txtBarcode.TabIndex = 4
        '
        'txtItemName
        '
        Me.txtItemName.EnterMoveNextControl = True
        Me.txtItemName.Location = New System.Drawing.Point(87, 116)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(259, 20)
        Me.txtItemName.TabIndex = 5
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtItemName, ConditionValidationRule3)
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 119)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Item Name"
        '
        'txtUnitCost
        '
        Me.txtUnitCost.EditValue = "0"
        Me.txtUnitCost.EnterMoveNextControl = True
        Me.txtUnitCost.Location = New System.Drawing.Point(87, 142)
        Me.txtUnitCost.Name = "txtUnitCost"
        Me.txtUnitCost.Size = New System.Drawing.Size(78, 20)
        Me.txtUnitCost.TabIndex = 6
        ConditionValidationRule4.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule4.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtUnitCost, ConditionValidationRule4)
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(13, 145)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Unit Cost"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(217, 145)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Unit Price"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.EditValue = "0"
        Me.txtUnitPrice.EnterMoveNextControl = True
        Me.txtUnitPrice.Location = New System.Drawing.Point(268, 142)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(78, 20)
        Me.txtUnitPrice.TabIndex = 7
        ConditionValidationRule5.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule5.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtUnitPrice, ConditionValidationRule5)
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(13, 171)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Point"
        '
        'txtPoint
        '
        Me.txtPoint.EditValue = "0"
        Me.txtPoint.Location = New System.Drawing.Point(87, 168)
        Me.txtPoint.Name = "txtPoint"
        Me.txtPoint.Properties.ReadOnly = True
        Me.txtPoint.Size = New System.Drawing.Size(78, 20)
        Me.txtPoint.TabIndex = 7
        Me.txtPoint.TabStop = False
        ConditionValidationRule6.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule6.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtPoint, ConditionValidationRule6)
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(183, 171)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = "Last Selling Price"
        '
        'txtLastSellingPrice
        '
        Me.txtLastSellingPrice.EditValue = "0"
        Me.txtLastSellingPrice.EnterMoveNextControl = True
        Me.txtLastSellingPrice.Location = New System.Drawing.Point(268, 168)
        Me.txtLastSellingPrice.Name = "txtLastSellingPrice"
        Me.txtLastSellingPrice.Size = New System.Drawing.Size(78, 20)
        Me.txtLastSellingPrice.TabIndex = 8
        ConditionValidationRule7.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule7.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtLastSellingPrice, ConditionValidationRule7)
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit1.Location = New System.Drawing.Point(413, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(151, 124)
        Me.PictureEdit1.TabIndex = 16
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(13, 282)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl9.TabIndex = 17
        Me.LabelControl9.Text = "Remarks"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(13, 223)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Balance Qty"
        '
        'txtBalanceQty
        '
        Me.txtBalanceQty.EditValue = "0"
        Me.txtBalanceQty.Location = New System.Drawing.Point(87, 220)
        Me.txtBalanceQty.Name = "txtBalanceQty"
        Me.txtBalanceQty.Properties.ReadOnly = True
        Me.txtBalanceQty.Size = New System.Drawing.Size(78, 20)
        Me.txtBalanceQty.TabIndex = 23
        ConditionValidationRule8.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule8.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtBalanceQty, ConditionValidationRule8)
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(183, 197)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl11.TabIndex = 21
        Me.LabelControl11.Text = "Warranty Month"
        '
        'txtWarrantyMonth
        '
        Me.txtWarrantyMonth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtWarrantyMonth.Location = New System.Drawing.Point(268, 194)
        Me.txtWarrantyMonth.Name = "txtWarrantyMonth"
        Me.txtWarrantyMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtWarrantyMonth.Size = New System.Drawing.Size(78, 20)
        Me.txtWarrantyMonth.TabIndex = 11
        ConditionValidationRule9.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule9.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtWarrantyMonth, ConditionValidationRule9)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(408, 392)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(489, 392)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 34
        Me.btnSave.Text = "Save"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit2.EditValue = resources.GetObject("PictureEdit2.EditValue")
        Me.PictureEdit2.Location = New System.Drawing.Point(413, 12)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit2.Size = New System.Drawing.Size(151, 124)
        Me.PictureEdit2.TabIndex = 36
        '
        'txtReOrderLevel
        '
        Me.txtReOrderLevel.EditValue = "0"
        Me.txtReOrderLevel.EnterMoveNextControl = True
        Me.txtReOrderLevel.Location = New System.Drawing.Point(87, 194)
        Me.txtReOrderLevel.Name = "txtReOrderLevel"
        Me.txtReOrderLevel.Size = New System.Drawing.Size(78, 20)
        Me.txtReOrderLevel.TabIndex = 10
        ConditionValidationRule10.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule10.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtReOrderLevel, ConditionValidationRule10)
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(12, 197)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl12.TabIndex = 37
        Me.LabelControl12.Text = "Reorder Level"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(13, 41)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl13.TabIndex = 38
        Me.LabelControl13.Text = "Item Brand"
        '
        'cboItemBrand
        '
        Me.cboItemBrand.EnterMoveNextControl = True
        Me.cboItemBrand.Location = New System.Drawing.Point(87, 38)
        Me.cboItemBrand.Name = "cboItemBrand"
        Me.cboItemBrand.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboItemBrand.Size = New System.Drawing.Size(259, 20)
        Me.cboItemBrand.TabIndex = 2
        '
        'chkNoCalculateMe
        '
        Me.chkNoCalculateMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNoCalculateMe.Location = New System.Drawing.Point(140, 329)
        Me.chkNoCalculateMe.Name = "chkNoCalculateMe"
        Me.chkNoCalculateMe.Properties.Caption = "Do Not Calculate This Item In Summary Report/Profit Lose"
        Me.chkNoCalculateMe.Size = New System.Drawing.Size(306, 19)
        Me.chkNoCalculateMe.TabIndex = 39
        '
        'chkNoNeedStockControl
        '
        Me.chkNoNeedStockControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNoNeedStockControl.EditValue = True
        Me.chkNoNeedStockControl.Location = New System.Drawing.Point(11, 390)
        Me.chkNoNeedStockControl.Name = "chkNoNeedStockControl"
        Me.chkNoNeedStockControl.Properties.Caption = "No Need Stock Control (Even The Stock Balance is 0, Still Can Sell It.)"
        Me.chkNoNeedStockControl.Size = New System.Drawing.Size(357, 19)
        Me.chkNoNeedStockControl.TabIndex = 40
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(87, 279)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(477, 105)
        Me.txtRemarks.TabIndex = 41
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(12, 249)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl14.TabIndex = 42
        Me.LabelControl14.Text = "Purchase Tax"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(207, 249)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl15.TabIndex = 44
        Me.LabelControl15.Text = "Suppliy Tax"
        '
        'cboPurchaseTax
        '
        Me.cboPurchaseTax.Location = New System.Drawing.Point(87, 246)
        Me.cboPurchaseTax.Name = "cboPurchaseTax"
        Me.cboPurchaseTax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPurchaseTax.Properties.NullText = ""
        Me.cboPurchaseTax.Size = New System.Drawing.Size(78, 20)
        Me.cboPurchaseTax.TabIndex = 12
        '
        'cboSuppllyTax
        '
        Me.cboSuppllyTax.Location = New System.Drawing.Point(268, 246)
        Me.cboSuppllyTax.Name = "cboSuppllyTax"
        Me.cboSuppllyTax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSuppllyTax.Properties.NullText = ""
        Me.cboSuppllyTax.Size = New System.Drawing.Size(78, 20)
        Me.cboSuppllyTax.TabIndex = 13
        '
        'ItemDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 427)
        Me.Controls.Add(Me.cboSuppllyTax)
        Me.Controls.Add(Me.cboPurchaseTax)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.chkNoNeedStockControl)
        Me.Controls.Add(Me.chkNoCalculateMe)
        Me.Controls.Add(Me.cboItemBrand)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.txtReOrderLevel)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtWarrantyMonth)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtBalanceQty)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtLastSellingPrice)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtPoint)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtUnitPrice)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtUnitCost)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtItemName)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtItemCode)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.PictureEdit2)
        Me.MaximumSize = New System.Drawing.Size(592, 466)
        Me.MinimumSize = New System.Drawing.Size(592, 466)
        Me.Name = "ItemDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Detail"
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastSellingPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWarrantyMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReOrderLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboItemBrand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoCalculateMe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoNeedStockControl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPurchaseTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSuppllyTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCategory As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtItemCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBarcode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtItemName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUnitCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUnitPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPoint As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLastSellingPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBalanceQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWarrantyMonth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReOrderLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboItemBrand As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkNoCalculateMe As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkNoNeedStockControl As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboPurchaseTax As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cboSuppllyTax As DevExpress.XtraEditors.LookUpEdit
End Class
