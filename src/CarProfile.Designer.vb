<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CarProfile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CarProfile))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboCustomerName = New DevExpress.XtraEditors.LookUpEdit
        Me.btnAddCustomer = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtCarNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboCarType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.picValidCarNo = New System.Windows.Forms.PictureBox
        Me.chkActive = New DevExpress.XtraEditors.CheckEdit
        Me.btnCheckValid = New DevExpress.XtraEditors.SimpleButton
        CType(Me.cboCustomerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCarType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picValidCarNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(21, 24)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Customer Name"
        '
        'cboCustomerName
        '
        Me.cboCustomerName.EnterMoveNextControl = True
        Me.cboCustomerName.Location = New System.Drawing.Point(103, 21)
        Me.cboCustomerName.Name = "cboCustomerName"
        Me.cboCustomerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCustomerName.Properties.NullText = ""
        Me.cboCustomerName.Properties.PopupFormMinSize = New System.Drawing.Size(400, 400)
        Me.cboCustomerName.Size = New System.Drawing.Size(243, 20)
        Me.cboCustomerName.TabIndex = 1
        '
        'btnAddCustomer
        '
        Me.btnAddCustomer.AllowFocus = False
        Me.btnAddCustomer.Location = New System.Drawing.Point(352, 20)
        Me.btnAddCustomer.Name = "btnAddCustomer"
        Me.btnAddCustomer.Size = New System.Drawing.Size(75, 23)
        Me.btnAddCustomer.TabIndex = 2
        Me.btnAddCustomer.Text = "Add Customer"
        Me.btnAddCustomer.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(21, 55)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Car No."
        '
        'txtCarNo
        '
        Me.txtCarNo.Location = New System.Drawing.Point(103, 52)
        Me.txtCarNo.Name = "txtCarNo"
        Me.txtCarNo.Size = New System.Drawing.Size(130, 20)
        Me.txtCarNo.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(21, 85)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Car Type"
        '
        'cboCarType
        '
        Me.cboCarType.EnterMoveNextControl = True
        Me.cboCarType.Location = New System.Drawing.Point(103, 82)
        Me.cboCarType.Name = "cboCarType"
        Me.cboCarType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCarType.Size = New System.Drawing.Size(243, 20)
        Me.cboCarType.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(271, 227)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "Close"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(352, 227)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        '
        'picValidCarNo
        '
        Me.picValidCarNo.Image = CType(resources.GetObject("picValidCarNo.Image"), System.Drawing.Image)
        Me.picValidCarNo.Location = New System.Drawing.Point(318, 53)
        Me.picValidCarNo.Name = "picValidCarNo"
        Me.picValidCarNo.Size = New System.Drawing.Size(19, 18)
        Me.picValidCarNo.TabIndex = 36
        Me.picValidCarNo.TabStop = False
        Me.picValidCarNo.Visible = False
        '
        'chkActive
        '
        Me.chkActive.EditValue = 1
        Me.chkActive.Location = New System.Drawing.Point(101, 110)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Properties.Caption = "Active"
        Me.chkActive.Properties.ValueChecked = 1
        Me.chkActive.Properties.ValueUnchecked = 0
        Me.chkActive.Size = New System.Drawing.Size(75, 19)
        Me.chkActive.TabIndex = 37
        '
        'btnCheckValid
        '
        Me.btnCheckValid.AllowFocus = False
        Me.btnCheckValid.Location = New System.Drawing.Point(239, 50)
        Me.btnCheckValid.Name = "btnCheckValid"
        Me.btnCheckValid.Size = New System.Drawing.Size(75, 23)
        Me.btnCheckValid.TabIndex = 38
        Me.btnCheckValid.Text = "Check Valid"
        '
        'CarProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 262)
        Me.Controls.Add(Me.btnCheckValid)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.picValidCarNo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cboCarType)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtCarNo)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnAddCustomer)
        Me.Controls.Add(Me.cboCustomerName)
        Me.Controls.Add(Me.LabelControl1)
        Me.MaximumSize = New System.Drawing.Size(453, 301)
        Me.MinimumSize = New System.Drawing.Size(453, 301)
        Me.Name = "CarProfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Car Profile"
        CType(Me.cboCustomerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCarType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValidCarNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCustomerName As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnAddCustomer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCarNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCarType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picValidCarNo As System.Windows.Forms.PictureBox
    Friend WithEvents chkActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCheckValid As DevExpress.XtraEditors.SimpleButton
End Class
