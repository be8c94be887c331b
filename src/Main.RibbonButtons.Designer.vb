Partial Class Main
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnTable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTableList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOptionSetting As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnResetDatatabse As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReceiveBySerialNo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSerialNoItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuotationRecords As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddMember As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDailyReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInvoiceRecords As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAboutO3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLogout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalesOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCollection As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProfitLose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCheckMember As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Register As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTheme As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPerfomance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalesPersonPerformance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnItemLadderPrice As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEvernote As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_PayRoll As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents btnPayroll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnStockCard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddServiceForm As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnServiceList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_ServiceForm As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnItemBrand As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_RMA As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents btnImportSales As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImportSerialNo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImportCustomer As DevExpress.XtraBars.BarButtonItem
End Class
