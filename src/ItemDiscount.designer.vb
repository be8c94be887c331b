<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemDiscount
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
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.txtDiscount = New DevExpress.XtraEditors.TextEdit
        Me.lblName = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.chkPercent = New DevExpress.XtraEditors.CheckButton
        Me.chkAmt = New DevExpress.XtraEditors.CheckButton
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(178, 186)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 50)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'txtDiscount
        '
        Me.txtDiscount.Location = New System.Drawing.Point(142, 141)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Properties.Appearance.Options.UseFont = True
        Me.txtDiscount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDiscount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtDiscount.Size = New System.Drawing.Size(169, 29)
        Me.txtDiscount.TabIndex = 8
        '
        'lblName
        '
        Me.lblName.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(112, 20)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(91, 18)
        Me.lblName.TabIndex = 6
        Me.lblName.Text = "Item Name :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(15, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(91, 18)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Item Name :"
        '
        'chkPercent
        '
        Me.chkPercent.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPercent.Appearance.Options.UseFont = True
        Me.chkPercent.Checked = True
        Me.chkPercent.GroupIndex = 1
        Me.chkPercent.Location = New System.Drawing.Point(17, 72)
        Me.chkPercent.Name = "chkPercent"
        Me.chkPercent.Size = New System.Drawing.Size(207, 44)
        Me.chkPercent.TabIndex = 10
        Me.chkPercent.Text = "DISCUNT WITH %"
        '
        'chkAmt
        '
        Me.chkAmt.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAmt.Appearance.Options.UseFont = True
        Me.chkAmt.GroupIndex = 1
        Me.chkAmt.Location = New System.Drawing.Point(236, 72)
        Me.chkAmt.Name = "chkAmt"
        Me.chkAmt.Size = New System.Drawing.Size(219, 44)
        Me.chkAmt.TabIndex = 11
        Me.chkAmt.TabStop = False
        Me.chkAmt.Text = "DISCUNT WITH AMT ($)"
        '
        'ItemDiscount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 248)
        Me.Controls.Add(Me.chkAmt)
        Me.Controls.Add(Me.chkPercent)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDiscount)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "ItemDiscount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Discount"
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDiscount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkPercent As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAmt As DevExpress.XtraEditors.CheckButton
End Class
