<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefaultSalesPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DefaultSalesPanel))
        Me.chkCashBill = New DevExpress.XtraEditors.CheckEdit
        Me.chkInvoice = New DevExpress.XtraEditors.CheckEdit
        Me.chkPOS = New DevExpress.XtraEditors.CheckEdit
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        CType(Me.chkCashBill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCashBill
        '
        Me.chkCashBill.EditValue = True
        Me.chkCashBill.Location = New System.Drawing.Point(12, 12)
        Me.chkCashBill.Name = "chkCashBill"
        Me.chkCashBill.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCashBill.Properties.Appearance.Options.UseFont = True
        Me.chkCashBill.Properties.Caption = "CASH BILL"
        Me.chkCashBill.Properties.RadioGroupIndex = 1
        Me.chkCashBill.Size = New System.Drawing.Size(114, 21)
        Me.chkCashBill.TabIndex = 0
        '
        'chkInvoice
        '
        Me.chkInvoice.Location = New System.Drawing.Point(12, 39)
        Me.chkInvoice.Name = "chkInvoice"
        Me.chkInvoice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInvoice.Properties.Appearance.Options.UseFont = True
        Me.chkInvoice.Properties.Caption = "INVOICE"
        Me.chkInvoice.Properties.RadioGroupIndex = 1
        Me.chkInvoice.Size = New System.Drawing.Size(75, 21)
        Me.chkInvoice.TabIndex = 1
        Me.chkInvoice.TabStop = False
        '
        'chkPOS
        '
        Me.chkPOS.Location = New System.Drawing.Point(12, 66)
        Me.chkPOS.Name = "chkPOS"
        Me.chkPOS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPOS.Properties.Appearance.Options.UseFont = True
        Me.chkPOS.Properties.Caption = "POS"
        Me.chkPOS.Properties.RadioGroupIndex = 1
        Me.chkPOS.Size = New System.Drawing.Size(75, 21)
        Me.chkPOS.TabIndex = 2
        Me.chkPOS.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(289, 91)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 33)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "OK"
        '
        'DefaultSalesPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 136)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkPOS)
        Me.Controls.Add(Me.chkInvoice)
        Me.Controls.Add(Me.chkCashBill)
        Me.MaximumSize = New System.Drawing.Size(392, 175)
        Me.MinimumSize = New System.Drawing.Size(392, 175)
        Me.Name = "DefaultSalesPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Default Sales Panel"
        CType(Me.chkCashBill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkCashBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkInvoice As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPOS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
End Class
