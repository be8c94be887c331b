<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionSetting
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
        Me.chkPrintAfrerSave = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboReportID = New DevExpress.XtraEditors.LookUpEdit
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnCLose = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.chkPrintAddressZenbetor = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.btnUpdate3Decimal = New DevExpress.XtraEditors.SimpleButton
        Me.chkTorraNo = New DevExpress.XtraEditors.CheckEdit
        Me.cboComPortNo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.chkSmartEllevex = New DevExpress.XtraEditors.CheckEdit
        Me.chkOBBETOR = New DevExpress.XtraEditors.CheckEdit
        Me.chkGartaNia = New DevExpress.XtraEditors.CheckEdit
        Me.chkHideItemBalance = New DevExpress.XtraEditors.CheckEdit
        Me.chkFollowActualPrice = New DevExpress.XtraEditors.CheckEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkOnlyReceiveBySerialNo = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cboSmartCardReader = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cboDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.rbCommisionType = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtTax = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtGST = New DevExpress.XtraEditors.TextEdit
        Me.txtItemWidth = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        CType(Me.chkPrintAfrerSave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReportID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkPrintAddressZenbetor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTorraNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboComPortNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSmartEllevex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOBBETOR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGartaNia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHideItemBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFollowActualPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnlyReceiveBySerialNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSmartCardReader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbCommisionType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGST.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPrintAfrerSave
        '
        Me.chkPrintAfrerSave.Location = New System.Drawing.Point(12, 12)
        Me.chkPrintAfrerSave.Name = "chkPrintAfrerSave"
        Me.chkPrintAfrerSave.Properties.Caption = "Print After Save"
        Me.chkPrintAfrerSave.Size = New System.Drawing.Size(106, 19)
        Me.chkPrintAfrerSave.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(124, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Report ID"
        '
        'cboReportID
        '
        Me.cboReportID.Location = New System.Drawing.Point(177, 12)
        Me.cboReportID.Name = "cboReportID"
        Me.cboReportID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReportID.Properties.NullText = ""
        Me.cboReportID.Size = New System.Drawing.Size(238, 20)
        Me.cboReportID.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(421, 490)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'btnCLose
        '
        Me.btnCLose.Location = New System.Drawing.Point(340, 490)
        Me.btnCLose.Name = "btnCLose"
        Me.btnCLose.Size = New System.Drawing.Size(75, 23)
        Me.btnCLose.TabIndex = 4
        Me.btnCLose.Text = "Close"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.chkPrintAddressZenbetor)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.btnUpdate3Decimal)
        Me.GroupControl1.Controls.Add(Me.chkTorraNo)
        Me.GroupControl1.Controls.Add(Me.cboComPortNo)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.chkSmartEllevex)
        Me.GroupControl1.Controls.Add(Me.chkOBBETOR)
        Me.GroupControl1.Controls.Add(Me.chkGartaNia)
        Me.GroupControl1.Location = New System.Drawing.Point(14, 293)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(482, 191)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = "Customize Module"
        '
        'chkPrintAddressZenbetor
        '
        Me.chkPrintAddressZenbetor.Location = New System.Drawing.Point(18, 157)
        Me.chkPrintAddressZenbetor.Name = "chkPrintAddressZenbetor"
        Me.chkPrintAddressZenbetor.Properties.Caption = "Zenbetor | Print Address To Envelope"
        Me.chkPrintAddressZenbetor.Size = New System.Drawing.Size(201, 19)
        Me.chkPrintAddressZenbetor.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl3.Location = New System.Drawing.Point(38, 137)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(308, 11)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Warm Reminder : Once Update To 3 Decimal, Cannot Back To 2 Decimal"
        '
        'btnUpdate3Decimal
        '
        Me.btnUpdate3Decimal.Enabled = False
        Me.btnUpdate3Decimal.Location = New System.Drawing.Point(208, 110)
        Me.btnUpdate3Decimal.Name = "btnUpdate3Decimal"
        Me.btnUpdate3Decimal.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate3Decimal.TabIndex = 6
        Me.btnUpdate3Decimal.Text = "Update"
        '
        'chkTorraNo
        '
        Me.chkTorraNo.Location = New System.Drawing.Point(18, 113)
        Me.chkTorraNo.Name = "chkTorraNo"
        Me.chkTorraNo.Properties.Caption = "GH Mobile | Desc : 3 Decimal Point"
        Me.chkTorraNo.Size = New System.Drawing.Size(201, 19)
        Me.chkTorraNo.TabIndex = 5
        '
        'cboComPortNo
        '
        Me.cboComPortNo.Enabled = False
        Me.cboComPortNo.Location = New System.Drawing.Point(262, 84)
        Me.cboComPortNo.Name = "cboComPortNo"
        Me.cboComPortNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboComPortNo.Size = New System.Drawing.Size(100, 20)
        Me.cboComPortNo.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(218, 87)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Port No"
        '
        'chkSmartEllevex
        '
        Me.chkSmartEllevex.Location = New System.Drawing.Point(18, 85)
        Me.chkSmartEllevex.Name = "chkSmartEllevex"
        Me.chkSmartEllevex.Properties.Caption = "Smart Ellevex | Desc : Dobi Cash Bill"
        Me.chkSmartEllevex.Size = New System.Drawing.Size(201, 19)
        Me.chkSmartEllevex.TabIndex = 2
        '
        'chkOBBETOR
        '
        Me.chkOBBETOR.Location = New System.Drawing.Point(18, 60)
        Me.chkOBBETOR.Name = "chkOBBETOR"
        Me.chkOBBETOR.Properties.Caption = "OBBETOR Optical | Desc : Sales Order"
        Me.chkOBBETOR.Size = New System.Drawing.Size(201, 19)
        Me.chkOBBETOR.TabIndex = 1
        '
        'chkGartaNia
        '
        Me.chkGartaNia.Location = New System.Drawing.Point(18, 35)
        Me.chkGartaNia.Name = "chkGartaNia"
        Me.chkGartaNia.Properties.Caption = "GartaNia | Desc : Guest Check In && Out"
        Me.chkGartaNia.Size = New System.Drawing.Size(234, 19)
        Me.chkGartaNia.TabIndex = 0
        '
        'chkHideItemBalance
        '
        Me.chkHideItemBalance.Location = New System.Drawing.Point(12, 38)
        Me.chkHideItemBalance.Name = "chkHideItemBalance"
        Me.chkHideItemBalance.Properties.Caption = "Hide The Item Which Balance = 0"
        Me.chkHideItemBalance.Size = New System.Drawing.Size(199, 19)
        Me.chkHideItemBalance.TabIndex = 6
        '
        'chkFollowActualPrice
        '
        Me.chkFollowActualPrice.Location = New System.Drawing.Point(12, 63)
        Me.chkFollowActualPrice.Name = "chkFollowActualPrice"
        Me.chkFollowActualPrice.Properties.Caption = "Follow Actual Receive Price For Profilt/Lose Calculation "
        Me.chkFollowActualPrice.Size = New System.Drawing.Size(301, 19)
        Me.chkFollowActualPrice.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(32, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 11)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "( This Option Will Effect When Item is Receive In Serial No Only )"
        '
        'chkOnlyReceiveBySerialNo
        '
        Me.chkOnlyReceiveBySerialNo.Location = New System.Drawing.Point(12, 106)
        Me.chkOnlyReceiveBySerialNo.Name = "chkOnlyReceiveBySerialNo"
        Me.chkOnlyReceiveBySerialNo.Properties.Caption = "Only Receive By Serial No"
        Me.chkOnlyReceiveBySerialNo.Size = New System.Drawing.Size(301, 19)
        Me.chkOnlyReceiveBySerialNo.TabIndex = 9
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(14, 143)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "MyCard Reader"
        '
        'cboSmartCardReader
        '
        Me.cboSmartCardReader.Location = New System.Drawing.Point(95, 140)
        Me.cboSmartCardReader.Name = "cboSmartCardReader"
        Me.cboSmartCardReader.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSmartCardReader.Size = New System.Drawing.Size(149, 20)
        Me.cboSmartCardReader.TabIndex = 11
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(14, 169)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(106, 13)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Default Payment Date"
        '
        'cboDay
        '
        Me.cboDay.Location = New System.Drawing.Point(136, 166)
        Me.cboDay.Name = "cboDay"
        Me.cboDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDay.Size = New System.Drawing.Size(108, 20)
        Me.cboDay.TabIndex = 13
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(14, 221)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl6.TabIndex = 14
        Me.LabelControl6.Text = "Commision Type"
        '
        'rbCommisionType
        '
        Me.rbCommisionType.EditValue = 1
        Me.rbCommisionType.Location = New System.Drawing.Point(99, 197)
        Me.rbCommisionType.Name = "rbCommisionType"
        Me.rbCommisionType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Commision Based On Total Sales"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Commision Based On Profit")})
        Me.rbCommisionType.Size = New System.Drawing.Size(198, 65)
        Me.rbCommisionType.TabIndex = 15
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(330, 143)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl7.TabIndex = 16
        Me.LabelControl7.Text = "Tax (%)"
        '
        'txtTax
        '
        Me.txtTax.Location = New System.Drawing.Point(376, 140)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Properties.Mask.EditMask = "n"
        Me.txtTax.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTax.Size = New System.Drawing.Size(76, 20)
        Me.txtTax.TabIndex = 17
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(330, 169)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl8.TabIndex = 18
        Me.LabelControl8.Text = "GST (%)"
        '
        'txtGST
        '
        Me.txtGST.Location = New System.Drawing.Point(376, 166)
        Me.txtGST.Name = "txtGST"
        Me.txtGST.Properties.Mask.EditMask = "n"
        Me.txtGST.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtGST.Size = New System.Drawing.Size(76, 20)
        Me.txtGST.TabIndex = 19
        '
        'txtItemWidth
        '
        Me.txtItemWidth.Location = New System.Drawing.Point(99, 268)
        Me.txtItemWidth.Name = "txtItemWidth"
        Me.txtItemWidth.Properties.Mask.EditMask = "d"
        Me.txtItemWidth.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtItemWidth.Size = New System.Drawing.Size(61, 20)
        Me.txtItemWidth.TabIndex = 20
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(14, 271)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl9.TabIndex = 21
        Me.LabelControl9.Text = "Param"
        '
        'OptionSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 525)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.txtItemWidth)
        Me.Controls.Add(Me.rbCommisionType)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.cboDay)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.cboSmartCardReader)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.chkOnlyReceiveBySerialNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkFollowActualPrice)
        Me.Controls.Add(Me.chkHideItemBalance)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.btnCLose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cboReportID)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.chkPrintAfrerSave)
        Me.Controls.Add(Me.txtGST)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.txtTax)
        Me.Controls.Add(Me.LabelControl7)
        Me.Name = "OptionSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Option Setting"
        CType(Me.chkPrintAfrerSave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReportID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.chkPrintAddressZenbetor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTorraNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboComPortNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSmartEllevex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOBBETOR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGartaNia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHideItemBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFollowActualPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnlyReceiveBySerialNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSmartCardReader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbCommisionType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkPrintAfrerSave As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboReportID As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCLose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkOBBETOR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkGartaNia As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHideItemBalance As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSmartEllevex As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboComPortNo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkTorraNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnUpdate3Decimal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkFollowActualPrice As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkOnlyReceiveBySerialNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkPrintAddressZenbetor As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSmartCardReader As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbCommisionType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGST As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtItemWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
End Class
