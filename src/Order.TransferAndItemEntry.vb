' Turns a filled order form into a cash bill and also fills the form from customer and item
' lookups. The transfer writes a bill header, adjusts the member's point and credit, and writes
' one detail line for each filled barcode box, lowering that item's stock by 1. It then flags the
' order as transferred and opens the new bill. The other handlers fill customer fields from the
' LoadCustomer dialog, a member card number or an IC number, and build item lists by category.
' They append picked items to dtDetail, which feeds the grid, and recompute totals when prices
' change. Handlers hand data on through shared state: CustomerID for the transfer,
' moPublicValue.FGT_MemberID from the dialog (read, then reset), and cboItem.Tag for the item
' code.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Partial Public Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The steps run in a fixed order: the Transferred check, DataValidate, then the confirmation
    ''' prompt. Only after these come the header insert, member updates, detail lines, the order
    ''' flag and the opening of the new bill. The customer must have been loaded beforehand, because
    ''' the bill is written for Me.CustomerID.
    ''' </summary>
    Private Sub btnTransferToCashSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransferToCashSales.Click

        If Transferred = 1 Then
            MsgBox("This Sales Order Already Transfer To Cash Sales", MsgBoxStyle.Exclamation)
        Else
            If DataValidate() = False Then
                Exit Sub
            End If

            If MsgBox("Are You Sure Want to Transfer ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim _Sql As String

            Dim cmdSQL As SqlCommand = New SqlCommand("", moNetwork.gCnnPCE)

            ' yCode and yTTCode come from two calls to GetNewCashBillCode before
            ' UpdateCashBillCode runs. yTTCode is written into the header and the detail lines,
            ' while yCode is used later to find the header's ID, so that lookup relies on both
            ' calls giving the same code.
            Dim yCode As String = daCode.GetNewCashBillCode
            Dim yTTType As String = "CASH BILL"
            Dim yTTCode As String = daCode.GetNewCashBillCode
            Dim yCustomerID As Integer = Me.CustomerID
            Dim qSalesOrderMasterID As Integer = 0   'new 2
            Dim yPercentDiscount As Decimal = 0      'new 6
            ' These amounts are converted from the price boxes' text, so an empty or non-numeric
            ' box throws an InvalidCastException here. No record has been written by this point.
            Dim yTotalAmount As Decimal = txtPriceTotal.Text
            Dim yAmountDiscount As Decimal = 0   'new 9
            ' The amount payable and the balance both come from txtPriceBalance. For example, a
            ' total of 300 with a deposit of 100 and a balance box of 200 writes 200 for both.
            Dim yAmountPayable As Decimal = txtPriceBalance.Text  'new 10
            Dim yDeposit As Decimal = txtPriceDeposit.Text
            Dim yBalance As Decimal = txtPriceBalance.Text
            Dim yAmountRounding As Decimal = 0   'new 14
            Dim yCurrencyID As Integer = 1       'new 15
            Dim yExchangeCurrency As String = ""  'new 16
            Dim yCreatedBy As Integer = moPublicValue.CurrUserID
            Dim yOrderNo As Integer = 0       'new 19 'saja letak kat sini, sebab Add Called bila nak transfer bill sahaja
            Dim yCustomerPONo As String = txtCode.Text
            Dim yRefNo As String = ""         'edit 1
            Dim yCreatedDate As DateTime = Now
            Dim yCreatedByUser As String = moPublicValue.CurrUserName
            Dim ySettledBy As String = "CASH"
            Dim ySettledByID As String = ""
            Dim yCardNo As String = ""
            Dim yTransactionDate As DateTime = Now
            Dim yUserName As String = moPublicValue.CurrUserName
            Dim yPreviousAmountPayable As String = "" 'new 35
            'tak perlu pass TransferDate, kat procedure dah auto add getdate()

            If daSales.INSERT2TTMaster(yTTType, yTTCode, yCustomerID, qSalesOrderMasterID, yPercentDiscount _
                                       , yTotalAmount, yAmountDiscount, yAmountPayable, yDeposit, yBalance, yAmountRounding _
                                       , yCurrencyID, yExchangeCurrency, yCreatedBy, yOrderNo, yCustomerPONo _
                                       , yRefNo, yCreatedDate, yCreatedByUser, ySettledBy, ySettledByID _
                                       , yCardNo, yPreviousAmountPayable, "", 0.0, 0.0, 0.0, 0 _
                                       , 0, "", "", 0, 0, 0) Then
                ' Runs only when the header insert reports success. If it fails, no code is used
                ' up, no stock changes, the order stays unflagged and the form stays open. The
                ' member calls that follow get yCustomerID. Because yPercentDiscount is fixed at
                ' 0, points are given on yAmountPayable alone and the credit change is 0.
                daCode.UpdateCashBillCode()

                'new --------------
                daMember.UpdateMemberPoint(yCustomerID, yAmountPayable + yPercentDiscount)
                'when settle, available credit will be negative
                daMember.UpdateMemberCredit(yCustomerID, -yPercentDiscount)
                'end new ----------

                'Insert TT Detail, tapi update Balance Qty di Items table kali ni

                Dim yItemType As Integer
                ' These variables are shared by the four item blocks below and are overwritten in
                ' each one, so every block has to set each field it passes on. yItemCost is not
                ' assigned in this method before CalculateProfit receives it.
                Dim yItemID As Integer
                Dim yItemCode As String
                Dim yItemName As String
                Dim yItemDesc As String
                Dim yItemBrand As String
                Dim yItemCategoryID As Integer
                Dim yItemCategory As String
                Dim yItemSerialNo As String
                Dim yUnitRate As Decimal
                Dim yQuantity As Double
                Dim yUOM As String
                Dim yDiscount As Decimal
                Dim yPriceAmount As Decimal
                ' yUnitPrice is an Integer, so a price such as "150.50" is rounded to a whole
                ' number when assigned, giving 150. yUnitRate and yPriceAmount keep the decimals.
                Dim yUnitPrice As Integer
                Dim yCommision As Decimal
                Dim yProfit As Decimal
                Dim yItemCost As Decimal
                Dim qSalesOrderDetailID As Integer = 0

                'Frame
                If txtFrame.Text <> "" Then
                    Dim dtFrame As New DataTable
                    dtFrame = daItem.GetItemByBarcode(txtFrame.Text)

                    ' The item type codes the detail line by source box: 1 frame, 2 lens, 3
                    ' contact lens, 4 other. The four blocks differ only in that code and in which
                    ' barcode and price boxes they read.
                    yItemType = 1
                    ' DataValidate has already checked that the barcode matches an item.
                    yItemID = dtFrame.Rows(0)("ID")
                    yItemCode = dtFrame.Rows(0)("ItemCode")
                    yItemName = dtFrame.Rows(0)("ItemName")
                    yItemDesc = ""
                    yItemCategoryID = dtFrame.Rows(0)("Category")
                    yItemCategory = dtFrame.Rows(0)("CategoryName")
                    yItemSerialNo = ""
                    yUnitRate = txtPriceFrame.Text   'new 23
                    yQuantity = 1
                    yUOM = "Unit"
                    yDiscount = 0
                    yPriceAmount = txtPriceFrame.Text
                    yUnitPrice = txtPriceFrame.Text
                    ' Commission is worked out for each line from that line's price and the
                    ' logged-in user's ID, not from the bill total.
                    yCommision = daSales.CalculateCommision(yPriceAmount, moPublicValue.CurrUserID)
                    yProfit = daSales.CalculateProfit(yPriceAmount, yQuantity, yItemID, "", yItemCost, 0)
                    qSalesOrderDetailID = 0  'new 39
                    yItemBrand = dtFrame.Rows(0)("ItemBrand").ToString
                    daSales.INSERT2TTDetail(yItemType, yTTCode, yItemID, yItemCode, yItemName, yItemDesc, yItemCategory, _
                                           yItemCategoryID, yItemSerialNo, yUnitRate, yQuantity, yUOM, yDiscount, yPriceAmount, _
                                           yUnitPrice, yCommision, yProfit, qSalesOrderDetailID, yItemBrand, _
                                           yItemCost, 0, "", 0) 'new 27 add yItemBrand

                    ' Stock goes down by the line quantity, always 1, after the detail row is
                    ' written. No balance or stock-control check is made on this path.
                    daItem.UpdateItemStockBalance(yItemID, -yQuantity)
                End If

                'Lense
                If txtLense.Text <> "" Then
                    Dim dtLense As New DataTable
                    dtLense = daItem.GetItemByBarcode(txtLense.Text)

                    yItemType = 2
                    ' Rows(0) here depends on DataValidate having found a row for the lens barcode
                    ' before the header was written.
                    yItemID = dtLense.Rows(0)("ID")
                    yItemCode = dtLense.Rows(0)("ItemCode")
                    yItemName = dtLense.Rows(0)("ItemName")
                    yItemDesc = ""
                    yItemCategoryID = dtLense.Rows(0)("Category")
                    yItemCategory = dtLense.Rows(0)("CategoryName")
                    yItemSerialNo = ""
                    yUnitRate = txtPriceLense.Text   'new 23
                    yQuantity = 1
                    yUOM = "Unit"
                    yDiscount = 0
                    yPriceAmount = txtPriceLense.Text
                    yUnitPrice = txtPriceLense.Text
                    yCommision = daSales.CalculateCommision(yPriceAmount, moPublicValue.CurrUserID)
                    yProfit = daSales.CalculateProfit(yPriceAmount, yQuantity, yItemID, "", yItemCost, 0)
                    qSalesOrderDetailID = 0  'new 39
                    yItemBrand = dtLense.Rows(0)("ItemBrand").ToString
                    daSales.INSERT2TTDetail(yItemType, yTTCode, yItemID, yItemCode, yItemName, yItemDesc, yItemCategory, _
                                           yItemCategoryID, yItemSerialNo, yUnitRate, yQuantity, yUOM, yDiscount, yPriceAmount, _
                                           yUnitPrice, yCommision, yProfit, qSalesOrderDetailID, yItemBrand, _
                                           yItemCost, 0, "", 0) 'new 27 add yItemBrand

                    daItem.UpdateItemStockBalance(yItemID, -yQuantity)
                End If

                'ContactLense
                If txtContactLenses.Text <> "" Then
                    Dim dtContactLense As New DataTable
                    dtContactLense = daItem.GetItemByBarcode(txtContactLenses.Text)

                    yItemType = 3
                    ' Same steps as the frame block, with type 3 and the contact lens boxes.
                    yItemID = dtContactLense.Rows(0)("ID")
                    yItemCode = dtContactLense.Rows(0)("ItemCode")
                    yItemName = dtContactLense.Rows(0)("ItemName")
                    yItemDesc = ""
                    yItemCategoryID = dtContactLense.Rows(0)("Category")
                    yItemCategory = dtContactLense.Rows(0)("CategoryName")
                    yItemSerialNo = ""
                    yUnitRate = txtPriceContactLense.Text   'new 23
                    yQuantity = 1
                    yUOM = "Unit"
                    yDiscount = 0
                    yPriceAmount = txtPriceContactLense.Text
                    yUnitPrice = txtPriceContactLense.Text
                    yCommision = daSales.CalculateCommision(yPriceAmount, moPublicValue.CurrUserID)
                    yProfit = daSales.CalculateProfit(yPriceAmount, yQuantity, yItemID, "", yItemCost, 0)
                    qSalesOrderDetailID = 0  'new 39
                    yItemBrand = dtContactLense.Rows(0)("ItemBrand").ToString
                    daSales.INSERT2TTDetail(yItemType, yTTCode, yItemID, yItemCode, yItemName, yItemDesc, yItemCategory, _
                                           yItemCategoryID, yItemSerialNo, yUnitRate, yQuantity, yUOM, yDiscount, yPriceAmount, _
                                           yUnitPrice, yCommision, yProfit, qSalesOrderDetailID, yItemBrand, _
                                           yItemCost, 0, "", 0) 'new 27 add yItemBrand

                    daItem.UpdateItemStockBalance(yItemID, -yQuantity)
                End If

                'Other Item
                If txtOtherItem.Text <> "" Then
                    Dim dtOther As New DataTable
                    dtOther = daItem.GetItemByBarcode(txtOtherItem.Text)

                    yItemType = 4
                    ' Same steps as the frame block, with type 4 and the other item boxes.
                    yItemID = dtOther.Rows(0)("ID")
                    yItemCode = dtOther.Rows(0)("ItemCode")
                    yItemName = dtOther.Rows(0)("ItemName")
                    yItemDesc = ""
                    yItemCategoryID = dtOther.Rows(0)("Category")
                    yItemCategory = dtOther.Rows(0)("CategoryName")
                    yItemSerialNo = ""
                    yUnitRate = txtPriceOther.Text   'new 23
                    yQuantity = 1
                    yUOM = "Unit"
                    yDiscount = 0
                    yPriceAmount = txtPriceOther.Text
                    yUnitPrice = txtPriceOther.Text
                    yCommision = daSales.CalculateCommision(yPriceAmount, moPublicValue.CurrUserID)
                    yProfit = daSales.CalculateProfit(yPriceAmount, yQuantity, yItemID, "", yItemCost, 0)
                    qSalesOrderDetailID = 0  'new 39
                    yItemBrand = dtOther.Rows(0)("ItemBrand").ToString
                    daSales.INSERT2TTDetail(yItemType, yTTCode, yItemID, yItemCode, yItemName, yItemDesc, yItemCategory, _
                                           yItemCategoryID, yItemSerialNo, yUnitRate, yQuantity, yUOM, yDiscount, yPriceAmount, _
                                           yUnitPrice, yCommision, yProfit, qSalesOrderDetailID, yItemBrand, _
                                           yItemCost, 0, "", 0) 'new 27 add yItemBrand

                    daItem.UpdateItemStockBalance(yItemID, -yQuantity)
                End If

                ' The order row is matched on txtCode.
                _Sql = "UPDATE Orders " & _
                               "SET Transfered = 1, TransferDate = @TransferDate " & _
                               "WHERE SONo = @SONo"

                ' The command object made at the start is reused for the order update. Clearing
                ' its parameters first makes sure only @SONo and @TransferDate are bound.
                cmdSQL.CommandText = _Sql
                cmdSQL.Parameters.Clear()
                cmdSQL.Parameters.AddWithValue("@SONo", txtCode.Text)
                cmdSQL.Parameters.AddWithValue("@TransferDate", Now)
                ' Every Orders row whose SONo equals txtCode is flagged, and the transfer time is
                ' taken from the client clock. txtCode is also the customer PO number written on
                ' the bill.
                cmdSQL.ExecuteNonQuery()

                ' The button is disabled as soon as the order is flagged, so it cannot start a
                ' second transfer before the form closes.
                btnTransferToCashSales.Enabled = False

                'Popups Transfer To Cash Bil Records
                Dim fCashBill As New CASHBILL
                ' The new bill opens in EDIT mode on the header found by yCode, as a child of
                ' Main. This order form then closes.
                fCashBill.Action = "EDIT"
                fCashBill.ID = daSales.GetTTMasterIDByCode(yCode)
                fCashBill.MasterCode = yCode
                fCashBill.Cancelled = 0
                fCashBill.MdiParent = Main
                fCashBill.Show()
                Me.Close()

            End If


        End If

    End Sub

    ''' <summary>
    ''' Boxes are checked in the order frame, lens, contact lens, other, and the method stops at the
    ''' first barcode with no item, naming it in the message. Empty boxes are skipped, so a form
    ''' with all four empty passes and gives a bill with no detail lines.
    ''' </summary>
    Private Function DataValidate() As Boolean
        ' Each filled item box must hold the barcode of an active item, checked before the bill
        ' header is written.
        For Each txtItem As DevExpress.XtraEditors.TextEdit In New DevExpress.XtraEditors.TextEdit() {txtFrame, txtLense, txtContactLenses, txtOtherItem}
            If txtItem.Text <> "" AndAlso daItem.GetItemByBarcode(txtItem.Text).Rows.Count = 0 Then
                MsgBox("No Item Found For Barcode " & txtItem.Text, MsgBoxStyle.Exclamation)
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' A change to the contact lens price recomputes the balance, which the transfer later reads as
    ''' the amount payable.
    ''' </summary>
    Private Sub txtPriceContactLense_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriceContactLense.EditValueChanged
        CalculateBalance()
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only if attached with AddHandler. It reads the
    ''' Customer table directly, with column names (Phone, MobilePhone, BirthDay) that differ from
    ''' those used by btnLoadCustomer_Click.
    ''' </summary>
    Private Sub lnkCustomer_OpenLink(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs)
        Dim fLoadCust As New LoadCustomer
        fLoadCust.ShowDialog()

        ' A value above zero means the dialog left a picked customer ID in the shared field.
        If moPublicValue.FGT_MemberID > 0 Then
            Dim cmdSQL As SqlCommand
            Dim _Sql As String = "SELECT * FROM Customer WHERE ID = @ID"
            cmdSQL = New SqlCommand(_Sql, moNetwork.gCnnPCE)
            cmdSQL.Parameters.AddWithValue("@ID", moPublicValue.FGT_MemberID)
            Dim drSO As SqlDataReader
            drSO = cmdSQL.ExecuteReader

            ' The fields are filled for each row read, so the last row wins. CustomerID is set
            ' inside the loop, which means it changes only when at least one row comes back.
            While drSO.Read
                Me.CustomerID = moPublicValue.FGT_MemberID
                txtName.Text = drSO("Name").ToString
                txtAddress1.Text = drSO("Address1").ToString
                txtAddress2.Text = drSO("Address2").ToString
                txtAddress3.Text = drSO("Address3").ToString
                txtICNo.Text = drSO("NRIC").ToString
                txtOccupation.Text = drSO("JobTitle").ToString
                txtTelNo.Text = drSO("Phone").ToString
                txtHPNo.Text = drSO("MobilePhone").ToString
                txtAge.Text = drSO("Ages").ToString
                txtEmail.Text = drSO("Email").ToString
                rbRace.EditValue = drSO("Race").ToString
                ' BirthDay is split without the year-2999 check used elsewhere. A null BirthDay
                ' makes CDate throw here.
                cboYear.Text = CDate(drSO("BirthDay")).Year
                cboMonth.Text = CDate(drSO("BirthDay")).Month
                cboDay.Text = CDate(drSO("BirthDay")).Day

            End While

            ' The reader is closed before any other command runs on the shared connection.
            drSO.Close()

            ' The shared ID is cleared so that a later dialog closed without a pick does not
            ' reload this customer.
            moPublicValue.FGT_MemberID = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Uses GetCustomerDetail and also copies the customer's latest prescription into the OLD
    ''' boxes. Rows(0) assumes the ID picked in the dialog still has a row.
    ''' </summary>
    Private Sub btnLoadCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadCustomer.Click

        Dim fLoadCust As New LoadCustomer
        fLoadCust.ShowDialog()

        If moPublicValue.FGT_MemberID > 0 Then

            Dim dtCust As New DataTable
            dtCust = daCustomer.GetCustomerDetail(moPublicValue.FGT_MemberID)

            txtName.Text = dtCust.Rows(0)("Name").ToString
            txtAddress1.Text = dtCust.Rows(0)("Address1").ToString
            txtAddress2.Text = dtCust.Rows(0)("Address2").ToString
            txtAddress3.Text = dtCust.Rows(0)("Address3").ToString
            txtICNo.Text = dtCust.Rows(0)("NRIC").ToString
            txtTelNo.Text = dtCust.Rows(0)("Telephone").ToString
            txtHPNo.Text = dtCust.Rows(0)("MobileNo").ToString
            txtEmail.Text = dtCust.Rows(0)("Email").ToString
            txtRemark.Text = dtCust.Rows(0)("Remarks").ToString
            ' A birth year of 2999 is treated as no birth date, and the year, month and day boxes
            ' keep their current values.
            If CDate(dtCust.Rows(0)("DOB")).Year <> 2999 Then
                cboYear.Text = CDate(dtCust.Rows(0)("DOB")).Year
                cboMonth.Text = CDate(dtCust.Rows(0)("DOB")).Month
                cboDay.Text = CDate(dtCust.Rows(0)("DOB")).Day
            End If

            Dim dtSpec As New DataTable
            ' The latest NEW readings of the customer's last order become this order's OLD
            ' readings; a customer's first order has none, so the OLD boxes stay as they are.
            dtSpec = daSalesOrder.GetCustomerLatestSpec(moPublicValue.FGT_MemberID)

            If dtSpec.Rows.Count > 0 Then
                txtSPH_R_OLD.Text = dtSpec.Rows(0)("SPH_R_NEW").ToString
                txtSPH_L_OLD.Text = dtSpec.Rows(0)("SPH_L_NEW").ToString
                txtCYL_R_OLD.Text = dtSpec.Rows(0)("CYL_R_NEW").ToString
                txtCYL_L_OLD.Text = dtSpec.Rows(0)("CYL_L_NEW").ToString
                txtAX_R_OLD.Text = dtSpec.Rows(0)("AX_R_NEW").ToString
                txtAX_L_OLD.Text = dtSpec.Rows(0)("AX_L_NEW").ToString
                txtADD_R_OLD.Text = dtSpec.Rows(0)("ADD_R_NEW").ToString
                txtADD_L_OLD.Text = dtSpec.Rows(0)("ADD_L_NEW").ToString
            End If

            ' CustomerID is set only after every field has been filled. If an earlier line throws,
            ' the previous customer stays attached to the order.
            Me.CustomerID = moPublicValue.FGT_MemberID

            ' The shared ID is cleared so the next dialog result starts from zero.
            moPublicValue.FGT_MemberID = Nothing

        End If

    End Sub

    Private Sub txtICNo_EditValueChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) Handles txtICNo.EditValueChanged
        ' Only an IC number of 12 or more characters that are all digits is split. Digits 1-2, 3-4
        ' and 5-6 become year, month and day. The year is prefixed with 19 when 20 would put it
        ' after the current year, else with 20. For example, "850312015678" gives 1985, 03, 12.
        If txtICNo.Text.Length > 11 And _
            IsNumeric(txtICNo.Text) = True Then
            ' The century check compares only against the current year. A two-digit year equal to
            ' the current year's last two digits keeps 20, and any later two-digit year gets 19.
            cboYear.Text = If(2000 + CInt(Mid(txtICNo.Text, 1, 2)) > Now.Year, "19", "20") & Mid(txtICNo.Text, 1, 2)
            ' Month and day are copied as two-character text, so "03" stays "03". They are not
            ' checked as a real date.
            cboMonth.Text = Mid(txtICNo.Text, 3, 2)
            cboDay.Text = Mid(txtICNo.Text, 5, 2)
        End If
    End Sub

    Private Sub txtAddress3_KeyDown(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddress3.KeyDown

        ' Enter on the last address line jumps straight to the first right-eye NEW reading.
        If e.KeyCode = Keys.Enter Then
            txtSPH_R_NEW.Focus()
        End If

    End Sub

    Private Sub txtADD_R_NEW_KeyDown(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtADD_R_NEW.KeyDown

        ' Enter on the right-eye ADD reading moves on to the left-eye SPH, so data entry flows
        ' from the right eye to the left eye.
        If e.KeyCode = Keys.Enter Then
            txtSPH_L_NEW.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A lens picked from the list writes its barcode into txtLense, the box the transfer reads for
    ''' the type 2 line. It also shows the item name.
    ''' </summary>
    Private Sub cboLense_EditValueChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles cboLense.EditValueChanged

        ' A cleared lookup has no EditValue, so there is nothing to load.
        If cboLense.EditValue = Nothing Then Exit Sub

        Dim dtResult As New DataTable
        dtResult = daItem.GetItemDetail(cboLense.EditValue)

        txtLense.Text = dtResult.Rows(0)("Barcode").ToString
        lblItemName2.Text = dtResult.Rows(0)("ItemName").ToString

    End Sub

    ''' <summary>
    ''' Only Enter starts the lookup. An empty card number is ignored, and an unknown one shows a
    ''' message and leaves the form unchanged.
    ''' </summary>
    Private Sub txtMemberCardNo_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMemberCardNo.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtMemberCardNo.Text = "" Then
                Exit Sub
            End If

            Dim dtResult As New DataTable
            dtResult = daMember.GetMemberDetailByMemberCardNo(txtMemberCardNo.Text)

            If dtResult.Rows.Count = 0 Then
                MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            txtName.Text = dtResult.Rows(0)("Name").ToString
            txtAddress1.Text = dtResult.Rows(0)("Address1").ToString
            txtAddress2.Text = dtResult.Rows(0)("Address2").ToString
            txtAddress3.Text = dtResult.Rows(0)("Address3").ToString
            txtICNo.Text = dtResult.Rows(0)("NRIC").ToString
            txtTelNo.Text = dtResult.Rows(0)("Telephone").ToString
            txtHPNo.Text = dtResult.Rows(0)("MobileNo").ToString
            txtEmail.Text = dtResult.Rows(0)("Email").ToString
            txtRemark.Text = dtResult.Rows(0)("Remarks").ToString
            ' Same year-2999 rule as in btnLoadCustomer_Click. Unlike that method, this path does
            ' not load a prescription.
            If CDate(dtResult.Rows(0)("DOB")).Year <> 2999 Then
                cboYear.Text = CDate(dtResult.Rows(0)("DOB")).Year
                cboMonth.Text = CDate(dtResult.Rows(0)("DOB")).Month
                cboDay.Text = CDate(dtResult.Rows(0)("DOB")).Day
            End If

            ' The customer ID is taken from the found row, which links the order to this member
            ' for the transfer.
            Me.CustomerID = dtResult.Rows(0)("ID")

        End If

    End Sub

    ''' <summary>
    ''' Enter looks up the barcode and shows the item's name. Writing UnitPrice into txtPriceOther
    ''' fires its change handler, so the balance is recomputed.
    ''' </summary>
    Private Sub txtOtherItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOtherItem.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtOtherItem.Text = "" Then
                Exit Sub
            End If

            Dim dtCode As New DataTable
            dtCode = daItem.GetItemByBarcode(txtOtherItem.Text)

            If dtCode.Rows.Count = 0 Then
                MsgBox("No Item Found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            lblItemName4.Text = dtCode.Rows(0)("ItemName").ToString
            txtPriceOther.Text = dtCode.Rows(0)("UnitPrice").ToString
        End If
    End Sub

    Private Sub txtPriceOther_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriceOther.EditValueChanged
        CalculateBalance()
    End Sub

    ''' <summary>
    ''' Category 1 lists active items from every category, with no Category filter. Other categories
    ''' filter on their own ID. The hide-zero-balance option adds BalanceQty &gt; 0; for example,
    ''' category 3 with the option on gives "... BalanceQty &gt; 0 AND Category = 3 ORDER BY
    ''' ItemName".
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue = Nothing Then Exit Sub

        If cboCategory.EditValue = 1 Then 'Frame
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", _
                "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", _
                    "ID", "ItemName", "Item", cboItem)
            End If

        Else
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND " & _
                                                  "Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND " & _
                                                      "Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The stock check is skipped when the item is flagged as having no stock control. For example,
    ''' a quantity of 3 against a balance of 2 is rejected. Selling below cost only asks for
    ''' confirmation. Adding the same item twice gives two separate rows.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnAddToList.Click

        If cboItem.EditValue = Nothing Then Exit Sub
        If chkNoNeedStockControl.Checked = False Then
            If CDbl(txtQty.Text) > CDbl(txtBalance.Text) Then
                MsgBox("Balance Not Enough", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        If CDbl(txtUnitPrice.Text) < CDbl(txtUnitCost.Text) Then
            If MsgBox("Your Selling Price Under Item Cost, Do You Still Want to Continue ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Dim iExist As Integer = 0
        ' The new row's index is the row count before the Add. SeqNo is that index plus 1, so
        ' sequence numbers run 1, 2, 3 in the order items are added.
        Dim i As Integer = dtDetail.Rows.Count
        dtDetail.Rows.Add()
        dtDetail.Rows(i)("SeqNo") = i + 1
        dtDetail.Rows(i)("ItemID") = cboItem.EditValue
        ' ItemCode is taken from cboItem.Tag, which cboItem_EditValueChanged fills with the picked
        ' item's code.
        dtDetail.Rows(i)("ItemCode") = cboItem.Tag
        dtDetail.Rows(i)("ItemName") = cboItem.Text
        dtDetail.Rows(i)("ItemCategory") = cboCategory.Text
        dtDetail.Rows(i)("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(i)("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(i)("Quantity") = txtQty.Text
        dtDetail.Rows(i)("UOM") = cboUOM.Text
        dtDetail.Rows(i)("Discount") = txtDiscount.Text
        dtDetail.Rows(i)("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(i)("Point") = 0
        dtDetail.Rows(i)("Commision") = 0
        dtDetail.Rows(i)("Profit") = 0
        dtDetail.Rows(i)("WarrantyMonth") = 0
        dtDetail.Rows(i)("ItemDesc") = ""
        dtDetail.Rows(i)("ItemBrand") = ""

        ' The grid is rebound to dtDetail after each addition.
        RefreshTTDetail()

    End Sub

    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail
    End Sub

    ''' <summary>
    ''' Picking an item sets the quantity to 1 and fills price, cost and balance. These changes fire
    ''' the handler at the end of the file, which recomputes the subtotal. The item code goes into
    ''' cboItem.Tag for btnAddToList_Click.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue = Nothing Then Exit Sub

        Dim dtResult As New DataTable
        dtResult = daItem.GetItemDetail(cboItem.EditValue)

        txtUnitPrice.Text = dtResult.Rows(0)("UnitPrice").ToString
        txtQty.Text = 1
        txtUnitCost.Text = dtResult.Rows(0)("UnitCost").ToString
        txtBalance.Text = dtResult.Rows(0)("BalanceQty").ToString
        cboItem.Tag = dtResult.Rows(0)("ItemCode").ToString
        ' A null NoStockControl is read as 0, so such an item gets the balance check in
        ' btnAddToList_Click.
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dtResult.Rows(0)("NoStockControl")) = True, 0, dtResult.Rows(0)("NoStockControl"))

    End Sub

    ''' <summary>
    ''' One handler serves price, quantity and discount, so a change in any of the three recomputes
    ''' the subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtQty.EditValueChanged, txtDiscount.EditValueChanged
        CalculateSubTotal()
    End Sub

End Class
