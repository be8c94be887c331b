<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNB_Discount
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.btnNumDot = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum00 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum0 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum9 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum8 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum7 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNumNegatif = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum6 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum5 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum4 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum3 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnNum1 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtDiscount = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btnOK)
        Me.GroupControl1.Controls.Add(Me.btnNumDot)
        Me.GroupControl1.Controls.Add(Me.btnNum00)
        Me.GroupControl1.Controls.Add(Me.btnNum0)
        Me.GroupControl1.Controls.Add(Me.btnNum9)
        Me.GroupControl1.Controls.Add(Me.btnNum8)
        Me.GroupControl1.Controls.Add(Me.btnNum7)
        Me.GroupControl1.Controls.Add(Me.btnNumNegatif)
        Me.GroupControl1.Controls.Add(Me.btnNum6)
        Me.GroupControl1.Controls.Add(Me.btnNum5)
        Me.GroupControl1.Controls.Add(Me.btnNum4)
        Me.GroupControl1.Controls.Add(Me.SimpleButton6)
        Me.GroupControl1.Controls.Add(Me.btnNum3)
        Me.GroupControl1.Controls.Add(Me.btnNum2)
        Me.GroupControl1.Controls.Add(Me.btnNum1)
        Me.GroupControl1.Location = New System.Drawing.Point(24, 78)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(343, 254)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Num"
        '
        'btnOK
        '
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(255, 138)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(71, 98)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'btnNumDot
        '
        Me.btnNumDot.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNumDot.Appearance.Options.UseFont = True
        Me.btnNumDot.Location = New System.Drawing.Point(174, 190)
        Me.btnNumDot.Name = "btnNumDot"
        Me.btnNumDot.Size = New System.Drawing.Size(73, 46)
        Me.btnNumDot.TabIndex = 13
        Me.btnNumDot.Text = "."
        '
        'btnNum00
        '
        Me.btnNum00.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum00.Appearance.Options.UseFont = True
        Me.btnNum00.Location = New System.Drawing.Point(95, 190)
        Me.btnNum00.Name = "btnNum00"
        Me.btnNum00.Size = New System.Drawing.Size(73, 46)
        Me.btnNum00.TabIndex = 12
        Me.btnNum00.Text = "00"
        '
        'btnNum0
        '
        Me.btnNum0.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum0.Appearance.Options.UseFont = True
        Me.btnNum0.Location = New System.Drawing.Point(16, 190)
        Me.btnNum0.Name = "btnNum0"
        Me.btnNum0.Size = New System.Drawing.Size(73, 46)
        Me.btnNum0.TabIndex = 11
        Me.btnNum0.Text = "0"
        '
        'btnNum9
        '
        Me.btnNum9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum9.Appearance.Options.UseFont = True
        Me.btnNum9.Location = New System.Drawing.Point(174, 138)
        Me.btnNum9.Name = "btnNum9"
        Me.btnNum9.Size = New System.Drawing.Size(73, 46)
        Me.btnNum9.TabIndex = 10
        Me.btnNum9.Text = "9"
        '
        'btnNum8
        '
        Me.btnNum8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum8.Appearance.Options.UseFont = True
        Me.btnNum8.Location = New System.Drawing.Point(95, 138)
        Me.btnNum8.Name = "btnNum8"
        Me.btnNum8.Size = New System.Drawing.Size(73, 46)
        Me.btnNum8.TabIndex = 9
        Me.btnNum8.Text = "8"
        '
        'btnNum7
        '
        Me.btnNum7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum7.Appearance.Options.UseFont = True
        Me.btnNum7.Location = New System.Drawing.Point(16, 138)
        Me.btnNum7.Name = "btnNum7"
        Me.btnNum7.Size = New System.Drawing.Size(73, 46)
        Me.btnNum7.TabIndex = 8
        Me.btnNum7.Text = "7"
        '
        'btnNumNegatif
        '
        Me.btnNumNegatif.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNumNegatif.Appearance.Options.UseFont = True
        Me.btnNumNegatif.Location = New System.Drawing.Point(253, 86)
        Me.btnNumNegatif.Name = "btnNumNegatif"
        Me.btnNumNegatif.Size = New System.Drawing.Size(73, 46)
        Me.btnNumNegatif.TabIndex = 7
        Me.btnNumNegatif.Text = "%"
        '
        'btnNum6
        '
        Me.btnNum6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum6.Appearance.Options.UseFont = True
        Me.btnNum6.Location = New System.Drawing.Point(174, 86)
        Me.btnNum6.Name = "btnNum6"
        Me.btnNum6.Size = New System.Drawing.Size(73, 46)
        Me.btnNum6.TabIndex = 6
        Me.btnNum6.Text = "6"
        '
        'btnNum5
        '
        Me.btnNum5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum5.Appearance.Options.UseFont = True
        Me.btnNum5.Location = New System.Drawing.Point(95, 86)
        Me.btnNum5.Name = "btnNum5"
        Me.btnNum5.Size = New System.Drawing.Size(73, 46)
        Me.btnNum5.TabIndex = 5
        Me.btnNum5.Text = "5"
        '
        'btnNum4
        '
        Me.btnNum4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum4.Appearance.Options.UseFont = True
        Me.btnNum4.Location = New System.Drawing.Point(16, 86)
        Me.btnNum4.Name = "btnNum4"
        Me.btnNum4.Size = New System.Drawing.Size(73, 46)
        Me.btnNum4.TabIndex = 4
        Me.btnNum4.Text = "4"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Location = New System.Drawing.Point(253, 34)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(73, 46)
        Me.SimpleButton6.TabIndex = 3
        Me.SimpleButton6.Text = "DEL"
        '
        'btnNum3
        '
        Me.btnNum3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum3.Appearance.Options.UseFont = True
        Me.btnNum3.Location = New System.Drawing.Point(174, 34)
        Me.btnNum3.Name = "btnNum3"
        Me.btnNum3.Size = New System.Drawing.Size(73, 46)
        Me.btnNum3.TabIndex = 2
        Me.btnNum3.Text = "3"
        '
        'btnNum2
        '
        Me.btnNum2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum2.Appearance.Options.UseFont = True
        Me.btnNum2.Location = New System.Drawing.Point(95, 34)
        Me.btnNum2.Name = "btnNum2"
        Me.btnNum2.Size = New System.Drawing.Size(73, 46)
        Me.btnNum2.TabIndex = 1
        Me.btnNum2.Text = "2"
        '
        'btnNum1
        '
        Me.btnNum1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum1.Appearance.Options.UseFont = True
        Me.btnNum1.Location = New System.Drawing.Point(16, 34)
        Me.btnNum1.Name = "btnNum1"
        Me.btnNum1.Size = New System.Drawing.Size(73, 46)
        Me.btnNum1.TabIndex = 0
        Me.btnNum1.Text = "1"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(24, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(228, 16)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Discount (Percentage or $Amount)"
        '
        'txtDiscount
        '
        Me.txtDiscount.EditValue = ""
        Me.txtDiscount.Location = New System.Drawing.Point(24, 39)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Properties.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.txtDiscount.Properties.Appearance.Options.UseFont = True
        Me.txtDiscount.Properties.Appearance.Options.UseForeColor = True
        Me.txtDiscount.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDiscount.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtDiscount.Properties.NullText = "E.g.  20% or 2.50"
        Me.txtDiscount.Size = New System.Drawing.Size(343, 26)
        Me.txtDiscount.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl2.Location = New System.Drawing.Point(258, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "E.g.  20% or 2.50"
        '
        'FNB_Discount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 347)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtDiscount)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FNB_Discount"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Discount"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNumDot As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum00 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNumNegatif As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiscount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
