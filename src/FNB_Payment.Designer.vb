<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNB_Payment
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
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNumDot = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum00 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum9 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum8 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum7 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNumNegatif = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum6 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNum1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtToPay = New DevExpress.XtraEditors.TextEdit()
        Me.txtAmountReceived = New DevExpress.XtraEditors.TextEdit()
        Me.btnBackToSales = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem01 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem02 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem03 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem04 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem05 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem06 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txtToPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmountReceived.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(646, 105)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(73, 150)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "FULL"
        '
        'btnNumDot
        '
        Me.btnNumDot.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNumDot.Appearance.Options.UseFont = True
        Me.btnNumDot.Location = New System.Drawing.Point(567, 209)
        Me.btnNumDot.Name = "btnNumDot"
        Me.btnNumDot.Size = New System.Drawing.Size(73, 46)
        Me.btnNumDot.TabIndex = 13
        Me.btnNumDot.Text = "."
        '
        'btnNum00
        '
        Me.btnNum00.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum00.Appearance.Options.UseFont = True
        Me.btnNum00.Location = New System.Drawing.Point(488, 209)
        Me.btnNum00.Name = "btnNum00"
        Me.btnNum00.Size = New System.Drawing.Size(73, 46)
        Me.btnNum00.TabIndex = 12
        Me.btnNum00.Text = "00"
        '
        'btnNum0
        '
        Me.btnNum0.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum0.Appearance.Options.UseFont = True
        Me.btnNum0.Location = New System.Drawing.Point(409, 209)
        Me.btnNum0.Name = "btnNum0"
        Me.btnNum0.Size = New System.Drawing.Size(73, 46)
        Me.btnNum0.TabIndex = 11
        Me.btnNum0.Text = "0"
        '
        'btnNum9
        '
        Me.btnNum9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum9.Appearance.Options.UseFont = True
        Me.btnNum9.Location = New System.Drawing.Point(567, 157)
        Me.btnNum9.Name = "btnNum9"
        Me.btnNum9.Size = New System.Drawing.Size(73, 46)
        Me.btnNum9.TabIndex = 10
        Me.btnNum9.Text = "9"
        '
        'btnNum8
        '
        Me.btnNum8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum8.Appearance.Options.UseFont = True
        Me.btnNum8.Location = New System.Drawing.Point(488, 157)
        Me.btnNum8.Name = "btnNum8"
        Me.btnNum8.Size = New System.Drawing.Size(73, 46)
        Me.btnNum8.TabIndex = 9
        Me.btnNum8.Text = "8"
        '
        'btnNum7
        '
        Me.btnNum7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum7.Appearance.Options.UseFont = True
        Me.btnNum7.Location = New System.Drawing.Point(409, 157)
        Me.btnNum7.Name = "btnNum7"
        Me.btnNum7.Size = New System.Drawing.Size(73, 46)
        Me.btnNum7.TabIndex = 8
        Me.btnNum7.Text = "7"
        '
        'btnNumNegatif
        '
        Me.btnNumNegatif.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNumNegatif.Appearance.Options.UseFont = True
        Me.btnNumNegatif.Location = New System.Drawing.Point(524, 279)
        Me.btnNumNegatif.Name = "btnNumNegatif"
        Me.btnNumNegatif.Size = New System.Drawing.Size(73, 46)
        Me.btnNumNegatif.TabIndex = 7
        Me.btnNumNegatif.Text = "+/-"
        Me.btnNumNegatif.Visible = False
        '
        'btnNum6
        '
        Me.btnNum6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum6.Appearance.Options.UseFont = True
        Me.btnNum6.Location = New System.Drawing.Point(567, 105)
        Me.btnNum6.Name = "btnNum6"
        Me.btnNum6.Size = New System.Drawing.Size(73, 46)
        Me.btnNum6.TabIndex = 6
        Me.btnNum6.Text = "6"
        '
        'btnNum5
        '
        Me.btnNum5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum5.Appearance.Options.UseFont = True
        Me.btnNum5.Location = New System.Drawing.Point(488, 105)
        Me.btnNum5.Name = "btnNum5"
        Me.btnNum5.Size = New System.Drawing.Size(73, 46)
        Me.btnNum5.TabIndex = 5
        Me.btnNum5.Text = "5"
        '
        'btnNum4
        '
        Me.btnNum4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum4.Appearance.Options.UseFont = True
        Me.btnNum4.Location = New System.Drawing.Point(409, 105)
        Me.btnNum4.Name = "btnNum4"
        Me.btnNum4.Size = New System.Drawing.Size(73, 46)
        Me.btnNum4.TabIndex = 4
        Me.btnNum4.Text = "4"
        '
        'btnDel
        '
        Me.btnDel.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Appearance.Options.UseFont = True
        Me.btnDel.Location = New System.Drawing.Point(646, 53)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(73, 46)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "DEL"
        '
        'btnNum3
        '
        Me.btnNum3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum3.Appearance.Options.UseFont = True
        Me.btnNum3.Location = New System.Drawing.Point(567, 53)
        Me.btnNum3.Name = "btnNum3"
        Me.btnNum3.Size = New System.Drawing.Size(73, 46)
        Me.btnNum3.TabIndex = 2
        Me.btnNum3.Text = "3"
        '
        'btnNum2
        '
        Me.btnNum2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum2.Appearance.Options.UseFont = True
        Me.btnNum2.Location = New System.Drawing.Point(488, 53)
        Me.btnNum2.Name = "btnNum2"
        Me.btnNum2.Size = New System.Drawing.Size(73, 46)
        Me.btnNum2.TabIndex = 1
        Me.btnNum2.Text = "2"
        '
        'btnNum1
        '
        Me.btnNum1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum1.Appearance.Options.UseFont = True
        Me.btnNum1.Location = New System.Drawing.Point(409, 53)
        Me.btnNum1.Name = "btnNum1"
        Me.btnNum1.Size = New System.Drawing.Size(73, 46)
        Me.btnNum1.TabIndex = 0
        Me.btnNum1.Text = "1"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(171, 19)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(54, 19)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "To Pay "
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(136, 88)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(124, 19)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Amount Received"
        '
        'txtToPay
        '
        Me.txtToPay.Location = New System.Drawing.Point(110, 44)
        Me.txtToPay.Name = "txtToPay"
        Me.txtToPay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToPay.Properties.Appearance.Options.UseFont = True
        Me.txtToPay.Properties.Appearance.Options.UseTextOptions = True
        Me.txtToPay.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtToPay.Properties.ReadOnly = True
        Me.txtToPay.Size = New System.Drawing.Size(176, 29)
        Me.txtToPay.TabIndex = 8
        '
        'txtAmountReceived
        '
        Me.txtAmountReceived.Location = New System.Drawing.Point(110, 113)
        Me.txtAmountReceived.Name = "txtAmountReceived"
        Me.txtAmountReceived.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmountReceived.Properties.Appearance.Options.UseFont = True
        Me.txtAmountReceived.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAmountReceived.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAmountReceived.Properties.Mask.EditMask = "n"
        Me.txtAmountReceived.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAmountReceived.Size = New System.Drawing.Size(176, 29)
        Me.txtAmountReceived.TabIndex = 9
        '
        'btnBackToSales
        '
        Me.btnBackToSales.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackToSales.Appearance.Options.UseFont = True
        Me.btnBackToSales.Location = New System.Drawing.Point(603, 279)
        Me.btnBackToSales.Name = "btnBackToSales"
        Me.btnBackToSales.Size = New System.Drawing.Size(116, 41)
        Me.btnBackToSales.TabIndex = 10
        Me.btnBackToSales.Text = "Back To Sale"
        '
        'btnItem01
        '
        Me.btnItem01.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem01.Appearance.Options.UseFont = True
        Me.btnItem01.Enabled = False
        Me.btnItem01.Location = New System.Drawing.Point(12, 157)
        Me.btnItem01.Name = "btnItem01"
        Me.btnItem01.Size = New System.Drawing.Size(116, 46)
        Me.btnItem01.TabIndex = 15
        '
        'btnItem02
        '
        Me.btnItem02.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem02.Appearance.Options.UseFont = True
        Me.btnItem02.Enabled = False
        Me.btnItem02.Location = New System.Drawing.Point(134, 157)
        Me.btnItem02.Name = "btnItem02"
        Me.btnItem02.Size = New System.Drawing.Size(116, 46)
        Me.btnItem02.TabIndex = 16
        '
        'btnItem03
        '
        Me.btnItem03.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem03.Appearance.Options.UseFont = True
        Me.btnItem03.Enabled = False
        Me.btnItem03.Location = New System.Drawing.Point(256, 157)
        Me.btnItem03.Name = "btnItem03"
        Me.btnItem03.Size = New System.Drawing.Size(116, 46)
        Me.btnItem03.TabIndex = 17
        '
        'btnItem04
        '
        Me.btnItem04.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem04.Appearance.Options.UseFont = True
        Me.btnItem04.Enabled = False
        Me.btnItem04.Location = New System.Drawing.Point(12, 209)
        Me.btnItem04.Name = "btnItem04"
        Me.btnItem04.Size = New System.Drawing.Size(116, 46)
        Me.btnItem04.TabIndex = 18
        '
        'btnItem05
        '
        Me.btnItem05.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem05.Appearance.Options.UseFont = True
        Me.btnItem05.Enabled = False
        Me.btnItem05.Location = New System.Drawing.Point(134, 209)
        Me.btnItem05.Name = "btnItem05"
        Me.btnItem05.Size = New System.Drawing.Size(116, 46)
        Me.btnItem05.TabIndex = 19
        '
        'btnItem06
        '
        Me.btnItem06.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem06.Appearance.Options.UseFont = True
        Me.btnItem06.Enabled = False
        Me.btnItem06.Location = New System.Drawing.Point(256, 209)
        Me.btnItem06.Name = "btnItem06"
        Me.btnItem06.Size = New System.Drawing.Size(116, 46)
        Me.btnItem06.TabIndex = 20
        '
        'FNB_Payment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(741, 332)
        Me.Controls.Add(Me.btnItem06)
        Me.Controls.Add(Me.btnItem05)
        Me.Controls.Add(Me.btnItem04)
        Me.Controls.Add(Me.btnItem03)
        Me.Controls.Add(Me.btnItem02)
        Me.Controls.Add(Me.btnItem01)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnNumDot)
        Me.Controls.Add(Me.btnBackToSales)
        Me.Controls.Add(Me.btnNum00)
        Me.Controls.Add(Me.txtAmountReceived)
        Me.Controls.Add(Me.btnNum0)
        Me.Controls.Add(Me.txtToPay)
        Me.Controls.Add(Me.btnNum9)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnNum8)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnNum7)
        Me.Controls.Add(Me.btnNum1)
        Me.Controls.Add(Me.btnNumNegatif)
        Me.Controls.Add(Me.btnNum2)
        Me.Controls.Add(Me.btnNum6)
        Me.Controls.Add(Me.btnNum3)
        Me.Controls.Add(Me.btnNum5)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnNum4)
        Me.Name = "FNB_Payment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment"
        CType(Me.txtToPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmountReceived.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents btnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNum1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtToPay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAmountReceived As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnBackToSales As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem01 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem02 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem03 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem04 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem05 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem06 As DevExpress.XtraEditors.SimpleButton
End Class
