<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResetDatabase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ResetDatabase))
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit
        Me.chkDeleteAllCustomer = New DevExpress.XtraEditors.CheckEdit
        Me.chkDeleteAllItems = New DevExpress.XtraEditors.CheckEdit
        Me.chkDeleteSupplier = New DevExpress.XtraEditors.CheckEdit
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeleteAllCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeleteAllItems.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDeleteSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 22)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(100, 96)
        Me.PictureEdit1.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(156, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(229, 16)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Warning ! All Data Will Be Delete ! "
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(132, 51)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(290, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Please Backup Your Database Before Reset."
        '
        'btnReset
        '
        Me.btnReset.Appearance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Appearance.Options.UseFont = True
        Me.btnReset.Location = New System.Drawing.Point(206, 95)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(118, 23)
        Me.btnReset.TabIndex = 3
        Me.btnReset.Text = "Reset"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(11, 176)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(79, 175)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(131, 20)
        Me.txtPassword.TabIndex = 5
        '
        'chkDeleteAllCustomer
        '
        Me.chkDeleteAllCustomer.Location = New System.Drawing.Point(12, 138)
        Me.chkDeleteAllCustomer.Name = "chkDeleteAllCustomer"
        Me.chkDeleteAllCustomer.Properties.Caption = "Delete All Customer"
        Me.chkDeleteAllCustomer.Size = New System.Drawing.Size(125, 19)
        Me.chkDeleteAllCustomer.TabIndex = 6
        '
        'chkDeleteAllItems
        '
        Me.chkDeleteAllItems.Location = New System.Drawing.Point(143, 138)
        Me.chkDeleteAllItems.Name = "chkDeleteAllItems"
        Me.chkDeleteAllItems.Properties.Caption = "Delete All Items"
        Me.chkDeleteAllItems.Size = New System.Drawing.Size(125, 19)
        Me.chkDeleteAllItems.TabIndex = 7
        '
        'chkDeleteSupplier
        '
        Me.chkDeleteSupplier.Location = New System.Drawing.Point(260, 138)
        Me.chkDeleteSupplier.Name = "chkDeleteSupplier"
        Me.chkDeleteSupplier.Properties.Caption = "Delete All Supplier"
        Me.chkDeleteSupplier.Size = New System.Drawing.Size(125, 19)
        Me.chkDeleteSupplier.TabIndex = 8
        '
        'ResetDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 207)
        Me.Controls.Add(Me.chkDeleteSupplier)
        Me.Controls.Add(Me.chkDeleteAllItems)
        Me.Controls.Add(Me.chkDeleteAllCustomer)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.MinimumSize = New System.Drawing.Size(463, 210)
        Me.Name = "ResetDatabase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reset Database"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeleteAllCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeleteAllItems.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDeleteSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkDeleteAllCustomer As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDeleteAllItems As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkDeleteSupplier As DevExpress.XtraEditors.CheckEdit
End Class
