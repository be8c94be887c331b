' Controls which ribbon pages and report buttons the signed-in user can see, and opens the
' program's screens from the ribbon buttons. UserInterfaceAuthorize reads the current user level
' from moPublicValue and sets ribbon visibility. btnLogout_ItemClick runs the login dialog again
' and then calls UserInterfaceAuthorize, so the ribbon follows whoever logs in next. Most handlers
' either open a form modally with ShowDialog or open it as an MDI child inside this window. Many
' MDI handlers first search MdiChildren for an open form of the same type and bring it forward
' instead of opening a second copy; the others create a new window on every click.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Partial Public Class Main
    Inherits XtraForm

    ''' <summary>
    ''' Visibility is only ever assigned here, never reset first, so a page a level does not mention
    ''' keeps its current value, whether from the designer or from the previous user. For example,
    ''' after ADMIN logs out and FIRST LEVEL STAFF logs in, the Finace, RMA, ServiceForm and LoanOut
    ''' pages stay visible, because that case does not set them. Only the ADMIN and the two (OOS)
    ''' cases set all thirteen pages, so only their result does not depend on who was logged in
    ''' before.
    ''' </summary>
    Sub UserInterfaceAuthorize()
        ' The level string must equal one of the Case labels exactly. A level that matches no Case
        ' changes nothing, and the ribbon keeps its previous state.
        Select Case moPublicValue.CurrUserLevel
            ' ADMIN sets every page, and shows again the report buttons hidden under
            ' SECOND LEVEL (OOS) except Refresh Profit Lose, which the designer hides.
            Case "ADMIN"

                RibbonPage_AdminRecords.Visible = True
                RibbonPage_Member.Visible = True
                RibbonPage_Sales.Visible = True
                RibbonPage_Setting.Visible = True
                RibbonPage_Stock.Visible = True
                RibbonPage_System.Visible = True
                RibbonPage_Report.Visible = True
                RibbonPage_PayRoll.Visible = True
                RibbonPage_GST.Visible = True
                RibbonPage_Finace.Visible = True
                RibbonPage_RMA.Visible = True
                RibbonPage_ServiceForm.Visible = True
                RibbonPage_LoanOut.Visible = True
                btnReportManager.Visibility = BarItemVisibility.Always
                btnProfitLose.Visibility = BarItemVisibility.Always
                btnSummary.Visibility = BarItemVisibility.Always
                btnPerfomance.Visibility = BarItemVisibility.Always
                btnSalesPersonPerformance.Visibility = BarItemVisibility.Always
            ' Sets nine pages: Member, Sales, Setting and Stock are shown, and AdminRecords,
            ' System, Report, PayRoll and GST are hidden. Finace, RMA, ServiceForm and LoanOut
            ' keep their prior visibility.
            Case "FIRST LEVEL STAFF"

                RibbonPage_AdminRecords.Visible = False
                RibbonPage_Member.Visible = True
                RibbonPage_Sales.Visible = True
                RibbonPage_Setting.Visible = True
                RibbonPage_Stock.Visible = True
                RibbonPage_System.Visible = False
                RibbonPage_Report.Visible = False
                RibbonPage_PayRoll.Visible = False
                RibbonPage_GST.Visible = False
            ' ToUpper on a literal that is already upper case returns the same text, so this label
            ' matches exactly like the plain labels. This level sets all thirteen pages and leaves
            ' only Member and Sales visible.
            Case "FIRST LEVEL (OOS)".ToUpper
                RibbonPage_AdminRecords.Visible = False
                RibbonPage_Member.Visible = True
                RibbonPage_Sales.Visible = True
                RibbonPage_Setting.Visible = False
                RibbonPage_Stock.Visible = False
                RibbonPage_System.Visible = False
                RibbonPage_Report.Visible = False
                RibbonPage_PayRoll.Visible = False
                RibbonPage_Finace.Visible = False
                RibbonPage_RMA.Visible = False
                RibbonPage_ServiceForm.Visible = False
                RibbonPage_LoanOut.Visible = False
                RibbonPage_GST.Visible = False
            ' Like the case above, ToUpper leaves the label unchanged. All thirteen pages are set,
            ' and Member, Sales, Setting, Stock and Report stay visible.
            Case "SECOND LEVEL (OOS)".ToUpper
                RibbonPage_AdminRecords.Visible = False
                RibbonPage_Member.Visible = True
                RibbonPage_Sales.Visible = True
                RibbonPage_Setting.Visible = True
                RibbonPage_Stock.Visible = True
                RibbonPage_System.Visible = False
                RibbonPage_Report.Visible = True
                ' The Report page stays visible for this level, but these items inside it are
                ' hidden. ADMIN shows them again (Refresh Profit Lose stays hidden, as the designer
                ' has it); the other levels keep whatever visibility they already had.
                btnReportManager.Visibility = BarItemVisibility.Never
                btnRefreshProfitLost.Visibility = BarItemVisibility.Never
                btnProfitLose.Visibility = BarItemVisibility.Never
                btnSummary.Visibility = BarItemVisibility.Never
                btnPerfomance.Visibility = BarItemVisibility.Never
                btnSalesPersonPerformance.Visibility = BarItemVisibility.Never
                RibbonPage_PayRoll.Visible = False
                RibbonPage_Finace.Visible = False
                RibbonPage_RMA.Visible = False
                RibbonPage_ServiceForm.Visible = False
                RibbonPage_LoanOut.Visible = False
                RibbonPage_GST.Visible = False
            ' Sets the same nine pages as FIRST LEVEL STAFF, but only Member and Sales are shown.
            ' Finace, RMA, ServiceForm and LoanOut are left as they were.
            Case "SECOND LEVEL STAFF"
                RibbonPage_AdminRecords.Visible = False
                RibbonPage_Member.Visible = True
                RibbonPage_Sales.Visible = True
                RibbonPage_Setting.Visible = False
                RibbonPage_Stock.Visible = False
                RibbonPage_System.Visible = False
                RibbonPage_Report.Visible = False
                RibbonPage_PayRoll.Visible = False
                RibbonPage_GST.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Opens the cash bill entry screen inside the main window, and allows only one of it at a
    ''' time.
    ''' </summary>
    Private Sub btnCashBill_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCashBill.ItemClick
        ' Scans the open MDI children for a form of this exact type. The first match is reused,
        ' and the handler returns before a new one is built.
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is CASHBILL Then
                ' Setting Normal restores a minimized or maximized child before it takes focus, so
                ' the reused window is visible.
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                ' Leaving here is what keeps a second CASHBILL from opening. Without it, the code
                ' below would run and open another copy.
                Exit Sub
            End If
        Next
        Dim oSales As New CASHBILL
        ' Action is set before Show, so the value is already in place when the form first loads.
        oSales.Action = "ADD"
        oSales.MdiParent = Me
        oSales.Show()
    End Sub

    ''' <summary>
    ''' The duplicate check only looks at MDI children. The POSSALE form built below is shown
    ''' modally and gets no MdiParent.
    ''' </summary>
    Private Sub btnPOS_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPOS.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is POSSALE Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oSales As New POSSALE
        oSales.Action = "ADD"
        ' ShowDialog blocks until the POS window closes, so the Dispose call below runs only after
        ' the user is finished with it.
        oSales.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so this call releases its
        ' resources.
        oSales.Dispose()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern: an open UserList is restored and focused instead of a new one
    ''' being created.
    ''' </summary>
    Private Sub btnUser_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUser.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is UserList Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oList As New UserList
        oList.MdiParent = Me
        oList.Show()
    End Sub

    ''' <summary>
    ''' Modal dialog with no reuse check. Each click builds a new Branch form, and the main window
    ''' is blocked until it closes.
    ''' </summary>
    Private Sub btnBranch_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBranch.ItemClick
        Dim oList As New Branch
        oList.ShowDialog()
    End Sub

    Private Sub btnCompanyProfile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCompanyProfile.ItemClick
        Dim oList As New CompanyProfile
        oList.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reuses an open CustomerList if there is one, and otherwise opens a new MDI child.
    ''' </summary>
    Private Sub btnCustomer_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCustomer.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is CustomerList Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oList As New CustomerList
        oList.MdiParent = Me
        oList.Show()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern, for SalesPersonList.
    ''' </summary>
    Private Sub btnSalesPerson_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalesPerson.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is SalesPersonList Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oList As New SalesPersonList
        oList.MdiParent = Me
        oList.Show()
    End Sub

    ''' <summary>
    ''' Same single-instance pattern, for SupplierList.
    ''' </summary>
    Private Sub btnSupplier_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSupplier.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is SupplierList Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oList As New SupplierList
        oList.MdiParent = Me
        oList.Show()
    End Sub

    ''' <summary>
    ''' No check for an open copy, so each click adds another ReportManager window. The button can
    ''' be hidden when SECOND LEVEL (OOS) is authorized.
    ''' </summary>
    Private Sub btnReportManager_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportManager.ItemClick
        Dim oList As New ReportManager
        oList.MdiParent = Me
        oList.Show()
    End Sub

    Private Sub btnItemCategory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemCategory.ItemClick
        Dim oCategory As New Category_Item
        oCategory.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a new ItemList on every click. btnItemList below does the same, so the two buttons
    ''' give the same result.
    ''' </summary>
    Private Sub btnItems_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItems.ItemClick

        Dim oItem As New ItemList
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Private Sub btnItemList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemList.ItemClick
        Dim oitem As New ItemList
        oitem.MdiParent = Me
        oitem.Show()
    End Sub

    ''' <summary>
    ''' Top-up is modal: the main window is blocked until it closes.
    ''' </summary>
    Private Sub btnTopUp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTopUp.ItemClick
        Dim oTopup As New Topup
        oTopup.ShowDialog()
    End Sub

    ''' <summary>
    ''' No reuse check, so repeated clicks open several TopUpRecords windows.
    ''' </summary>
    Private Sub btnTopUpRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTopUpRecords.ItemClick
        Dim oTopUpRecord As New TopUpRecords
        oTopUpRecord.MdiParent = Me
        oTopUpRecord.Show()
    End Sub


    ''' <summary>
    ''' Single-instance MDI pattern for CashBillRecords.
    ''' </summary>
    Private Sub btnCashBillRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCashBillRecords.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is CashBillRecords Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oList As New CashBillRecords
        oList.MdiParent = Me
        oList.Show()
    End Sub

    ''' <summary>
    ''' Single-instance pattern. A new ItemReceive gets its parent and the "ADD" action before Show,
    ''' so it opens inside the main window ready for a new entry.
    ''' </summary>
    Private Sub btnReceive_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReceive.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is ItemReceive Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oItemReceive As New ItemReceive
        oItemReceive.MdiParent = Me
        oItemReceive.Action = "ADD"
        oItemReceive.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for ReceiveRecords.
    ''' </summary>
    Private Sub btnReceiveRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReceiveRecords.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is ReceiveRecords Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oList As New ReceiveRecords
        oList.MdiParent = Me
        oList.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for ItemForRedem.
    ''' </summary>
    Private Sub btnItemRedemption_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemRedemption.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is ItemForRedem Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oItemForRedem As New ItemForRedem
        oItemForRedem.MdiParent = Me
        oItemForRedem.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for Redemption.
    ''' </summary>
    Private Sub btnREDEM_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnREDEM.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is Redemption Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oRedemption As New Redemption
        oRedemption.MdiParent = Me
        oRedemption.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another RedemptionRecords window.
    ''' </summary>
    Private Sub btnRedemRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRedemRecords.ItemClick
        Dim oRedemRecord As New RedemptionRecords
        oRedemRecord.MdiParent = Me
        oRedemRecord.Show()
    End Sub

    ''' <summary>
    ''' Modal dialog, created new on every click.
    ''' </summary>
    Private Sub btnAddPoint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddPoint.ItemClick
        Dim oAddPoint As New AddPoint
        oAddPoint.ShowDialog()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another AddPointRecords window.
    ''' </summary>
    Private Sub btnAddPointRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddPointRecords.ItemClick
        Dim oAddPointRecord As New AddPointRecords
        oAddPointRecord.MdiParent = Me
        oAddPointRecord.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for TableManager.
    ''' </summary>
    Private Sub btnTable_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTable.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is TableManager Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oTableManager As New TableManager
        oTableManager.MdiParent = Me
        oTableManager.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for TableList.
    ''' </summary>
    Private Sub btnTableList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTableList.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is TableList Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oTableList As New TableList
        oTableList.MdiParent = Me
        oTableList.Show()
    End Sub

    ''' <summary>
    ''' OptionSetting and ResetDatabase below both open as modal dialogs, so the main window is
    ''' blocked until they close.
    ''' </summary>
    Private Sub btnOptionSetting_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOptionSetting.ItemClick
        Dim oOptionSetting As New OptionSetting
        oOptionSetting.ShowDialog()
    End Sub

    Private Sub btnResetDatatabse_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetDatatabse.ItemClick
        Dim oResetDatabase As New ResetDatabase
        oResetDatabase.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a receive-by-serial entry in "ADD" mode inside the main window. There is no reuse
    ''' check, so several entry windows can be open at once.
    ''' </summary>
    Private Sub btnReceiveBySerialNo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReceiveBySerialNo.ItemClick
        Dim ofrmReceiveBySerialNo As New ReceiveBySerialNo
        ofrmReceiveBySerialNo.Action = "ADD"
        ofrmReceiveBySerialNo.MdiParent = Me
        ofrmReceiveBySerialNo.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click adds another SerialNoItem window.
    ''' </summary>
    Private Sub btnSerialNoItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSerialNoItem.ItemClick
        Dim ofrmSerialNoItem As New SerialNoItem
        ofrmSerialNoItem.MdiParent = Me
        ofrmSerialNoItem.Show()
    End Sub

    ''' <summary>
    ''' Single-instance pattern. A new QUOTATION gets "ADD" before it is first shown.
    ''' </summary>
    Private Sub btnQuotation_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnQuotation.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is QUOTATION Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oQUOTATION As New QUOTATION
        oQUOTATION.Action = "ADD"
        oQUOTATION.MdiParent = Me
        oQUOTATION.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another QuotationRecords window.
    ''' </summary>
    Private Sub btnQuotationRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnQuotationRecords.ItemClick
        Dim ofrmQuotationRecords As New QuotationRecords
        ofrmQuotationRecords.MdiParent = Me
        ofrmQuotationRecords.Show()
    End Sub

    ''' <summary>
    ''' Adds a member through CustomerDetail in "ADD" mode, as a modal dialog, without going through
    ''' CustomerList.
    ''' </summary>
    Private Sub btnAddMember_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddMember.ItemClick
        Dim ofrmCustomerDetail As New CustomerDetail
        ofrmCustomerDetail.Action = "ADD"
        ofrmCustomerDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adjustment entry in "ADD" mode as an MDI child. There is no reuse check, so several
    ''' adjustments can be open at once.
    ''' </summary>
    Private Sub btnAdjustment_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAdjustment.ItemClick
        Dim ofrmItemAdjustment As New ItemAdjustment
        ofrmItemAdjustment.Action = "ADD"
        ofrmItemAdjustment.MdiParent = Me
        ofrmItemAdjustment.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another AdjustmentRecords window.
    ''' </summary>
    Private Sub btnAdjustmentRecord_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAdjustmentRecord.ItemClick
        Dim ofrmAdjustmentRecords As New AdjustmentRecords
        ofrmAdjustmentRecords.MdiParent = Me
        ofrmAdjustmentRecords.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another DailyReport window.
    ''' </summary>
    Private Sub btnDailyReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDailyReport.ItemClick
        Dim ofrmDailyReport As New DailyReport
        ofrmDailyReport.MdiParent = Me
        ofrmDailyReport.Show()
    End Sub

    ''' <summary>
    ''' Single-instance pattern. A new INVOICE gets "ADD" before it is first shown.
    ''' </summary>
    Private Sub btnInvoice_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInvoice.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is INVOICE Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oINVOICE As New INVOICE
        oINVOICE.Action = "ADD"
        oINVOICE.MdiParent = Me
        oINVOICE.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for InvoiceRecords.
    ''' </summary>
    Private Sub btnInvoiceRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInvoiceRecords.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is InvoiceRecords Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oInvoiceRecords As New InvoiceRecords
        oInvoiceRecords.MdiParent = Me
        oInvoiceRecords.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for AboutO3.
    ''' </summary>
    Private Sub btnAboutO3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAboutO3.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is AboutO3 Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oform As New AboutO3
        oform.MdiParent = Me
        oform.Show()

    End Sub

    ''' <summary>
    ''' Help opens a new MDI child on every click.
    ''' </summary>
    Private Sub btnHelp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        Dim ofrmHelp As New Help03()
        ofrmHelp.MdiParent = Me
        ofrmHelp.Show()
    End Sub

    ''' <summary>
    ''' The login dialog runs while the main window stays open. Once the dialog returns, the ribbon
    ''' and the user name caption are refreshed from moPublicValue.
    ''' </summary>
    Private Sub btnLogout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLogout.ItemClick
        Dim ofrmLogin As New Login
        ' The "FROMLOGOUT" action is passed to Login before it is shown, so the dialog can tell
        ' this path apart from other ways it is opened.
        ofrmLogin.Action = "FROMLOGOUT"
        ofrmLogin.ShowDialog()
        ' This runs only after ShowDialog returns. It applies the level that moPublicValue holds
        ' at that point, and the rules in UserInterfaceAuthorize decide what stays visible from
        ' the previous user.
        UserInterfaceAuthorize()
        ' The caption is updated after authorization, so it shows the same user whose level was
        ' just applied.
        btnUserName.Caption = moPublicValue.CurrUserName
    End Sub

    ''' <summary>
    ''' A sales order in "ADD" mode opens as a modal Order dialog.
    ''' </summary>
    Private Sub btnSalesOrder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalesOrder.ItemClick
        Dim ofrmSalesJO As New Order
        ofrmSalesJO.Action = "ADD"
        ofrmSalesJO.ShowDialog()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another ProfitLoseReport. The button is visible only
    ''' when ADMIN shows it or the designer leaves it visible.
    ''' </summary>
    Private Sub btnProfitLose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnProfitLose.ItemClick
        Dim ofrmProfitLostReport As New ProfitLoseReport
        ofrmProfitLostReport.MdiParent = Me
        ofrmProfitLostReport.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for SearchMember.
    ''' </summary>
    Private Sub btnCheckMember_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCheckMember.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is SearchMember Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim ofrmMemberSearch As New SearchMember
        ofrmMemberSearch.MdiParent = Me
        ofrmMemberSearch.Show()
    End Sub

    ''' <summary>
    ''' Opens Register as a modal dialog, created new on every click.
    ''' </summary>
    Private Sub Register_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Register.ItemClick
        Dim ofrmregis As New Register
        ofrmregis.ShowDialog()

    End Sub


    ''' <summary>
    ''' Theme opens as a modal dialog.
    ''' </summary>
    Private Sub btnTheme_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTheme.ItemClick
        Dim ofrmTheme As New Theme
        ofrmTheme.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Collection button opens a SalesOrderList MDI child, with no reuse check.
    ''' </summary>
    Private Sub btnCollection_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCollection.ItemClick
        Dim oform As New SalesOrderList()
        oform.MdiParent = Me
        oform.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another ItemList_ReOrder window.
    ''' </summary>
    Private Sub btnReOrder_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReOrder.ItemClick
        Dim oform As New ItemList_ReOrder()
        oform.MdiParent = Me
        oform.Show()
    End Sub

    ''' <summary>
    ''' Single-instance pattern for DetailSummary. The button is hidden under SECOND LEVEL (OOS) and
    ''' shown again by ADMIN.
    ''' </summary>
    Private Sub btnSummary_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSummary.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is DetailSummary Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oform As New DetailSummary()
        oform.MdiParent = Me
        oform.Show()
    End Sub

    ''' <summary>
    ''' Single-instance pattern for Perfomance. The button is hidden and restored by the same levels
    ''' as btnSummary.
    ''' </summary>
    Private Sub btnPerfomance_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPerfomance.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is Perfomance Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oform As New Perfomance()
        oform.MdiParent = Me
        oform.Show()
    End Sub

    ''' <summary>
    ''' Single-instance pattern for SalesPersonPeformance. The button is hidden and restored along
    ''' with the other report buttons.
    ''' </summary>
    Private Sub btnSalesPersonPerformance_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalesPersonPerformance.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is SalesPersonPeformance Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oform As New SalesPersonPeformance()
        oform.MdiParent = Me
        oform.Show()
    End Sub

    ''' <summary>
    ''' No reuse check, so each click opens another ItemLadderPrice window.
    ''' </summary>
    Private Sub btnItemLadderPrice_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemLadderPrice.ItemClick
        Dim ofrm As New ItemLadderPrice
        ofrm.MdiParent = Me
        ofrm.Show()
    End Sub

    ''' <summary>
    ''' Evernote opens as a modal dialog.
    ''' </summary>
    Private Sub btnEvernote_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEvernote.ItemClick
        Dim ofrmEvernote As New Evernote()
        ofrmEvernote.ShowDialog()
    End Sub

    ''' <summary>
    ''' The payroll button opens StaffSalary as an MDI child, with no reuse check. It sits on the
    ''' PayRoll page, which only ADMIN makes visible.
    ''' </summary>
    Private Sub btnPayroll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPayroll.ItemClick
        Dim ofrmPayroll As New StaffSalary
        ofrmPayroll.MdiParent = Me
        ofrmPayroll.Show()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for StockCard.
    ''' </summary>
    Private Sub btnStockCard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStockCard.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is StockCard Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim oStockItem As New StockCard
        oStockItem.MdiParent = Me
        oStockItem.Show()
    End Sub

    ''' <summary>
    ''' A service form in "ADD" mode opens as a modal dialog, so the main window is blocked until it
    ''' is saved or closed.
    ''' </summary>
    Private Sub btnAddServiceForm_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddServiceForm.ItemClick
        Dim ofrmServicesAddEdit As New ServicesAddEdit
        ofrmServicesAddEdit.Action = "ADD"
        ofrmServicesAddEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Single-instance MDI pattern for ServiceRecords.
    ''' </summary>
    Private Sub btnServiceList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServiceList.ItemClick
        For Each oChildForm As Form In Me.MdiChildren
            If TypeOf oChildForm Is ServiceRecords Then
                oChildForm.WindowState = FormWindowState.Normal
                oChildForm.Focus()
                Exit Sub
            End If
        Next
        Dim ofrmServicesRecords As New ServiceRecords
        ofrmServicesRecords.MdiParent = Me
        ofrmServicesRecords.Show()
    End Sub

End Class
