<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServicesAddEdit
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
        Dim ConditionValidationRule4 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule5 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServicesAddEdit))
        ConditionValidationRule4 = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        ConditionValidationRule5 = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboCustomer = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddress3 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit
        Me.txtContactPerson = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtMobileNo = New DevExpress.XtraEditors.TextEdit
        Me.txtTelephone = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboServiceCategory = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceDesc = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.cboServiceDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceHour = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtServiceCHarge = New DevExpress.XtraEditors.TextEdit
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.cboServiceBy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.cboCaseStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboCloseDate = New DevExpress.XtraEditors.DateEdit
        Me.cboReScheduleDate = New DevExpress.XtraEditors.DateEdit
        Me.cboEmail = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.txtCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddNewServiceCategory = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtActionDesc = New DevExpress.XtraEditors.MemoEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.btnNewCaseStatus = New DevExpress.XtraEditors.SimpleButton
        Me.chkEmail = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.cboAutoRenewal = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.btnNewCustomer = New DevExpress.XtraEditors.SimpleButton
        CType(Me.cboCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobileNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelephone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServiceCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServiceDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServiceDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceHour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceCHarge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServiceBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCaseStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCloseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCloseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReScheduleDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReScheduleDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActionDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAutoRenewal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 39)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Customer"
        '
        'cboCustomer
        '
        Me.cboCustomer.Location = New System.Drawing.Point(76, 36)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCustomer.Properties.NullText = ""
        Me.cboCustomer.Size = New System.Drawing.Size(388, 20)
        Me.cboCustomer.TabIndex = 1
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboCustomer, ConditionValidationRule1)
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(15, 65)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Address"
        '
        'txtAddress3
        '
        Me.txtAddress3.EnterMoveNextControl = True
        Me.txtAddress3.Location = New System.Drawing.Point(76, 114)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(175, 20)
        Me.txtAddress3.TabIndex = 14
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(76, 88)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(175, 20)
        Me.txtAddress2.TabIndex = 12
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(76, 62)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(175, 20)
        Me.txtAddress1.TabIndex = 11
        '
        'txtContactPerson
        '
        Me.txtContactPerson.EnterMoveNextControl = True
        Me.txtContactPerson.Location = New System.Drawing.Point(341, 62)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(123, 20)
        Me.txtContactPerson.TabIndex = 15
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(261, 64)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 16
        Me.LabelControl3.Text = "Contact Person"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.EnterMoveNextControl = True
        Me.txtFaxNo.Location = New System.Drawing.Point(184, 254)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(123, 20)
        Me.txtFaxNo.TabIndex = 105
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(104, 257)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl17.TabIndex = 109
        Me.LabelControl17.Text = "Fax No"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(261, 116)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl10.TabIndex = 108
        Me.LabelControl10.Text = "Mobile No"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.EnterMoveNextControl = True
        Me.txtMobileNo.Location = New System.Drawing.Point(341, 113)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(123, 20)
        Me.txtMobileNo.TabIndex = 106
        '
        'txtTelephone
        '
        Me.txtTelephone.EnterMoveNextControl = True
        Me.txtTelephone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtTelephone.Location = New System.Drawing.Point(341, 87)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(123, 20)
        Me.txtTelephone.TabIndex = 104
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(261, 90)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl9.TabIndex = 107
        Me.LabelControl9.Text = "Telephone"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(15, 181)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl2.TabIndex = 110
        Me.LabelControl2.Text = "Service Category"
        '
        'cboServiceCategory
        '
        Me.cboServiceCategory.Location = New System.Drawing.Point(15, 200)
        Me.cboServiceCategory.Name = "cboServiceCategory"
        Me.cboServiceCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboServiceCategory.Properties.Items.AddRange(New Object() {"Hardware Problem", "Software Problem", "PreSales", "Demo", "Implementation", "Maintenance", "Support"})
        Me.cboServiceCategory.Size = New System.Drawing.Size(236, 20)
        Me.cboServiceCategory.TabIndex = 111
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.AnyOf
        ConditionValidationRule2.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboServiceCategory, ConditionValidationRule2)
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(15, 228)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl5.TabIndex = 112
        Me.LabelControl5.Text = "Details"
        '
        'txtServiceDesc
        '
        Me.txtServiceDesc.Location = New System.Drawing.Point(15, 247)
        Me.txtServiceDesc.Name = "txtServiceDesc"
        Me.txtServiceDesc.Size = New System.Drawing.Size(564, 75)
        Me.txtServiceDesc.TabIndex = 113
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(14, 32)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl6.TabIndex = 114
        Me.LabelControl6.Text = "Service Date"
        '
        'cboServiceDate
        '
        Me.cboServiceDate.EditValue = Nothing
        Me.cboServiceDate.Location = New System.Drawing.Point(91, 29)
        Me.cboServiceDate.Name = "cboServiceDate"
        Me.cboServiceDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboServiceDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.cboServiceDate.Size = New System.Drawing.Size(118, 20)
        Me.cboServiceDate.TabIndex = 115
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboServiceDate, ConditionValidationRule3)
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(126, 274)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl7.TabIndex = 116
        Me.LabelControl7.Text = "Service Hour"
        '
        'txtServiceHour
        '
        Me.txtServiceHour.EditValue = "0"
        Me.txtServiceHour.Location = New System.Drawing.Point(356, 271)
        Me.txtServiceHour.Name = "txtServiceHour"
        Me.txtServiceHour.Size = New System.Drawing.Size(160, 20)
        Me.txtServiceHour.TabIndex = 117
        '
        'LabelControl8
        '
        Me.LabelControl8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl8.Location = New System.Drawing.Point(16, 428)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl8.TabIndex = 118
        Me.LabelControl8.Text = "Service Charge"
        '
        'txtServiceCHarge
        '
        Me.txtServiceCHarge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtServiceCHarge.EditValue = "0"
        Me.txtServiceCHarge.Location = New System.Drawing.Point(95, 425)
        Me.txtServiceCHarge.Name = "txtServiceCHarge"
        Me.txtServiceCHarge.Size = New System.Drawing.Size(61, 20)
        Me.txtServiceCHarge.TabIndex = 119
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(316, 198)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(744, 459)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 120
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(663, 459)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 121
        Me.btnClose.Text = "Close"
        '
        'LabelControl11
        '
        Me.LabelControl11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl11.Location = New System.Drawing.Point(162, 428)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl11.TabIndex = 122
        Me.LabelControl11.Text = "Service By"
        '
        'cboServiceBy
        '
        Me.cboServiceBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboServiceBy.Location = New System.Drawing.Point(221, 425)
        Me.cboServiceBy.Name = "cboServiceBy"
        Me.cboServiceBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboServiceBy.Size = New System.Drawing.Size(142, 20)
        Me.cboServiceBy.TabIndex = 123
        ConditionValidationRule4.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule4.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboServiceBy, ConditionValidationRule4)
        '
        'cboCaseStatus
        '
        Me.cboCaseStatus.Location = New System.Drawing.Point(89, 107)
        Me.cboCaseStatus.Name = "cboCaseStatus"
        Me.cboCaseStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseStatus.Properties.Items.AddRange(New Object() {"Hardware Problem", "Software Problem", "PreSales", "Demo", "Implementation", "Maintenance", "Support"})
        Me.cboCaseStatus.Size = New System.Drawing.Size(119, 20)
        Me.cboCaseStatus.TabIndex = 131
        ConditionValidationRule5.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.AnyOf
        ConditionValidationRule5.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboCaseStatus, ConditionValidationRule5)
        '
        'cboCloseDate
        '
        Me.cboCloseDate.EditValue = Nothing
        Me.cboCloseDate.Location = New System.Drawing.Point(91, 55)
        Me.cboCloseDate.Name = "cboCloseDate"
        Me.cboCloseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCloseDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.cboCloseDate.Size = New System.Drawing.Size(118, 20)
        Me.cboCloseDate.TabIndex = 119
        '
        'cboReScheduleDate
        '
        Me.cboReScheduleDate.EditValue = Nothing
        Me.cboReScheduleDate.Location = New System.Drawing.Point(90, 81)
        Me.cboReScheduleDate.Name = "cboReScheduleDate"
        Me.cboReScheduleDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReScheduleDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.cboReScheduleDate.Size = New System.Drawing.Size(118, 20)
        Me.cboReScheduleDate.TabIndex = 120
        '
        'cboEmail
        '
        Me.cboEmail.Location = New System.Drawing.Point(369, 425)
        Me.cboEmail.Name = "cboEmail"
        Me.cboEmail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEmail.Properties.Items.AddRange(New Object() {"Hardware Problem", "Software Problem", "PreSales", "Demo", "Implementation", "Maintenance", "Support"})
        Me.cboEmail.Size = New System.Drawing.Size(200, 20)
        Me.cboEmail.TabIndex = 133
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(15, 457)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 124
        Me.btnPrint.Text = "Print"
        '
        'txtCode
        '
        Me.txtCode.EnterMoveNextControl = True
        Me.txtCode.Location = New System.Drawing.Point(76, 10)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(175, 20)
        Me.txtCode.TabIndex = 125
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(15, 13)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl12.TabIndex = 126
        Me.LabelControl12.Text = "Doc No."
        '
        'btnAddNewServiceCategory
        '
        Me.btnAddNewServiceCategory.Location = New System.Drawing.Point(255, 198)
        Me.btnAddNewServiceCategory.Name = "btnAddNewServiceCategory"
        Me.btnAddNewServiceCategory.Size = New System.Drawing.Size(55, 23)
        Me.btnAddNewServiceCategory.TabIndex = 127
        Me.btnAddNewServiceCategory.Text = "Add New"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(15, 328)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl13.TabIndex = 128
        Me.LabelControl13.Text = "Action Desc"
        '
        'txtActionDesc
        '
        Me.txtActionDesc.Location = New System.Drawing.Point(15, 347)
        Me.txtActionDesc.Name = "txtActionDesc"
        Me.txtActionDesc.Size = New System.Drawing.Size(564, 64)
        Me.txtActionDesc.TabIndex = 129
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.btnNewCaseStatus)
        Me.GroupControl1.Controls.Add(Me.cboCaseStatus)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.cboReScheduleDate)
        Me.GroupControl1.Controls.Add(Me.cboCloseDate)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.cboServiceDate)
        Me.GroupControl1.Location = New System.Drawing.Point(592, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(227, 432)
        Me.GroupControl1.TabIndex = 130
        Me.GroupControl1.Text = "Info"
        '
        'btnNewCaseStatus
        '
        Me.btnNewCaseStatus.Location = New System.Drawing.Point(89, 131)
        Me.btnNewCaseStatus.Name = "btnNewCaseStatus"
        Me.btnNewCaseStatus.Size = New System.Drawing.Size(118, 23)
        Me.btnNewCaseStatus.TabIndex = 134
        Me.btnNewCaseStatus.Text = "Add New"
        '
        'chkEmail
        '
        Me.chkEmail.EditValue = True
        Me.chkEmail.Location = New System.Drawing.Point(636, 380)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Properties.Caption = "Email To Engineer"
        Me.chkEmail.Size = New System.Drawing.Size(123, 19)
        Me.chkEmail.TabIndex = 132
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(14, 110)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl16.TabIndex = 122
        Me.LabelControl16.Text = "Case Status"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(14, 84)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl15.TabIndex = 121
        Me.LabelControl15.Text = "Reschedule On"
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(14, 58)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl14.TabIndex = 118
        Me.LabelControl14.Text = "Close Date"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(602, 408)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl18.TabIndex = 136
        Me.LabelControl18.Text = "Auto Renewal"
        '
        'cboAutoRenewal
        '
        Me.cboAutoRenewal.EditValue = "YES"
        Me.cboAutoRenewal.Location = New System.Drawing.Point(672, 405)
        Me.cboAutoRenewal.Name = "cboAutoRenewal"
        Me.cboAutoRenewal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAutoRenewal.Properties.Items.AddRange(New Object() {"YES", "NO"})
        Me.cboAutoRenewal.Size = New System.Drawing.Size(118, 20)
        Me.cboAutoRenewal.TabIndex = 135
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(15, 143)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl19.TabIndex = 132
        Me.LabelControl19.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(76, 140)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(175, 20)
        Me.txtEmail.TabIndex = 133
        '
        'btnNewCustomer
        '
        Me.btnNewCustomer.Location = New System.Drawing.Point(470, 34)
        Me.btnNewCustomer.Name = "btnNewCustomer"
        Me.btnNewCustomer.Size = New System.Drawing.Size(55, 23)
        Me.btnNewCustomer.TabIndex = 134
        Me.btnNewCustomer.Text = "Add New"
        '
        'ServicesAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(827, 492)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.cboEmail)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.btnNewCustomer)
        Me.Controls.Add(Me.cboAutoRenewal)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.txtActionDesc)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.btnAddNewServiceCategory)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.cboServiceBy)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtServiceCHarge)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtServiceDesc)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.cboServiceCategory)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtMobileNo)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtAddress3)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtServiceHour)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.chkEmail)
        Me.MinimumSize = New System.Drawing.Size(843, 503)
        Me.Name = "ServicesAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service"
        CType(Me.cboCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobileNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelephone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServiceCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServiceDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServiceDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceHour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceCHarge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServiceBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCaseStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCloseDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCloseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReScheduleDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReScheduleDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActionDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.chkEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAutoRenewal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCustomer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddress3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFaxNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMobileNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelephone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboServiceCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServiceDesc As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboServiceDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServiceHour As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtServiceCHarge As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboServiceBy As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddNewServiceCategory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtActionDesc As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboEmail As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkEmail As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboCaseStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboReScheduleDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboCloseDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNewCaseStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnNewCustomer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboAutoRenewal As DevExpress.XtraEditors.ComboBoxEdit
End Class
