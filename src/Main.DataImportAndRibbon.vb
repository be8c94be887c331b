' Hosts the main form's ribbon and button handlers: most open a business form, and three import
' raw rows from the "MemberDB" database into the application's own tables. Forms opened with Show
' become MDI children of this form. Many of those handlers first scan MdiChildren for an open form
' of the same type and bring it forward instead of creating another one, so only one instance of
' that type exists. Forms opened with ShowDialog are modal and are never MDI children. Each import
' routine reads its rows into a DataSet and closes the connection, then walks the rows and hands
' each one to an insert method of a business class.
Imports SYVARO.Data
Imports SYVARO.Library
Imports SYVARO.Security
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Partial Public Class Main
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' No scan of MdiChildren is done here, so each click opens another ItemBrand window beside any
    ''' that are already open.
    ''' </summary>
    Private Sub btnItemBrand_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnItemBrand.ItemClick
        Dim oItemBrand As New ItemBrand

        oItemBrand.MdiParent = Me
        oItemBrand.Show()

    End Sub

    ''' <summary>
    ''' Copies every unsold serial number from ItemsSerialNo into stock as one initial receive. One
    ''' header is written under the document number "INITIAL-01", then one detail line is written
    ''' per serial that is not already recorded.
    ''' </summary>
    Private Sub ImportSerialNoItem()
        Dim CSConn As New SqlConnection
        Dim CSCommand As SqlCommand
        Dim CSDataAdapter As SqlDataAdapter
        Dim oItem As clsItem
        Dim oSerialNoItem As clsSerialNoItem
        Dim oStockReceive As clsStock
        Dim oCode As clsCode
        Dim oDataSet As DataSet
        Dim mintcount As Integer
        Dim mintItemID As Integer
        Dim mstrItemCode As String
        Dim mstrItemDesc As String
        Dim mintQty As Integer
        Dim mdeCost As Decimal
        Dim mstrUOM As String
        Dim SelectCmd As String
        Dim mstrSerialNo As String
        Dim mdeSalesPrice As Decimal
        Dim ItemTTDetailMasterID As Integer
        ' The builder keeps every setting of gConnectionStr (server, credentials and so on) and
        ' changes only the catalog, so the read goes to MemberDB while the inserts below go
        ' through the business classes.
        CSConn.ConnectionString = New SqlConnectionStringBuilder(gConnectionStr) With {.InitialCatalog = "MemberDB"}.ConnectionString

        ' Open is called before the Try block. If the connection cannot be opened, the exception
        ' leaves the method at once, with nothing to close, and no header is written.
        CSConn.Open()
        Try
            CSCommand = New SqlCommand("", CSConn)
            ' Only rows flagged Sold = 0 are read, so serials that were already sold never enter
            ' stock.
            SelectCmd = "SELECT  * FROM ItemsSerialNo WHERE Sold = 0 "
            CSCommand.CommandText = SelectCmd

            CSDataAdapter = New SqlDataAdapter(CSCommand)
            oDataSet = New DataSet

            oSerialNoItem = New clsSerialNoItem
            oStockReceive = New clsStock
            oCode = New clsCode
            ' Fill completes while the connection is open. The Finally block then closes it, so
            ' the loop below works on the disconnected DataSet. If Fill throws, the connection is
            ' still closed and nothing is inserted.
            CSDataAdapter.Fill(oDataSet, "SERIALNOITEM")
        Finally
            CSConn.Close()
        End Try


        ' The receive header is written once, before any detail rows. It is written even when the
        ' query returns no rows, which leaves a header with no lines. It is stamped with the
        ' current time and the logged-in user's name.
        oStockReceive.INSERT2TTMasterReceive("INITIAL-01", 1, Now, "", moPublicValue.CurrUserName, 1)
        oItem = New clsItem
        For mintcount = 0 To oDataSet.Tables(0).Rows.Count - 1
            ' The row index itself is passed as the detail master ID. The first row gets 0 and the
            ' third gets 2. A serial skipped by the existence check below still uses up its index,
            ' so the IDs actually written can have gaps.
            ItemTTDetailMasterID = mintcount
            ' The ItemID column is converted implicitly to Integer. A DBNull value here throws,
            ' which stops the loop with the earlier rows already inserted.
            mintItemID = oDataSet.Tables(0).Rows(mintcount)("ItemID")
            ' Two lookups per row fetch the item's code and name by ID. A large import therefore
            ' makes two extra calls for every serial.
            mstrItemCode = oItem.getItemCodeByID(oDataSet.Tables(0).Rows(mintcount)("ItemID")).ToString
            mstrItemDesc = oItem.getItemNameByID(oDataSet.Tables(0).Rows(mintcount)("ItemID")).ToString
            ' Each serial is received as exactly one unit, with zero cost, zero sales price and an
            ' empty UOM. Prices are not taken from the source row.
            mintQty = 1
            mstrUOM = ""
            mstrSerialNo = oDataSet.Tables(0).Rows(mintcount)("SerialNo").ToString
            mdeCost = 0
            mdeSalesPrice = 0
            ' Serials already present in stock are skipped. Running the import a second time
            ' therefore adds no duplicate detail lines, although it does write another header.
            If oStockReceive.CheckExistSerialNo(mstrSerialNo) = False Then
                oStockReceive.INSERT2TTDetailReceive(ItemTTDetailMasterID, "INITIAL-01", mintItemID, mstrItemCode, mstrItemDesc, mintQty, mstrUOM, mstrSerialNo, mdeCost, mdeSalesPrice, 0, 0, "")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies every active person from MemberDB's People table into the customer table, keeping
    ''' each person's source ID. Fields with no counterpart in People are filled with fixed values.
    ''' </summary>
    Private Sub ImportCustomer()
        Dim CSConn As New SqlConnection
        Dim CSCommand As SqlCommand
        Dim CSDataAdapter As SqlDataAdapter
        Dim oCustomer As clsCustomer
        Dim oDataSet As DataSet
        Dim mintcount As Integer
        Dim mintCustomerID As Integer        'Customer ID  
        Dim mintCategoryID As Integer        'CategoryID
        Dim mstrContactName As String       'Contact Name
        Dim mstrName As String
        Dim mintBrandID As Integer           'Customer Brand ID
        Dim mstrAdd1 As String          'Address 1
        Dim mstrAdd2 As String          'Address 2
        Dim mstrAdd3 As String          'Address 3
        Dim mstrAdd4 As String          'Address 4
        Dim mdtDOB As Date         'DOB
        Dim mstrHobbies As String
        Dim mstrGender As String
        Dim mstrPhone As String         'Company Phone
        Dim mstrMobilePhone As String   'Company Mobile
        Dim mstrEmail As String         'Email Address
        Dim mstrIMG As Byte()
        Dim mintSize As Integer
        Dim mintAge As Integer
        Dim mstrsearch As String
        Dim mstrFax As String
        Dim mstrRemark As String
        Dim SelectCmd As String

        CSConn.ConnectionString = New SqlConnectionStringBuilder(gConnectionStr) With {.InitialCatalog = "MemberDB"}.ConnectionString

        CSConn.Open()
        Try
            CSCommand = New SqlCommand("", CSConn)
            ' Only rows with Active = 1 are imported. Inactive people are left out entirely.
            SelectCmd = "SELECT  * FROM People WHERE Active = 1 "
            CSCommand.CommandText = SelectCmd

            CSDataAdapter = New SqlDataAdapter(CSCommand)
            oDataSet = New DataSet


            CSDataAdapter.Fill(oDataSet, "CUSTOMER")
        Finally
            CSConn.Close()
        End Try


        oCustomer = New clsCustomer
        For mintcount = 0 To oDataSet.Tables(0).Rows.Count - 1
            ' A fresh, empty MemoryStream is created for each row. GetBuffer on a new, unwritten
            ' stream returns a zero-length array, so every imported customer is stored with an
            ' empty image.
            Dim gStream As New MemoryStream
            Dim gImage() As Byte = gStream.GetBuffer()

            ' Every imported customer is given category ID 2, whatever the source row contains.
            mintCategoryID = 2
            mstrContactName = ""
            mstrName = oDataSet.Tables(0).Rows(mintcount)("Name").ToString
            mstrRemark = oDataSet.Tables(0).Rows(mintcount)("NameRemark").ToString
            ' The brand comes from the current session's brand, not from the source row. The same
            ' import run under another brand therefore files the customers under that brand.
            mintBrandID = moPublicValue.CurrBrandID
            mstrAdd1 = oDataSet.Tables(0).Rows(mintcount)("Address1").ToString
            mstrAdd2 = oDataSet.Tables(0).Rows(mintcount)("Address2").ToString
            mstrAdd3 = oDataSet.Tables(0).Rows(mintcount)("Address3").ToString
            mstrAdd4 = oDataSet.Tables(0).Rows(mintcount)("Address4").ToString

            ' The DOB and gender are the same fixed values for every row. No birthday or gender
            ' column is read from People.
            mdtDOB = #12/12/2100#
            mstrGender = "Male"
            mstrPhone = oDataSet.Tables(0).Rows(mintcount)("Phone").ToString
            mstrMobilePhone = oDataSet.Tables(0).Rows(mintcount)("MobilePhone").ToString
            mstrEmail = oDataSet.Tables(0).Rows(mintcount)("Email").ToString
            mstrIMG = gImage
            mintSize = 0
            mintAge = 0
            mstrHobbies = ""
            mstrFax = oDataSet.Tables(0).Rows(mintcount)("Fax").ToString
            mstrsearch = ""
            ' The source ID is converted implicitly to Integer and passed to the _WITH_ID insert,
            ' so each customer keeps the ID it had in People. A DBNull ID throws and stops the
            ' loop partway through.
            mintCustomerID = oDataSet.Tables(0).Rows(mintcount)("ID")
            oCustomer.INSERT2Customer_WITH_ID(mintCustomerID, mintCategoryID, mstrContactName, mstrName, mstrRemark, mintBrandID, mstrAdd1, mstrAdd2, mstrAdd3, mstrAdd4, mdtDOB, mstrGender, mstrPhone, mstrMobilePhone, mstrEmail, mstrIMG, mintSize, mintAge, mstrHobbies, mstrFax, mstrsearch, "", 0)

        Next
    End Sub

    ''' <summary>
    ''' Copies every user with Status = 1 from MemberDB's Users table into the sales person table.
    ''' Each sales person keeps the source ID, user name and commission and is filed under the
    ''' current brand.
    ''' </summary>
    Private Sub ImportSalesPerson()
        Dim CSConn As New SqlConnection
        Dim CSCommand As SqlCommand
        Dim CSDataAdapter As SqlDataAdapter
        Dim oSalesPerson As clsSalesPerson
        Dim oDataSet As DataSet
        Dim mintcount As Integer
        Dim mSalesPersonID As Integer
        Dim mintBrand As Integer
        Dim mstrSalesPerson As String
        Dim mdecCommision As Decimal
        Dim SelectCmd As String

        CSConn.ConnectionString = New SqlConnectionStringBuilder(gConnectionStr) With {.InitialCatalog = "MemberDB"}.ConnectionString

        CSConn.Open()
        Try
            CSCommand = New SqlCommand("", CSConn)
            ' Only users with Status = 1 are read. Other users never become sales persons.
            SelectCmd = "SELECT  * FROM Users WHERE Status = 1"
            CSCommand.CommandText = SelectCmd

            CSDataAdapter = New SqlDataAdapter(CSCommand)
            oDataSet = New DataSet


            CSDataAdapter.Fill(oDataSet, "SALESPERSON")
        Finally
            CSConn.Close()
        End Try


        oSalesPerson = New clsSalesPerson
        For mintcount = 0 To oDataSet.Tables(0).Rows.Count - 1

            mSalesPersonID = oDataSet.Tables(0).Rows(mintcount)("ID")
            ' The brand is taken from the logged-in session, the same way as in ImportCustomer.
            mintBrand = moPublicValue.CurrBrandID
            mstrSalesPerson = oDataSet.Tables(0).Rows(mintcount)("UserName").ToString
            ' The commission goes through a string before CDec, so "5.5" becomes 5.5D, parsed with
            ' the current culture's decimal separator. A DBNull commission becomes "" and CDec("")
            ' throws InvalidCastException, which ends the import after the earlier rows are
            ' inserted.
            mdecCommision = CDec(oDataSet.Tables(0).Rows(mintcount)("Commision").ToString)
            ' Unlike the serial import, nothing here checks for an existing record before
            ' inserting.
            oSalesPerson.INSERT2SalesPerson_ID(mSalesPersonID, mintBrand, mstrSalesPerson, mdecCommision)
        Next
    End Sub
    ''' <summary>
    ''' The import runs synchronously on the UI thread, so the form does not respond until every row
    ''' has been processed.
    ''' </summary>
    Private Sub btnImportSerialNo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportSerialNo.ItemClick
        'Import Serial Numbers
        ImportSerialNoItem()

    End Sub

    Private Sub btnImportCustomer_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportCustomer.ItemClick
        'Import Customer
        ImportCustomer()
    End Sub

    Private Sub btnImportSalesPerson_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportSalesPerson.ItemClick

        ImportSalesPerson()
    End Sub

    ''' <summary>
    ''' Looks for an open RMAStock child first. If one exists, it is restored and focused and the
    ''' handler returns, so the ribbon never opens a second copy. A new form is created only when
    ''' the scan finds none.
    ''' </summary>
    Private Sub btnRMAList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRMAList.ItemClick
        Dim oItemReceive As RMAStock
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is RMAStock Then
                ' Setting Normal undoes a minimized or maximized state, so the existing window is
                ' visible before Focus is called.
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemReceive = New RMAStock
        oItemReceive.MdiParent = Me
        oItemReceive.Show()

    End Sub
    ''' <summary>
    ''' Same single-instance scan as the RMA list, but the new form is opened in "ADD" mode. An
    ''' already-open RMARepair is only brought forward, keeping whatever mode it is in.
    ''' </summary>
    Private Sub btnAddRepair_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddRepair.ItemClick
        Dim oItemRepair As RMARepair
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is RMARepair Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemRepair = New RMARepair
        oItemRepair.MdiParent = Me
        ' Action is assigned before Show, so the value is already in place when the form's Load
        ' event runs during Show.
        oItemRepair.Action = "ADD"
        oItemRepair.Show()
    End Sub
    ''' <summary>
    ''' Single-instance RMAReplace opened in "ADD" mode. An existing instance is only focused, not
    ''' switched to "ADD".
    ''' </summary>
    Private Sub btnReplace_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReplace.ItemClick
        Dim oItemReplace As RMAReplace
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is RMAReplace Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemReplace = New RMAReplace
        oItemReplace.MdiParent = Me
        oItemReplace.Action = "ADD"
        oItemReplace.Show()

    End Sub
    ''' <summary>
    ''' Single-instance RMAReturn opened in "ADD" mode, following the same scan as the handlers
    ''' above.
    ''' </summary>
    Private Sub btnReturn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReturn.ItemClick
        Dim oItemReturn As RMAReturn
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is RMAReturn Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemReturn = New RMAReturn
        oItemReturn.MdiParent = Me
        oItemReturn.Action = "ADD"
        oItemReturn.Show()
    End Sub
    ''' <summary>
    ''' Single-instance RMAPurchaseReturn opened in "ADD" mode.
    ''' </summary>
    Private Sub btnPurchaseReturn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPurchaseReturn.ItemClick
        Dim oItemPurchaseReturn As RMAPurchaseReturn
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is RMAPurchaseReturn Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemPurchaseReturn = New RMAPurchaseReturn
        oItemPurchaseReturn.MdiParent = Me
        oItemPurchaseReturn.Action = "ADD"
        oItemPurchaseReturn.Show()
    End Sub
    ''' <summary>
    ''' Opens the purchase-return records list as a single instance. No Action is set, unlike the
    ''' entry forms above.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim oItemPurchaseReturn As RMAPurchaseReturnRecords
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is RMAPurchaseReturnRecords Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemPurchaseReturn = New RMAPurchaseReturnRecords
        oItemPurchaseReturn.MdiParent = Me

        oItemPurchaseReturn.Show()
    End Sub
    ''' <summary>
    ''' Single-instance receive detail records list, following the same scan-then-create steps.
    ''' </summary>
    Private Sub btnReceiveDetail_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReceiveDetail.ItemClick
        Dim oItemReceiveDetail As ReceiveDetailRecords
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is ReceiveDetailRecords Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemReceiveDetail = New ReceiveDetailRecords
        oItemReceiveDetail.MdiParent = Me

        oItemReceiveDetail.Show()
    End Sub
    ''' <summary>
    ''' Modal dialog: ShowDialog blocks the ribbon until it closes, so a second copy cannot be
    ''' opened and no MdiChildren scan is needed.
    ''' </summary>
    Private Sub btnCustomerCategory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCustomerCategory.ItemClick
        Dim oCustomerCategory As New Category_Customer
        oCustomerCategory.ShowDialog()
    End Sub
    Private Sub btnLocation_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLocation.ItemClick
        Dim oLocation As New StockLocation
        oLocation.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the unit cost and balance refresh as a modal dialog. Clicks on the main form are
    ''' blocked until it is closed.
    ''' </summary>
    Private Sub btnRefreshPriceAndBalance_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefreshPriceAndBalance.ItemClick
        Dim oUnitCost As New RefreshUnitCostBalance
        oUnitCost.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the profit and loss refresh as a modal dialog, in the same way.
    ''' </summary>
    Private Sub btnRefreshProfitLost_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefreshProfitLost.ItemClick
        Dim oProfitLose As New RefreshprofitLose
        oProfitLose.ShowDialog()
    End Sub
    Private Sub btnServiceCategory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServiceCategory.ItemClick
        Dim oServiceCategory As New Category_Service
        oServiceCategory.ShowDialog()
    End Sub
    Private Sub btnCaseStatus_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCaseStatus.ItemClick
        Dim oCaseStatus As New Category_CaseStatus
        oCaseStatus.ShowDialog()
    End Sub
    Private Sub btnRegister_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRegister.ItemClick
        Dim oRegister As New RegisterMe
        oRegister.ShowDialog()
    End Sub
    ''' <summary>
    ''' PaymentReceive is not checked against MdiChildren, so each click adds another payment
    ''' window.
    ''' </summary>
    Private Sub btnPayment_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPayment.ItemClick
        Dim oPayment As New PaymentReceive
        oPayment.MdiParent = Me
        oPayment.Show()
    End Sub
    ''' <summary>
    ''' The add-payment form is modal and opened in "ADD" mode, so a new payment is entered rather
    ''' than an existing one edited.
    ''' </summary>
    Private Sub btnAddPayment_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddPayment.ItemClick
        Dim oAddpayment As New AddPayment

        oAddpayment.Action = "ADD"
        oAddpayment.ShowDialog()
    End Sub
    ''' <summary>
    ''' Single-instance teacher list, using the same MdiChildren scan.
    ''' </summary>
    Private Sub btnTeacher_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeacher.ItemClick
        Dim oTeacher As TeacherList

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is TeacherList Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oTeacher = New TeacherList
        oTeacher.MdiParent = Me

        oTeacher.Show()
    End Sub
    ''' <summary>
    ''' Single-instance school fee form.
    ''' </summary>
    Private Sub btnSchoolFee_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSchoolFee.ItemClick
        Dim oSchoolFee As PaySchoolFee

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is PaySchoolFee Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oSchoolFee = New PaySchoolFee
        oSchoolFee.MdiParent = Me

        oSchoolFee.Show()
    End Sub

    ''' <summary>
    ''' Single-instance subject list.
    ''' </summary>
    Private Sub btnSubject_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSubject.ItemClick
        Dim oSubject As SubjectList

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is SubjectList Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oSubject = New SubjectList
        oSubject.MdiParent = Me

        oSubject.Show()
    End Sub
    ''' <summary>
    ''' Single-instance student registration opened in "ADD" mode. Action and MdiParent are both set
    ''' before Show, so their order relative to each other does not matter.
    ''' </summary>
    Private Sub btnStudentRegister_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStudentRegister.ItemClick
        Dim oStudentRegister As StudentRegister

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is StudentRegister Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next
        oStudentRegister = New StudentRegister
        oStudentRegister.Action = "ADD"
        oStudentRegister.MdiParent = Me

        oStudentRegister.Show()
    End Sub
    ''' <summary>
    ''' Single-instance list of student registrations.
    ''' </summary>
    Private Sub btnRegisterRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRegisterRecords.ItemClick
        Dim oStudentRegisterRecords As StudentRegisterRecords

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is StudentRegisterRecords Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oStudentRegisterRecords = New StudentRegisterRecords
        oStudentRegisterRecords.MdiParent = Me

        oStudentRegisterRecords.Show()
    End Sub
    ''' <summary>
    ''' No instance check here, so repeated clicks open several commission windows.
    ''' </summary>
    Private Sub btnTeacherCommision_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeacherCommision.ItemClick
        Dim oTeacherCommision As New TeacherCommision
        oTeacherCommision.MdiParent = Me
        oTeacherCommision.Show()
    End Sub
    ''' <summary>
    ''' Single-instance form covering the commissions of all teachers.
    ''' </summary>
    Private Sub btnAllTeacherCommision_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAllTeacherCommision.ItemClick
        Dim oAllTeacherCommision As AllTeacherCommision

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is AllTeacherCommision Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oAllTeacherCommision = New AllTeacherCommision
        oAllTeacherCommision.MdiParent = Me

        oAllTeacherCommision.Show()
    End Sub
    ''' <summary>
    ''' Single-instance sales order opened in "ADD" mode. An open sales order is only focused, so
    ''' any unsaved entry in it is kept.
    ''' </summary>
    Private Sub btnSalesOrder_Common_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalesOrder_Common.ItemClick
        Dim oSALESORDER As SALESORDER

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is SALESORDER Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next
        oSALESORDER = New SALESORDER
        oSALESORDER.Action = "ADD"
        oSALESORDER.MdiParent = Me

        oSALESORDER.Show()
    End Sub

    ''' <summary>
    ''' The caption is set from here before Show, so it overrides whatever Text the form was
    ''' designed with. A new window opens on each click.
    ''' </summary>
    Private Sub btnSalesOrderRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalesOrderRecords.ItemClick
        Dim osalessummaryrecord As New SalesOrderRecords
        osalessummaryrecord.MdiParent = Me
        osalessummaryrecord.Text = "SALES ORDER RECORDS"
        osalessummaryrecord.Show()
    End Sub
    ''' <summary>
    ''' Loan-out records open as a new MDI child on each click, with no instance check.
    ''' </summary>
    Private Sub btnLoanOut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLoanOut.ItemClick
        Dim oLoanOutRecord As New LoanOutRecords
        oLoanOutRecord.MdiParent = Me
        oLoanOutRecord.Show()
    End Sub

    ''' <summary>
    ''' The daily collection button opens SalesOrderList as a new MDI child each time.
    ''' </summary>
    Private Sub btnDailyCollection_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDailyCollection.ItemClick
        Dim osalesorderlist As New SalesOrderList
        osalesorderlist.MdiParent = Me
        osalesorderlist.Show()

    End Sub
    ''' <summary>
    ''' Opens the food-and-beverage order modally in "ADD" mode, with Category set to "NEW ORDER".
    ''' Both values are set before ShowDialog, so the form has them from the start.
    ''' </summary>
    Private Sub btnFNB_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFNB.ItemClick
        Dim oFnb As New FNB
        oFnb.Category = "NEW ORDER"
        oFnb.Action = "ADD"
        oFnb.ShowDialog()
    End Sub

    ''' <summary>
    ''' Modal dialog for item description categories.
    ''' </summary>
    Private Sub btnCategoryItemDesc_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCategoryItemDesc.ItemClick
        Dim oItemDesc As New Category_ItemDesc
        oItemDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Single-instance commission manager.
    ''' </summary>
    Private Sub btnCommisionManager_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCommisionManager.ItemClick
        Dim oCommManager As CommisionManager

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is CommisionManager Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()
                Exit Sub
            End If
        Next

        oCommManager = New CommisionManager
        oCommManager.MdiParent = Me
        oCommManager.Show()
    End Sub
    ''' <summary>
    ''' Single-instance sales commission form.
    ''' </summary>
    Private Sub btnSalesCommision_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalesCommision.ItemClick
        Dim oSalesCommision As SalesCommision

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is SalesCommision Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()
                Exit Sub
            End If
        Next

        oSalesCommision = New SalesCommision
        oSalesCommision.MdiParent = Me
        oSalesCommision.Show()
    End Sub
    ''' <summary>
    ''' The F&amp;B menu opens as a new MDI child each time. The table list below is modal instead.
    ''' </summary>
    Private Sub btnMenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMenu.ItemClick
        Dim oFNBMenu As New FnBMenu
        oFNBMenu.MdiParent = Me
        oFNBMenu.Show()
    End Sub
    Private Sub btnFNBTable_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFNBTable.ItemClick
        Dim oTables As New TableList
        oTables.ShowDialog()
    End Sub
    ''' <summary>
    ''' Wired to btnServiceRecordReport through Handles, so that button opens ServiceRecordsReport
    ''' modally.
    ''' </summary>
    Private Sub btnLoanOutReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServiceRecordReport.ItemClick
        Dim oLRreport As New ServiceRecordsReport
        oLRreport.ShowDialog()
    End Sub
    ''' <summary>
    ''' BarButtonItem2 opens the maintenance entry form modally in "ADD" mode.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim oMaintanance As New MaintainAddEdit
        oMaintanance.Action = "ADD"
        oMaintanance.ShowDialog()
    End Sub
    ''' <summary>
    ''' Modal dialog for payment methods.
    ''' </summary>
    Private Sub btnPaymentMethod_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPaymentMethod.ItemClick
        Dim oPaymentMethod As New Category_PaymentMethod
        oPaymentMethod.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the profit and loss report in "CLOSING" mode as an MDI child. There is no instance
    ''' check, so each click adds another report window.
    ''' </summary>
    Private Sub btnClosing_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClosing.ItemClick
        Dim oProfitLose As New ProfitLoseReport
        oProfitLose.Action = "CLOSING"
        oProfitLose.MdiParent = Me
        oProfitLose.Show()
    End Sub
    ''' <summary>
    ''' Modal QR code generator.
    ''' </summary>
    Private Sub btnQrCodeGen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnQrCodeGen.ItemClick
        Dim oQR As New QRCodeGenerator
        oQR.ShowDialog()
    End Sub
    ''' <summary>
    ''' Single-instance maintenance records list.
    ''' </summary>
    Private Sub btnMaintananceRecords_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMaintananceRecords.ItemClick
        Dim oMR As MaintainRecords

        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is MaintainRecords Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oMR = New MaintainRecords
        oMR.MdiParent = Me

        oMR.Show()
    End Sub

    ''' <summary>
    ''' Handles a plain Click event rather than a ribbon ItemClick. It otherwise follows the same
    ''' single-instance scan and opens ItemReceive in "ADD" mode.
    ''' </summary>
    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Dim oItemReceive As ItemReceive
        For Each frmForm As Form In Me.MdiChildren
            If TypeOf frmForm Is ItemReceive Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.Focus()

                Exit Sub
            End If
        Next

        oItemReceive = New ItemReceive
        oItemReceive.MdiParent = Me
        oItemReceive.Action = "ADD"
        oItemReceive.Show()
    End Sub
    ''' <summary>
    ''' Modal GST settings dialog.
    ''' </summary>
    Private Sub btnGST_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGST.ItemClick
        Dim oGST As New GSTSetting
        oGST.ShowDialog()
    End Sub


    ''' <summary>
    ''' The car list opens as a new MDI child on each click.
    ''' </summary>
    Private Sub btnCarList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCarList.ItemClick
        Dim oCar As New CarList
        oCar.MdiParent = Me
        oCar.Show()

    End Sub

    ''' <summary>
    ''' SimpleButton2 opens the item list as a new MDI child, with no instance check.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim oItemList As New ItemList
        oItemList.MdiParent = Me
        oItemList.Show()
    End Sub

    ''' <summary>
    ''' Fires on every change of the combo value and saves immediately, so the chosen default sales
    ''' panel persists across restarts without a separate save step.
    ''' </summary>
    Private Sub cboDefaultSales_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefaultSales.EditValueChanged
        My.Settings.DefaultSalesPanel = CStr(cboDefaultSales.EditValue)
        My.Settings.Save()
    End Sub
End Class
