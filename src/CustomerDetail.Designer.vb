<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerDetail
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.rbCategory = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemberCardNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtContactPerson = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtNRIC = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.cboDOB = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cboSex = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.cboCustomerCategory = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.cboBelongTo = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtTelephone = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtMobileNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtGSTNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress3 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress4 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit
        Me.lblPoint = New DevExpress.XtraEditors.LabelControl
        Me.lblCredit = New DevExpress.XtraEditors.LabelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Category"
        '
        'rbCategory
        '
        Me.rbCategory.Location = New System.Drawing.Point(110, 12)
        Me.rbCategory.Name = "rbCategory"
        Me.rbCategory.Size = New System.Drawing.Size(470, 25)
        Me.rbCategory.TabIndex = 1
        Me.rbCategory.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Individual"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Company"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Non Member"), New DevExpress.XtraEditors.Controls.RadioGroupItem(4, "Student")})
        Me.rbCategory.EditValue = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 51)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Member Card No"
        '
        'txtMemberCardNo
        '
        Me.txtMemberCardNo.Location = New System.Drawing.Point(110, 48)
        Me.txtMemberCardNo.Name = "txtMemberCardNo"
        Me.txtMemberCardNo.Size = New System.Drawing.Size(180, 20)
        Me.txtMemberCardNo.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 77)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 74)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(180, 20)
        Me.txtName.TabIndex = 5
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtName, ConditionValidationRule1)
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 103)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Contact Person"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.Location = New System.Drawing.Point(110, 100)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(180, 20)
        Me.txtContactPerson.TabIndex = 7
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 129)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "NRIC"
        '
        'txtNRIC
        '
        Me.txtNRIC.Location = New System.Drawing.Point(110, 126)
        Me.txtNRIC.Name = "txtNRIC"
        Me.txtNRIC.Size = New System.Drawing.Size(180, 20)
        Me.txtNRIC.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(12, 155)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Date Of Birth"
        '
        'cboDOB
        '
        Me.cboDOB.Location = New System.Drawing.Point(110, 152)
        Me.cboDOB.Name = "cboDOB"
        Me.cboDOB.Size = New System.Drawing.Size(180, 20)
        Me.cboDOB.TabIndex = 11
        Me.cboDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(12, 181)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Sex"
        '
        'cboSex
        '
        Me.cboSex.Location = New System.Drawing.Point(110, 178)
        Me.cboSex.Name = "cboSex"
        Me.cboSex.Size = New System.Drawing.Size(180, 20)
        Me.cboSex.TabIndex = 13
        Me.cboSex.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSex.Properties.Items.AddRange(New Object() {"MALE", "FEMALE"})
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(12, 207)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl8.TabIndex = 14
        Me.LabelControl8.Text = "Customer Category"
        '
        'cboCustomerCategory
        '
        Me.cboCustomerCategory.Location = New System.Drawing.Point(110, 204)
        Me.cboCustomerCategory.Name = "cboCustomerCategory"
        Me.cboCustomerCategory.Size = New System.Drawing.Size(180, 20)
        Me.cboCustomerCategory.TabIndex = 15
        Me.cboCustomerCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(12, 233)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl9.TabIndex = 16
        Me.LabelControl9.Text = "Belong To"
        '
        'cboBelongTo
        '
        Me.cboBelongTo.Location = New System.Drawing.Point(110, 230)
        Me.cboBelongTo.Name = "cboBelongTo"
        Me.cboBelongTo.Size = New System.Drawing.Size(180, 20)
        Me.cboBelongTo.TabIndex = 17
        Me.cboBelongTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBelongTo.Properties.NullText = ""
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(310, 51)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl10.TabIndex = 18
        Me.LabelControl10.Text = "Telephone"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(400, 48)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(180, 20)
        Me.txtTelephone.TabIndex = 19
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(310, 77)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl11.TabIndex = 20
        Me.LabelControl11.Text = "Mobile No"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Location = New System.Drawing.Point(400, 74)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(180, 20)
        Me.txtMobileNo.TabIndex = 21
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(310, 103)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl12.TabIndex = 22
        Me.LabelControl12.Text = "Fax No"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.Location = New System.Drawing.Point(400, 100)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(180, 20)
        Me.txtFaxNo.TabIndex = 23
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(310, 129)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl13.TabIndex = 24
        Me.LabelControl13.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(400, 126)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(180, 20)
        Me.txtEmail.TabIndex = 25
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(310, 155)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl14.TabIndex = 26
        Me.LabelControl14.Text = "GST No"
        '
        'txtGSTNo
        '
        Me.txtGSTNo.Location = New System.Drawing.Point(400, 152)
        Me.txtGSTNo.Name = "txtGSTNo"
        Me.txtGSTNo.Size = New System.Drawing.Size(180, 20)
        Me.txtGSTNo.TabIndex = 27
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(310, 181)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl15.TabIndex = 28
        Me.LabelControl15.Text = "Address"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(400, 178)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress1.TabIndex = 29
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(400, 204)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress2.TabIndex = 30
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(400, 230)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress3.TabIndex = 31
        '
        'txtAddress4
        '
        Me.txtAddress4.Location = New System.Drawing.Point(400, 256)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(180, 20)
        Me.txtAddress4.TabIndex = 32
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(12, 285)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl16.TabIndex = 33
        Me.LabelControl16.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(110, 282)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(470, 60)
        Me.txtRemarks.TabIndex = 34
        '
        'lblPoint
        '
        Me.lblPoint.Location = New System.Drawing.Point(110, 352)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.Size = New System.Drawing.Size(150, 13)
        Me.lblPoint.TabIndex = 35
        Me.lblPoint.Text = "Point : 0"
        '
        'lblCredit
        '
        Me.lblCredit.Location = New System.Drawing.Point(270, 352)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.Size = New System.Drawing.Size(150, 13)
        Me.lblCredit.TabIndex = 36
        Me.lblCredit.Text = "Credit : 0"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(424, 385)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 37
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(505, 385)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 38
        Me.btnClose.Text = "Close"
        '
        'CustomerDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 420)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.rbCategory)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtMemberCardNo)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtNRIC)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.cboDOB)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.cboSex)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.cboCustomerCategory)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.cboBelongTo)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.txtMobileNo)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.txtGSTNo)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress3)
        Me.Controls.Add(Me.txtAddress4)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.lblPoint)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "CustomerDetail"
        Me.Text = "Customer Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbCategory As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemberCardNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContactPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNRIC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSex As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCustomerCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboBelongTo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelephone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMobileNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFaxNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGSTNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lblPoint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCredit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
End Class
