Partial Class RMAPurchaseReturn
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule3 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RMAPurchaseReturn))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn_TotalAmount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoExEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.cboCustomer = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboDate = New DevExpress.XtraEditors.DateEdit
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.cboSoldDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.chkNoNeedStockControl = New DevExpress.XtraEditors.CheckEdit
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.txtCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtLastSellingPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtBalance = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtUnitCost = New DevExpress.XtraEditors.TextEdit
        Me.txtSubTotal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtDiscount = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.cboUOM = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtUnitPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cboItem = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.cboCategory = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddToList = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.btnGotoBarcode = New DevExpress.XtraEditors.SimpleButton
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.btnGoToSerialNo = New DevExpress.XtraEditors.SimpleButton
        Me.txtSerialNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtDeposit = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.cboCourierCompany = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.txtCourierNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.chkOfficeUse = New DevExpress.XtraEditors.CheckEdit
        Me.txtOrderNo = New DevExpress.XtraEditors.TextEdit
        Me.lblOrderNo = New DevExpress.XtraEditors.LabelControl
        Me.chkUseCredit = New DevExpress.XtraEditors.CheckEdit
        Me.lblCredit = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtPaymentInfo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.txtChequeNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.cboPaymentMethod = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtReceivedAmount = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.cboSalesPerson = New DevExpress.XtraEditors.LookUpEdit
        Me.txtQty = New DevExpress.XtraEditors.TextEdit
        Me.lblCategory = New DevExpress.XtraEditors.LabelControl
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton
        Me.btnNewItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtMasterCode = New DevExpress.XtraEditors.TextEdit
        Me.btnSwapMember = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemberUseCredit = New DevExpress.XtraEditors.TextEdit
        Me.lblNetTotal2 = New DevExpress.XtraEditors.TextEdit
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuSaveLayout = New System.Windows.Forms.MenuItem
        Me.mnuLoadDefault = New System.Windows.Forms.MenuItem
        Me.btnF3 = New DevExpress.XtraEditors.SimpleButton
        Me.btnF4 = New DevExpress.XtraEditors.SimpleButton
        Me.btnSearchItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnBarcodeWithSerialNo = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.txtBillNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.txtRepairRemark = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.txtContactNo = New DevExpress.XtraEditors.TextEdit
        Me.txtContactName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoExEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.cboSoldDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSoldDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoNeedStockControl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastSellingPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtSerialNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.cboCourierCompany.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourierNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOfficeUse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseCredit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChequeNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPaymentMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceivedAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMasterCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemberUseCredit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetTotal2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.txtBillNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRepairRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Bottom, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 143)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1, Me.RepositoryItemMemoExEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(1050, 247)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn10, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn_TotalAmount, Me.GridColumn9, Me.GridColumn11, Me.GridColumn8, Me.GridColumn12})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "No"
        Me.GridColumn1.FieldName = "SeqNo"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Item Code"
        Me.GridColumn2.FieldName = "ItemCode"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Item Name"
        Me.GridColumn3.FieldName = "ItemName"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Serial No"
        Me.GridColumn10.FieldName = "ItemSerialNo"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Width = 120
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Quantity"
        Me.GridColumn4.FieldName = "Quantity"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "UOM"
        Me.GridColumn5.FieldName = "UOM"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Unit Price"
        Me.GridColumn6.FieldName = "UnitPrice"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Discount"
        Me.GridColumn7.FieldName = "Discount"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        '
        'GridColumn_TotalAmount
        '
        Me.GridColumn_TotalAmount.Caption = "Sub Total"
        Me.GridColumn_TotalAmount.FieldName = "SubTotal"
        Me.GridColumn_TotalAmount.Name = "GridColumn_TotalAmount"
        Me.GridColumn_TotalAmount.OptionsColumn.AllowEdit = False
        Me.GridColumn_TotalAmount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn_TotalAmount.Visible = True
        Me.GridColumn_TotalAmount.VisibleIndex = 6
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Item Desc"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemMemoExEdit1
        Me.GridColumn9.FieldName = "ItemDesc"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 121
        '
        'RepositoryItemMemoExEdit1
        '
        Me.RepositoryItemMemoExEdit1.AutoHeight = False
        Me.RepositoryItemMemoExEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMemoExEdit1.Name = "RepositoryItemMemoExEdit1"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "ID"
        Me.GridColumn11.FieldName = "ID"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Category"
        Me.GridColumn8.FieldName = "ItemCategory"
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "ItemCategoryID"
        Me.GridColumn12.FieldName = "ItemCategoryID"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'cboCustomer
        '
        Me.cboCustomer.Location = New System.Drawing.Point(64, 67)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCustomer.Properties.NullText = ""
        Me.cboCustomer.Size = New System.Drawing.Size(292, 20)
        Me.cboCustomer.TabIndex = 2
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboCustomer, ConditionValidationRule1)
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 70)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Supplier"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(1099, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Date"
        '
        'cboDate
        '
        Me.cboDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDate.EditValue = Nothing
        Me.cboDate.Location = New System.Drawing.Point(1128, 10)
        Me.cboDate.Name = "cboDate"
        Me.cboDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.cboDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.cboDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.cboDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.cboDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.cboDate.Size = New System.Drawing.Size(100, 20)
        Me.cboDate.TabIndex = 4
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule2.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboDate, ConditionValidationRule2)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(1153, 480)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.cboSoldDate)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.chkNoNeedStockControl)
        Me.GroupControl1.Controls.Add(Me.PictureEdit1)
        Me.GroupControl1.Controls.Add(Me.txtCode)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.txtLastSellingPrice)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.txtBalance)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.txtUnitCost)
        Me.GroupControl1.Location = New System.Drawing.Point(1068, 140)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(160, 334)
        Me.GroupControl1.TabIndex = 6
        Me.GroupControl1.Text = "Item Info"
        '
        'cboSoldDate
        '
        Me.cboSoldDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSoldDate.EditValue = Nothing
        Me.cboSoldDate.Location = New System.Drawing.Point(68, 223)
        Me.cboSoldDate.Name = "cboSoldDate"
        Me.cboSoldDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSoldDate.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.cboSoldDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.cboSoldDate.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.cboSoldDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.cboSoldDate.Properties.ReadOnly = True
        Me.cboSoldDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.cboSoldDate.Size = New System.Drawing.Size(85, 20)
        Me.cboSoldDate.TabIndex = 44
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(9, 226)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl25.TabIndex = 43
        Me.LabelControl25.Text = "Sold Date"
        '
        'chkNoNeedStockControl
        '
        Me.chkNoNeedStockControl.Location = New System.Drawing.Point(7, 255)
        Me.chkNoNeedStockControl.Name = "chkNoNeedStockControl"
        Me.chkNoNeedStockControl.Properties.Caption = "No Stock Control"
        Me.chkNoNeedStockControl.Properties.ReadOnly = True
        Me.chkNoNeedStockControl.Size = New System.Drawing.Size(153, 19)
        Me.chkNoNeedStockControl.TabIndex = 42
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 25)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(148, 114)
        Me.PictureEdit1.TabIndex = 8
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(68, 109)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(85, 20)
        Me.txtCode.TabIndex = 18
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(5, 112)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl15.TabIndex = 17
        Me.LabelControl15.Text = "Code"
        '
        'txtLastSellingPrice
        '
        Me.txtLastSellingPrice.Location = New System.Drawing.Point(68, 197)
        Me.txtLastSellingPrice.Name = "txtLastSellingPrice"
        Me.txtLastSellingPrice.Properties.ReadOnly = True
        Me.txtLastSellingPrice.Size = New System.Drawing.Size(85, 20)
        Me.txtLastSellingPrice.TabIndex = 16
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(9, 200)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl11.TabIndex = 15
        Me.LabelControl11.Text = "Last Selling"
        '
        'txtBalance
        '
        Me.txtBalance.Location = New System.Drawing.Point(68, 171)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Properties.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(85, 20)
        Me.txtBalance.TabIndex = 14
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(9, 174)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Balance"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(9, 148)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Unit Cost"
        '
        'txtUnitCost
        '
        Me.txtUnitCost.Location = New System.Drawing.Point(68, 145)
        Me.txtUnitCost.Name = "txtUnitCost"
        Me.txtUnitCost.Properties.ReadOnly = True
        Me.txtUnitCost.Size = New System.Drawing.Size(85, 20)
        Me.txtUnitCost.TabIndex = 11
        '
        'txtSubTotal
        '
        Me.txtSubTotal.EnterMoveNextControl = True
        Me.txtSubTotal.Location = New System.Drawing.Point(991, 93)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Properties.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtSubTotal.TabIndex = 12
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(940, 97)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl10.TabIndex = 17
        Me.LabelControl10.Text = "Sub Total"
        '
        'txtDiscount
        '
        Me.txtDiscount.EditValue = "0"
        Me.txtDiscount.EnterMoveNextControl = True
        Me.txtDiscount.Location = New System.Drawing.Point(861, 93)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(72, 20)
        Me.txtDiscount.TabIndex = 11
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(814, 97)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl9.TabIndex = 15
        Me.LabelControl9.Text = "Discount"
        '
        'cboUOM
        '
        Me.cboUOM.EditValue = "Units"
        Me.cboUOM.EnterMoveNextControl = True
        Me.cboUOM.Location = New System.Drawing.Point(732, 93)
        Me.cboUOM.Name = "cboUOM"
        Me.cboUOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUOM.Size = New System.Drawing.Size(70, 20)
        Me.cboUOM.TabIndex = 10
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(651, 96)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl8.TabIndex = 12
        Me.LabelControl8.Text = "Qty"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.EnterMoveNextControl = True
        Me.txtUnitPrice.Location = New System.Drawing.Point(572, 93)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(72, 20)
        Me.txtUnitPrice.TabIndex = 8
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(521, 96)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "Unit Price"
        '
        'cboItem
        '
        Me.cboItem.EnterMoveNextControl = True
        Me.cboItem.Location = New System.Drawing.Point(211, 93)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboItem.Properties.NullText = ""
        Me.cboItem.Properties.PopupFormMinSize = New System.Drawing.Size(300, 500)
        Me.cboItem.Size = New System.Drawing.Size(300, 20)
        Me.cboItem.TabIndex = 7
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(183, 96)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Item"
        '
        'cboCategory
        '
        Me.cboCategory.Location = New System.Drawing.Point(64, 93)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCategory.Properties.NullText = ""
        Me.cboCategory.Properties.PopupFormMinSize = New System.Drawing.Size(200, 400)
        Me.cboCategory.Size = New System.Drawing.Size(113, 20)
        Me.cboCategory.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 96)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Category"
        '
        'btnAddToList
        '
        Me.btnAddToList.Image = CType(resources.GetObject("btnAddToList.Image"), System.Drawing.Image)
        Me.btnAddToList.Location = New System.Drawing.Point(1069, 92)
        Me.btnAddToList.Name = "btnAddToList"
        Me.btnAddToList.Size = New System.Drawing.Size(85, 23)
        Me.btnAddToList.TabIndex = 13
        Me.btnAddToList.Text = "Add to List"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.btnGotoBarcode)
        Me.GroupControl2.Controls.Add(Me.txtBarcode)
        Me.GroupControl2.Location = New System.Drawing.Point(861, 165)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(160, 57)
        Me.GroupControl2.TabIndex = 20
        Me.GroupControl2.Text = "Barcode"
        '
        'btnGotoBarcode
        '
        Me.btnGotoBarcode.Image = CType(resources.GetObject("btnGotoBarcode.Image"), System.Drawing.Image)
        Me.btnGotoBarcode.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGotoBarcode.Location = New System.Drawing.Point(5, 27)
        Me.btnGotoBarcode.Name = "btnGotoBarcode"
        Me.btnGotoBarcode.Size = New System.Drawing.Size(35, 23)
        Me.btnGotoBarcode.TabIndex = 20
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(46, 28)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(108, 20)
        Me.txtBarcode.TabIndex = 0
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.btnGoToSerialNo)
        Me.GroupControl3.Controls.Add(Me.txtSerialNo)
        Me.GroupControl3.Location = New System.Drawing.Point(695, 165)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(160, 57)
        Me.GroupControl3.TabIndex = 21
        Me.GroupControl3.Text = "Serial No"
        '
        'btnGoToSerialNo
        '
        Me.btnGoToSerialNo.Image = CType(resources.GetObject("btnGoToSerialNo.Image"), System.Drawing.Image)
        Me.btnGoToSerialNo.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGoToSerialNo.Location = New System.Drawing.Point(5, 27)
        Me.btnGoToSerialNo.Name = "btnGoToSerialNo"
        Me.btnGoToSerialNo.Size = New System.Drawing.Size(35, 23)
        Me.btnGoToSerialNo.TabIndex = 21
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Location = New System.Drawing.Point(46, 28)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(108, 20)
        Me.txtSerialNo.TabIndex = 0
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl12.Location = New System.Drawing.Point(798, 401)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl12.TabIndex = 22
        Me.LabelControl12.Text = "Deposit"
        '
        'txtDeposit
        '
        Me.txtDeposit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDeposit.EditValue = "0"
        Me.txtDeposit.Location = New System.Drawing.Point(840, 398)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(73, 20)
        Me.txtDeposit.TabIndex = 23
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.cboCourierCompany)
        Me.GroupControl4.Controls.Add(Me.LabelControl24)
        Me.GroupControl4.Controls.Add(Me.txtCourierNo)
        Me.GroupControl4.Controls.Add(Me.LabelControl23)
        Me.GroupControl4.Controls.Add(Me.chkOfficeUse)
        Me.GroupControl4.Controls.Add(Me.txtOrderNo)
        Me.GroupControl4.Controls.Add(Me.lblOrderNo)
        Me.GroupControl4.Controls.Add(Me.chkUseCredit)
        Me.GroupControl4.Controls.Add(Me.lblCredit)
        Me.GroupControl4.Controls.Add(Me.LabelControl21)
        Me.GroupControl4.Controls.Add(Me.txtPaymentInfo)
        Me.GroupControl4.Controls.Add(Me.LabelControl18)
        Me.GroupControl4.Controls.Add(Me.txtChequeNo)
        Me.GroupControl4.Controls.Add(Me.LabelControl16)
        Me.GroupControl4.Controls.Add(Me.cboPaymentMethod)
        Me.GroupControl4.Controls.Add(Me.LabelControl13)
        Me.GroupControl4.Location = New System.Drawing.Point(50, 280)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(775, 91)
        Me.GroupControl4.TabIndex = 24
        Me.GroupControl4.Text = "Payment Received Info"
        '
        'cboCourierCompany
        '
        Me.cboCourierCompany.EditValue = ""
        Me.cboCourierCompany.EnterMoveNextControl = True
        Me.cboCourierCompany.Location = New System.Drawing.Point(570, 59)
        Me.cboCourierCompany.Name = "cboCourierCompany"
        Me.cboCourierCompany.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCourierCompany.Properties.Items.AddRange(New Object() {"Fedex", "UPS", "DHL", "TNT", "GDex", "Kangaroo", "Pos Laju", "Skynet", "NationWide Express", "DPEX"})
        Me.cboCourierCompany.Size = New System.Drawing.Size(125, 20)
        Me.cboCourierCompany.TabIndex = 47
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(481, 63)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl24.TabIndex = 46
        Me.LabelControl24.Text = "Courier Company"
        '
        'txtCourierNo
        '
        Me.txtCourierNo.EnterMoveNextControl = True
        Me.txtCourierNo.Location = New System.Drawing.Point(761, 59)
        Me.txtCourierNo.Name = "txtCourierNo"
        Me.txtCourierNo.Size = New System.Drawing.Size(160, 20)
        Me.txtCourierNo.TabIndex = 45
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(704, 63)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl23.TabIndex = 44
        Me.LabelControl23.Text = "Courier No"
        '
        'chkOfficeUse
        '
        Me.chkOfficeUse.EditValue = 0
        Me.chkOfficeUse.Location = New System.Drawing.Point(242, 60)
        Me.chkOfficeUse.Name = "chkOfficeUse"
        Me.chkOfficeUse.Properties.Caption = "Office Use"
        Me.chkOfficeUse.Properties.ValueChecked = 1
        Me.chkOfficeUse.Properties.ValueUnchecked = 0
        Me.chkOfficeUse.Size = New System.Drawing.Size(75, 19)
        Me.chkOfficeUse.TabIndex = 42
        '
        'txtOrderNo
        '
        Me.txtOrderNo.EnterMoveNextControl = True
        Me.txtOrderNo.Location = New System.Drawing.Point(373, 59)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(89, 20)
        Me.txtOrderNo.TabIndex = 43
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Location = New System.Drawing.Point(323, 63)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(44, 13)
        Me.lblOrderNo.TabIndex = 42
        Me.lblOrderNo.Text = "Order No"
        '
        'chkUseCredit
        '
        Me.chkUseCredit.EditValue = 0
        Me.chkUseCredit.Location = New System.Drawing.Point(11, 60)
        Me.chkUseCredit.Name = "chkUseCredit"
        Me.chkUseCredit.Properties.Caption = "Use Credit"
        Me.chkUseCredit.Properties.ValueChecked = 1
        Me.chkUseCredit.Properties.ValueUnchecked = 0
        Me.chkUseCredit.Size = New System.Drawing.Size(75, 19)
        Me.chkUseCredit.TabIndex = 39
        '
        'lblCredit
        '
        Me.lblCredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCredit.Location = New System.Drawing.Point(188, 63)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(39, 13)
        Me.lblCredit.TabIndex = 38
        Me.lblCredit.Text = "lblCredit"
        '
        'LabelControl21
        '
        Me.LabelControl21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl21.Location = New System.Drawing.Point(100, 63)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl21.TabIndex = 37
        Me.LabelControl21.Text = "Available Credit :"
        '
        'txtPaymentInfo
        '
        Me.txtPaymentInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPaymentInfo.Location = New System.Drawing.Point(701, 29)
        Me.txtPaymentInfo.Name = "txtPaymentInfo"
        Me.txtPaymentInfo.Size = New System.Drawing.Size(220, 20)
        Me.txtPaymentInfo.TabIndex = 30
        '
        'LabelControl18
        '
        Me.LabelControl18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl18.Location = New System.Drawing.Point(630, 33)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl18.TabIndex = 29
        Me.LabelControl18.Text = "Payment Info"
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtChequeNo.Location = New System.Drawing.Point(303, 29)
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(159, 20)
        Me.txtChequeNo.TabIndex = 26
        '
        'LabelControl16
        '
        Me.LabelControl16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl16.Location = New System.Drawing.Point(244, 33)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl16.TabIndex = 25
        Me.LabelControl16.Text = "Cheque No"
        '
        'cboPaymentMethod
        '
        Me.cboPaymentMethod.EditValue = "CASH"
        Me.cboPaymentMethod.Location = New System.Drawing.Point(100, 29)
        Me.cboPaymentMethod.Name = "cboPaymentMethod"
        Me.cboPaymentMethod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPaymentMethod.Properties.Items.AddRange(New Object() {"CASH", "CHEQUE", "CREDIT CARD", "ONLINE BANKING", "CREDIT"})
        Me.cboPaymentMethod.Size = New System.Drawing.Size(128, 20)
        Me.cboPaymentMethod.TabIndex = 24
        '
        'LabelControl13
        '
        Me.LabelControl13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl13.Location = New System.Drawing.Point(13, 33)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl13.TabIndex = 23
        Me.LabelControl13.Text = "Payment Method"
        '
        'txtReceivedAmount
        '
        Me.txtReceivedAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtReceivedAmount.EditValue = "0"
        Me.txtReceivedAmount.Location = New System.Drawing.Point(383, 59)
        Me.txtReceivedAmount.Name = "txtReceivedAmount"
        Me.txtReceivedAmount.Size = New System.Drawing.Size(89, 20)
        Me.txtReceivedAmount.TabIndex = 28
        '
        'LabelControl17
        '
        Me.LabelControl17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl17.Location = New System.Drawing.Point(341, 62)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl17.TabIndex = 27
        Me.LabelControl17.Text = "Amount"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(970, 55)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 36
        Me.btnPrint.Text = "Print"
        '
        'LabelControl14
        '
        Me.LabelControl14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl14.Location = New System.Drawing.Point(928, 401)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl14.TabIndex = 25
        Me.LabelControl14.Text = "NET TOTAL"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDelete.Location = New System.Drawing.Point(19, 396)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(35, 23)
        Me.btnDelete.TabIndex = 27
        '
        'LabelControl19
        '
        Me.LabelControl19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl19.Location = New System.Drawing.Point(1061, 39)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl19.TabIndex = 28
        Me.LabelControl19.Text = "Sales Person"
        '
        'cboSalesPerson
        '
        Me.cboSalesPerson.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSalesPerson.Location = New System.Drawing.Point(1128, 36)
        Me.cboSalesPerson.Name = "cboSalesPerson"
        Me.cboSalesPerson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSalesPerson.Properties.NullText = ""
        Me.cboSalesPerson.Size = New System.Drawing.Size(100, 20)
        Me.cboSalesPerson.TabIndex = 29
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboSalesPerson, ConditionValidationRule3)
        '
        'txtQty
        '
        Me.txtQty.EditValue = "1"
        Me.txtQty.EnterMoveNextControl = True
        Me.txtQty.Location = New System.Drawing.Point(675, 93)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(51, 20)
        Me.txtQty.TabIndex = 9
        '
        'lblCategory
        '
        Me.lblCategory.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCategory.Location = New System.Drawing.Point(12, 10)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(244, 23)
        Me.lblCategory.TabIndex = 31
        Me.lblCategory.Text = "RMA-PURCHASE RETURN"
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
        Me.btnUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp.Location = New System.Drawing.Point(60, 396)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(35, 23)
        Me.btnUp.TabIndex = 32
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown.Location = New System.Drawing.Point(101, 396)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(35, 23)
        Me.btnDown.TabIndex = 33
        '
        'btnNewItem
        '
        Me.btnNewItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewItem.Image = CType(resources.GetObject("btnNewItem.Image"), System.Drawing.Image)
        Me.btnNewItem.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNewItem.Location = New System.Drawing.Point(142, 396)
        Me.btnNewItem.Name = "btnNewItem"
        Me.btnNewItem.Size = New System.Drawing.Size(35, 23)
        Me.btnNewItem.TabIndex = 34
        Me.btnNewItem.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(1068, 480)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 35
        Me.btnSave.Text = "Save"
        '
        'DxValidationProvider1
        '
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(12, 44)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl20.TabIndex = 37
        Me.LabelControl20.Text = "Code"
        '
        'txtMasterCode
        '
        Me.txtMasterCode.EnterMoveNextControl = True
        Me.txtMasterCode.Location = New System.Drawing.Point(64, 41)
        Me.txtMasterCode.Name = "txtMasterCode"
        Me.txtMasterCode.Properties.ReadOnly = True
        Me.txtMasterCode.Size = New System.Drawing.Size(113, 20)
        Me.txtMasterCode.TabIndex = 38
        '
        'btnSwapMember
        '
        Me.btnSwapMember.Location = New System.Drawing.Point(362, 64)
        Me.btnSwapMember.Name = "btnSwapMember"
        Me.btnSwapMember.Size = New System.Drawing.Size(75, 23)
        Me.btnSwapMember.TabIndex = 39
        Me.btnSwapMember.Text = "Swap"
        '
        'LabelControl22
        '
        Me.LabelControl22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl22.Location = New System.Drawing.Point(495, 401)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl22.TabIndex = 40
        Me.LabelControl22.Text = "Member Credit"
        Me.LabelControl22.Visible = False
        '
        'txtMemberUseCredit
        '
        Me.txtMemberUseCredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemberUseCredit.EditValue = "0"
        Me.txtMemberUseCredit.Location = New System.Drawing.Point(571, 398)
        Me.txtMemberUseCredit.Name = "txtMemberUseCredit"
        Me.txtMemberUseCredit.Properties.ReadOnly = True
        Me.txtMemberUseCredit.Size = New System.Drawing.Size(73, 20)
        Me.txtMemberUseCredit.TabIndex = 41
        Me.txtMemberUseCredit.Visible = False
        '
        'lblNetTotal2
        '
        Me.lblNetTotal2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNetTotal2.Location = New System.Drawing.Point(988, 398)
        Me.lblNetTotal2.Name = "lblNetTotal2"
        Me.lblNetTotal2.Properties.ReadOnly = True
        Me.lblNetTotal2.Size = New System.Drawing.Size(74, 20)
        Me.lblNetTotal2.TabIndex = 43
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSaveLayout, Me.mnuLoadDefault})
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Index = 0
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadDefault
        '
        Me.mnuLoadDefault.Index = 1
        Me.mnuLoadDefault.Text = "Load Default Layout"
        '
        'btnF3
        '
        Me.btnF3.Location = New System.Drawing.Point(443, 64)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(75, 23)
        Me.btnF3.TabIndex = 44
        Me.btnF3.Text = "F3 Barcode"
        '
        'btnF4
        '
        Me.btnF4.Location = New System.Drawing.Point(524, 64)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(75, 23)
        Me.btnF4.TabIndex = 45
        Me.btnF4.Text = "F4 Serial No"
        '
        'btnSearchItem
        '
        Me.btnSearchItem.Location = New System.Drawing.Point(605, 64)
        Me.btnSearchItem.Name = "btnSearchItem"
        Me.btnSearchItem.Size = New System.Drawing.Size(83, 23)
        Me.btnSearchItem.TabIndex = 46
        Me.btnSearchItem.Text = "F5 Search Item"
        '
        'btnBarcodeWithSerialNo
        '
        Me.btnBarcodeWithSerialNo.Location = New System.Drawing.Point(694, 64)
        Me.btnBarcodeWithSerialNo.Name = "btnBarcodeWithSerialNo"
        Me.btnBarcodeWithSerialNo.Size = New System.Drawing.Size(149, 23)
        Me.btnBarcodeWithSerialNo.TabIndex = 47
        Me.btnBarcodeWithSerialNo.Text = "F6 Barcode With Serial No"
        Me.btnBarcodeWithSerialNo.Visible = False
        '
        'GroupControl5
        '
        Me.GroupControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.GroupControl5.Controls.Add(Me.txtBillNo)
        Me.GroupControl5.Controls.Add(Me.LabelControl29)
        Me.GroupControl5.Controls.Add(Me.txtRepairRemark)
        Me.GroupControl5.Controls.Add(Me.LabelControl28)
        Me.GroupControl5.Controls.Add(Me.txtContactNo)
        Me.GroupControl5.Controls.Add(Me.txtContactName)
        Me.GroupControl5.Controls.Add(Me.LabelControl27)
        Me.GroupControl5.Controls.Add(Me.LabelControl26)
        Me.GroupControl5.Controls.Add(Me.btnPrint)
        Me.GroupControl5.Controls.Add(Me.txtReceivedAmount)
        Me.GroupControl5.Controls.Add(Me.LabelControl17)
        Me.GroupControl5.Location = New System.Drawing.Point(12, 425)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(1050, 91)
        Me.GroupControl5.TabIndex = 48
        Me.GroupControl5.Text = "Repair Info"
        '
        'txtBillNo
        '
        Me.txtBillNo.EnterMoveNextControl = True
        Me.txtBillNo.Location = New System.Drawing.Point(246, 59)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(72, 20)
        Me.txtBillNo.TabIndex = 44
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(208, 62)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl29.TabIndex = 43
        Me.LabelControl29.Text = "Bill No."
        '
        'txtRepairRemark
        '
        Me.txtRepairRemark.EnterMoveNextControl = True
        Me.txtRepairRemark.Location = New System.Drawing.Point(383, 33)
        Me.txtRepairRemark.Name = "txtRepairRemark"
        Me.txtRepairRemark.Size = New System.Drawing.Size(372, 20)
        Me.txtRepairRemark.TabIndex = 42
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(341, 36)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl28.TabIndex = 41
        Me.LabelControl28.Text = "Remark"
        '
        'txtContactNo
        '
        Me.txtContactNo.EnterMoveNextControl = True
        Me.txtContactNo.Location = New System.Drawing.Point(89, 59)
        Me.txtContactNo.Name = "txtContactNo"
        Me.txtContactNo.Size = New System.Drawing.Size(104, 20)
        Me.txtContactNo.TabIndex = 40
        '
        'txtContactName
        '
        Me.txtContactName.EnterMoveNextControl = True
        Me.txtContactName.Location = New System.Drawing.Point(89, 33)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(229, 20)
        Me.txtContactName.TabIndex = 39
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(16, 62)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl27.TabIndex = 38
        Me.LabelControl27.Text = "Contact No."
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(16, 36)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl26.TabIndex = 37
        Me.LabelControl26.Text = "Contact Name"
        '
        'RMAPurchaseReturn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 528)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.btnBarcodeWithSerialNo)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.btnSearchItem)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.lblNetTotal2)
        Me.Controls.Add(Me.txtMemberUseCredit)
        Me.Controls.Add(Me.LabelControl22)
        Me.Controls.Add(Me.btnSwapMember)
        Me.Controls.Add(Me.txtMasterCode)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNewItem)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.cboSalesPerson)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.txtDeposit)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.btnAddToList)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtDiscount)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.cboDate)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cboUOM)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.txtUnitPrice)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.cboItem)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl4)
        Me.KeyPreview = True
        Me.Name = "RMAPurchaseReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RMA - Return To Supplier"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoExEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.cboSoldDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSoldDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoNeedStockControl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastSellingPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.txtSerialNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.cboCourierCompany.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourierNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOfficeUse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseCredit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChequeNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPaymentMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceivedAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMasterCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemberUseCredit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetTotal2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtBillNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRepairRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
