Partial Class FNB
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FNB))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn_SubTotal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPageNo = New DevExpress.XtraEditors.LabelControl()
        Me.btnPageNext = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFirstPage = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPagePrevius = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem30 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem29 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem28 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem27 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem26 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem25 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem24 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem23 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem22 = New DevExpress.XtraEditors.SimpleButton()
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
        Me.btnItem07 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem06 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem05 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem04 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem03 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem02 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnItem01 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtPageNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtMaxPageNo = New DevExpress.XtraEditors.TextEdit()
        Me.btnCategory1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCategory2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCategory3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCategory4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCategory5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCategory6 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lblRounded = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lblGST = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblTOPay = New DevExpress.XtraEditors.LabelControl()
        Me.lblTax = New DevExpress.XtraEditors.LabelControl()
        Me.lblSubTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCustomerName = New DevExpress.XtraEditors.LabelControl()
        Me.btnNewMember = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCustomer = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.SimpleButton41 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPark = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddNOte = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDiscount = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPay = New DevExpress.XtraEditors.SimpleButton()
        Me.txtBarcode = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnQty = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDesc = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNote = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelBackground = New DevExpress.XtraEditors.PanelControl()
        Me.btnNextCategory = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.btnPrevious = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtPageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(12, 69)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemHyperLinkEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(463, 366)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn_Item, Me.GridColumn4, Me.GridColumn2, Me.GridColumn_SubTotal, Me.GridColumn6})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowColumnHeaders = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.RowHeight = 34
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn_Item
        '
        Me.GridColumn_Item.Caption = "ITEM"
        Me.GridColumn_Item.FieldName = "ItemName"
        Me.GridColumn_Item.Name = "GridColumn_Item"
        Me.GridColumn_Item.Visible = True
        Me.GridColumn_Item.VisibleIndex = 0
        Me.GridColumn_Item.Width = 177
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.ForeColor = System.Drawing.Color.Gray
        Me.GridColumn4.AppearanceCell.Options.UseForeColor = True
        Me.GridColumn4.Caption = "UNIT PRICE"
        Me.GridColumn4.FieldName = "UnitPrice"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 1
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "QTY"
        Me.GridColumn2.FieldName = "Quantity"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.FixedWidth = True
        Me.GridColumn2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 45
        '
        'GridColumn_SubTotal
        '
        Me.GridColumn_SubTotal.Caption = "SUB TOTAL"
        Me.GridColumn_SubTotal.FieldName = "SubTotal"
        Me.GridColumn_SubTotal.Name = "GridColumn_SubTotal"
        Me.GridColumn_SubTotal.OptionsColumn.FixedWidth = True
        Me.GridColumn_SubTotal.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn_SubTotal.Visible = True
        Me.GridColumn_SubTotal.VisibleIndex = 3
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "ItemDesc"
        Me.GridColumn6.FieldName = "ItemDesc"
        Me.GridColumn6.Name = "GridColumn6"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SimpleButton2)
        Me.GroupControl1.Controls.Add(Me.btnClose)
        Me.GroupControl1.Controls.Add(Me.lblPageNo)
        Me.GroupControl1.Controls.Add(Me.btnPageNext)
        Me.GroupControl1.Controls.Add(Me.btnFirstPage)
        Me.GroupControl1.Controls.Add(Me.btnPagePrevius)
        Me.GroupControl1.Controls.Add(Me.btnItem30)
        Me.GroupControl1.Controls.Add(Me.btnItem29)
        Me.GroupControl1.Controls.Add(Me.btnItem28)
        Me.GroupControl1.Controls.Add(Me.btnItem27)
        Me.GroupControl1.Controls.Add(Me.btnItem26)
        Me.GroupControl1.Controls.Add(Me.btnItem25)
        Me.GroupControl1.Controls.Add(Me.btnItem24)
        Me.GroupControl1.Controls.Add(Me.btnItem23)
        Me.GroupControl1.Controls.Add(Me.btnItem22)
        Me.GroupControl1.Controls.Add(Me.btnItem21)
        Me.GroupControl1.Controls.Add(Me.btnItem20)
        Me.GroupControl1.Controls.Add(Me.btnItem19)
        Me.GroupControl1.Controls.Add(Me.btnItem18)
        Me.GroupControl1.Controls.Add(Me.btnItem17)
        Me.GroupControl1.Controls.Add(Me.btnItem16)
        Me.GroupControl1.Controls.Add(Me.btnItem15)
        Me.GroupControl1.Controls.Add(Me.btnItem14)
        Me.GroupControl1.Controls.Add(Me.btnItem13)
        Me.GroupControl1.Controls.Add(Me.btnItem12)
        Me.GroupControl1.Controls.Add(Me.btnItem11)
        Me.GroupControl1.Controls.Add(Me.btnItem10)
        Me.GroupControl1.Controls.Add(Me.btnItem09)
        Me.GroupControl1.Controls.Add(Me.btnItem08)
        Me.GroupControl1.Controls.Add(Me.btnItem07)
        Me.GroupControl1.Controls.Add(Me.btnItem06)
        Me.GroupControl1.Controls.Add(Me.btnItem05)
        Me.GroupControl1.Controls.Add(Me.btnItem04)
        Me.GroupControl1.Controls.Add(Me.btnItem03)
        Me.GroupControl1.Controls.Add(Me.btnItem02)
        Me.GroupControl1.Controls.Add(Me.btnItem01)
        Me.GroupControl1.Controls.Add(Me.txtPageNo)
        Me.GroupControl1.Controls.Add(Me.txtMaxPageNo)
        Me.GroupControl1.Location = New System.Drawing.Point(555, 69)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(717, 608)
        Me.GroupControl1.TabIndex = 1
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(18, 504)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(131, 72)
        Me.SimpleButton2.TabIndex = 38
        Me.SimpleButton2.Text = "-"
        '
        'btnClose
        '
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(566, 504)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(131, 72)
        Me.btnClose.TabIndex = 37
        Me.btnClose.Text = "Exit"
        '
        'lblPageNo
        '
        Me.lblPageNo.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageNo.Location = New System.Drawing.Point(342, 582)
        Me.lblPageNo.Name = "lblPageNo"
        Me.lblPageNo.Size = New System.Drawing.Size(27, 18)
        Me.lblPageNo.TabIndex = 35
        Me.lblPageNo.Text = "1/1"
        '
        'btnPageNext
        '
        Me.btnPageNext.Image = CType(resources.GetObject("btnPageNext.Image"), System.Drawing.Image)
        Me.btnPageNext.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPageNext.Location = New System.Drawing.Point(429, 504)
        Me.btnPageNext.Name = "btnPageNext"
        Me.btnPageNext.Size = New System.Drawing.Size(131, 72)
        Me.btnPageNext.TabIndex = 34
        '
        'btnFirstPage
        '
        Me.btnFirstPage.Image = CType(resources.GetObject("btnFirstPage.Image"), System.Drawing.Image)
        Me.btnFirstPage.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFirstPage.Location = New System.Drawing.Point(292, 504)
        Me.btnFirstPage.Name = "btnFirstPage"
        Me.btnFirstPage.Size = New System.Drawing.Size(131, 72)
        Me.btnFirstPage.TabIndex = 33
        '
        'btnPagePrevius
        '
        Me.btnPagePrevius.Image = CType(resources.GetObject("btnPagePrevius.Image"), System.Drawing.Image)
        Me.btnPagePrevius.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPagePrevius.Location = New System.Drawing.Point(155, 504)
        Me.btnPagePrevius.Name = "btnPagePrevius"
        Me.btnPagePrevius.Size = New System.Drawing.Size(131, 72)
        Me.btnPagePrevius.TabIndex = 32
        '
        'btnItem30
        '
        Me.btnItem30.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem30.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem30.Appearance.Options.UseFont = True
        Me.btnItem30.Appearance.Options.UseForeColor = True
        Me.btnItem30.Location = New System.Drawing.Point(566, 426)
        Me.btnItem30.Name = "btnItem30"
        Me.btnItem30.Size = New System.Drawing.Size(131, 72)
        Me.btnItem30.TabIndex = 29
        '
        'btnItem29
        '
        Me.btnItem29.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem29.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem29.Appearance.Options.UseFont = True
        Me.btnItem29.Appearance.Options.UseForeColor = True
        Me.btnItem29.Location = New System.Drawing.Point(429, 426)
        Me.btnItem29.Name = "btnItem29"
        Me.btnItem29.Size = New System.Drawing.Size(131, 72)
        Me.btnItem29.TabIndex = 28
        '
        'btnItem28
        '
        Me.btnItem28.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem28.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem28.Appearance.Options.UseFont = True
        Me.btnItem28.Appearance.Options.UseForeColor = True
        Me.btnItem28.Location = New System.Drawing.Point(292, 426)
        Me.btnItem28.Name = "btnItem28"
        Me.btnItem28.Size = New System.Drawing.Size(131, 72)
        Me.btnItem28.TabIndex = 27
        '
        'btnItem27
        '
        Me.btnItem27.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem27.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem27.Appearance.Options.UseFont = True
        Me.btnItem27.Appearance.Options.UseForeColor = True
        Me.btnItem27.Location = New System.Drawing.Point(155, 426)
        Me.btnItem27.Name = "btnItem27"
        Me.btnItem27.Size = New System.Drawing.Size(131, 72)
        Me.btnItem27.TabIndex = 26
        '
        'btnItem26
        '
        Me.btnItem26.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem26.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem26.Appearance.Options.UseFont = True
        Me.btnItem26.Appearance.Options.UseForeColor = True
        Me.btnItem26.Location = New System.Drawing.Point(18, 426)
        Me.btnItem26.Name = "btnItem26"
        Me.btnItem26.Size = New System.Drawing.Size(131, 72)
        Me.btnItem26.TabIndex = 25
        '
        'btnItem25
        '
        Me.btnItem25.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem25.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem25.Appearance.Options.UseFont = True
        Me.btnItem25.Appearance.Options.UseForeColor = True
        Me.btnItem25.Location = New System.Drawing.Point(566, 348)
        Me.btnItem25.Name = "btnItem25"
        Me.btnItem25.Size = New System.Drawing.Size(131, 72)
        Me.btnItem25.TabIndex = 24
        '
        'btnItem24
        '
        Me.btnItem24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem24.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem24.Appearance.Options.UseFont = True
        Me.btnItem24.Appearance.Options.UseForeColor = True
        Me.btnItem24.Location = New System.Drawing.Point(429, 348)
        Me.btnItem24.Name = "btnItem24"
        Me.btnItem24.Size = New System.Drawing.Size(131, 72)
        Me.btnItem24.TabIndex = 23
        '
        'btnItem23
        '
        Me.btnItem23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem23.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem23.Appearance.Options.UseFont = True
        Me.btnItem23.Appearance.Options.UseForeColor = True
        Me.btnItem23.Location = New System.Drawing.Point(292, 348)
        Me.btnItem23.Name = "btnItem23"
        Me.btnItem23.Size = New System.Drawing.Size(131, 72)
        Me.btnItem23.TabIndex = 22
        '
        'btnItem22
        '
        Me.btnItem22.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem22.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem22.Appearance.Options.UseFont = True
        Me.btnItem22.Appearance.Options.UseForeColor = True
        Me.btnItem22.Location = New System.Drawing.Point(155, 348)
        Me.btnItem22.Name = "btnItem22"
        Me.btnItem22.Size = New System.Drawing.Size(131, 72)
        Me.btnItem22.TabIndex = 21
        '
        'btnItem21
        '
        Me.btnItem21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem21.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem21.Appearance.Options.UseFont = True
        Me.btnItem21.Appearance.Options.UseForeColor = True
        Me.btnItem21.Location = New System.Drawing.Point(18, 348)
        Me.btnItem21.Name = "btnItem21"
        Me.btnItem21.Size = New System.Drawing.Size(131, 72)
        Me.btnItem21.TabIndex = 20
        '
        'btnItem20
        '
        Me.btnItem20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem20.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem20.Appearance.Options.UseFont = True
        Me.btnItem20.Appearance.Options.UseForeColor = True
        Me.btnItem20.Location = New System.Drawing.Point(566, 270)
        Me.btnItem20.Name = "btnItem20"
        Me.btnItem20.Size = New System.Drawing.Size(131, 72)
        Me.btnItem20.TabIndex = 19
        '
        'btnItem19
        '
        Me.btnItem19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem19.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem19.Appearance.Options.UseFont = True
        Me.btnItem19.Appearance.Options.UseForeColor = True
        Me.btnItem19.Location = New System.Drawing.Point(429, 270)
        Me.btnItem19.Name = "btnItem19"
        Me.btnItem19.Size = New System.Drawing.Size(131, 72)
        Me.btnItem19.TabIndex = 18
        '
        'btnItem18
        '
        Me.btnItem18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem18.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem18.Appearance.Options.UseFont = True
        Me.btnItem18.Appearance.Options.UseForeColor = True
        Me.btnItem18.Location = New System.Drawing.Point(292, 270)
        Me.btnItem18.Name = "btnItem18"
        Me.btnItem18.Size = New System.Drawing.Size(131, 72)
        Me.btnItem18.TabIndex = 17
        '
        'btnItem17
        '
        Me.btnItem17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem17.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem17.Appearance.Options.UseFont = True
        Me.btnItem17.Appearance.Options.UseForeColor = True
        Me.btnItem17.Location = New System.Drawing.Point(155, 270)
        Me.btnItem17.Name = "btnItem17"
        Me.btnItem17.Size = New System.Drawing.Size(131, 72)
        Me.btnItem17.TabIndex = 16
        '
        'btnItem16
        '
        Me.btnItem16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem16.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem16.Appearance.Options.UseFont = True
        Me.btnItem16.Appearance.Options.UseForeColor = True
        Me.btnItem16.Location = New System.Drawing.Point(18, 270)
        Me.btnItem16.Name = "btnItem16"
        Me.btnItem16.Size = New System.Drawing.Size(131, 72)
        Me.btnItem16.TabIndex = 15
        '
        'btnItem15
        '
        Me.btnItem15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem15.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem15.Appearance.Options.UseFont = True
        Me.btnItem15.Appearance.Options.UseForeColor = True
        Me.btnItem15.Location = New System.Drawing.Point(566, 192)
        Me.btnItem15.Name = "btnItem15"
        Me.btnItem15.Size = New System.Drawing.Size(131, 72)
        Me.btnItem15.TabIndex = 14
        '
        'btnItem14
        '
        Me.btnItem14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem14.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem14.Appearance.Options.UseFont = True
        Me.btnItem14.Appearance.Options.UseForeColor = True
        Me.btnItem14.Location = New System.Drawing.Point(429, 192)
        Me.btnItem14.Name = "btnItem14"
        Me.btnItem14.Size = New System.Drawing.Size(131, 72)
        Me.btnItem14.TabIndex = 13
        '
        'btnItem13
        '
        Me.btnItem13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem13.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem13.Appearance.Options.UseFont = True
        Me.btnItem13.Appearance.Options.UseForeColor = True
        Me.btnItem13.Location = New System.Drawing.Point(292, 192)
        Me.btnItem13.Name = "btnItem13"
        Me.btnItem13.Size = New System.Drawing.Size(131, 72)
        Me.btnItem13.TabIndex = 12
        '
        'btnItem12
        '
        Me.btnItem12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem12.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem12.Appearance.Options.UseFont = True
        Me.btnItem12.Appearance.Options.UseForeColor = True
        Me.btnItem12.Location = New System.Drawing.Point(155, 192)
        Me.btnItem12.Name = "btnItem12"
        Me.btnItem12.Size = New System.Drawing.Size(131, 72)
        Me.btnItem12.TabIndex = 11
        '
        'btnItem11
        '
        Me.btnItem11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem11.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem11.Appearance.Options.UseFont = True
        Me.btnItem11.Appearance.Options.UseForeColor = True
        Me.btnItem11.Location = New System.Drawing.Point(18, 192)
        Me.btnItem11.Name = "btnItem11"
        Me.btnItem11.Size = New System.Drawing.Size(131, 72)
        Me.btnItem11.TabIndex = 10
        '
        'btnItem10
        '
        Me.btnItem10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem10.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem10.Appearance.Options.UseFont = True
        Me.btnItem10.Appearance.Options.UseForeColor = True
        Me.btnItem10.Location = New System.Drawing.Point(566, 114)
        Me.btnItem10.Name = "btnItem10"
        Me.btnItem10.Size = New System.Drawing.Size(131, 72)
        Me.btnItem10.TabIndex = 9
        '
        'btnItem09
        '
        Me.btnItem09.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem09.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem09.Appearance.Options.UseFont = True
        Me.btnItem09.Appearance.Options.UseForeColor = True
        Me.btnItem09.Location = New System.Drawing.Point(429, 114)
        Me.btnItem09.Name = "btnItem09"
        Me.btnItem09.Size = New System.Drawing.Size(131, 72)
        Me.btnItem09.TabIndex = 8
        '
        'btnItem08
        '
        Me.btnItem08.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem08.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem08.Appearance.Options.UseFont = True
        Me.btnItem08.Appearance.Options.UseForeColor = True
        Me.btnItem08.Location = New System.Drawing.Point(292, 114)
        Me.btnItem08.Name = "btnItem08"
        Me.btnItem08.Size = New System.Drawing.Size(131, 72)
        Me.btnItem08.TabIndex = 7
        '
        'btnItem07
        '
        Me.btnItem07.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem07.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem07.Appearance.Options.UseFont = True
        Me.btnItem07.Appearance.Options.UseForeColor = True
        Me.btnItem07.Location = New System.Drawing.Point(155, 114)
        Me.btnItem07.Name = "btnItem07"
        Me.btnItem07.Size = New System.Drawing.Size(131, 72)
        Me.btnItem07.TabIndex = 6
        '
        'btnItem06
        '
        Me.btnItem06.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem06.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem06.Appearance.Options.UseFont = True
        Me.btnItem06.Appearance.Options.UseForeColor = True
        Me.btnItem06.Location = New System.Drawing.Point(18, 114)
        Me.btnItem06.Name = "btnItem06"
        Me.btnItem06.Size = New System.Drawing.Size(131, 72)
        Me.btnItem06.TabIndex = 5
        '
        'btnItem05
        '
        Me.btnItem05.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem05.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem05.Appearance.Options.UseFont = True
        Me.btnItem05.Appearance.Options.UseForeColor = True
        Me.btnItem05.Location = New System.Drawing.Point(566, 36)
        Me.btnItem05.Name = "btnItem05"
        Me.btnItem05.Size = New System.Drawing.Size(131, 72)
        Me.btnItem05.TabIndex = 4
        '
        'btnItem04
        '
        Me.btnItem04.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem04.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem04.Appearance.Options.UseFont = True
        Me.btnItem04.Appearance.Options.UseForeColor = True
        Me.btnItem04.Location = New System.Drawing.Point(429, 36)
        Me.btnItem04.Name = "btnItem04"
        Me.btnItem04.Size = New System.Drawing.Size(131, 72)
        Me.btnItem04.TabIndex = 3
        '
        'btnItem03
        '
        Me.btnItem03.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem03.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem03.Appearance.Options.UseFont = True
        Me.btnItem03.Appearance.Options.UseForeColor = True
        Me.btnItem03.Location = New System.Drawing.Point(292, 36)
        Me.btnItem03.Name = "btnItem03"
        Me.btnItem03.Size = New System.Drawing.Size(131, 72)
        Me.btnItem03.TabIndex = 2
        '
        'btnItem02
        '
        Me.btnItem02.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem02.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem02.Appearance.Options.UseFont = True
        Me.btnItem02.Appearance.Options.UseForeColor = True
        Me.btnItem02.Location = New System.Drawing.Point(155, 36)
        Me.btnItem02.Name = "btnItem02"
        Me.btnItem02.Size = New System.Drawing.Size(131, 72)
        Me.btnItem02.TabIndex = 1
        '
        'btnItem01
        '
        Me.btnItem01.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnItem01.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem01.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem01.Appearance.Options.UseBackColor = True
        Me.btnItem01.Appearance.Options.UseFont = True
        Me.btnItem01.Appearance.Options.UseForeColor = True
        Me.btnItem01.Location = New System.Drawing.Point(18, 36)
        Me.btnItem01.Name = "btnItem01"
        Me.btnItem01.Size = New System.Drawing.Size(131, 72)
        Me.btnItem01.TabIndex = 0
        '
        'txtPageNo
        '
        Me.txtPageNo.Location = New System.Drawing.Point(310, 534)
        Me.txtPageNo.Name = "txtPageNo"
        Me.txtPageNo.Size = New System.Drawing.Size(100, 20)
        Me.txtPageNo.TabIndex = 36
        '
        'txtMaxPageNo
        '
        Me.txtMaxPageNo.Location = New System.Drawing.Point(446, 523)
        Me.txtMaxPageNo.Name = "txtMaxPageNo"
        Me.txtMaxPageNo.Size = New System.Drawing.Size(100, 20)
        Me.txtMaxPageNo.TabIndex = 39
        '
        'btnCategory1
        '
        Me.btnCategory1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory1.Appearance.Options.UseFont = True
        Me.btnCategory1.Location = New System.Drawing.Point(621, 12)
        Me.btnCategory1.Name = "btnCategory1"
        Me.btnCategory1.Size = New System.Drawing.Size(95, 51)
        Me.btnCategory1.TabIndex = 2
        Me.btnCategory1.Text = "-"
        Me.btnCategory1.Visible = False
        '
        'btnCategory2
        '
        Me.btnCategory2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory2.Appearance.Options.UseFont = True
        Me.btnCategory2.Location = New System.Drawing.Point(719, 12)
        Me.btnCategory2.Name = "btnCategory2"
        Me.btnCategory2.Size = New System.Drawing.Size(95, 51)
        Me.btnCategory2.TabIndex = 3
        Me.btnCategory2.Text = "-"
        Me.btnCategory2.Visible = False
        '
        'btnCategory3
        '
        Me.btnCategory3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory3.Appearance.Options.UseFont = True
        Me.btnCategory3.Location = New System.Drawing.Point(817, 12)
        Me.btnCategory3.Name = "btnCategory3"
        Me.btnCategory3.Size = New System.Drawing.Size(95, 51)
        Me.btnCategory3.TabIndex = 4
        Me.btnCategory3.Text = "-"
        Me.btnCategory3.Visible = False
        '
        'btnCategory4
        '
        Me.btnCategory4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory4.Appearance.Options.UseFont = True
        Me.btnCategory4.Location = New System.Drawing.Point(915, 12)
        Me.btnCategory4.Name = "btnCategory4"
        Me.btnCategory4.Size = New System.Drawing.Size(95, 51)
        Me.btnCategory4.TabIndex = 5
        Me.btnCategory4.Text = "-"
        Me.btnCategory4.Visible = False
        '
        'btnCategory5
        '
        Me.btnCategory5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory5.Appearance.Options.UseFont = True
        Me.btnCategory5.Location = New System.Drawing.Point(1013, 12)
        Me.btnCategory5.Name = "btnCategory5"
        Me.btnCategory5.Size = New System.Drawing.Size(95, 51)
        Me.btnCategory5.TabIndex = 6
        Me.btnCategory5.Text = "-"
        Me.btnCategory5.Visible = False
        '
        'btnCategory6
        '
        Me.btnCategory6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory6.Appearance.Options.UseFont = True
        Me.btnCategory6.Location = New System.Drawing.Point(1112, 12)
        Me.btnCategory6.Name = "btnCategory6"
        Me.btnCategory6.Size = New System.Drawing.Size(95, 51)
        Me.btnCategory6.TabIndex = 7
        Me.btnCategory6.Text = "-"
        Me.btnCategory6.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.lblTotal)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.lblRounded)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.lblGST)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.lblTOPay)
        Me.GroupControl2.Controls.Add(Me.lblTax)
        Me.GroupControl2.Controls.Add(Me.lblSubTotal)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.lblCustomerName)
        Me.GroupControl2.Controls.Add(Me.btnNewMember)
        Me.GroupControl2.Controls.Add(Me.txtCustomer)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 441)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(537, 171)
        Me.GroupControl2.TabIndex = 9
        Me.GroupControl2.Text = "Bill"
        '
        'lblTotal
        '
        Me.lblTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTotal.Location = New System.Drawing.Point(373, 96)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(148, 18)
        Me.lblTotal.TabIndex = 21
        Me.lblTotal.Text = "0.00"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(297, 96)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(47, 18)
        Me.LabelControl6.TabIndex = 20
        Me.LabelControl6.Text = "TOTAL"
        '
        'lblRounded
        '
        Me.lblRounded.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRounded.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblRounded.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblRounded.Location = New System.Drawing.Point(373, 120)
        Me.lblRounded.Name = "lblRounded"
        Me.lblRounded.Size = New System.Drawing.Size(148, 18)
        Me.lblRounded.TabIndex = 19
        Me.lblRounded.Text = "0.00"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(297, 120)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(57, 18)
        Me.LabelControl4.TabIndex = 18
        Me.LabelControl4.Text = "Rounded"
        '
        'lblGST
        '
        Me.lblGST.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGST.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblGST.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblGST.Location = New System.Drawing.Point(373, 73)
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Size = New System.Drawing.Size(148, 18)
        Me.lblGST.TabIndex = 17
        Me.lblGST.Text = "0.00"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(297, 74)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(28, 18)
        Me.LabelControl1.TabIndex = 16
        Me.LabelControl1.Text = "GST"
        '
        'lblTOPay
        '
        Me.lblTOPay.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOPay.Appearance.ForeColor = System.Drawing.Color.Green
        Me.lblTOPay.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTOPay.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTOPay.Location = New System.Drawing.Point(373, 144)
        Me.lblTOPay.Name = "lblTOPay"
        Me.lblTOPay.Size = New System.Drawing.Size(148, 18)
        Me.lblTOPay.TabIndex = 15
        Me.lblTOPay.Text = "RM 0.00"
        '
        'lblTax
        '
        Me.lblTax.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTax.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTax.Location = New System.Drawing.Point(373, 50)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(148, 18)
        Me.lblTax.TabIndex = 13
        Me.lblTax.Text = "0.00"
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblSubTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSubTotal.Location = New System.Drawing.Point(373, 27)
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Size = New System.Drawing.Size(148, 18)
        Me.lblSubTotal.TabIndex = 12
        Me.lblSubTotal.Text = "0.00"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(297, 144)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(53, 18)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "TO PAY"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(297, 50)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(26, 18)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Tax"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(297, 27)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(62, 18)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "Sub Total"
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerName.Location = New System.Drawing.Point(9, 68)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(168, 18)
        Me.lblCustomerName.TabIndex = 7
        Me.lblCustomerName.Text = "No Customer Selected"
        '
        'btnNewMember
        '
        Me.btnNewMember.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewMember.Appearance.Options.UseFont = True
        Me.btnNewMember.Image = CType(resources.GetObject("btnNewMember.Image"), System.Drawing.Image)
        Me.btnNewMember.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNewMember.Location = New System.Drawing.Point(207, 31)
        Me.btnNewMember.Name = "btnNewMember"
        Me.btnNewMember.Size = New System.Drawing.Size(40, 38)
        Me.btnNewMember.TabIndex = 6
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(7, 36)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomer.Properties.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.txtCustomer.Properties.Appearance.Options.UseFont = True
        Me.txtCustomer.Properties.Appearance.Options.UseForeColor = True
        Me.txtCustomer.Properties.NullText = "Search Customer"
        Me.txtCustomer.Size = New System.Drawing.Size(194, 29)
        Me.txtCustomer.TabIndex = 5
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SimpleButton41)
        Me.PanelControl1.Controls.Add(Me.btnPark)
        Me.PanelControl1.Controls.Add(Me.btnAddNOte)
        Me.PanelControl1.Controls.Add(Me.btnDiscount)
        Me.PanelControl1.Controls.Add(Me.btnPay)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 618)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(537, 59)
        Me.PanelControl1.TabIndex = 8
        '
        'SimpleButton41
        '
        Me.SimpleButton41.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton41.Appearance.Options.UseFont = True
        Me.SimpleButton41.Location = New System.Drawing.Point(7, 8)
        Me.SimpleButton41.Name = "SimpleButton41"
        Me.SimpleButton41.Size = New System.Drawing.Size(94, 43)
        Me.SimpleButton41.TabIndex = 0
        Me.SimpleButton41.Text = "Void"
        '
        'btnPark
        '
        Me.btnPark.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPark.Appearance.Options.UseFont = True
        Me.btnPark.Location = New System.Drawing.Point(107, 8)
        Me.btnPark.Name = "btnPark"
        Me.btnPark.Size = New System.Drawing.Size(94, 43)
        Me.btnPark.TabIndex = 1
        Me.btnPark.Text = "Park"
        '
        'btnAddNOte
        '
        Me.btnAddNOte.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNOte.Appearance.Options.UseFont = True
        Me.btnAddNOte.Location = New System.Drawing.Point(207, 8)
        Me.btnAddNOte.Name = "btnAddNOte"
        Me.btnAddNOte.Size = New System.Drawing.Size(94, 43)
        Me.btnAddNOte.TabIndex = 2
        Me.btnAddNOte.Text = "Notes"
        '
        'btnDiscount
        '
        Me.btnDiscount.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiscount.Appearance.Options.UseFont = True
        Me.btnDiscount.Location = New System.Drawing.Point(307, 8)
        Me.btnDiscount.Name = "btnDiscount"
        Me.btnDiscount.Size = New System.Drawing.Size(94, 43)
        Me.btnDiscount.TabIndex = 3
        Me.btnDiscount.Text = "Dsicount"
        '
        'btnPay
        '
        Me.btnPay.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPay.Appearance.Options.UseFont = True
        Me.btnPay.Image = CType(resources.GetObject("btnPay.Image"), System.Drawing.Image)
        Me.btnPay.Location = New System.Drawing.Point(407, 8)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(123, 43)
        Me.btnPay.TabIndex = 4
        Me.btnPay.Text = "Pay (F4)"
        '
        'txtBarcode
        '
        Me.txtBarcode.EditValue = "Barcode"
        Me.txtBarcode.Location = New System.Drawing.Point(10, 11)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Properties.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.txtBarcode.Properties.Appearance.Options.UseFont = True
        Me.txtBarcode.Properties.Appearance.Options.UseForeColor = True
        Me.txtBarcode.Properties.NullText = "Barcode"
        Me.txtBarcode.Size = New System.Drawing.Size(453, 29)
        Me.txtBarcode.TabIndex = 10
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.btnSearch)
        Me.PanelControl2.Controls.Add(Me.txtBarcode)
        Me.PanelControl2.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(537, 51)
        Me.PanelControl2.TabIndex = 11
        '
        'btnSearch
        '
        Me.btnSearch.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Appearance.Options.UseFont = True
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSearch.Location = New System.Drawing.Point(470, 9)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(62, 34)
        Me.btnSearch.TabIndex = 11
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDelete.Location = New System.Drawing.Point(481, 69)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(63, 43)
        Me.btnDelete.TabIndex = 12
        '
        'btnQty
        '
        Me.btnQty.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQty.Appearance.Options.UseFont = True
        Me.btnQty.Image = CType(resources.GetObject("btnQty.Image"), System.Drawing.Image)
        Me.btnQty.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnQty.Location = New System.Drawing.Point(481, 118)
        Me.btnQty.Name = "btnQty"
        Me.btnQty.Size = New System.Drawing.Size(63, 43)
        Me.btnQty.TabIndex = 13
        '
        'btnDesc
        '
        Me.btnDesc.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDesc.Appearance.Options.UseFont = True
        Me.btnDesc.Image = CType(resources.GetObject("btnDesc.Image"), System.Drawing.Image)
        Me.btnDesc.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDesc.Location = New System.Drawing.Point(481, 167)
        Me.btnDesc.Name = "btnDesc"
        Me.btnDesc.Size = New System.Drawing.Size(63, 43)
        Me.btnDesc.TabIndex = 14
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(46, 209)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(100, 96)
        Me.txtNote.TabIndex = 15
        '
        'PanelBackground
        '
        Me.PanelBackground.Appearance.BackColor = System.Drawing.Color.Gray
        Me.PanelBackground.Appearance.Options.UseBackColor = True
        Me.PanelBackground.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelBackground.Location = New System.Drawing.Point(0, 0)
        Me.PanelBackground.Name = "PanelBackground"
        Me.PanelBackground.Size = New System.Drawing.Size(1284, 793)
        Me.PanelBackground.TabIndex = 16
        Me.PanelBackground.Visible = False
        '
        'btnNextCategory
        '
        Me.btnNextCategory.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextCategory.Appearance.Options.UseFont = True
        Me.btnNextCategory.Location = New System.Drawing.Point(1210, 12)
        Me.btnNextCategory.Name = "btnNextCategory"
        Me.btnNextCategory.Size = New System.Drawing.Size(62, 51)
        Me.btnNextCategory.TabIndex = 8
        Me.btnNextCategory.Text = ">>"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureEdit2.EditValue = resources.GetObject("PictureEdit2.EditValue")
        Me.PictureEdit2.Location = New System.Drawing.Point(55, 95)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit2.Size = New System.Drawing.Size(76, 124)
        Me.PictureEdit2.TabIndex = 37
        '
        'btnPrevious
        '
        Me.btnPrevious.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.Appearance.Options.UseFont = True
        Me.btnPrevious.Location = New System.Drawing.Point(555, 12)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(63, 51)
        Me.btnPrevious.TabIndex = 38
        Me.btnPrevious.Text = "<<"
        '
        'FNB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 689)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnCategory2)
        Me.Controls.Add(Me.btnCategory6)
        Me.Controls.Add(Me.btnDesc)
        Me.Controls.Add(Me.btnCategory5)
        Me.Controls.Add(Me.btnQty)
        Me.Controls.Add(Me.btnCategory4)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCategory3)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.btnNextCategory)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.btnCategory1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.PictureEdit2)
        Me.Controls.Add(Me.PanelBackground)
        Me.MaximumSize = New System.Drawing.Size(1300, 728)
        Me.MinimumSize = New System.Drawing.Size(1300, 726)
        Me.Name = "FNB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FNB"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtPageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtBarcode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelBackground, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
