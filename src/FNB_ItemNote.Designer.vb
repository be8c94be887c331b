<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNB_ItemNote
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtNote = New DevExpress.XtraEditors.MemoEdit
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc01 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc02 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc03 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc04 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc05 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc06 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc07 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc08 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc09 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc10 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc11 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc12 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc13 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc14 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDesc15 = New DevExpress.XtraEditors.SimpleButton
        Me.btnCLear = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(14, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(182, 18)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Add Note To The Item"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(12, 46)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Size = New System.Drawing.Size(560, 83)
        Me.txtNote.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Location = New System.Drawing.Point(382, 442)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 46)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.Options.UseFont = True
        Me.btnOK.Location = New System.Drawing.Point(480, 442)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 46)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnDesc01
        '
        Me.btnDesc01.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc01.Appearance.Options.UseFont = True
        Me.btnDesc01.Location = New System.Drawing.Point(14, 135)
        Me.btnDesc01.Name = "btnDesc01"
        Me.btnDesc01.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc01.TabIndex = 4
        '
        'btnDesc02
        '
        Me.btnDesc02.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc02.Appearance.Options.UseFont = True
        Me.btnDesc02.Location = New System.Drawing.Point(202, 135)
        Me.btnDesc02.Name = "btnDesc02"
        Me.btnDesc02.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc02.TabIndex = 5
        '
        'btnDesc03
        '
        Me.btnDesc03.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc03.Appearance.Options.UseFont = True
        Me.btnDesc03.Location = New System.Drawing.Point(390, 135)
        Me.btnDesc03.Name = "btnDesc03"
        Me.btnDesc03.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc03.TabIndex = 6
        '
        'btnDesc04
        '
        Me.btnDesc04.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc04.Appearance.Options.UseFont = True
        Me.btnDesc04.Location = New System.Drawing.Point(14, 194)
        Me.btnDesc04.Name = "btnDesc04"
        Me.btnDesc04.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc04.TabIndex = 7
        '
        'btnDesc05
        '
        Me.btnDesc05.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc05.Appearance.Options.UseFont = True
        Me.btnDesc05.Location = New System.Drawing.Point(202, 194)
        Me.btnDesc05.Name = "btnDesc05"
        Me.btnDesc05.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc05.TabIndex = 8
        '
        'btnDesc06
        '
        Me.btnDesc06.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc06.Appearance.Options.UseFont = True
        Me.btnDesc06.Location = New System.Drawing.Point(390, 194)
        Me.btnDesc06.Name = "btnDesc06"
        Me.btnDesc06.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc06.TabIndex = 9
        '
        'btnDesc07
        '
        Me.btnDesc07.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc07.Appearance.Options.UseFont = True
        Me.btnDesc07.Location = New System.Drawing.Point(14, 253)
        Me.btnDesc07.Name = "btnDesc07"
        Me.btnDesc07.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc07.TabIndex = 10
        '
        'btnDesc08
        '
        Me.btnDesc08.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc08.Appearance.Options.UseFont = True
        Me.btnDesc08.Location = New System.Drawing.Point(202, 253)
        Me.btnDesc08.Name = "btnDesc08"
        Me.btnDesc08.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc08.TabIndex = 11
        '
        'btnDesc09
        '
        Me.btnDesc09.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc09.Appearance.Options.UseFont = True
        Me.btnDesc09.Location = New System.Drawing.Point(390, 253)
        Me.btnDesc09.Name = "btnDesc09"
        Me.btnDesc09.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc09.TabIndex = 12
        '
        'btnDesc10
        '
        Me.btnDesc10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc10.Appearance.Options.UseFont = True
        Me.btnDesc10.Location = New System.Drawing.Point(14, 312)
        Me.btnDesc10.Name = "btnDesc10"
        Me.btnDesc10.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc10.TabIndex = 13
        '
        'btnDesc11
        '
        Me.btnDesc11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc11.Appearance.Options.UseFont = True
        Me.btnDesc11.Location = New System.Drawing.Point(202, 312)
        Me.btnDesc11.Name = "btnDesc11"
        Me.btnDesc11.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc11.TabIndex = 14
        '
        'btnDesc12
        '
        Me.btnDesc12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc12.Appearance.Options.UseFont = True
        Me.btnDesc12.Location = New System.Drawing.Point(390, 312)
        Me.btnDesc12.Name = "btnDesc12"
        Me.btnDesc12.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc12.TabIndex = 15
        '
        'btnDesc13
        '
        Me.btnDesc13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc13.Appearance.Options.UseFont = True
        Me.btnDesc13.Location = New System.Drawing.Point(14, 371)
        Me.btnDesc13.Name = "btnDesc13"
        Me.btnDesc13.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc13.TabIndex = 16
        '
        'btnDesc14
        '
        Me.btnDesc14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc14.Appearance.Options.UseFont = True
        Me.btnDesc14.Location = New System.Drawing.Point(202, 371)
        Me.btnDesc14.Name = "btnDesc14"
        Me.btnDesc14.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc14.TabIndex = 17
        '
        'btnDesc15
        '
        Me.btnDesc15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc15.Appearance.Options.UseFont = True
        Me.btnDesc15.Location = New System.Drawing.Point(390, 371)
        Me.btnDesc15.Name = "btnDesc15"
        Me.btnDesc15.Size = New System.Drawing.Size(182, 53)
        Me.btnDesc15.TabIndex = 18
        '
        'btnCLear
        '
        Me.btnCLear.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLear.Appearance.Options.UseFont = True
        Me.btnCLear.Location = New System.Drawing.Point(12, 442)
        Me.btnCLear.Name = "btnCLear"
        Me.btnCLear.Size = New System.Drawing.Size(92, 46)
        Me.btnCLear.TabIndex = 19
        Me.btnCLear.Text = "Clear"
        '
        'FNB_ItemNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 500)
        Me.Controls.Add(Me.btnCLear)
        Me.Controls.Add(Me.btnDesc15)
        Me.Controls.Add(Me.btnDesc14)
        Me.Controls.Add(Me.btnDesc13)
        Me.Controls.Add(Me.btnDesc12)
        Me.Controls.Add(Me.btnDesc11)
        Me.Controls.Add(Me.btnDesc10)
        Me.Controls.Add(Me.btnDesc09)
        Me.Controls.Add(Me.btnDesc08)
        Me.Controls.Add(Me.btnDesc07)
        Me.Controls.Add(Me.btnDesc06)
        Me.Controls.Add(Me.btnDesc05)
        Me.Controls.Add(Me.btnDesc04)
        Me.Controls.Add(Me.btnDesc03)
        Me.Controls.Add(Me.btnDesc02)
        Me.Controls.Add(Me.btnDesc01)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MinimumSize = New System.Drawing.Size(494, 323)
        Me.Name = "FNB_ItemNote"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Note"
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc01 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc02 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc03 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc04 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc05 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc06 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc07 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc08 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc09 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCLear As DevExpress.XtraEditors.SimpleButton
End Class
