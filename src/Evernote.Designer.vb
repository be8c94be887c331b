<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Evernote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Evernote))
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtLoginID_Evernote = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtLoginPassword_Evernote = New DevExpress.XtraEditors.TextEdit
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit
        Me.txtLoginPassword_iSMS = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtLoginID_iSMS = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtOther01_SenderID = New DevExpress.XtraEditors.TextEdit
        Me.chkEvernote = New DevExpress.XtraEditors.CheckEdit
        Me.chkiSMS = New DevExpress.XtraEditors.CheckEdit
        Me.PictureEdit3 = New DevExpress.XtraEditors.PictureEdit
        Me.chkGmail = New DevExpress.XtraEditors.CheckEdit
        Me.txtLoginPassword_Gmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtLoginID_Gmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginID_Evernote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginPassword_Evernote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginPassword_iSMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginID_iSMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOther01_SenderID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEvernote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkiSMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginPassword_Gmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginID_Gmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(44, 39)
        Me.PictureEdit1.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(140, 26)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Login ID"
        '
        'txtLoginID_Evernote
        '
        Me.txtLoginID_Evernote.Location = New System.Drawing.Point(185, 22)
        Me.txtLoginID_Evernote.Name = "txtLoginID_Evernote"
        Me.txtLoginID_Evernote.Size = New System.Drawing.Size(133, 20)
        Me.txtLoginID_Evernote.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(331, 26)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Login Password"
        '
        'txtLoginPassword_Evernote
        '
        Me.txtLoginPassword_Evernote.Location = New System.Drawing.Point(411, 22)
        Me.txtLoginPassword_Evernote.Name = "txtLoginPassword_Evernote"
        Me.txtLoginPassword_Evernote.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLoginPassword_Evernote.Size = New System.Drawing.Size(95, 20)
        Me.txtLoginPassword_Evernote.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(601, 347)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(520, 347)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.EditValue = CType(resources.GetObject("PictureEdit2.EditValue"), Object)
        Me.PictureEdit2.Location = New System.Drawing.Point(12, 61)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit2.Size = New System.Drawing.Size(44, 39)
        Me.PictureEdit2.TabIndex = 8
        '
        'txtLoginPassword_iSMS
        '
        Me.txtLoginPassword_iSMS.Location = New System.Drawing.Point(411, 68)
        Me.txtLoginPassword_iSMS.Name = "txtLoginPassword_iSMS"
        Me.txtLoginPassword_iSMS.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLoginPassword_iSMS.Size = New System.Drawing.Size(95, 20)
        Me.txtLoginPassword_iSMS.TabIndex = 13
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(331, 72)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Login Password"
        '
        'txtLoginID_iSMS
        '
        Me.txtLoginID_iSMS.Location = New System.Drawing.Point(185, 68)
        Me.txtLoginID_iSMS.Name = "txtLoginID_iSMS"
        Me.txtLoginID_iSMS.Size = New System.Drawing.Size(133, 20)
        Me.txtLoginID_iSMS.TabIndex = 11
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(140, 72)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Login ID"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(524, 72)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl7.TabIndex = 14
        Me.LabelControl7.Text = "Sender ID"
        '
        'txtOther01_SenderID
        '
        Me.txtOther01_SenderID.Location = New System.Drawing.Point(578, 68)
        Me.txtOther01_SenderID.Name = "txtOther01_SenderID"
        Me.txtOther01_SenderID.Size = New System.Drawing.Size(97, 20)
        Me.txtOther01_SenderID.TabIndex = 15
        '
        'chkEvernote
        '
        Me.chkEvernote.Location = New System.Drawing.Point(55, 23)
        Me.chkEvernote.Name = "chkEvernote"
        Me.chkEvernote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEvernote.Properties.Appearance.Options.UseFont = True
        Me.chkEvernote.Properties.Caption = "Evernote"
        Me.chkEvernote.Size = New System.Drawing.Size(75, 19)
        Me.chkEvernote.TabIndex = 16
        '
        'chkiSMS
        '
        Me.chkiSMS.Location = New System.Drawing.Point(55, 70)
        Me.chkiSMS.Name = "chkiSMS"
        Me.chkiSMS.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkiSMS.Properties.Appearance.Options.UseFont = True
        Me.chkiSMS.Properties.Caption = "iSMS"
        Me.chkiSMS.Size = New System.Drawing.Size(75, 19)
        Me.chkiSMS.TabIndex = 17
        '
        'PictureEdit3
        '
        Me.PictureEdit3.EditValue = CType(resources.GetObject("PictureEdit3.EditValue"), Object)
        Me.PictureEdit3.Location = New System.Drawing.Point(12, 109)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit3.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit3.Size = New System.Drawing.Size(44, 39)
        Me.PictureEdit3.TabIndex = 18
        '
        'chkGmail
        '
        Me.chkGmail.Location = New System.Drawing.Point(55, 119)
        Me.chkGmail.Name = "chkGmail"
        Me.chkGmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGmail.Properties.Appearance.Options.UseFont = True
        Me.chkGmail.Properties.Caption = "GMail"
        Me.chkGmail.Size = New System.Drawing.Size(75, 19)
        Me.chkGmail.TabIndex = 19
        '
        'txtLoginPassword_Gmail
        '
        Me.txtLoginPassword_Gmail.Location = New System.Drawing.Point(411, 118)
        Me.txtLoginPassword_Gmail.Name = "txtLoginPassword_Gmail"
        Me.txtLoginPassword_Gmail.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLoginPassword_Gmail.Size = New System.Drawing.Size(95, 20)
        Me.txtLoginPassword_Gmail.TabIndex = 23
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(331, 122)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl1.TabIndex = 22
        Me.LabelControl1.Text = "Login Password"
        '
        'txtLoginID_Gmail
        '
        Me.txtLoginID_Gmail.Location = New System.Drawing.Point(185, 118)
        Me.txtLoginID_Gmail.Name = "txtLoginID_Gmail"
        Me.txtLoginID_Gmail.Size = New System.Drawing.Size(133, 20)
        Me.txtLoginID_Gmail.TabIndex = 21
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(140, 122)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "Login ID"
        '
        'Evernote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 382)
        Me.Controls.Add(Me.txtLoginPassword_Gmail)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtLoginID_Gmail)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.chkGmail)
        Me.Controls.Add(Me.PictureEdit3)
        Me.Controls.Add(Me.chkiSMS)
        Me.Controls.Add(Me.chkEvernote)
        Me.Controls.Add(Me.txtOther01_SenderID)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtLoginPassword_iSMS)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.txtLoginID_iSMS)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.PictureEdit2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtLoginPassword_Evernote)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtLoginID_Evernote)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.PictureEdit1)
        Me.MaximumSize = New System.Drawing.Size(707, 421)
        Me.MinimumSize = New System.Drawing.Size(707, 420)
        Me.Name = "Evernote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Third Party Account Setting"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginID_Evernote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginPassword_Evernote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginPassword_iSMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginID_iSMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOther01_SenderID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEvernote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkiSMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginPassword_Gmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginID_Gmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLoginID_Evernote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLoginPassword_Evernote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents txtLoginPassword_iSMS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLoginID_iSMS As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOther01_SenderID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkEvernote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkiSMS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents chkGmail As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtLoginPassword_Gmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLoginID_Gmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
End Class
