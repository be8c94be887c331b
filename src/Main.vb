' Declares the designer-managed part of the Main form: it disposes the form's component container
' and declares the ribbon buttons, ribbon pages and groups, group-box buttons and ribbon combo
' editor that the form exposes. Every control field is Friend and WithEvents. Other code in the
' assembly can therefore reach the controls, and Handles clauses anywhere in this partial class
' can bind to their events. Dispose is the only method here. It releases the components container
' before handing off to the XtraForm base, and that order must be kept when editing it.
Imports DevExpress.XtraEditors
Imports System.Data.SQLClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraNavBar
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit-dispose path (disposing True) touches managed objects. On a finalizer
        ' call (disposing False) the container is skipped, because its managed references may
        ' already be gone. The IsNot Nothing check covers a form that never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, after the container is released, so the base form disposes its own
        ' handle and child controls last. Without this call the base form's resources would not be
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance to one detaches its
    ''' Handles-bound handlers from the old object and attaches them to the new one. Replace a
    ''' control by assigning the field, not by swapping the object elsewhere.
    ''' </summary>
    Friend WithEvents btnImportSalesPerson As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRMAList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAddRepair As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Ribbon pages and groups only hold item links. A BarButtonItem shows on the ribbon only
    ''' through a link placed in a group, so declaring the field alone does not display it.
    ''' </summary>
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnReturn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReplace As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRMARecords As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPurchaseReturn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReceiveDetail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintAddress As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCustomerCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLocation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRefreshPriceAndBalance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRefreshProfitLost As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnServiceCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCaseStatus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRegister As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPayment As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_Finace As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnAddPayment As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTeacher As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSchoolFee As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnSubject As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStudentRegister As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRegisterRecords As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTeacherCommision As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAllTeacherCommision As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalesOrder_Common As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalesOrderRecords As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLoanOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_LoanOut As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnDailyCollection As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFNB As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCategoryItemDesc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_FNB As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup15 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnCommisionManager As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalesCommision As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMenu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFNBTable As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnServiceRecordReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPaymentMethod As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClosing As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQrCodeGen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup16 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnMaintananceRecords As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' GroupControl1 and the SimpleButton fields below are ordinary form controls rather than
    ''' ribbon items. Handlers bound to them use Click, not ItemClick.
    ''' </summary>
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSales As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPurchase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnGST As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCarList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReportTranList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGST03 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGAF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGSTSummary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage_GST As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup17 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup18 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' A BarEditItem shows an editor on the ribbon through the repository item assigned to its Edit
    ''' property. Its current value is read from EditValue, not from the repository item.
    ''' </summary>
    Friend WithEvents cboDefaultSales As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A repository item holds editor settings such as the combo list. Any bar item using it shares
    ''' those settings, so changing its Items changes the choices in every editor bound to it.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    ''' <summary>
    ''' Declared WithEvents like the other controls, so a Handles clause can attach to it, although
    ''' nothing in this file does.
    ''' </summary>
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl

End Class
