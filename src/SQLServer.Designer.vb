<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SQLServer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SQLServer))
        Me.PictureBoxCloudOK = New System.Windows.Forms.PictureBox
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.rbCloudVersion = New System.Windows.Forms.RadioButton
        Me.PictureBoxClientOK = New System.Windows.Forms.PictureBox
        Me.PictureBoxServerOK = New System.Windows.Forms.PictureBox
        Me.btnTest = New DevExpress.XtraEditors.SimpleButton
        Me.rbClient = New System.Windows.Forms.RadioButton
        Me.rbServer = New System.Windows.Forms.RadioButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblComputerName = New System.Windows.Forms.Label
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.GroupServerInfo = New DevExpress.XtraEditors.GroupControl
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtLoginID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboServerName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnCloudVersion = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAttach = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lblDatabaseAttachStatus = New DevExpress.XtraEditors.LabelControl
        Me.btnAttachDB = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        CType(Me.PictureBoxCloudOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxClientOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxServerOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupServerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupServerInfo.SuspendLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoginID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxCloudOK
        '
        resources.ApplyResources(Me.PictureBoxCloudOK, "PictureBoxCloudOK")
        Me.PictureBoxCloudOK.Name = "PictureBoxCloudOK"
        Me.PictureBoxCloudOK.TabStop = False
        '
        'PictureEdit1
        '
        resources.ApplyResources(Me.PictureEdit1, "PictureEdit1")
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = CType(resources.GetObject("PictureEdit1.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        '
        'rbCloudVersion
        '
        resources.ApplyResources(Me.rbCloudVersion, "rbCloudVersion")
        Me.rbCloudVersion.Name = "rbCloudVersion"
        Me.rbCloudVersion.UseVisualStyleBackColor = True
        '
        'PictureBoxClientOK
        '
        resources.ApplyResources(Me.PictureBoxClientOK, "PictureBoxClientOK")
        Me.PictureBoxClientOK.Name = "PictureBoxClientOK"
        Me.PictureBoxClientOK.TabStop = False
        '
        'PictureBoxServerOK
        '
        resources.ApplyResources(Me.PictureBoxServerOK, "PictureBoxServerOK")
        Me.PictureBoxServerOK.Name = "PictureBoxServerOK"
        Me.PictureBoxServerOK.TabStop = False
        '
        'btnTest
        '
        resources.ApplyResources(Me.btnTest, "btnTest")
        Me.btnTest.Name = "btnTest"
        '
        'rbClient
        '
        resources.ApplyResources(Me.rbClient, "rbClient")
        Me.rbClient.Name = "rbClient"
        Me.rbClient.UseVisualStyleBackColor = True
        '
        'rbServer
        '
        resources.ApplyResources(Me.rbServer, "rbServer")
        Me.rbServer.Checked = True
        Me.rbServer.Name = "rbServer"
        Me.rbServer.TabStop = True
        Me.rbServer.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblComputerName
        '
        resources.ApplyResources(Me.lblComputerName, "lblComputerName")
        Me.lblComputerName.ForeColor = System.Drawing.Color.Maroon
        Me.lblComputerName.Name = "lblComputerName"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'GroupServerInfo
        '
        Me.GroupServerInfo.Controls.Add(Me.PictureBoxCloudOK)
        Me.GroupServerInfo.Controls.Add(Me.txtPassword)
        Me.GroupServerInfo.Controls.Add(Me.LabelControl4)
        Me.GroupServerInfo.Controls.Add(Me.rbCloudVersion)
        Me.GroupServerInfo.Controls.Add(Me.txtLoginID)
        Me.GroupServerInfo.Controls.Add(Me.btnTest)
        Me.GroupServerInfo.Controls.Add(Me.PictureBoxClientOK)
        Me.GroupServerInfo.Controls.Add(Me.LabelControl3)
        Me.GroupServerInfo.Controls.Add(Me.PictureBoxServerOK)
        Me.GroupServerInfo.Controls.Add(Me.cboServerName)
        Me.GroupServerInfo.Controls.Add(Me.LabelControl2)
        Me.GroupServerInfo.Controls.Add(Me.rbClient)
        Me.GroupServerInfo.Controls.Add(Me.LabelControl1)
        Me.GroupServerInfo.Controls.Add(Me.rbServer)
        Me.GroupServerInfo.Controls.Add(Me.PictureEdit1)
        resources.ApplyResources(Me.GroupServerInfo, "GroupServerInfo")
        Me.GroupServerInfo.Name = "GroupServerInfo"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'txtLoginID
        '
        resources.ApplyResources(Me.txtLoginID, "txtLoginID")
        Me.txtLoginID.Name = "txtLoginID"
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
        '
        'cboServerName
        '
        resources.ApplyResources(Me.cboServerName, "cboServerName")
        Me.cboServerName.Name = "cboServerName"
        Me.cboServerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("cboServerName.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.Name = "btnClose"
        '
        'SimpleButton1
        '
        resources.ApplyResources(Me.SimpleButton1, "SimpleButton1")
        Me.SimpleButton1.Name = "SimpleButton1"
        '
        'btnCloudVersion
        '
        resources.ApplyResources(Me.btnCloudVersion, "btnCloudVersion")
        Me.btnCloudVersion.Image = CType(resources.GetObject("btnCloudVersion.Image"), System.Drawing.Image)
        Me.btnCloudVersion.Name = "btnCloudVersion"
        '
        'GroupControl2
        '
        resources.ApplyResources(Me.GroupControl2, "GroupControl2")
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Name = "GroupControl2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnAttach
        '
        resources.ApplyResources(Me.btnAttach, "btnAttach")
        Me.btnAttach.Name = "btnAttach"
        '
        'LabelControl5
        '
        resources.ApplyResources(Me.LabelControl5, "LabelControl5")
        Me.LabelControl5.Name = "LabelControl5"
        '
        'lblDatabaseAttachStatus
        '
        Me.lblDatabaseAttachStatus.Appearance.ForeColor = CType(resources.GetObject("lblDatabaseAttachStatus.Appearance.ForeColor"), System.Drawing.Color)
        resources.ApplyResources(Me.lblDatabaseAttachStatus, "lblDatabaseAttachStatus")
        Me.lblDatabaseAttachStatus.Name = "lblDatabaseAttachStatus"
        '
        'btnAttachDB
        '
        resources.ApplyResources(Me.btnAttachDB, "btnAttachDB")
        Me.btnAttachDB.Name = "btnAttachDB"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = CType(resources.GetObject("LabelControl7.Appearance.Font"), System.Drawing.Font)
        resources.ApplyResources(Me.LabelControl7, "LabelControl7")
        Me.LabelControl7.Name = "LabelControl7"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.lblDatabaseAttachStatus)
        Me.GroupControl1.Controls.Add(Me.btnAttachDB)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        '
        'SQLServer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupServerInfo)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.btnAttach)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.btnCloudVersion)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblComputerName)
        Me.Controls.Add(Me.Label1)
        Me.Name = "SQLServer"
        CType(Me.PictureBoxCloudOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxClientOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxServerOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupServerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupServerInfo.ResumeLayout(False)
        Me.GroupServerInfo.PerformLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoginID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbClient As System.Windows.Forms.RadioButton
    Friend WithEvents rbServer As System.Windows.Forms.RadioButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblComputerName As System.Windows.Forms.Label
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupServerInfo As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLoginID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboServerName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBoxClientOK As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxServerOK As System.Windows.Forms.PictureBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCloudVersion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBoxCloudOK As System.Windows.Forms.PictureBox
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents rbCloudVersion As System.Windows.Forms.RadioButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAttach As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDatabaseAttachStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAttachDB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
