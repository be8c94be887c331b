Partial Class POSSALE
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POSSALE))
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkOther = New DevExpress.XtraEditors.CheckButton()
        Me.chkCredit = New DevExpress.XtraEditors.CheckButton()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.chkCreditCard = New DevExpress.XtraEditors.CheckButton()
        Me.chkCash = New DevExpress.XtraEditors.CheckButton()
        Me.btnAfterCashReceiveEnter = New DevExpress.XtraEditors.SimpleButton()
        Me.lblMemberCredit = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.btnNewBill = New DevExpress.XtraEditors.SimpleButton()
        Me.lblChange = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCashReceived = New DevExpress.XtraEditors.TextEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnBILL = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetAmount = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lblTotalAmount = New DevExpress.XtraEditors.LabelControl()
        Me.lblAdjustment = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_TotalAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_TotalAmountGST = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.lblStatus = New DevExpress.XtraEditors.TextEdit()
        Me.txtMemberCardNo = New DevExpress.XtraEditors.TextEdit()
        Me.btnItem05 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem04 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem03 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem02 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem01 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem06 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem07 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem21 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem20 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem19 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem18 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem17 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem16 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem15 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem14 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem13 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem12 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem11 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem10 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem09 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem08 = New DevExpress.XtraEditors.SimpleButton()
        Me.lblItemID = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblSelectedItem = New DevExpress.XtraEditors.LabelControl()
        Me.btnAddToList = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSubTotal = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtUnitPrice = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtQuantity = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.cboSalesPerson = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.txtDiscountRate = New DevExpress.XtraEditors.TextEdit()
        Me.btnF2 = New System.Windows.Forms.Button()
        Me.btnF3 = New System.Windows.Forms.Button()
        Me.btnF4 = New System.Windows.Forms.Button()
        Me.btnF5 = New System.Windows.Forms.Button()
        Me.btnF6 = New System.Windows.Forms.Button()
        Me.btnF12 = New System.Windows.Forms.Button()
        Me.btnDEL = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuSaveLayout = New System.Windows.Forms.MenuItem()
        Me.mnuLoadDefault = New System.Windows.Forms.MenuItem()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtCashReceived.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSalesPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscountRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "ADD", 80, True, True, True, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.RepositoryItemButtonEdit1.MaxLength = 200
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(10, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "BARCODE"
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(76, 14)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Properties.Appearance.Options.UseFont = True
        Me.txtBarcode.Size = New System.Drawing.Size(318, 22)
        Me.txtBarcode.TabIndex = 1
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.chkOther)
        Me.GroupControl1.Controls.Add(Me.chkCredit)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.chkCreditCard)
        Me.GroupControl1.Controls.Add(Me.chkCash)
        Me.GroupControl1.Controls.Add(Me.btnAfterCashReceiveEnter)
        Me.GroupControl1.Controls.Add(Me.lblMemberCredit)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.btnNewBill)
        Me.GroupControl1.Controls.Add(Me.lblChange)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.txtCashReceived)
        Me.GroupControl1.Controls.Add(Me.GroupBox1)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.btnBILL)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.lblNetAmount)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.lblTotalAmount)
        Me.GroupControl1.Controls.Add(Me.lblAdjustment)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(911, 41)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(293, 506)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "BILL INFO"
        '
        'chkOther
        '
        Me.chkOther.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOther.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOther.Appearance.Options.UseFont = True
        Me.chkOther.Location = New System.Drawing.Point(137, 465)
        Me.chkOther.Name = "chkOther"
        Me.chkOther.Size = New System.Drawing.Size(128, 30)
        Me.chkOther.TabIndex = 28
        Me.chkOther.Text = "OTHER (F10)"
        '
        'chkCredit
        '
        Me.chkCredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCredit.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCredit.Appearance.Options.UseFont = True
        Me.chkCredit.Location = New System.Drawing.Point(14, 465)
        Me.chkCredit.Name = "chkCredit"
        Me.chkCredit.Size = New System.Drawing.Size(117, 30)
        Me.chkCredit.TabIndex = 27
        Me.chkCredit.Text = "CREDIT (F9)"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.LabelControl25.Location = New System.Drawing.Point(233, 235)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "+ENTER"
        '
        'chkCreditCard
        '
        Me.chkCreditCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCreditCard.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreditCard.Appearance.Options.UseFont = True
        Me.chkCreditCard.Location = New System.Drawing.Point(137, 429)
        Me.chkCreditCard.Name = "chkCreditCard"
        Me.chkCreditCard.Size = New System.Drawing.Size(128, 30)
        Me.chkCreditCard.TabIndex = 25
        Me.chkCreditCard.Text = "CREDIT CARD (F8)"
        '
        'chkCash
        '
        Me.chkCash.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCash.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCash.Appearance.Options.UseFont = True
        Me.chkCash.Checked = True
        Me.chkCash.Location = New System.Drawing.Point(14, 429)
        Me.chkCash.Name = "chkCash"
        Me.chkCash.Size = New System.Drawing.Size(117, 30)
        Me.chkCash.TabIndex = 24
        Me.chkCash.Text = "CASH (F7)"
        '
        'btnAfterCashReceiveEnter
        '
        Me.btnAfterCashReceiveEnter.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAfterCashReceiveEnter.Appearance.Options.UseFont = True
        Me.btnAfterCashReceiveEnter.Location = New System.Drawing.Point(14, 353)
        Me.btnAfterCashReceiveEnter.Name = "btnAfterCashReceiveEnter"
        Me.btnAfterCashReceiveEnter.Size = New System.Drawing.Size(251, 39)
        Me.btnAfterCashReceiveEnter.TabIndex = 23
        Me.btnAfterCashReceiveEnter.Text = "After Cash Receive + Enter"
        Me.btnAfterCashReceiveEnter.Visible = False
        '
        'lblMemberCredit
        '
        Me.lblMemberCredit.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberCredit.Location = New System.Drawing.Point(132, 95)
        Me.lblMemberCredit.Name = "lblMemberCredit"
        Me.lblMemberCredit.Size = New System.Drawing.Size(8, 14)
        Me.lblMemberCredit.TabIndex = 22
        Me.lblMemberCredit.Text = "0"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Location = New System.Drawing.Point(122, 95)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(4, 14)
        Me.LabelControl16.TabIndex = 21
        Me.LabelControl16.Text = ":"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Location = New System.Drawing.Point(18, 95)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl15.TabIndex = 20
        Me.LabelControl15.Text = "CREDIT USED"
        '
        'btnNewBill
        '
        Me.btnNewBill.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewBill.Appearance.Options.UseFont = True
        Me.btnNewBill.Location = New System.Drawing.Point(14, 306)
        Me.btnNewBill.Name = "btnNewBill"
        Me.btnNewBill.Size = New System.Drawing.Size(251, 39)
        Me.btnNewBill.TabIndex = 19
        Me.btnNewBill.Text = "NEW BILL (Esc)"
        Me.btnNewBill.Visible = False
        '
        'lblChange
        '
        Me.lblChange.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.Location = New System.Drawing.Point(106, 264)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(10, 20)
        Me.lblChange.TabIndex = 18
        Me.lblChange.Text = "0"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Location = New System.Drawing.Point(15, 264)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(85, 20)
        Me.LabelControl12.TabIndex = 16
        Me.LabelControl12.Text = "CHANGE :"
        '
        'txtCashReceived
        '
        Me.txtCashReceived.Location = New System.Drawing.Point(154, 229)
        Me.txtCashReceived.Name = "txtCashReceived"
        Me.txtCashReceived.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashReceived.Properties.Appearance.Options.UseFont = True
        Me.txtCashReceived.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCashReceived.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCashReceived.Size = New System.Drawing.Size(76, 26)
        Me.txtCashReceived.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(14, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 8)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(15, 233)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(133, 18)
        Me.LabelControl10.TabIndex = 13
        Me.LabelControl10.Text = "CASH RECEIVED"
        '
        'btnBILL
        '
        Me.btnBILL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBILL.Appearance.Options.UseFont = True
        Me.btnBILL.Location = New System.Drawing.Point(14, 179)
        Me.btnBILL.Name = "btnBILL"
        Me.btnBILL.Size = New System.Drawing.Size(268, 39)
        Me.btnBILL.TabIndex = 12
        Me.btnBILL.Text = "BILL (End)"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(18, 136)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(116, 25)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "NET TOTAL"
        '
        'lblNetAmount
        '
        Me.lblNetAmount.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetAmount.Location = New System.Drawing.Point(154, 136)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(13, 25)
        Me.lblNetAmount.TabIndex = 10
        Me.lblNetAmount.Text = "0"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(140, 136)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(8, 25)
        Me.LabelControl9.TabIndex = 9
        Me.LabelControl9.Text = ":"
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.Location = New System.Drawing.Point(132, 34)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(8, 16)
        Me.lblTotalAmount.TabIndex = 7
        Me.lblTotalAmount.Text = "0"
        '
        'lblAdjustment
        '
        Me.lblAdjustment.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjustment.Location = New System.Drawing.Point(132, 65)
        Me.lblAdjustment.Name = "lblAdjustment"
        Me.lblAdjustment.Size = New System.Drawing.Size(8, 14)
        Me.lblAdjustment.TabIndex = 5
        Me.lblAdjustment.Text = "0"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(122, 65)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(4, 14)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = ":"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(122, 35)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(4, 14)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.Text = ":"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(18, 65)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(80, 14)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "ADJUSTMENT"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(18, 35)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(95, 14)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "TOTAL AMOUNT"
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn10, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn_TotalAmount, Me.GridColumn9, Me.GridColumn8, Me.GridColumn11, Me.GridColumn_TotalAmountGST})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn1.AppearanceCell.Options.UseFont = True
        Me.GridColumn1.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn1.AppearanceHeader.Options.UseFont = True
        Me.GridColumn1.Caption = "No"
        Me.GridColumn1.FieldName = "SeqNo"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn2.AppearanceHeader.Options.UseFont = True
        Me.GridColumn2.Caption = "Item Code"
        Me.GridColumn2.FieldName = "ItemCode"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.FixedWidth = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 110
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn3.AppearanceCell.Options.UseFont = True
        Me.GridColumn3.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn3.AppearanceHeader.Options.UseFont = True
        Me.GridColumn3.Caption = "Item Name"
        Me.GridColumn3.FieldName = "ItemName"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 125
        '
        'GridColumn10
        '
        Me.GridColumn10.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn10.AppearanceCell.Options.UseFont = True
        Me.GridColumn10.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn10.AppearanceHeader.Options.UseFont = True
        Me.GridColumn10.Caption = "Serial No"
        Me.GridColumn10.FieldName = "ItemSerialNo"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.FixedWidth = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 6
        Me.GridColumn10.Width = 120
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn4.AppearanceCell.Options.UseFont = True
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn4.AppearanceHeader.Options.UseFont = True
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Quantity"
        Me.GridColumn4.FieldName = "Quantity"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 60
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn5.AppearanceCell.Options.UseFont = True
        Me.GridColumn5.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn5.AppearanceHeader.Options.UseFont = True
        Me.GridColumn5.Caption = "UOM"
        Me.GridColumn5.FieldName = "UOM"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn6.AppearanceCell.Options.UseFont = True
        Me.GridColumn6.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn6.AppearanceHeader.Options.UseFont = True
        Me.GridColumn6.Caption = "Unit Price"
        Me.GridColumn6.FieldName = "UnitPrice"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.FixedWidth = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 80
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.AppearanceCell.Options.UseFont = True
        Me.GridColumn7.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.AppearanceHeader.Options.UseFont = True
        Me.GridColumn7.Caption = "Discount"
        Me.GridColumn7.FieldName = "Discount"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.FixedWidth = True
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 80
        '
        'GridColumn_TotalAmount
        '
        Me.GridColumn_TotalAmount.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn_TotalAmount.AppearanceCell.Options.UseFont = True
        Me.GridColumn_TotalAmount.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn_TotalAmount.AppearanceHeader.Options.UseFont = True
        Me.GridColumn_TotalAmount.Caption = "Sub Total"
        Me.GridColumn_TotalAmount.DisplayFormat.FormatString = "n2"
        Me.GridColumn_TotalAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn_TotalAmount.FieldName = "SubTotal"
        Me.GridColumn_TotalAmount.Name = "GridColumn_TotalAmount"
        Me.GridColumn_TotalAmount.OptionsColumn.AllowEdit = False
        Me.GridColumn_TotalAmount.OptionsColumn.FixedWidth = True
        Me.GridColumn_TotalAmount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "SubTotal", "{0:n2}")})
        Me.GridColumn_TotalAmount.Visible = True
        Me.GridColumn_TotalAmount.VisibleIndex = 5
        Me.GridColumn_TotalAmount.Width = 100
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "ID"
        Me.GridColumn9.FieldName = "ID"
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "BUTTON"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn8.FieldName = "No"
        Me.GridColumn8.MinWidth = 100
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.GridColumn8.Width = 100
        '
        'GridColumn11
        '
        Me.GridColumn11.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn11.AppearanceCell.Options.UseFont = True
        Me.GridColumn11.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn11.AppearanceHeader.Options.UseFont = True
        Me.GridColumn11.Caption = "GST @ 6%"
        Me.GridColumn11.FieldName = "GSTAmount"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.FixedWidth = True
        Me.GridColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 7
        Me.GridColumn11.Width = 80
        '
        'GridColumn_TotalAmountGST
        '
        Me.GridColumn_TotalAmountGST.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn_TotalAmountGST.AppearanceCell.Options.UseFont = True
        Me.GridColumn_TotalAmountGST.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn_TotalAmountGST.AppearanceHeader.Options.UseFont = True
        Me.GridColumn_TotalAmountGST.Caption = "Subtotal (GST)"
        Me.GridColumn_TotalAmountGST.FieldName = "SubTotalIncGST"
        Me.GridColumn_TotalAmountGST.Name = "GridColumn_TotalAmountGST"
        Me.GridColumn_TotalAmountGST.OptionsColumn.AllowEdit = False
        Me.GridColumn_TotalAmountGST.OptionsColumn.FixedWidth = True
        Me.GridColumn_TotalAmountGST.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn_TotalAmountGST.Visible = True
        Me.GridColumn_TotalAmountGST.VisibleIndex = 8
        Me.GridColumn_TotalAmountGST.Width = 100
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 50)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(893, 422)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.EditValue = "123"
        Me.lblStatus.Location = New System.Drawing.Point(516, 11)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Properties.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.lblStatus.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Properties.Appearance.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblStatus.Properties.Appearance.Options.UseBackColor = True
        Me.lblStatus.Properties.Appearance.Options.UseFont = True
        Me.lblStatus.Properties.Appearance.Options.UseForeColor = True
        Me.lblStatus.Properties.Appearance.Options.UseTextOptions = True
        Me.lblStatus.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblStatus.Size = New System.Drawing.Size(389, 25)
        Me.lblStatus.TabIndex = 19
        '
        'txtMemberCardNo
        '
        Me.txtMemberCardNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemberCardNo.Location = New System.Drawing.Point(10, 480)
        Me.txtMemberCardNo.Name = "txtMemberCardNo"
        Me.txtMemberCardNo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMemberCardNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemberCardNo.Properties.Appearance.ForeColor = System.Drawing.Color.GreenYellow
        Me.txtMemberCardNo.Properties.Appearance.Options.UseBackColor = True
        Me.txtMemberCardNo.Properties.Appearance.Options.UseFont = True
        Me.txtMemberCardNo.Properties.Appearance.Options.UseForeColor = True
        Me.txtMemberCardNo.Size = New System.Drawing.Size(894, 22)
        Me.txtMemberCardNo.TabIndex = 21
        '
        'btnItem05
        '
        Me.btnItem05.Enabled = False
        Me.btnItem05.Image = CType(resources.GetObject("btnItem05.Image"), System.Drawing.Image)
        Me.btnItem05.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem05.Location = New System.Drawing.Point(405, 50)
        Me.btnItem05.Name = "btnItem05"
        Me.btnItem05.Size = New System.Drawing.Size(92, 59)
        Me.btnItem05.TabIndex = 29
        Me.btnItem05.Text = "Reserve"
        '
        'btnItem04
        '
        Me.btnItem04.Enabled = False
        Me.btnItem04.Image = CType(resources.GetObject("btnItem04.Image"), System.Drawing.Image)
        Me.btnItem04.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem04.Location = New System.Drawing.Point(307, 50)
        Me.btnItem04.Name = "btnItem04"
        Me.btnItem04.Size = New System.Drawing.Size(92, 59)
        Me.btnItem04.TabIndex = 28
        Me.btnItem04.Text = "Reserve"
        '
        'btnItem03
        '
        Me.btnItem03.Enabled = False
        Me.btnItem03.Image = CType(resources.GetObject("btnItem03.Image"), System.Drawing.Image)
        Me.btnItem03.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem03.Location = New System.Drawing.Point(209, 50)
        Me.btnItem03.Name = "btnItem03"
        Me.btnItem03.Size = New System.Drawing.Size(92, 59)
        Me.btnItem03.TabIndex = 27
        Me.btnItem03.Text = "Reserve"
        '
        'btnItem02
        '
        Me.btnItem02.Enabled = False
        Me.btnItem02.Image = CType(resources.GetObject("btnItem02.Image"), System.Drawing.Image)
        Me.btnItem02.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem02.Location = New System.Drawing.Point(111, 50)
        Me.btnItem02.Name = "btnItem02"
        Me.btnItem02.Size = New System.Drawing.Size(92, 59)
        Me.btnItem02.TabIndex = 26
        Me.btnItem02.Text = "Reserve"
        '
        'btnItem01
        '
        Me.btnItem01.Enabled = False
        Me.btnItem01.Image = CType(resources.GetObject("btnItem01.Image"), System.Drawing.Image)
        Me.btnItem01.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem01.Location = New System.Drawing.Point(13, 50)
        Me.btnItem01.Name = "btnItem01"
        Me.btnItem01.Size = New System.Drawing.Size(92, 59)
        Me.btnItem01.TabIndex = 25
        Me.btnItem01.Text = "Reserve"
        '
        'btnItem06
        '
        Me.btnItem06.Enabled = False
        Me.btnItem06.Image = CType(resources.GetObject("btnItem06.Image"), System.Drawing.Image)
        Me.btnItem06.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem06.Location = New System.Drawing.Point(503, 50)
        Me.btnItem06.Name = "btnItem06"
        Me.btnItem06.Size = New System.Drawing.Size(92, 59)
        Me.btnItem06.TabIndex = 30
        Me.btnItem06.Text = "Reserve"
        '
        'btnItem07
        '
        Me.btnItem07.Enabled = False
        Me.btnItem07.Image = CType(resources.GetObject("btnItem07.Image"), System.Drawing.Image)
        Me.btnItem07.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem07.Location = New System.Drawing.Point(601, 50)
        Me.btnItem07.Name = "btnItem07"
        Me.btnItem07.Size = New System.Drawing.Size(92, 59)
        Me.btnItem07.TabIndex = 31
        Me.btnItem07.Text = "Reserve"
        '
        'btnItem21
        '
        Me.btnItem21.Enabled = False
        Me.btnItem21.Image = CType(resources.GetObject("btnItem21.Image"), System.Drawing.Image)
        Me.btnItem21.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem21.Location = New System.Drawing.Point(601, 180)
        Me.btnItem21.Name = "btnItem21"
        Me.btnItem21.Size = New System.Drawing.Size(92, 59)
        Me.btnItem21.TabIndex = 45
        Me.btnItem21.Text = "Reserve"
        '
        'btnItem20
        '
        Me.btnItem20.Enabled = False
        Me.btnItem20.Image = CType(resources.GetObject("btnItem20.Image"), System.Drawing.Image)
        Me.btnItem20.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem20.Location = New System.Drawing.Point(503, 180)
        Me.btnItem20.Name = "btnItem20"
        Me.btnItem20.Size = New System.Drawing.Size(92, 59)
        Me.btnItem20.TabIndex = 44
        Me.btnItem20.Text = "Reserve"
        '
        'btnItem19
        '
        Me.btnItem19.Enabled = False
        Me.btnItem19.Image = CType(resources.GetObject("btnItem19.Image"), System.Drawing.Image)
        Me.btnItem19.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem19.Location = New System.Drawing.Point(405, 180)
        Me.btnItem19.Name = "btnItem19"
        Me.btnItem19.Size = New System.Drawing.Size(92, 59)
        Me.btnItem19.TabIndex = 43
        Me.btnItem19.Text = "Reserve"
        '
        'btnItem18
        '
        Me.btnItem18.Enabled = False
        Me.btnItem18.Image = CType(resources.GetObject("btnItem18.Image"), System.Drawing.Image)
        Me.btnItem18.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem18.Location = New System.Drawing.Point(307, 180)
        Me.btnItem18.Name = "btnItem18"
        Me.btnItem18.Size = New System.Drawing.Size(92, 59)
        Me.btnItem18.TabIndex = 42
        Me.btnItem18.Text = "Reserve"
        '
        'btnItem17
        '
        Me.btnItem17.Enabled = False
        Me.btnItem17.Image = CType(resources.GetObject("btnItem17.Image"), System.Drawing.Image)
        Me.btnItem17.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem17.Location = New System.Drawing.Point(209, 180)
        Me.btnItem17.Name = "btnItem17"
        Me.btnItem17.Size = New System.Drawing.Size(92, 59)
        Me.btnItem17.TabIndex = 41
        Me.btnItem17.Text = "Reserve"
        '
        'btnItem16
        '
        Me.btnItem16.Enabled = False
        Me.btnItem16.Image = CType(resources.GetObject("btnItem16.Image"), System.Drawing.Image)
        Me.btnItem16.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem16.Location = New System.Drawing.Point(111, 180)
        Me.btnItem16.Name = "btnItem16"
        Me.btnItem16.Size = New System.Drawing.Size(92, 59)
        Me.btnItem16.TabIndex = 40
        Me.btnItem16.Text = "Reserve"
        '
        'btnItem15
        '
        Me.btnItem15.Enabled = False
        Me.btnItem15.Image = CType(resources.GetObject("btnItem15.Image"), System.Drawing.Image)
        Me.btnItem15.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem15.Location = New System.Drawing.Point(13, 180)
        Me.btnItem15.Name = "btnItem15"
        Me.btnItem15.Size = New System.Drawing.Size(92, 59)
        Me.btnItem15.TabIndex = 39
        Me.btnItem15.Text = "Reserve"
        '
        'btnItem14
        '
        Me.btnItem14.Enabled = False
        Me.btnItem14.Image = CType(resources.GetObject("btnItem14.Image"), System.Drawing.Image)
        Me.btnItem14.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem14.Location = New System.Drawing.Point(601, 115)
        Me.btnItem14.Name = "btnItem14"
        Me.btnItem14.Size = New System.Drawing.Size(92, 59)
        Me.btnItem14.TabIndex = 38
        Me.btnItem14.Text = "Reserve"
        '
        'btnItem13
        '
        Me.btnItem13.Enabled = False
        Me.btnItem13.Image = CType(resources.GetObject("btnItem13.Image"), System.Drawing.Image)
        Me.btnItem13.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem13.Location = New System.Drawing.Point(503, 115)
        Me.btnItem13.Name = "btnItem13"
        Me.btnItem13.Size = New System.Drawing.Size(92, 59)
        Me.btnItem13.TabIndex = 37
        Me.btnItem13.Text = "Reserve"
        '
        'btnItem12
        '
        Me.btnItem12.Enabled = False
        Me.btnItem12.Image = CType(resources.GetObject("btnItem12.Image"), System.Drawing.Image)
        Me.btnItem12.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem12.Location = New System.Drawing.Point(405, 115)
        Me.btnItem12.Name = "btnItem12"
        Me.btnItem12.Size = New System.Drawing.Size(92, 59)
        Me.btnItem12.TabIndex = 36
        Me.btnItem12.Text = "Reserve"
        '
        'btnItem11
        '
        Me.btnItem11.Enabled = False
        Me.btnItem11.Image = CType(resources.GetObject("btnItem11.Image"), System.Drawing.Image)
        Me.btnItem11.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem11.Location = New System.Drawing.Point(307, 115)
        Me.btnItem11.Name = "btnItem11"
        Me.btnItem11.Size = New System.Drawing.Size(92, 59)
        Me.btnItem11.TabIndex = 35
        Me.btnItem11.Text = "Reserve"
        '
        'btnItem10
        '
        Me.btnItem10.Enabled = False
        Me.btnItem10.Image = CType(resources.GetObject("btnItem10.Image"), System.Drawing.Image)
        Me.btnItem10.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem10.Location = New System.Drawing.Point(209, 115)
        Me.btnItem10.Name = "btnItem10"
        Me.btnItem10.Size = New System.Drawing.Size(92, 59)
        Me.btnItem10.TabIndex = 34
        Me.btnItem10.Text = "Reserve"
        '
        'btnItem09
        '
        Me.btnItem09.Enabled = False
        Me.btnItem09.Image = CType(resources.GetObject("btnItem09.Image"), System.Drawing.Image)
        Me.btnItem09.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem09.Location = New System.Drawing.Point(111, 115)
        Me.btnItem09.Name = "btnItem09"
        Me.btnItem09.Size = New System.Drawing.Size(92, 59)
        Me.btnItem09.TabIndex = 33
        Me.btnItem09.Text = "Reserve"
        '
        'btnItem08
        '
        Me.btnItem08.Enabled = False
        Me.btnItem08.Image = CType(resources.GetObject("btnItem08.Image"), System.Drawing.Image)
        Me.btnItem08.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnItem08.Location = New System.Drawing.Point(13, 115)
        Me.btnItem08.Name = "btnItem08"
        Me.btnItem08.Size = New System.Drawing.Size(92, 59)
        Me.btnItem08.TabIndex = 32
        Me.btnItem08.Text = "Reserve"
        '
        'lblItemID
        '
        Me.lblItemID.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemID.Location = New System.Drawing.Point(34, 206)
        Me.lblItemID.Name = "lblItemID"
        Me.lblItemID.Size = New System.Drawing.Size(35, 16)
        Me.lblItemID.TabIndex = 46
        Me.lblItemID.Text = "itemid"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.lblSelectedItem)
        Me.GroupControl2.Controls.Add(Me.btnAddToList)
        Me.GroupControl2.Controls.Add(Me.txtSubTotal)
        Me.GroupControl2.Controls.Add(Me.LabelControl22)
        Me.GroupControl2.Controls.Add(Me.txtUnitPrice)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.txtQuantity)
        Me.GroupControl2.Controls.Add(Me.LabelControl20)
        Me.GroupControl2.Location = New System.Drawing.Point(699, 50)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(206, 189)
        Me.GroupControl2.TabIndex = 47
        Me.GroupControl2.Text = "Quantity"
        '
        'lblSelectedItem
        '
        Me.lblSelectedItem.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedItem.Location = New System.Drawing.Point(22, 30)
        Me.lblSelectedItem.Name = "lblSelectedItem"
        Me.lblSelectedItem.Size = New System.Drawing.Size(6, 16)
        Me.lblSelectedItem.TabIndex = 35
        Me.lblSelectedItem.Text = "-"
        '
        'btnAddToList
        '
        Me.btnAddToList.Image = CType(resources.GetObject("btnAddToList.Image"), System.Drawing.Image)
        Me.btnAddToList.Location = New System.Drawing.Point(82, 145)
        Me.btnAddToList.Name = "btnAddToList"
        Me.btnAddToList.Size = New System.Drawing.Size(98, 29)
        Me.btnAddToList.TabIndex = 34
        Me.btnAddToList.Text = "Add To List"
        '
        'txtSubTotal
        '
        Me.txtSubTotal.Location = New System.Drawing.Point(82, 112)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Properties.Appearance.Options.UseFont = True
        Me.txtSubTotal.Properties.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(98, 22)
        Me.txtSubTotal.TabIndex = 33
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Location = New System.Drawing.Point(18, 115)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(55, 16)
        Me.LabelControl22.TabIndex = 32
        Me.LabelControl22.Text = "Sub Total"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Location = New System.Drawing.Point(82, 82)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnitPrice.Properties.Appearance.Options.UseFont = True
        Me.txtUnitPrice.Size = New System.Drawing.Size(98, 22)
        Me.txtUnitPrice.TabIndex = 31
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Location = New System.Drawing.Point(18, 85)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(54, 16)
        Me.LabelControl21.TabIndex = 30
        Me.LabelControl21.Text = "Unit Price"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(82, 52)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuantity.Properties.Appearance.Options.UseFont = True
        Me.txtQuantity.Size = New System.Drawing.Size(98, 22)
        Me.txtQuantity.TabIndex = 26
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Location = New System.Drawing.Point(18, 55)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(47, 16)
        Me.LabelControl20.TabIndex = 25
        Me.LabelControl20.Text = "Quantity"
        '
        'cboSalesPerson
        '
        Me.cboSalesPerson.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSalesPerson.Location = New System.Drawing.Point(1009, 10)
        Me.cboSalesPerson.Name = "cboSalesPerson"
        Me.cboSalesPerson.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSalesPerson.Properties.Appearance.Options.UseFont = True
        Me.cboSalesPerson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSalesPerson.Properties.NullText = ""
        Me.cboSalesPerson.Size = New System.Drawing.Size(189, 25)
        Me.cboSalesPerson.TabIndex = 49
        '
        'LabelControl24
        '
        Me.LabelControl24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Location = New System.Drawing.Point(911, 16)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(92, 14)
        Me.LabelControl24.TabIndex = 50
        Me.LabelControl24.Text = "SALES PERSON"
        '
        'btnSearch
        '
        Me.btnSearch.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Appearance.Options.UseFont = True
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(400, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(110, 39)
        Me.btnSearch.TabIndex = 26
        Me.btnSearch.Text = "SEARCH.."
        '
        'txtDiscountRate
        '
        Me.txtDiscountRate.Location = New System.Drawing.Point(346, 196)
        Me.txtDiscountRate.Name = "txtDiscountRate"
        Me.txtDiscountRate.Size = New System.Drawing.Size(100, 20)
        Me.txtDiscountRate.TabIndex = 51
        '
        'btnF2
        '
        Me.btnF2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.btnF2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnF2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF2.Location = New System.Drawing.Point(10, 508)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(119, 36)
        Me.btnF2.TabIndex = 61
        Me.btnF2.Text = "F2 Item"
        Me.btnF2.UseVisualStyleBackColor = False
        '
        'btnF3
        '
        Me.btnF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF3.BackColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.btnF3.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF3.Location = New System.Drawing.Point(135, 508)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(91, 36)
        Me.btnF3.TabIndex = 62
        Me.btnF3.Text = "F3 Barcode"
        Me.btnF3.UseVisualStyleBackColor = False
        '
        'btnF4
        '
        Me.btnF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnF4.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF4.Location = New System.Drawing.Point(232, 508)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(91, 36)
        Me.btnF4.TabIndex = 63
        Me.btnF4.Text = "F4 Member"
        Me.btnF4.UseVisualStyleBackColor = False
        '
        'btnF5
        '
        Me.btnF5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF5.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.btnF5.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF5.Location = New System.Drawing.Point(329, 508)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(101, 36)
        Me.btnF5.TabIndex = 64
        Me.btnF5.Text = "F5 : Discount"
        Me.btnF5.UseVisualStyleBackColor = False
        '
        'btnF6
        '
        Me.btnF6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnF6.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnF6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF6.Location = New System.Drawing.Point(436, 508)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(132, 36)
        Me.btnF6.TabIndex = 65
        Me.btnF6.Text = "F6 : Sales Person"
        Me.btnF6.UseVisualStyleBackColor = False
        '
        'btnF12
        '
        Me.btnF12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnF12.BackColor = System.Drawing.Color.Tomato
        Me.btnF12.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnF12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnF12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF12.Location = New System.Drawing.Point(574, 508)
        Me.btnF12.Name = "btnF12"
        Me.btnF12.Size = New System.Drawing.Size(101, 36)
        Me.btnF12.TabIndex = 66
        Me.btnF12.Text = "F12 : Exit"
        Me.btnF12.UseVisualStyleBackColor = False
        '
        'btnDEL
        '
        Me.btnDEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.btnDEL.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDEL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDEL.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDEL.Location = New System.Drawing.Point(681, 508)
        Me.btnDEL.Name = "btnDEL"
        Me.btnDEL.Size = New System.Drawing.Size(149, 36)
        Me.btnDEL.TabIndex = 67
        Me.btnDEL.Text = "DEL : Delete Item"
        Me.btnDEL.UseVisualStyleBackColor = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSaveLayout, Me.mnuLoadDefault})
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Index = 0
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadDefault
        '
        Me.mnuLoadDefault.Index = 1
        Me.mnuLoadDefault.Text = "Load Default Layout"
        '
        'POSSALE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1210, 559)
        Me.Controls.Add(Me.btnDEL)
        Me.Controls.Add(Me.btnF12)
        Me.Controls.Add(Me.btnF6)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.txtMemberCardNo)
        Me.Controls.Add(Me.LabelControl24)
        Me.Controls.Add(Me.cboSalesPerson)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.btnItem21)
        Me.Controls.Add(Me.btnItem20)
        Me.Controls.Add(Me.btnItem19)
        Me.Controls.Add(Me.btnItem18)
        Me.Controls.Add(Me.btnItem17)
        Me.Controls.Add(Me.btnItem16)
        Me.Controls.Add(Me.btnItem15)
        Me.Controls.Add(Me.btnItem14)
        Me.Controls.Add(Me.btnItem13)
        Me.Controls.Add(Me.btnItem12)
        Me.Controls.Add(Me.btnItem11)
        Me.Controls.Add(Me.btnItem10)
        Me.Controls.Add(Me.btnItem09)
        Me.Controls.Add(Me.btnItem08)
        Me.Controls.Add(Me.lblItemID)
        Me.Controls.Add(Me.btnItem07)
        Me.Controls.Add(Me.btnItem06)
        Me.Controls.Add(Me.btnItem05)
        Me.Controls.Add(Me.btnItem04)
        Me.Controls.Add(Me.btnItem03)
        Me.Controls.Add(Me.btnItem02)
        Me.Controls.Add(Me.btnItem01)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.txtBarcode)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtDiscountRate)
        Me.KeyPreview = True
        Me.Name = "POSSALE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "POS SALE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtCashReceived.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSalesPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscountRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
