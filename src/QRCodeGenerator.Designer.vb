<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QRCodeGenerator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QRCodeGenerator))
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.btngenerate = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtContent = New DevExpress.XtraEditors.TextEdit
        Me.QRCode = New System.Windows.Forms.SaveFileDialog
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(158, 151)
        Me.PictureEdit1.TabIndex = 0
        '
        'btngenerate
        '
        Me.btngenerate.Image = CType(resources.GetObject("btngenerate.Image"), System.Drawing.Image)
        Me.btngenerate.Location = New System.Drawing.Point(445, 129)
        Me.btngenerate.Name = "btngenerate"
        Me.btngenerate.Size = New System.Drawing.Size(93, 34)
        Me.btngenerate.TabIndex = 1
        Me.btngenerate.Text = "Generate"
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(346, 129)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 34)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save As"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(176, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Content"
        '
        'txtContent
        '
        Me.txtContent.EditValue = "http://www.sample.example"
        Me.txtContent.Location = New System.Drawing.Point(176, 31)
        Me.txtContent.Name = "txtContent"
        Me.txtContent.Properties.MaxLength = 4295
        Me.txtContent.Size = New System.Drawing.Size(362, 20)
        Me.txtContent.TabIndex = 4
        '
        'QRCode
        '
        Me.QRCode.FileName = "QRCode"
        Me.QRCode.Filter = "PNG File|*.png"
        '
        'QRCodeGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 173)
        Me.Controls.Add(Me.txtContent)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btngenerate)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Name = "QRCodeGenerator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QRCode Generator"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents btngenerate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents QRCode As System.Windows.Forms.SaveFileDialog
End Class
