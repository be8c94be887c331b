Partial Class Main
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnCustomer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSupplier = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalesPerson = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUser = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBranch = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCashBill = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInvoice = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuotation = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPOS = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServerConnected = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUserName = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCompanyProfile = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAdjustment = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReceive = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItems = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReportManager = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemCategory = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTopUp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTopUpRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCashBillRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReceiveRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAdjustmentRecord = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemRedemption = New DevExpress.XtraBars.BarButtonItem()
        Me.btnREDEM = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRedemRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddPoint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddPointRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTable = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTableList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOptionSetting = New DevExpress.XtraBars.BarButtonItem()
        Me.btnResetDatatabse = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReceiveBySerialNo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSerialNoItem = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQuotationRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddMember = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDailyReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInvoiceRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAboutO3 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLogout = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalesOrder = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCollection = New DevExpress.XtraBars.BarButtonItem()
        Me.btnProfitLose = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCheckMember = New DevExpress.XtraBars.BarButtonItem()
        Me.Register = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTheme = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReOrder = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSummary = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPerfomance = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalesPersonPerformance = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemLadderPrice = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEvernote = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPayroll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStockCard = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddServiceForm = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServiceList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnItemBrand = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportSales = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportSerialNo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportCustomer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportSalesPerson = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRMAList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddRepair = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReturn = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReplace = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRMARecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPurchaseReturn = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReceiveDetail = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrintAddress = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCustomerCategory = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLocation = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRefreshPriceAndBalance = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRefreshProfitLost = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServiceCategory = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCaseStatus = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRegister = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPayment = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAddPayment = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeacher = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSchoolFee = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSubject = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStudentRegister = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRegisterRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeacherCommision = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAllTeacherCommision = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalesOrder_Common = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalesOrderRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLoanOut = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDailyCollection = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFNB = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCategoryItemDesc = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCommisionManager = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalesCommision = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMenu = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFNBTable = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServiceRecordReport = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPaymentMethod = New DevExpress.XtraBars.BarButtonItem()
        Me.btnClosing = New DevExpress.XtraBars.BarButtonItem()
        Me.btnQrCodeGen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMaintananceRecords = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGST = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCarList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReportTranList = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGST03 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGAF = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGSTSummary = New DevExpress.XtraBars.BarButtonItem()
        Me.cboDefaultSales = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RibbonPage_Sales = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_Finace = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_Stock = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_Setting = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_Report = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_System = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_Member = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_AdminRecords = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_PayRoll = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_ServiceForm = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_RMA = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_LoanOut = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_FNB = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup16 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage_GST = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup17 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup18 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSales = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPurchase = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2010 Silver"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonText = Nothing
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.Name = ""
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.btnCustomer, Me.btnSupplier, Me.btnSalesPerson, Me.btnUser, Me.btnBranch, Me.btnCashBill, Me.btnInvoice, Me.btnQuotation, Me.btnPOS, Me.btnServerConnected, Me.btnUserName, Me.btnCompanyProfile, Me.btnAdjustment, Me.btnReceive, Me.btnItems, Me.btnReportManager, Me.btnItemCategory, Me.btnItemList, Me.btnTopUp, Me.btnTopUpRecords, Me.btnCashBillRecords, Me.btnReceiveRecords, Me.btnAdjustmentRecord, Me.btnItemRedemption, Me.btnREDEM, Me.btnRedemRecords, Me.btnAddPoint, Me.btnAddPointRecords, Me.btnTable, Me.btnTableList, Me.btnOptionSetting, Me.btnResetDatatabse, Me.btnReceiveBySerialNo, Me.btnSerialNoItem, Me.btnQuotationRecords, Me.btnAddMember, Me.btnDailyReport, Me.btnInvoiceRecords, Me.btnAboutO3, Me.btnHelp, Me.btnLogout, Me.btnSalesOrder, Me.btnCollection, Me.btnProfitLose, Me.btnCheckMember, Me.Register, Me.btnTheme, Me.btnReOrder, Me.btnSummary, Me.btnPerfomance, Me.btnSalesPersonPerformance, Me.btnItemLadderPrice, Me.btnEvernote, Me.btnPayroll, Me.btnStockCard, Me.btnAddServiceForm, Me.btnServiceList, Me.btnItemBrand, Me.btnImportSales, Me.btnImportSerialNo, Me.btnImportCustomer, Me.btnImportSalesPerson, Me.btnRMAList, Me.btnAddRepair, Me.btnReturn, Me.btnReplace, Me.btnRMARecords, Me.btnPurchaseReturn, Me.BarButtonItem1, Me.btnReceiveDetail, Me.btnPrintAddress, Me.btnCustomerCategory, Me.btnLocation, Me.btnRefreshPriceAndBalance, Me.btnRefreshProfitLost, Me.btnServiceCategory, Me.btnCaseStatus, Me.btnRegister, Me.btnPayment, Me.btnAddPayment, Me.btnTeacher, Me.btnSchoolFee, Me.btnSubject, Me.btnStudentRegister, Me.btnRegisterRecords, Me.btnTeacherCommision, Me.btnAllTeacherCommision, Me.btnSalesOrder_Common, Me.btnSalesOrderRecords, Me.btnLoanOut, Me.btnDailyCollection, Me.btnFNB, Me.btnCategoryItemDesc, Me.btnCommisionManager, Me.btnSalesCommision, Me.btnMenu, Me.btnFNBTable, Me.btnServiceRecordReport, Me.BarButtonItem2, Me.btnPaymentMethod, Me.btnClosing, Me.btnQrCodeGen, Me.btnMaintananceRecords, Me.btnGST, Me.btnCarList, Me.btnReportTranList, Me.btnGST03, Me.btnGAF, Me.btnGSTSummary, Me.cboDefaultSales})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 158
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage_Sales, Me.RibbonPage_Finace, Me.RibbonPage_Stock, Me.RibbonPage_Setting, Me.RibbonPage_Report, Me.RibbonPage_System, Me.RibbonPage_Member, Me.RibbonPage_AdminRecords, Me.RibbonPage_PayRoll, Me.RibbonPage_ServiceForm, Me.RibbonPage_RMA, Me.RibbonPage4, Me.RibbonPage_LoanOut, Me.RibbonPage_FNB, Me.RibbonPage1, Me.RibbonPage_GST})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1})
        Me.RibbonControl1.SelectedPage = Me.RibbonPage_Sales
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(1185, 118)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'btnCustomer
        '
        Me.btnCustomer.Caption = "Customer"
        Me.btnCustomer.Id = 1
        Me.btnCustomer.LargeGlyph = CType(resources.GetObject("btnCustomer.LargeGlyph"), System.Drawing.Image)
        Me.btnCustomer.Name = "btnCustomer"
        '
        'btnSupplier
        '
        Me.btnSupplier.Caption = "Supplier"
        Me.btnSupplier.Id = 2
        Me.btnSupplier.LargeGlyph = CType(resources.GetObject("btnSupplier.LargeGlyph"), System.Drawing.Image)
        Me.btnSupplier.Name = "btnSupplier"
        '
        'btnSalesPerson
        '
        Me.btnSalesPerson.Caption = "Sales Person"
        Me.btnSalesPerson.Id = 3
        Me.btnSalesPerson.LargeGlyph = CType(resources.GetObject("btnSalesPerson.LargeGlyph"), System.Drawing.Image)
        Me.btnSalesPerson.Name = "btnSalesPerson"
        '
        'btnUser
        '
        Me.btnUser.Caption = "Users"
        Me.btnUser.Id = 5
        Me.btnUser.LargeGlyph = CType(resources.GetObject("btnUser.LargeGlyph"), System.Drawing.Image)
        Me.btnUser.Name = "btnUser"
        '
        'btnBranch
        '
        Me.btnBranch.Caption = "Branch"
        Me.btnBranch.Id = 6
        Me.btnBranch.LargeGlyph = CType(resources.GetObject("btnBranch.LargeGlyph"), System.Drawing.Image)
        Me.btnBranch.Name = "btnBranch"
        '
        'btnCashBill
        '
        Me.btnCashBill.Caption = "CASH BILL"
        Me.btnCashBill.Id = 7
        Me.btnCashBill.LargeGlyph = CType(resources.GetObject("btnCashBill.LargeGlyph"), System.Drawing.Image)
        Me.btnCashBill.Name = "btnCashBill"
        '
        'btnInvoice
        '
        Me.btnInvoice.Caption = "Invoice"
        Me.btnInvoice.Id = 8
        Me.btnInvoice.LargeGlyph = CType(resources.GetObject("btnInvoice.LargeGlyph"), System.Drawing.Image)
        Me.btnInvoice.Name = "btnInvoice"
        '
        'btnQuotation
        '
        Me.btnQuotation.Caption = "Quotation"
        Me.btnQuotation.Id = 9
        Me.btnQuotation.LargeGlyph = CType(resources.GetObject("btnQuotation.LargeGlyph"), System.Drawing.Image)
        Me.btnQuotation.Name = "btnQuotation"
        '
        'btnPOS
        '
        Me.btnPOS.Caption = "POS"
        Me.btnPOS.Id = 10
        Me.btnPOS.LargeGlyph = CType(resources.GetObject("btnPOS.LargeGlyph"), System.Drawing.Image)
        Me.btnPOS.Name = "btnPOS"
        '
        'btnServerConnected
        '
        Me.btnServerConnected.Enabled = False
        Me.btnServerConnected.Glyph = CType(resources.GetObject("btnServerConnected.Glyph"), System.Drawing.Image)
        Me.btnServerConnected.Id = 11
        Me.btnServerConnected.Name = "btnServerConnected"
        '
        'btnUserName
        '
        Me.btnUserName.Glyph = CType(resources.GetObject("btnUserName.Glyph"), System.Drawing.Image)
        Me.btnUserName.Id = 12
        Me.btnUserName.Name = "btnUserName"
        '
        'btnCompanyProfile
        '
        Me.btnCompanyProfile.Caption = "Company Profile"
        Me.btnCompanyProfile.Id = 13
        Me.btnCompanyProfile.LargeGlyph = CType(resources.GetObject("btnCompanyProfile.LargeGlyph"), System.Drawing.Image)
        Me.btnCompanyProfile.Name = "btnCompanyProfile"
        '
        'btnAdjustment
        '
        Me.btnAdjustment.Caption = "Adjustment"
        Me.btnAdjustment.Id = 14
        Me.btnAdjustment.LargeGlyph = CType(resources.GetObject("btnAdjustment.LargeGlyph"), System.Drawing.Image)
        Me.btnAdjustment.Name = "btnAdjustment"
        '
        'btnReceive
        '
        Me.btnReceive.Caption = "Receive"
        Me.btnReceive.Id = 15
        Me.btnReceive.LargeGlyph = CType(resources.GetObject("btnReceive.LargeGlyph"), System.Drawing.Image)
        Me.btnReceive.Name = "btnReceive"
        '
        'btnItems
        '
        Me.btnItems.Caption = "Items"
        Me.btnItems.Id = 16
        Me.btnItems.LargeGlyph = CType(resources.GetObject("btnItems.LargeGlyph"), System.Drawing.Image)
        Me.btnItems.Name = "btnItems"
        '
        'btnReportManager
        '
        Me.btnReportManager.Caption = "Report Manager"
        Me.btnReportManager.Id = 17
        Me.btnReportManager.LargeGlyph = CType(resources.GetObject("btnReportManager.LargeGlyph"), System.Drawing.Image)
        Me.btnReportManager.Name = "btnReportManager"
        '
        'btnItemCategory
        '
        Me.btnItemCategory.Caption = "Item  Category"
        Me.btnItemCategory.Id = 18
        Me.btnItemCategory.LargeGlyph = CType(resources.GetObject("btnItemCategory.LargeGlyph"), System.Drawing.Image)
        Me.btnItemCategory.Name = "btnItemCategory"
        '
        'btnItemList
        '
        Me.btnItemList.Caption = "Item List"
        Me.btnItemList.Id = 19
        Me.btnItemList.LargeGlyph = CType(resources.GetObject("btnItemList.LargeGlyph"), System.Drawing.Image)
        Me.btnItemList.Name = "btnItemList"
        '
        'btnTopUp
        '
        Me.btnTopUp.Caption = "TOPUP"
        Me.btnTopUp.Id = 20
        Me.btnTopUp.LargeGlyph = CType(resources.GetObject("btnTopUp.LargeGlyph"), System.Drawing.Image)
        Me.btnTopUp.Name = "btnTopUp"
        '
        'btnTopUpRecords
        '
        Me.btnTopUpRecords.Caption = "Topup Records"
        Me.btnTopUpRecords.Id = 21
        Me.btnTopUpRecords.LargeGlyph = CType(resources.GetObject("btnTopUpRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnTopUpRecords.Name = "btnTopUpRecords"
        '
        'btnCashBillRecords
        '
        Me.btnCashBillRecords.Caption = "Cash Bill Records"
        Me.btnCashBillRecords.Id = 22
        Me.btnCashBillRecords.LargeGlyph = CType(resources.GetObject("btnCashBillRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnCashBillRecords.Name = "btnCashBillRecords"
        '
        'btnReceiveRecords
        '
        Me.btnReceiveRecords.Caption = "Received Records"
        Me.btnReceiveRecords.Id = 23
        Me.btnReceiveRecords.LargeGlyph = CType(resources.GetObject("btnReceiveRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnReceiveRecords.Name = "btnReceiveRecords"
        '
        'btnAdjustmentRecord
        '
        Me.btnAdjustmentRecord.Caption = "Adjustment Records"
        Me.btnAdjustmentRecord.Id = 24
        Me.btnAdjustmentRecord.LargeGlyph = CType(resources.GetObject("btnAdjustmentRecord.LargeGlyph"), System.Drawing.Image)
        Me.btnAdjustmentRecord.Name = "btnAdjustmentRecord"
        '
        'btnItemRedemption
        '
        Me.btnItemRedemption.Caption = "Item Redeemp List"
        Me.btnItemRedemption.Id = 25
        Me.btnItemRedemption.LargeGlyph = CType(resources.GetObject("btnItemRedemption.LargeGlyph"), System.Drawing.Image)
        Me.btnItemRedemption.Name = "btnItemRedemption"
        '
        'btnREDEM
        '
        Me.btnREDEM.Caption = "Redeemption"
        Me.btnREDEM.Id = 26
        Me.btnREDEM.LargeGlyph = CType(resources.GetObject("btnREDEM.LargeGlyph"), System.Drawing.Image)
        Me.btnREDEM.Name = "btnREDEM"
        '
        'btnRedemRecords
        '
        Me.btnRedemRecords.Caption = "Redeemption Records"
        Me.btnRedemRecords.Id = 27
        Me.btnRedemRecords.LargeGlyph = CType(resources.GetObject("btnRedemRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnRedemRecords.Name = "btnRedemRecords"
        '
        'btnAddPoint
        '
        Me.btnAddPoint.Caption = "Add Point"
        Me.btnAddPoint.Id = 28
        Me.btnAddPoint.LargeGlyph = CType(resources.GetObject("btnAddPoint.LargeGlyph"), System.Drawing.Image)
        Me.btnAddPoint.Name = "btnAddPoint"
        '
        'btnAddPointRecords
        '
        Me.btnAddPointRecords.Caption = "Add Point Records"
        Me.btnAddPointRecords.Id = 29
        Me.btnAddPointRecords.LargeGlyph = CType(resources.GetObject("btnAddPointRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnAddPointRecords.Name = "btnAddPointRecords"
        '
        'btnTable
        '
        Me.btnTable.Caption = "Table"
        Me.btnTable.Id = 30
        Me.btnTable.LargeGlyph = CType(resources.GetObject("btnTable.LargeGlyph"), System.Drawing.Image)
        Me.btnTable.Name = "btnTable"
        Me.btnTable.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnTableList
        '
        Me.btnTableList.Caption = "Table List"
        Me.btnTableList.Id = 31
        Me.btnTableList.LargeGlyph = CType(resources.GetObject("btnTableList.LargeGlyph"), System.Drawing.Image)
        Me.btnTableList.Name = "btnTableList"
        Me.btnTableList.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnOptionSetting
        '
        Me.btnOptionSetting.Caption = "Option Setting"
        Me.btnOptionSetting.Id = 32
        Me.btnOptionSetting.LargeGlyph = CType(resources.GetObject("btnOptionSetting.LargeGlyph"), System.Drawing.Image)
        Me.btnOptionSetting.Name = "btnOptionSetting"
        '
        'btnResetDatatabse
        '
        Me.btnResetDatatabse.Caption = "Reset Database"
        Me.btnResetDatatabse.Id = 33
        Me.btnResetDatatabse.LargeGlyph = CType(resources.GetObject("btnResetDatatabse.LargeGlyph"), System.Drawing.Image)
        Me.btnResetDatatabse.Name = "btnResetDatatabse"
        '
        'btnReceiveBySerialNo
        '
        Me.btnReceiveBySerialNo.Caption = "Receive Serial No"
        Me.btnReceiveBySerialNo.Id = 34
        Me.btnReceiveBySerialNo.LargeGlyph = CType(resources.GetObject("btnReceiveBySerialNo.LargeGlyph"), System.Drawing.Image)
        Me.btnReceiveBySerialNo.Name = "btnReceiveBySerialNo"
        Me.btnReceiveBySerialNo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnSerialNoItem
        '
        Me.btnSerialNoItem.Caption = "Serial No Items"
        Me.btnSerialNoItem.Id = 36
        Me.btnSerialNoItem.LargeGlyph = CType(resources.GetObject("btnSerialNoItem.LargeGlyph"), System.Drawing.Image)
        Me.btnSerialNoItem.Name = "btnSerialNoItem"
        '
        'btnQuotationRecords
        '
        Me.btnQuotationRecords.Caption = "Quotation Records"
        Me.btnQuotationRecords.Id = 37
        Me.btnQuotationRecords.LargeGlyph = CType(resources.GetObject("btnQuotationRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnQuotationRecords.Name = "btnQuotationRecords"
        '
        'btnAddMember
        '
        Me.btnAddMember.Caption = "Add Member"
        Me.btnAddMember.Id = 38
        Me.btnAddMember.LargeGlyph = CType(resources.GetObject("btnAddMember.LargeGlyph"), System.Drawing.Image)
        Me.btnAddMember.Name = "btnAddMember"
        '
        'btnDailyReport
        '
        Me.btnDailyReport.Caption = "Daily Report"
        Me.btnDailyReport.Id = 39
        Me.btnDailyReport.LargeGlyph = CType(resources.GetObject("btnDailyReport.LargeGlyph"), System.Drawing.Image)
        Me.btnDailyReport.Name = "btnDailyReport"
        '
        'btnInvoiceRecords
        '
        Me.btnInvoiceRecords.Caption = "Invoice Records"
        Me.btnInvoiceRecords.Id = 40
        Me.btnInvoiceRecords.LargeGlyph = CType(resources.GetObject("btnInvoiceRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnInvoiceRecords.Name = "btnInvoiceRecords"
        '
        'btnAboutO3
        '
        Me.btnAboutO3.Caption = "About O3"
        Me.btnAboutO3.Id = 41
        Me.btnAboutO3.LargeGlyph = CType(resources.GetObject("btnAboutO3.LargeGlyph"), System.Drawing.Image)
        Me.btnAboutO3.Name = "btnAboutO3"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Support"
        Me.btnHelp.Id = 42
        Me.btnHelp.LargeGlyph = CType(resources.GetObject("btnHelp.LargeGlyph"), System.Drawing.Image)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnLogout
        '
        Me.btnLogout.Caption = "Logout"
        Me.btnLogout.Id = 44
        Me.btnLogout.LargeGlyph = CType(resources.GetObject("btnLogout.LargeGlyph"), System.Drawing.Image)
        Me.btnLogout.Name = "btnLogout"
        '
        'btnSalesOrder
        '
        Me.btnSalesOrder.Caption = "Sales Order"
        Me.btnSalesOrder.Id = 45
        Me.btnSalesOrder.LargeGlyph = CType(resources.GetObject("btnSalesOrder.LargeGlyph"), System.Drawing.Image)
        Me.btnSalesOrder.Name = "btnSalesOrder"
        Me.btnSalesOrder.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnCollection
        '
        Me.btnCollection.Caption = "Collection"
        Me.btnCollection.Id = 46
        Me.btnCollection.LargeGlyph = CType(resources.GetObject("btnCollection.LargeGlyph"), System.Drawing.Image)
        Me.btnCollection.Name = "btnCollection"
        Me.btnCollection.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnProfitLose
        '
        Me.btnProfitLose.Caption = "Profit Lose"
        Me.btnProfitLose.Id = 47
        Me.btnProfitLose.LargeGlyph = CType(resources.GetObject("btnProfitLose.LargeGlyph"), System.Drawing.Image)
        Me.btnProfitLose.Name = "btnProfitLose"
        '
        'btnCheckMember
        '
        Me.btnCheckMember.Caption = "Check Member"
        Me.btnCheckMember.Id = 48
        Me.btnCheckMember.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
        Me.btnCheckMember.LargeGlyph = CType(resources.GetObject("btnCheckMember.LargeGlyph"), System.Drawing.Image)
        Me.btnCheckMember.Name = "btnCheckMember"
        '
        'Register
        '
        Me.Register.Caption = "Register"
        Me.Register.Id = 49
        Me.Register.LargeGlyph = CType(resources.GetObject("Register.LargeGlyph"), System.Drawing.Image)
        Me.Register.Name = "Register"
        Me.Register.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnTheme
        '
        Me.btnTheme.Caption = "Theme"
        Me.btnTheme.Id = 50
        Me.btnTheme.LargeGlyph = CType(resources.GetObject("btnTheme.LargeGlyph"), System.Drawing.Image)
        Me.btnTheme.Name = "btnTheme"
        '
        'btnReOrder
        '
        Me.btnReOrder.Caption = "Shortage"
        Me.btnReOrder.Id = 51
        Me.btnReOrder.LargeGlyph = CType(resources.GetObject("btnReOrder.LargeGlyph"), System.Drawing.Image)
        Me.btnReOrder.Name = "btnReOrder"
        '
        'btnSummary
        '
        Me.btnSummary.Caption = "Summary"
        Me.btnSummary.Id = 53
        Me.btnSummary.LargeGlyph = CType(resources.GetObject("btnSummary.LargeGlyph"), System.Drawing.Image)
        Me.btnSummary.Name = "btnSummary"
        '
        'btnPerfomance
        '
        Me.btnPerfomance.Caption = "Sales Performance"
        Me.btnPerfomance.Id = 55
        Me.btnPerfomance.LargeGlyph = CType(resources.GetObject("btnPerfomance.LargeGlyph"), System.Drawing.Image)
        Me.btnPerfomance.Name = "btnPerfomance"
        '
        'btnSalesPersonPerformance
        '
        Me.btnSalesPersonPerformance.Caption = "Sales Person"
        Me.btnSalesPersonPerformance.Id = 56
        Me.btnSalesPersonPerformance.LargeGlyph = CType(resources.GetObject("btnSalesPersonPerformance.LargeGlyph"), System.Drawing.Image)
        Me.btnSalesPersonPerformance.Name = "btnSalesPersonPerformance"
        '
        'btnItemLadderPrice
        '
        Me.btnItemLadderPrice.Caption = "Item Ladder Price"
        Me.btnItemLadderPrice.Id = 59
        Me.btnItemLadderPrice.LargeGlyph = CType(resources.GetObject("btnItemLadderPrice.LargeGlyph"), System.Drawing.Image)
        Me.btnItemLadderPrice.Name = "btnItemLadderPrice"
        '
        'btnEvernote
        '
        Me.btnEvernote.Caption = "Third Party"
        Me.btnEvernote.Id = 60
        Me.btnEvernote.LargeGlyph = CType(resources.GetObject("btnEvernote.LargeGlyph"), System.Drawing.Image)
        Me.btnEvernote.Name = "btnEvernote"
        '
        'btnPayroll
        '
        Me.btnPayroll.Caption = "Payroll"
        Me.btnPayroll.Id = 62
        Me.btnPayroll.LargeGlyph = CType(resources.GetObject("btnPayroll.LargeGlyph"), System.Drawing.Image)
        Me.btnPayroll.Name = "btnPayroll"
        '
        'btnStockCard
        '
        Me.btnStockCard.Caption = "Stock Card"
        Me.btnStockCard.Id = 64
        Me.btnStockCard.LargeGlyph = CType(resources.GetObject("btnStockCard.LargeGlyph"), System.Drawing.Image)
        Me.btnStockCard.Name = "btnStockCard"
        '
        'btnAddServiceForm
        '
        Me.btnAddServiceForm.Caption = "Service"
        Me.btnAddServiceForm.Id = 67
        Me.btnAddServiceForm.LargeGlyph = CType(resources.GetObject("btnAddServiceForm.LargeGlyph"), System.Drawing.Image)
        Me.btnAddServiceForm.Name = "btnAddServiceForm"
        '
        'btnServiceList
        '
        Me.btnServiceList.Caption = "Service Records"
        Me.btnServiceList.Id = 68
        Me.btnServiceList.LargeGlyph = CType(resources.GetObject("btnServiceList.LargeGlyph"), System.Drawing.Image)
        Me.btnServiceList.Name = "btnServiceList"
        '
        'btnItemBrand
        '
        Me.btnItemBrand.Caption = "Item Brand"
        Me.btnItemBrand.Id = 73
        Me.btnItemBrand.LargeGlyph = CType(resources.GetObject("btnItemBrand.LargeGlyph"), System.Drawing.Image)
        Me.btnItemBrand.Name = "btnItemBrand"
        '
        'btnImportSales
        '
        Me.btnImportSales.Caption = "Import Sales"
        Me.btnImportSales.Id = 76
        Me.btnImportSales.Name = "btnImportSales"
        Me.btnImportSales.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnImportSerialNo
        '
        Me.btnImportSerialNo.Caption = "Import Serial No"
        Me.btnImportSerialNo.Id = 77
        Me.btnImportSerialNo.Name = "btnImportSerialNo"
        Me.btnImportSerialNo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnImportCustomer
        '
        Me.btnImportCustomer.Caption = "Import Customer"
        Me.btnImportCustomer.Id = 78
        Me.btnImportCustomer.Name = "btnImportCustomer"
        Me.btnImportCustomer.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnImportSalesPerson
        '
        Me.btnImportSalesPerson.Caption = "Import Sales Person"
        Me.btnImportSalesPerson.Id = 79
        Me.btnImportSalesPerson.Name = "btnImportSalesPerson"
        Me.btnImportSalesPerson.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnRMAList
        '
        Me.btnRMAList.Caption = "RMA Stock"
        Me.btnRMAList.Id = 80
        Me.btnRMAList.LargeGlyph = CType(resources.GetObject("btnRMAList.LargeGlyph"), System.Drawing.Image)
        Me.btnRMAList.Name = "btnRMAList"
        '
        'btnAddRepair
        '
        Me.btnAddRepair.Caption = "Repair"
        Me.btnAddRepair.Id = 81
        Me.btnAddRepair.LargeGlyph = CType(resources.GetObject("btnAddRepair.LargeGlyph"), System.Drawing.Image)
        Me.btnAddRepair.Name = "btnAddRepair"
        '
        'btnReturn
        '
        Me.btnReturn.Caption = "Return"
        Me.btnReturn.Id = 82
        Me.btnReturn.LargeGlyph = CType(resources.GetObject("btnReturn.LargeGlyph"), System.Drawing.Image)
        Me.btnReturn.Name = "btnReturn"
        '
        'btnReplace
        '
        Me.btnReplace.Caption = "Repalce"
        Me.btnReplace.Id = 83
        Me.btnReplace.LargeGlyph = CType(resources.GetObject("btnReplace.LargeGlyph"), System.Drawing.Image)
        Me.btnReplace.Name = "btnReplace"
        '
        'btnRMARecords
        '
        Me.btnRMARecords.Caption = "RMA Rec"
        Me.btnRMARecords.Id = 86
        Me.btnRMARecords.LargeGlyph = CType(resources.GetObject("btnRMARecords.LargeGlyph"), System.Drawing.Image)
        Me.btnRMARecords.Name = "btnRMARecords"
        Me.btnRMARecords.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnPurchaseReturn
        '
        Me.btnPurchaseReturn.Caption = "Purchase Return"
        Me.btnPurchaseReturn.Id = 89
        Me.btnPurchaseReturn.LargeGlyph = CType(resources.GetObject("btnPurchaseReturn.LargeGlyph"), System.Drawing.Image)
        Me.btnPurchaseReturn.Name = "btnPurchaseReturn"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "PR Records"
        Me.BarButtonItem1.Id = 90
        Me.BarButtonItem1.LargeGlyph = CType(resources.GetObject("BarButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'btnReceiveDetail
        '
        Me.btnReceiveDetail.Caption = "Receive Detail (Itemize)"
        Me.btnReceiveDetail.Id = 92
        Me.btnReceiveDetail.LargeGlyph = CType(resources.GetObject("btnReceiveDetail.LargeGlyph"), System.Drawing.Image)
        Me.btnReceiveDetail.Name = "btnReceiveDetail"
        '
        'btnPrintAddress
        '
        Me.btnPrintAddress.Caption = "Print Address"
        Me.btnPrintAddress.Id = 94
        Me.btnPrintAddress.LargeGlyph = CType(resources.GetObject("btnPrintAddress.LargeGlyph"), System.Drawing.Image)
        Me.btnPrintAddress.Name = "btnPrintAddress"
        Me.btnPrintAddress.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnCustomerCategory
        '
        Me.btnCustomerCategory.Caption = "Customer Category"
        Me.btnCustomerCategory.Id = 95
        Me.btnCustomerCategory.LargeGlyph = CType(resources.GetObject("btnCustomerCategory.LargeGlyph"), System.Drawing.Image)
        Me.btnCustomerCategory.Name = "btnCustomerCategory"
        '
        'btnLocation
        '
        Me.btnLocation.Caption = "Location"
        Me.btnLocation.Id = 97
        Me.btnLocation.LargeGlyph = CType(resources.GetObject("btnLocation.LargeGlyph"), System.Drawing.Image)
        Me.btnLocation.Name = "btnLocation"
        '
        'btnRefreshPriceAndBalance
        '
        Me.btnRefreshPriceAndBalance.Caption = "Refresh Unit Cost && Balance"
        Me.btnRefreshPriceAndBalance.Id = 101
        Me.btnRefreshPriceAndBalance.LargeGlyph = CType(resources.GetObject("btnRefreshPriceAndBalance.LargeGlyph"), System.Drawing.Image)
        Me.btnRefreshPriceAndBalance.Name = "btnRefreshPriceAndBalance"
        Me.btnRefreshPriceAndBalance.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnRefreshProfitLost
        '
        Me.btnRefreshProfitLost.Caption = "Refresh Profit Lose"
        Me.btnRefreshProfitLost.Id = 103
        Me.btnRefreshProfitLost.LargeGlyph = CType(resources.GetObject("btnRefreshProfitLost.LargeGlyph"), System.Drawing.Image)
        Me.btnRefreshProfitLost.Name = "btnRefreshProfitLost"
        Me.btnRefreshProfitLost.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnServiceCategory
        '
        Me.btnServiceCategory.Caption = "Service Category"
        Me.btnServiceCategory.Id = 105
        Me.btnServiceCategory.LargeGlyph = CType(resources.GetObject("btnServiceCategory.LargeGlyph"), System.Drawing.Image)
        Me.btnServiceCategory.Name = "btnServiceCategory"
        '
        'btnCaseStatus
        '
        Me.btnCaseStatus.Caption = "Case Status"
        Me.btnCaseStatus.Id = 106
        Me.btnCaseStatus.LargeGlyph = CType(resources.GetObject("btnCaseStatus.LargeGlyph"), System.Drawing.Image)
        Me.btnCaseStatus.Name = "btnCaseStatus"
        '
        'btnRegister
        '
        Me.btnRegister.Caption = "Register"
        Me.btnRegister.Id = 108
        Me.btnRegister.LargeGlyph = CType(resources.GetObject("btnRegister.LargeGlyph"), System.Drawing.Image)
        Me.btnRegister.Name = "btnRegister"
        '
        'btnPayment
        '
        Me.btnPayment.Caption = "Payment Records"
        Me.btnPayment.Id = 110
        Me.btnPayment.LargeGlyph = CType(resources.GetObject("btnPayment.LargeGlyph"), System.Drawing.Image)
        Me.btnPayment.Name = "btnPayment"
        '
        'btnAddPayment
        '
        Me.btnAddPayment.Caption = "Add Payment"
        Me.btnAddPayment.Id = 111
        Me.btnAddPayment.LargeGlyph = CType(resources.GetObject("btnAddPayment.LargeGlyph"), System.Drawing.Image)
        Me.btnAddPayment.Name = "btnAddPayment"
        '
        'btnTeacher
        '
        Me.btnTeacher.Caption = "Teacher"
        Me.btnTeacher.Id = 113
        Me.btnTeacher.LargeGlyph = CType(resources.GetObject("btnTeacher.LargeGlyph"), System.Drawing.Image)
        Me.btnTeacher.Name = "btnTeacher"
        '
        'btnSchoolFee
        '
        Me.btnSchoolFee.Caption = "School Fee"
        Me.btnSchoolFee.Id = 114
        Me.btnSchoolFee.LargeGlyph = CType(resources.GetObject("btnSchoolFee.LargeGlyph"), System.Drawing.Image)
        Me.btnSchoolFee.Name = "btnSchoolFee"
        '
        'btnSubject
        '
        Me.btnSubject.Caption = "Subject"
        Me.btnSubject.Id = 115
        Me.btnSubject.LargeGlyph = CType(resources.GetObject("btnSubject.LargeGlyph"), System.Drawing.Image)
        Me.btnSubject.Name = "btnSubject"
        '
        'btnStudentRegister
        '
        Me.btnStudentRegister.Caption = "Student Register"
        Me.btnStudentRegister.Id = 116
        Me.btnStudentRegister.LargeGlyph = CType(resources.GetObject("btnStudentRegister.LargeGlyph"), System.Drawing.Image)
        Me.btnStudentRegister.Name = "btnStudentRegister"
        '
        'btnRegisterRecords
        '
        Me.btnRegisterRecords.Caption = "Register Records"
        Me.btnRegisterRecords.Id = 117
        Me.btnRegisterRecords.LargeGlyph = CType(resources.GetObject("btnRegisterRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnRegisterRecords.Name = "btnRegisterRecords"
        '
        'btnTeacherCommision
        '
        Me.btnTeacherCommision.Caption = "Commision Detail"
        Me.btnTeacherCommision.Id = 119
        Me.btnTeacherCommision.LargeGlyph = CType(resources.GetObject("btnTeacherCommision.LargeGlyph"), System.Drawing.Image)
        Me.btnTeacherCommision.Name = "btnTeacherCommision"
        '
        'btnAllTeacherCommision
        '
        Me.btnAllTeacherCommision.Caption = "Teacher Commision"
        Me.btnAllTeacherCommision.Id = 121
        Me.btnAllTeacherCommision.LargeGlyph = CType(resources.GetObject("btnAllTeacherCommision.LargeGlyph"), System.Drawing.Image)
        Me.btnAllTeacherCommision.Name = "btnAllTeacherCommision"
        '
        'btnSalesOrder_Common
        '
        Me.btnSalesOrder_Common.Caption = "Sales Order"
        Me.btnSalesOrder_Common.Id = 123
        Me.btnSalesOrder_Common.LargeGlyph = CType(resources.GetObject("btnSalesOrder_Common.LargeGlyph"), System.Drawing.Image)
        Me.btnSalesOrder_Common.Name = "btnSalesOrder_Common"
        Me.btnSalesOrder_Common.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnSalesOrderRecords
        '
        Me.btnSalesOrderRecords.Caption = "Sales Order Records"
        Me.btnSalesOrderRecords.Id = 124
        Me.btnSalesOrderRecords.LargeGlyph = CType(resources.GetObject("btnSalesOrderRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnSalesOrderRecords.Name = "btnSalesOrderRecords"
        Me.btnSalesOrderRecords.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnLoanOut
        '
        Me.btnLoanOut.Caption = "Loan Out"
        Me.btnLoanOut.Id = 125
        Me.btnLoanOut.LargeGlyph = CType(resources.GetObject("btnLoanOut.LargeGlyph"), System.Drawing.Image)
        Me.btnLoanOut.Name = "btnLoanOut"
        '
        'btnDailyCollection
        '
        Me.btnDailyCollection.Caption = "Daily Collection"
        Me.btnDailyCollection.Id = 129
        Me.btnDailyCollection.LargeGlyph = CType(resources.GetObject("btnDailyCollection.LargeGlyph"), System.Drawing.Image)
        Me.btnDailyCollection.Name = "btnDailyCollection"
        Me.btnDailyCollection.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnFNB
        '
        Me.btnFNB.Caption = "Order"
        Me.btnFNB.Id = 131
        Me.btnFNB.LargeGlyph = CType(resources.GetObject("btnFNB.LargeGlyph"), System.Drawing.Image)
        Me.btnFNB.Name = "btnFNB"
        '
        'btnCategoryItemDesc
        '
        Me.btnCategoryItemDesc.Caption = "Item Desc"
        Me.btnCategoryItemDesc.Id = 132
        Me.btnCategoryItemDesc.LargeGlyph = CType(resources.GetObject("btnCategoryItemDesc.LargeGlyph"), System.Drawing.Image)
        Me.btnCategoryItemDesc.Name = "btnCategoryItemDesc"
        '
        'btnCommisionManager
        '
        Me.btnCommisionManager.Caption = "Commision Manager"
        Me.btnCommisionManager.Id = 133
        Me.btnCommisionManager.LargeGlyph = CType(resources.GetObject("btnCommisionManager.LargeGlyph"), System.Drawing.Image)
        Me.btnCommisionManager.Name = "btnCommisionManager"
        '
        'btnSalesCommision
        '
        Me.btnSalesCommision.Caption = "Sales Commision"
        Me.btnSalesCommision.Id = 135
        Me.btnSalesCommision.LargeGlyph = CType(resources.GetObject("btnSalesCommision.LargeGlyph"), System.Drawing.Image)
        Me.btnSalesCommision.Name = "btnSalesCommision"
        '
        'btnMenu
        '
        Me.btnMenu.Caption = "FnB"
        Me.btnMenu.Id = 136
        Me.btnMenu.LargeGlyph = CType(resources.GetObject("btnMenu.LargeGlyph"), System.Drawing.Image)
        Me.btnMenu.Name = "btnMenu"
        '
        'btnFNBTable
        '
        Me.btnFNBTable.Caption = "Tables"
        Me.btnFNBTable.Id = 137
        Me.btnFNBTable.LargeGlyph = CType(resources.GetObject("btnFNBTable.LargeGlyph"), System.Drawing.Image)
        Me.btnFNBTable.Name = "btnFNBTable"
        '
        'btnServiceRecordReport
        '
        Me.btnServiceRecordReport.Caption = "Service Report"
        Me.btnServiceRecordReport.Id = 138
        Me.btnServiceRecordReport.LargeGlyph = CType(resources.GetObject("btnServiceRecordReport.LargeGlyph"), System.Drawing.Image)
        Me.btnServiceRecordReport.Name = "btnServiceRecordReport"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Maintanance"
        Me.BarButtonItem2.Id = 139
        Me.BarButtonItem2.LargeGlyph = CType(resources.GetObject("BarButtonItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'btnPaymentMethod
        '
        Me.btnPaymentMethod.Caption = "Payment Method"
        Me.btnPaymentMethod.Id = 141
        Me.btnPaymentMethod.LargeGlyph = CType(resources.GetObject("btnPaymentMethod.LargeGlyph"), System.Drawing.Image)
        Me.btnPaymentMethod.Name = "btnPaymentMethod"
        '
        'btnClosing
        '
        Me.btnClosing.Caption = "Closing"
        Me.btnClosing.Id = 143
        Me.btnClosing.LargeGlyph = CType(resources.GetObject("btnClosing.LargeGlyph"), System.Drawing.Image)
        Me.btnClosing.Name = "btnClosing"
        '
        'btnQrCodeGen
        '
        Me.btnQrCodeGen.Caption = "Generator"
        Me.btnQrCodeGen.Id = 144
        Me.btnQrCodeGen.LargeGlyph = CType(resources.GetObject("btnQrCodeGen.LargeGlyph"), System.Drawing.Image)
        Me.btnQrCodeGen.Name = "btnQrCodeGen"
        '
        'btnMaintananceRecords
        '
        Me.btnMaintananceRecords.Caption = "Maintanance Records"
        Me.btnMaintananceRecords.Id = 146
        Me.btnMaintananceRecords.LargeGlyph = CType(resources.GetObject("btnMaintananceRecords.LargeGlyph"), System.Drawing.Image)
        Me.btnMaintananceRecords.Name = "btnMaintananceRecords"
        '
        'btnGST
        '
        Me.btnGST.Caption = "GST Setting"
        Me.btnGST.Id = 148
        Me.btnGST.LargeGlyph = CType(resources.GetObject("btnGST.LargeGlyph"), System.Drawing.Image)
        Me.btnGST.Name = "btnGST"
        '
        'btnCarList
        '
        Me.btnCarList.Caption = "Car List"
        Me.btnCarList.Id = 149
        Me.btnCarList.LargeGlyph = CType(resources.GetObject("btnCarList.LargeGlyph"), System.Drawing.Image)
        Me.btnCarList.Name = "btnCarList"
        Me.btnCarList.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnReportTranList
        '
        Me.btnReportTranList.Caption = "Transaction Listing"
        Me.btnReportTranList.Id = 150
        Me.btnReportTranList.LargeGlyph = CType(resources.GetObject("btnReportTranList.LargeGlyph"), System.Drawing.Image)
        Me.btnReportTranList.Name = "btnReportTranList"
        '
        'btnGST03
        '
        Me.btnGST03.Caption = "GST-03 Form"
        Me.btnGST03.Id = 151
        Me.btnGST03.LargeGlyph = CType(resources.GetObject("btnGST03.LargeGlyph"), System.Drawing.Image)
        Me.btnGST03.Name = "btnGST03"
        '
        'btnGAF
        '
        Me.btnGAF.Caption = "Audit File(GAF)"
        Me.btnGAF.Id = 152
        Me.btnGAF.LargeGlyph = CType(resources.GetObject("btnGAF.LargeGlyph"), System.Drawing.Image)
        Me.btnGAF.Name = "btnGAF"
        '
        'btnGSTSummary
        '
        Me.btnGSTSummary.Caption = "GST Summary"
        Me.btnGSTSummary.Id = 153
        Me.btnGSTSummary.LargeGlyph = CType(resources.GetObject("btnGSTSummary.LargeGlyph"), System.Drawing.Image)
        Me.btnGSTSummary.Name = "btnGSTSummary"
        Me.btnGSTSummary.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'cboDefaultSales
        '
        Me.cboDefaultSales.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.cboDefaultSales.Caption = "Default Sales Panel"
        Me.cboDefaultSales.Edit = Me.RepositoryItemComboBox1
        Me.cboDefaultSales.Glyph = CType(resources.GetObject("cboDefaultSales.Glyph"), System.Drawing.Image)
        Me.cboDefaultSales.Id = 154
        Me.cboDefaultSales.Name = "cboDefaultSales"
        Me.cboDefaultSales.Width = 100
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"CASH BILL", "INVOICE", "POS"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RibbonPage_Sales
        '
        Me.RibbonPage_Sales.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup6})
        Me.RibbonPage_Sales.Name = "RibbonPage_Sales"
        Me.RibbonPage_Sales.Text = "SALES"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnTable)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnSalesOrder)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnCarList)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnQuotation, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnSalesOrder_Common)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnCashBill)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnInvoice)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnCashBillRecords)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnInvoiceRecords)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnQuotationRecords)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnSalesOrderRecords)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnPOS)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnCollection)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnImportSales)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnImportSerialNo)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnImportCustomer)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnImportSalesPerson)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnClosing)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Sales Panel"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.btnAboutO3)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.btnLogout)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.btnHelp)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.btnTheme)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.btnRegister)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Text = "About O3"
        '
        'RibbonPage_Finace
        '
        Me.RibbonPage_Finace.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup12})
        Me.RibbonPage_Finace.Name = "RibbonPage_Finace"
        Me.RibbonPage_Finace.Text = "PAYMENT"
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.ItemLinks.Add(Me.btnPayment)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.btnAddPayment)
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        Me.RibbonPageGroup12.Text = "Finance"
        '
        'RibbonPage_Stock
        '
        Me.RibbonPage_Stock.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup4})
        Me.RibbonPage_Stock.Name = "RibbonPage_Stock"
        Me.RibbonPage_Stock.Text = "STOCK"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnItemBrand)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnLocation)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnItems)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnSerialNoItem)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnReceive)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnReceiveBySerialNo)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnAdjustment)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnReceiveDetail)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnReceiveRecords)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnAdjustmentRecord)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnReOrder)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnStockCard)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.btnRefreshPriceAndBalance)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Stock Panel"
        '
        'RibbonPage_Setting
        '
        Me.RibbonPage_Setting.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.RibbonPage_Setting.Name = "RibbonPage_Setting"
        Me.RibbonPage_Setting.Text = "SETTING"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnCustomer)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnSupplier)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnSalesPerson)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnCustomerCategory)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnItemCategory)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnPaymentMethod)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnItemList)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnItemLadderPrice)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnItemRedemption)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnTableList)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnCommisionManager)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.btnPrintAddress, True)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Setting Panel"
        '
        'RibbonPage_Report
        '
        Me.RibbonPage_Report.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
        Me.RibbonPage_Report.Name = "RibbonPage_Report"
        Me.RibbonPage_Report.Text = "REPORT"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnRefreshProfitLost)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnReportManager)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnDailyReport)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnDailyCollection)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnProfitLose)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnSummary)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnPerfomance)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnSalesPersonPerformance)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.btnSalesCommision)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Report Panel"
        '
        'RibbonPage_System
        '
        Me.RibbonPage_System.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5})
        Me.RibbonPage_System.Name = "RibbonPage_System"
        Me.RibbonPage_System.Text = "SYSTEM"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnCompanyProfile)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnUser)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnBranch)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnOptionSetting)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnResetDatatabse)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.Register)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.btnEvernote)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "System Panel"
        '
        'RibbonPage_Member
        '
        Me.RibbonPage_Member.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup7})
        Me.RibbonPage_Member.Name = "RibbonPage_Member"
        Me.RibbonPage_Member.Text = "MEMBER"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnCheckMember)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnCustomer)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnAddMember)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnTopUp)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnAddPoint)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.btnREDEM)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "MEMBER PANEL"
        '
        'RibbonPage_AdminRecords
        '
        Me.RibbonPage_AdminRecords.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8})
        Me.RibbonPage_AdminRecords.Name = "RibbonPage_AdminRecords"
        Me.RibbonPage_AdminRecords.Text = "ADMIN RECORDS"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.btnTopUpRecords)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.btnRedemRecords)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.btnAddPointRecords)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Admin Records Panel"
        '
        'RibbonPage_PayRoll
        '
        Me.RibbonPage_PayRoll.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup9})
        Me.RibbonPage_PayRoll.Name = "RibbonPage_PayRoll"
        Me.RibbonPage_PayRoll.Text = "PAYROLL"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.btnPayroll)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.Text = "Payroll"
        '
        'RibbonPage_ServiceForm
        '
        Me.RibbonPage_ServiceForm.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup10})
        Me.RibbonPage_ServiceForm.Name = "RibbonPage_ServiceForm"
        Me.RibbonPage_ServiceForm.Text = "SERVICE FORM"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnAddServiceForm)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem2)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnServiceList)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnMaintananceRecords)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnServiceCategory)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnCaseStatus)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.btnServiceRecordReport)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.Text = "Service Form"
        '
        'RibbonPage_RMA
        '
        Me.RibbonPage_RMA.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup11})
        Me.RibbonPage_RMA.Name = "RibbonPage_RMA"
        Me.RibbonPage_RMA.Text = "RMA"
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnAddRepair)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnReplace)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnReturn)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnRMAList)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnRMARecords)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.btnPurchaseReturn)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.Text = "RMA SECTION"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup13})
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "SCHOOL FEE"
        Me.RibbonPage4.Visible = False
        '
        'RibbonPageGroup13
        '
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnStudentRegister)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnRegisterRecords)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnSchoolFee)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnTeacher, True)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnTeacherCommision)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnAllTeacherCommision)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.btnSubject, True)
        Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
        Me.RibbonPageGroup13.Text = "SCHOOL FEE"
        '
        'RibbonPage_LoanOut
        '
        Me.RibbonPage_LoanOut.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup14})
        Me.RibbonPage_LoanOut.Name = "RibbonPage_LoanOut"
        Me.RibbonPage_LoanOut.Text = "LOAN OUT"
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.btnLoanOut)
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        Me.RibbonPageGroup14.Text = "LOAN OUT"
        '
        'RibbonPage_FNB
        '
        Me.RibbonPage_FNB.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup15})
        Me.RibbonPage_FNB.Name = "RibbonPage_FNB"
        Me.RibbonPage_FNB.Text = "FnB"
        Me.RibbonPage_FNB.Visible = False
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnMenu)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnFNB)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnCategoryItemDesc)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.btnFNBTable)
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        Me.RibbonPageGroup15.Text = "FnB"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup16})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "QR CODE"
        Me.RibbonPage1.Visible = False
        '
        'RibbonPageGroup16
        '
        Me.RibbonPageGroup16.ItemLinks.Add(Me.btnQrCodeGen)
        Me.RibbonPageGroup16.Name = "RibbonPageGroup16"
        Me.RibbonPageGroup16.Text = "QR CODE"
        '
        'RibbonPage_GST
        '
        Me.RibbonPage_GST.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup17, Me.RibbonPageGroup18})
        Me.RibbonPage_GST.Name = "RibbonPage_GST"
        Me.RibbonPage_GST.Text = "GST"
        '
        'RibbonPageGroup17
        '
        Me.RibbonPageGroup17.ItemLinks.Add(Me.btnGST)
        Me.RibbonPageGroup17.Name = "RibbonPageGroup17"
        Me.RibbonPageGroup17.Text = "GST Setting"
        '
        'RibbonPageGroup18
        '
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnReportTranList)
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnGSTSummary)
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnGST03)
        Me.RibbonPageGroup18.ItemLinks.Add(Me.btnGAF)
        Me.RibbonPageGroup18.Name = "RibbonPageGroup18"
        Me.RibbonPageGroup18.Text = "GST Require Report"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.btnServerConnected)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.btnUserName)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.cboDefaultSales)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 609)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1185, 25)
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Image = CType(resources.GetObject("XtraTabbedMdiManager1.AppearancePage.Header.Image"), System.Drawing.Image)
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Options.UseImage = True
        Me.XtraTabbedMdiManager1.MdiParent = Me
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.SimpleButton6)
        Me.GroupControl1.Controls.Add(Me.SimpleButton5)
        Me.GroupControl1.Controls.Add(Me.SimpleButton4)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.SimpleButton2)
        Me.GroupControl1.Controls.Add(Me.btnSales)
        Me.GroupControl1.Controls.Add(Me.btnPurchase)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupControl1.Location = New System.Drawing.Point(1061, 118)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(124, 491)
        Me.GroupControl1.TabIndex = 39
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(5, 465)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(98, 20)
        Me.LabelControl1.TabIndex = 46
        Me.LabelControl1.Text = "** Coming Soon"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Enabled = False
        Me.SimpleButton6.Image = CType(resources.GetObject("SimpleButton6.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(5, 404)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(113, 56)
        Me.SimpleButton6.TabIndex = 45
        Me.SimpleButton6.Text = "System"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Enabled = False
        Me.SimpleButton5.Image = CType(resources.GetObject("SimpleButton5.Image"), System.Drawing.Image)
        Me.SimpleButton5.Location = New System.Drawing.Point(5, 342)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(113, 56)
        Me.SimpleButton5.TabIndex = 44
        Me.SimpleButton5.Text = "Data"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Enabled = False
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(5, 280)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(113, 56)
        Me.SimpleButton4.TabIndex = 43
        Me.SimpleButton4.Text = "Reports"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Enabled = False
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(5, 218)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(113, 56)
        Me.SimpleButton3.TabIndex = 42
        Me.SimpleButton3.Text = "Account"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(5, 32)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(113, 56)
        Me.SimpleButton2.TabIndex = 41
        Me.SimpleButton2.Text = "Stock"
        '
        'btnSales
        '
        Me.btnSales.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSales.Appearance.Options.UseFont = True
        Me.btnSales.Image = CType(resources.GetObject("btnSales.Image"), System.Drawing.Image)
        Me.btnSales.Location = New System.Drawing.Point(5, 156)
        Me.btnSales.Name = "btnSales"
        Me.btnSales.Size = New System.Drawing.Size(113, 56)
        Me.btnSales.TabIndex = 40
        Me.btnSales.Text = "Sales"
        '
        'btnPurchase
        '
        Me.btnPurchase.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchase.Appearance.Options.UseFont = True
        Me.btnPurchase.Image = CType(resources.GetObject("btnPurchase.Image"), System.Drawing.Image)
        Me.btnPurchase.Location = New System.Drawing.Point(5, 94)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(113, 56)
        Me.btnPurchase.TabIndex = 0
        Me.btnPurchase.Text = "Receive"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1185, 634)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.IsMdiContainer = True
        Me.Name = "Main"
        Me.Text = "SYVARO 4.5.0323"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
