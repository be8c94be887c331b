<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchMember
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchMember))
        Me.txtMemberCardNoSearch = New DevExpress.XtraEditors.TextEdit
        Me.btnMemberCardNo = New DevExpress.XtraEditors.SimpleButton
        Me.txtNRIC = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.rbCategory = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.txtRemark = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtCredit = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtPoint = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtMobileNo = New DevExpress.XtraEditors.TextEdit
        Me.txtTelephone = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.cboSex = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.cboDOBYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboDOBMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboDOBDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddress3 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit
        Me.txtContactPerson = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemberCardNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.lblTotalTransaction = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        CType(Me.txtMemberCardNoSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNRIC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCredit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobileNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelephone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDOBYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDOBMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDOBDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtMemberCardNoSearch
        '
        Me.txtMemberCardNoSearch.Location = New System.Drawing.Point(173, 17)
        Me.txtMemberCardNoSearch.Name = "txtMemberCardNoSearch"
        Me.txtMemberCardNoSearch.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemberCardNoSearch.Properties.Appearance.Options.UseFont = True
        Me.txtMemberCardNoSearch.Size = New System.Drawing.Size(321, 22)
        Me.txtMemberCardNoSearch.TabIndex = 1
        '
        'btnMemberCardNo
        '
        Me.btnMemberCardNo.Location = New System.Drawing.Point(12, 17)
        Me.btnMemberCardNo.Name = "btnMemberCardNo"
        Me.btnMemberCardNo.Size = New System.Drawing.Size(155, 23)
        Me.btnMemberCardNo.TabIndex = 2
        Me.btnMemberCardNo.Text = "Member Card No (F4)"
        '
        'txtNRIC
        '
        Me.txtNRIC.EnterMoveNextControl = True
        Me.txtNRIC.Location = New System.Drawing.Point(512, 214)
        Me.txtNRIC.Name = "txtNRIC"
        Me.txtNRIC.Properties.ReadOnly = True
        Me.txtNRIC.Size = New System.Drawing.Size(175, 20)
        Me.txtNRIC.TabIndex = 142
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(458, 217)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl18.TabIndex = 141
        Me.LabelControl18.Text = "NRIC"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.EnterMoveNextControl = True
        Me.txtFaxNo.Location = New System.Drawing.Point(512, 188)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Properties.ReadOnly = True
        Me.txtFaxNo.Size = New System.Drawing.Size(175, 20)
        Me.txtFaxNo.TabIndex = 115
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(458, 191)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl17.TabIndex = 140
        Me.LabelControl17.Text = "Fax No"
        '
        'rbCategory
        '
        Me.rbCategory.EditValue = 1
        Me.rbCategory.Location = New System.Drawing.Point(12, 54)
        Me.rbCategory.Name = "rbCategory"
        Me.rbCategory.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rbCategory.Properties.Appearance.Options.UseBackColor = True
        Me.rbCategory.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rbCategory.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Individual"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Company"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Non Member")})
        Me.rbCategory.Size = New System.Drawing.Size(259, 24)
        Me.rbCategory.TabIndex = 138
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Location = New System.Drawing.Point(12, 251)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(142, 16)
        Me.LabelControl15.TabIndex = 136
        Me.LabelControl15.Text = "Customer Transaction"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 273)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(911, 186)
        Me.GridControl1.TabIndex = 105
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Master Code"
        Me.GridColumn2.FieldName = "MasterCode"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Customer Name"
        Me.GridColumn3.FieldName = "CustomerName"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Used Credit"
        Me.GridColumn4.FieldName = "UsedCreditAmount"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Net Amount"
        Me.GridColumn5.FieldName = "NetAmount"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Sales Person"
        Me.GridColumn6.FieldName = "SalesPersonName"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Date"
        Me.GridColumn7.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn7.FieldName = "TTDate"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Cancell By"
        Me.GridColumn8.FieldName = "CancellBy"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        '
        'txtRemark
        '
        Me.txtRemark.EnterMoveNextControl = True
        Me.txtRemark.Location = New System.Drawing.Point(752, 162)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Properties.ReadOnly = True
        Me.txtRemark.Size = New System.Drawing.Size(175, 45)
        Me.txtRemark.TabIndex = 128
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(705, 164)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl14.TabIndex = 134
        Me.LabelControl14.Text = "Remarks"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(705, 138)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl13.TabIndex = 133
        Me.LabelControl13.Text = "Credit"
        '
        'txtCredit
        '
        Me.txtCredit.EditValue = "0"
        Me.txtCredit.Location = New System.Drawing.Point(752, 136)
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.Properties.AllowFocused = False
        Me.txtCredit.Properties.ReadOnly = True
        Me.txtCredit.Size = New System.Drawing.Size(175, 20)
        Me.txtCredit.TabIndex = 125
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(705, 112)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 132
        Me.LabelControl12.Text = "Point"
        '
        'txtPoint
        '
        Me.txtPoint.EditValue = "0"
        Me.txtPoint.Location = New System.Drawing.Point(752, 110)
        Me.txtPoint.Name = "txtPoint"
        Me.txtPoint.Properties.AllowFocused = False
        Me.txtPoint.Properties.ReadOnly = True
        Me.txtPoint.Size = New System.Drawing.Size(175, 20)
        Me.txtPoint.TabIndex = 124
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(705, 86)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl11.TabIndex = 131
        Me.LabelControl11.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(752, 84)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(175, 20)
        Me.txtEmail.TabIndex = 122
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(178, 217)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl10.TabIndex = 130
        Me.LabelControl10.Text = "Mobile No"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.EnterMoveNextControl = True
        Me.txtMobileNo.Location = New System.Drawing.Point(264, 214)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Properties.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(175, 20)
        Me.txtMobileNo.TabIndex = 118
        '
        'txtTelephone
        '
        Me.txtTelephone.EnterMoveNextControl = True
        Me.txtTelephone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtTelephone.Location = New System.Drawing.Point(264, 188)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Properties.ReadOnly = True
        Me.txtTelephone.Size = New System.Drawing.Size(175, 20)
        Me.txtTelephone.TabIndex = 113
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(178, 191)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl9.TabIndex = 129
        Me.LabelControl9.Text = "Telephone"
        '
        'cboSex
        '
        Me.cboSex.EditValue = "Male"
        Me.cboSex.EnterMoveNextControl = True
        Me.cboSex.Location = New System.Drawing.Point(512, 161)
        Me.cboSex.Name = "cboSex"
        Me.cboSex.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSex.Properties.Items.AddRange(New Object() {"Male", "Female"})
        Me.cboSex.Properties.ReadOnly = True
        Me.cboSex.Size = New System.Drawing.Size(175, 20)
        Me.cboSex.TabIndex = 121
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(458, 164)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl8.TabIndex = 127
        Me.LabelControl8.Text = "Sex"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(374, 165)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl7.TabIndex = 126
        Me.LabelControl7.Text = "/"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(314, 165)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl6.TabIndex = 123
        Me.LabelControl6.Text = "/"
        '
        'cboDOBYear
        '
        Me.cboDOBYear.EditValue = "1980"
        Me.cboDOBYear.EnterMoveNextControl = True
        Me.cboDOBYear.Location = New System.Drawing.Point(384, 162)
        Me.cboDOBYear.Name = "cboDOBYear"
        Me.cboDOBYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDOBYear.Properties.ReadOnly = True
        Me.cboDOBYear.Size = New System.Drawing.Size(55, 20)
        Me.cboDOBYear.TabIndex = 112
        '
        'cboDOBMonth
        '
        Me.cboDOBMonth.EditValue = "1"
        Me.cboDOBMonth.EnterMoveNextControl = True
        Me.cboDOBMonth.Location = New System.Drawing.Point(324, 162)
        Me.cboDOBMonth.Name = "cboDOBMonth"
        Me.cboDOBMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDOBMonth.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboDOBMonth.Properties.ReadOnly = True
        Me.cboDOBMonth.Size = New System.Drawing.Size(44, 20)
        Me.cboDOBMonth.TabIndex = 111
        '
        'cboDOBDay
        '
        Me.cboDOBDay.EditValue = "1"
        Me.cboDOBDay.EnterMoveNextControl = True
        Me.cboDOBDay.Location = New System.Drawing.Point(264, 162)
        Me.cboDOBDay.Name = "cboDOBDay"
        Me.cboDOBDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDOBDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDOBDay.Properties.ReadOnly = True
        Me.cboDOBDay.Size = New System.Drawing.Size(44, 20)
        Me.cboDOBDay.TabIndex = 109
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(178, 165)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl5.TabIndex = 120
        Me.LabelControl5.Text = "Date of Birth"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(458, 86)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl4.TabIndex = 117
        Me.LabelControl4.Text = "Address"
        '
        'txtAddress3
        '
        Me.txtAddress3.EnterMoveNextControl = True
        Me.txtAddress3.Location = New System.Drawing.Point(512, 135)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Properties.ReadOnly = True
        Me.txtAddress3.Size = New System.Drawing.Size(175, 20)
        Me.txtAddress3.TabIndex = 119
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(512, 109)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Properties.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(175, 20)
        Me.txtAddress2.TabIndex = 116
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(512, 83)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Properties.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(175, 20)
        Me.txtAddress1.TabIndex = 114
        '
        'txtContactPerson
        '
        Me.txtContactPerson.EnterMoveNextControl = True
        Me.txtContactPerson.Location = New System.Drawing.Point(264, 136)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Properties.ReadOnly = True
        Me.txtContactPerson.Size = New System.Drawing.Size(175, 20)
        Me.txtContactPerson.TabIndex = 108
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(178, 139)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 110
        Me.LabelControl3.Text = "Contact Person"
        '
        'txtName
        '
        Me.txtName.EnterMoveNextControl = True
        Me.txtName.Location = New System.Drawing.Point(264, 110)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(175, 20)
        Me.txtName.TabIndex = 107
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(178, 113)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl2.TabIndex = 106
        Me.LabelControl2.Text = "Name"
        '
        'txtMemberCardNo
        '
        Me.txtMemberCardNo.EnterMoveNextControl = True
        Me.txtMemberCardNo.Location = New System.Drawing.Point(264, 84)
        Me.txtMemberCardNo.Name = "txtMemberCardNo"
        Me.txtMemberCardNo.Properties.ReadOnly = True
        Me.txtMemberCardNo.Size = New System.Drawing.Size(175, 20)
        Me.txtMemberCardNo.TabIndex = 104
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(178, 87)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl1.TabIndex = 139
        Me.LabelControl1.Text = "Member Card No"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.EditValue = resources.GetObject("PictureEdit2.EditValue")
        Me.PictureEdit2.Location = New System.Drawing.Point(12, 84)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit2.Size = New System.Drawing.Size(148, 132)
        Me.PictureEdit2.TabIndex = 137
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 84)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(148, 132)
        Me.PictureEdit1.TabIndex = 135
        '
        'lblTotalTransaction
        '
        Me.lblTotalTransaction.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalTransaction.Location = New System.Drawing.Point(108, 470)
        Me.lblTotalTransaction.Name = "lblTotalTransaction"
        Me.lblTotalTransaction.Size = New System.Drawing.Size(4, 13)
        Me.lblTotalTransaction.TabIndex = 144
        Me.lblTotalTransaction.Text = "-"
        '
        'LabelControl16
        '
        Me.LabelControl16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl16.Location = New System.Drawing.Point(12, 470)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl16.TabIndex = 143
        Me.LabelControl16.Text = "Total Transaction :"
        '
        'SearchMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 495)
        Me.Controls.Add(Me.lblTotalTransaction)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.txtNRIC)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.rbCategory)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.txtCredit)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.txtPoint)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtMobileNo)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.cboSex)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.cboDOBYear)
        Me.Controls.Add(Me.cboDOBMonth)
        Me.Controls.Add(Me.cboDOBDay)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtAddress3)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtMemberCardNo)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit2)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.btnMemberCardNo)
        Me.Controls.Add(Me.txtMemberCardNoSearch)
        Me.KeyPreview = True
        Me.Name = "SearchMember"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Member"
        CType(Me.txtMemberCardNoSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNRIC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCredit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobileNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelephone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDOBYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDOBMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDOBDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMemberCardNoSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnMemberCardNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtNRIC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFaxNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbCategory As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtRemark As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCredit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPoint As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMobileNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTelephone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSex As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDOBYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboDOBMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboDOBDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddress3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemberCardNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lblTotalTransaction As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
End Class
