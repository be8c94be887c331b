' Manages the line items of a sales order held in dtDetail, and saves the whole order through the
' daSales, daItem, daMember and daCode data calls. Adding, deleting and reordering lines change
' dtDetail and then refresh the grid, and the add and delete paths also recompute the net total.
' Saving reads the form fields and dtDetail. For ADD or PASS it inserts a master row, inserts each
' detail row, moves stock and serial numbers, and updates member points and credit. For EDIT it
' first reverses the effects of the order as it was loaded, which are held in dtTempMaster and
' dtTempDetail, and then applies the current lines under the same master code.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Partial Public Class SALESORDER
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Detail Actions"

    ''' <summary>
    ''' Appends one line to dtDetail after four checks, any of which can stop the add. Serial text
    ''' is too long, stock balance is short, serial is missing when the item requires one, or the
    ''' user declines a price below cost.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        Dim tmpRowIndex As Integer
        Dim tmpNewRowIndex As Integer
        ' With no item selected the click does nothing and shows no message.
        If cboItem.EditValue = Nothing Then

        Else
            If txtSerialNo.Text.Length > 245 Then
                MsgBox("Serial No Or Item Desc Too Long, The Maximum is 250 Charater", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The balance check is skipped when chkNoNeedStockControl is ticked. For example, qty
            ' 5 against balance 3 is refused only while the box is clear.
            If chkNoNeedStockControl.Checked = False Then
                If CDbl(txtQty.Text) > CDbl(txtBalance.Text) Then
                    MsgBox("Balance Not Enough", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Else
            End If

            ' The serial requirement is driven by the text "$SERIAL" anywhere in the item remarks.
            ' ToUpper makes the match case-insensitive, so "$serial" also counts.
            If txtRemarks.Text.ToUpper.Contains("$SERIAL") = True Then
                If txtSerialNo.Text = "" Then
                    MsgBox("This Item Must Have Serial No", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            ' This only asks and never blocks outright. For example, price 8 against cost 10
            ' prompts, No cancels the add, and Yes keeps the lower price.
            If CDbl(txtUnitPrice.Text) < CDbl(txtUnitCost.Text) Then
                If MsgBox("Your Selling Price Under Item Cost, Do You Still Want to Continue ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            tmpRowIndex = 0
            ' The row count before Add is the index of the new row. SeqNo is one above the
            ' highest SeqNo already in the table.
            tmpNewRowIndex = dtDetail.Rows.Count

            ' Rows.Add appends at the end, so the new row sits at the index taken before the add.
            dtDetail.Rows.Add()
            dtDetail.Rows(tmpNewRowIndex)("SeqNo") = NextSeqNo(dtDetail)
            dtDetail.Rows(tmpNewRowIndex)("ItemID") = cboItem.EditValue
            dtDetail.Rows(tmpNewRowIndex)("ItemCode") = txtCode.Text
            dtDetail.Rows(tmpNewRowIndex)("ItemName") = cboItem.Text
            dtDetail.Rows(tmpNewRowIndex)("ItemCategory") = cboCategory.Text
            dtDetail.Rows(tmpNewRowIndex)("ItemCategoryID") = cboCategory.EditValue
            dtDetail.Rows(tmpNewRowIndex)("UnitPrice") = txtUnitPrice.Text
            dtDetail.Rows(tmpNewRowIndex)("Quantity") = txtQty.Text
            dtDetail.Rows(tmpNewRowIndex)("UOM") = cboUOM.Text
            dtDetail.Rows(tmpNewRowIndex)("Discount") = txtDiscount.Text
            dtDetail.Rows(tmpNewRowIndex)("SubTotal") = txtSubTotal.Text
            ' Point, Commision, Profit and WarrantyMonth start at zero. The save computes profit
            ' and commission itself and does not read these columns.
            dtDetail.Rows(tmpNewRowIndex)("Point") = 0
            dtDetail.Rows(tmpNewRowIndex)("Commision") = 0
            dtDetail.Rows(tmpNewRowIndex)("Profit") = 0
            dtDetail.Rows(tmpNewRowIndex)("WarrantyMonth") = 0
            ' ItemDesc carries the serial number text. The save splits it on commas and marks each
            ' piece as sold, so "A1,A2" becomes two serial updates.
            dtDetail.Rows(tmpNewRowIndex)("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)
            dtDetail.Rows(tmpNewRowIndex)("ItemBrand") = lblItemBrand.Text
            dtDetail.Rows(tmpNewRowIndex)("GSTAmount") = 0 ' this screen charges no GST; the save reads these three
            dtDetail.Rows(tmpNewRowIndex)("GSTCode") = ""
            dtDetail.Rows(tmpNewRowIndex)("SubTotalIncGST") = txtSubTotal.Text

            ' The serial box is cleared after the totals are recomputed, so the next line does not
            ' inherit the previous serials.
            RefreshTTDetail()
            CalculateNetTotal()
            txtSerialNo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected line up one place by swapping its SeqNo with the line shown above it,
    ''' then re-sorts the grid by SeqNo.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim tmpPresentRowIndex As Integer
        Dim tmpPresentRowID As Integer
        Dim tmpPresentSeqNo As Integer
        Dim tmpUpRowID As Integer
        Dim tmpUpSeqNo As Integer
        ' The selected-rows array is passed through moPublicFunction.ArrayToString, and the result
        ' is used as the grid row index. Index 0 is the top row.
        tmpPresentRowIndex = moPublicFunction.ArrayToString(GridView1.GetSelectedRows())
        If tmpPresentRowIndex = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        tmpPresentSeqNo = GridView1.GetRowCellValue(tmpPresentRowIndex, GridView1.Columns("SeqNo"))
        tmpUpSeqNo = GridView1.GetRowCellValue(tmpPresentRowIndex - 1, GridView1.Columns("SeqNo"))
        tmpPresentRowID = GridView1.GetRowCellValue(tmpPresentRowIndex, GridView1.Columns("ID"))
        tmpUpRowID = GridView1.GetRowCellValue(tmpPresentRowIndex - 1, GridView1.Columns("ID"))
        ' Rows are matched by ID rather than by position, because the grid's sorted order can
        ' differ from the order of rows in dtDetail. For example, if the selected SeqNo is 5 and
        ' the one above is 3, they become 3 and 5.
        For Each r As DataRow In dtDetail.Rows
            If r("ID") = tmpPresentRowID Then r("SeqNo") = tmpUpSeqNo
            If r("ID") = tmpUpRowID Then r("SeqNo") = tmpPresentSeqNo
        Next
        ' Rebinding to a fresh DataView sorted on SeqNo makes the swap visible. The view is a
        ' sorted view only, and the rows stay in dtDetail.
        Dim DV As DataView = New DataView(dtDetail)
        DV.Sort = "SeqNo ASC"
        GridControl1.DataSource = DV
        ' Focus follows the moved line to its new position, so repeated clicks keep moving the
        ' same line.
        GridView1.FocusedRowHandle = tmpPresentRowIndex - 1
    End Sub

    ''' <summary>
    ''' Mirror of btnUp_Click. It swaps SeqNo with the line below and moves focus down by one.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim tmpPresentRowIndex As Integer
        Dim tmpPresentRowID As Integer
        Dim tmpPresentSeqNo As Integer
        Dim tmpDownRowID As Integer
        Dim tmpDownSeqNo As Integer
        tmpPresentRowIndex = moPublicFunction.ArrayToString(GridView1.GetSelectedRows())
        ' The last visible row is RowCount - 1, and nothing lies below it to swap with.
        If tmpPresentRowIndex = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        tmpPresentSeqNo = GridView1.GetRowCellValue(tmpPresentRowIndex, GridView1.Columns("SeqNo"))
        tmpDownSeqNo = GridView1.GetRowCellValue(tmpPresentRowIndex + 1, GridView1.Columns("SeqNo"))
        tmpPresentRowID = GridView1.GetRowCellValue(tmpPresentRowIndex, GridView1.Columns("ID"))
        tmpDownRowID = GridView1.GetRowCellValue(tmpPresentRowIndex + 1, GridView1.Columns("ID"))

        For Each r As DataRow In dtDetail.Rows
            If r("ID") = tmpPresentRowID Then r("SeqNo") = tmpDownSeqNo
            If r("ID") = tmpDownRowID Then r("SeqNo") = tmpPresentSeqNo
        Next

        Dim DV As DataView = New DataView(dtDetail)
        DV.Sort = "SeqNo ASC"
        GridControl1.DataSource = DV
        GridView1.FocusedRowHandle = tmpPresentRowIndex + 1

    End Sub

    ''' <summary>
    ''' Removes the selected line from dtDetail by its ID, then refreshes the grid and recomputes
    ''' the net total.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim tmpRowIndex As Integer
        Dim tmpRowID As Integer
        If GridView1.RowCount < 1 Then
            Exit Sub
        End If
        tmpRowIndex = moPublicFunction.ArrayToString(GridView1.GetSelectedRows())
        tmpRowID = GridView1.GetRowCellValue(tmpRowIndex, GridView1.Columns("ID"))
        For Each r As DataRow In dtDetail.Rows
            If r("ID") = tmpRowID Then
                ' Only the first row with a matching ID is deleted.
                r.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges removes the deleted row from Rows outright. Without it, a row loaded from
        ' the database would remain in the Deleted state, and the save loop would fail when it
        ' reads that row's fields.
        dtDetail.AcceptChanges()
        RefreshTTDetail()
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Opens the item editor modally in ADD mode. After it closes, the category list is reloaded
    ''' from active categories so that a newly added category can be picked.
    ''' </summary>
    Private Sub btnNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItem.Click
        Dim tmpItemDetail As New ItemDetail
        tmpItemDetail.Action = "ADD"
        tmpItemDetail.ShowDialog()
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        ' Clearing to Nothing before setting 1 guarantees that EditValue really changes, even if
        ' it was already 1.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1
    End Sub

#End Region

#Region "Master Actions"

    ''' <summary>
    ''' Checks only the received amount. An empty or non-numeric value shows a message and returns
    ''' False.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If txtReceivedAmount.Text = "" Or Not IsNumeric(txtReceivedAmount.Text) Then
            MsgBox("Please Fill In Amount in Numeric Format", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves the order in ADD/PASS or EDIT mode. It runs the DevExpress validation provider first,
    ''' then DataValidate, and stops at the first failure.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If DxValidationProvider1.Validate() = False Then
            Exit Sub
        Else
            If DataValidate() = False Then
                Exit Sub
            End If
        End If
        '=======================Master Variable=============================='
        Dim tmpMasterCategory As String
        Dim tmpMasterCode As String
        Dim tmpCustomerID As Integer
        Dim tmpUseCredit As Integer
        Dim tmpCreditAmount As Decimal
        Dim tmpTotalAmount As Decimal
        Dim tmpMasterDiscount As Decimal
        Dim tmpNetTotal As Decimal
        Dim tmpDeposit As Decimal
        Dim tmpReceiveAmount As Decimal
        Dim tmpAdditionalCharges As Decimal
        Dim tmpTotalItem As Integer
        Dim tmpMasterRemark As String
        Dim tmpSalesPerson As Integer
        Dim tmpOfficeUse As Integer
        Dim tmpRefNo As String
        Dim tmpDONo As String
        Dim tmpOrderDate As Date
        Dim tmpCreatedBy As String
        Dim tmpPaymentMethod As String
        Dim tmpChequeNo As String
        Dim tmpPaymentInfo As String
        Dim tmpModifiedDate As DateTime
        Dim tmpModifiedBy As String
        Dim tmpCheckSoldOut As String
        Dim tmpCourierCompany As String
        Dim tmpDeliverySystemDate As DateTime
        Dim tmpDeliveryAddress As String
        Dim tmpRemark1 As String
        Dim tmpRemark2 As String
        Dim tmpRemark3 As String
        Dim tmpT0Amount As Double
        Dim tmpT6Amount As Double
        Dim tmpCommision As Double

        '=======================Detail Variable=============================='
        Dim tmpDetailLoopCount As Integer
        Dim tmpSerialLoopCount As Integer
        Dim tmpDetailSeqNo As Integer
        Dim tmpDetailItemID As Integer
        Dim tmpDetailCode As String
        Dim tmpDetailName As String
        Dim tmpDetailDesc As String
        Dim tmpDetailSerial As String
        Dim tmpDetailCategory As String
        Dim tmpDetailCategoryID As Integer
        Dim tmpDetailBrand As String
        Dim tmpDetailBatchNo As String
        Dim tmpDetailPrice As Decimal
        Dim tmpDetailQuantity As Double
        Dim tmpDetailUnit As String
        Dim tmpDetailDiscount As Decimal
        Dim tmpDetailSubTotal As Decimal
        Dim tmpDetailP30Amount As Integer
        Dim tmpDetailCommision As Decimal
        Dim tmpDetailProfit As Decimal
        Dim tmpDetailPoint As Integer
        Dim tmpDetailUnitCost As Decimal
        Dim tmpDetailGSTAmount As Double
        Dim tmpDetailGSTCode As String
        Dim tmpDetailSubTotalIncGST As Decimal

        tmpMasterCategory = lblCategory.Text
        ' In ADD mode the code comes from daCode here. The code counter is advanced only after the
        ' master insert succeeds, and EDIT replaces this value with the loaded MasterCode.
        tmpMasterCode = daCode.GetNewSalesOrderCode
        tmpCustomerID = cboCustomer.EditValue
        tmpUseCredit = chkUseCredit.EditValue
        tmpCreditAmount = txtMemberUseCredit.Text
        ' The total amount comes from the grid column's summary value, not from a sum over
        ' dtDetail.
        tmpTotalAmount = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        tmpMasterDiscount = txtDiscount.Text
        tmpNetTotal = lblNetTotal2.Text
        tmpDeposit = txtDeposit.Text
        tmpReceiveAmount = txtReceivedAmount.Text
        tmpAdditionalCharges = 0
        ' This is the number of lines, not the total quantity. Two lines of qty 3 and 5 give 2.
        tmpTotalItem = dtDetail.Rows.Count
        tmpMasterRemark = ""
        tmpSalesPerson = cboSalesPerson.EditValue
        tmpOfficeUse = chkOfficeUse.EditValue
        tmpRefNo = txtOrderNo.Text
        tmpDONo = txtCourierNo.Text
        tmpOrderDate = cboDate.DateTime
        tmpCreatedBy = moPublicValue.CurrUserName
        tmpPaymentMethod = cboPaymentMethod.Text
        tmpChequeNo = txtChequeNo.Text
        tmpPaymentInfo = txtPaymentInfo.Text
        tmpModifiedDate = Now
        tmpModifiedBy = moPublicValue.CurrUserName
        tmpCheckSoldOut = "CASH"
        tmpCourierCompany = cboCourierCompany.Text
        tmpRemark1 = txtRemark1.Text
        tmpRemark2 = txtRemark2.Text
        tmpRemark3 = txtRemark3.Text
        tmpCommision = 0
        ' Both amounts are computed over the whole dtDetail. Note that the insert and update calls
        ' below receive them in the order T6, then T0.
        tmpT0Amount = daSales.GetT0Amount(dtDetail)
        tmpT6Amount = daSales.GetT6Amount(dtDetail)

        ' PASS follows exactly the same insert path as ADD.
        If Action = "ADD" Or Action = "PASS" Then
            If daSales.INSERT2TTMaster(tmpMasterCategory, tmpMasterCode, tmpCustomerID, tmpUseCredit, tmpCreditAmount, tmpTotalAmount, tmpMasterDiscount, tmpNetTotal, _
                                           tmpDeposit, tmpReceiveAmount, tmpAdditionalCharges, tmpTotalItem, tmpMasterRemark, tmpSalesPerson, tmpOfficeUse, tmpRefNo, _
                                           tmpDONo, tmpOrderDate, tmpCreatedBy, tmpPaymentMethod, tmpChequeNo, tmpPaymentInfo, _
                                           tmpCheckSoldOut, tmpCourierCompany, 0, 0, 0, 0, _
                                           tmpRemark1, tmpRemark2, tmpRemark3, tmpCommision, tmpT6Amount, tmpT0Amount) = True Then
                ' Nothing after this point runs unless INSERT2TTMaster returned True, so a failed
                ' master insert leaves the details, stock, points and credit untouched.
                daCode.UpdateSalesOrderCode()
                ' Points are based on net total plus the credit used. For example, net 90 with
                ' credit 10 passes 100, and the credit balance is then reduced by 10.
                daMember.UpdateMemberPoint(tmpCustomerID, tmpNetTotal + tmpCreditAmount)
                daMember.UpdateMemberCredit(tmpCustomerID, -tmpCreditAmount)

                ' Lines are saved in dtDetail row order, and each carries its own SeqNo, which
                ' keeps any up or down reordering.
                For tmpDetailLoopCount = 0 To dtDetail.Rows.Count - 1
                    tmpDetailSeqNo = dtDetail.Rows(tmpDetailLoopCount)("SeqNo")
                    tmpDetailItemID = dtDetail.Rows(tmpDetailLoopCount)("ItemID")
                    tmpDetailCode = dtDetail.Rows(tmpDetailLoopCount)("ItemCode").ToString
                    tmpDetailName = dtDetail.Rows(tmpDetailLoopCount)("ItemName").ToString
                    tmpDetailDesc = dtDetail.Rows(tmpDetailLoopCount)("ItemDesc").ToString
                    tmpDetailCategory = dtDetail.Rows(tmpDetailLoopCount)("ItemCategory").ToString
                    tmpDetailCategoryID = dtDetail.Rows(tmpDetailLoopCount)("ItemCategoryID")
                    tmpDetailBatchNo = ""
                    tmpDetailPrice = dtDetail.Rows(tmpDetailLoopCount)("UnitPrice")
                    tmpDetailQuantity = dtDetail.Rows(tmpDetailLoopCount)("Quantity")
                    tmpDetailUnit = dtDetail.Rows(tmpDetailLoopCount)("UOM").ToString
                    tmpDetailDiscount = dtDetail.Rows(tmpDetailLoopCount)("Discount")
                    tmpDetailSubTotal = dtDetail.Rows(tmpDetailLoopCount)("SubTotal")
                    tmpDetailP30Amount = dtDetail.Rows(tmpDetailLoopCount)("SubTotal")
                    ' Profit is computed for each line from the subtotal, quantity, item and
                    ' serial text. Commission comes from that profit and the selected salesperson,
                    ' so any stored Profit or Commision values in dtDetail are ignored.
                    tmpDetailProfit = daSales.CalculateProfit(tmpDetailSubTotal, tmpDetailQuantity, tmpDetailItemID, tmpDetailDesc, tmpDetailUnitCost, 0)
                    tmpDetailCommision = daSales.CalculateCommision(tmpDetailProfit, cboSalesPerson.EditValue)
                    tmpDetailPoint = 0
                    tmpDetailBrand = dtDetail.Rows(tmpDetailLoopCount)("ItemBrand").ToString
                    tmpDetailGSTAmount = dtDetail.Rows(tmpDetailLoopCount)("GSTAmount")
                    tmpDetailGSTCode = dtDetail.Rows(tmpDetailLoopCount)("GSTCode").ToString
                    tmpDetailSubTotalIncGST = dtDetail.Rows(tmpDetailLoopCount)("SubTotalIncGST")

                    daSales.INSERT2TTDetail(tmpDetailSeqNo, tmpMasterCode, tmpDetailItemID, tmpDetailCode, tmpDetailName, tmpDetailDesc, tmpDetailCategory, tmpDetailCategoryID, tmpDetailBatchNo, _
                                                tmpDetailPrice, tmpDetailQuantity, tmpDetailUnit, tmpDetailDiscount, tmpDetailSubTotal, tmpDetailP30Amount, tmpDetailCommision, tmpDetailProfit, tmpDetailPoint, tmpDetailBrand, tmpDetailUnitCost, tmpDetailGSTAmount, tmpDetailGSTCode, tmpDetailSubTotalIncGST)

                    ' Stock is reduced by the line quantity, so qty 3 passes -3.
                    daItem.UpdateItemStockBalance(tmpDetailItemID, -tmpDetailQuantity)
                    ' An empty ItemDesc means no serials to mark. Otherwise each comma-separated
                    ' piece is tied to this order's code and date.
                    If tmpDetailDesc <> "" Then
                        Dim DataArray() As String = tmpDetailDesc.Split(",")
                        For tmpSerialLoopCount = 0 To DataArray.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(tmpDetailItemID, DataArray(tmpSerialLoopCount), tmpMasterCode, tmpOrderDate)
                        Next
                    End If
                Next
                'Update Transfer To SO
                If moSALES.PV_dsTransfer_Document.Rows.Count > 0 Then
                    ' Each document listed in moSALES.PV_dsTransfer_Document is updated by its
                    ' MasterCode, in both the ADD and the EDIT path.
                    For I = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
                        daSales.UpdateTransferToSO(moSALES.PV_dsTransfer_Document.Rows(I)("MasterCode"))
                    Next
                End If

                ' On success the form is locked against a second save, printing is enabled, and
                ' the new code is shown. FGT_CashBillSaveYesNo is set only in this path.
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                moPublicValue.FGT_CashBillSaveYesNo = True
                btnSave.Enabled = False
                btnPrint.Enabled = True
                txtMasterCode.Text = tmpMasterCode
            End If
        ElseIf Action = "EDIT" Then
            ' EDIT keeps the existing master code, so the detail rows are rewritten under the same
            ' code.
            tmpMasterCode = MasterCode
            If daSales.UPDATE2TTMaster(ID, tmpMasterCategory, tmpMasterCode, tmpCustomerID, tmpUseCredit, tmpCreditAmount, tmpTotalAmount, tmpMasterDiscount, tmpNetTotal, _
                                           tmpDeposit, tmpReceiveAmount, tmpAdditionalCharges, tmpTotalItem, tmpMasterRemark, tmpSalesPerson, tmpOfficeUse, tmpRefNo, _
                                           tmpDONo, tmpOrderDate, tmpCreatedBy, tmpModifiedDate, tmpModifiedBy, tmpPaymentMethod, tmpChequeNo, tmpPaymentInfo, _
                                           tmpCheckSoldOut, tmpCourierCompany, 0, 0, 0, 0, _
                                           tmpRemark1, tmpRemark2, tmpRemark3, tmpCommision, tmpT6Amount, tmpT0Amount) = True Then
                ' All saved detail rows are deleted and every current line is reinserted, so lines
                ' removed or reordered in the grid are reflected.
                daSales.DELETE2TTDetail(tmpMasterCode)

                'Update Override Credit
                daMember.UpdateMemberPoint(dtTempMaster.Rows(0)("CustomerID"), -(dtTempMaster.Rows(0)("NetAmount") + dtTempMaster.Rows(0)("UsedCreditAmount")))
                ' The credit used by the order as it was loaded before editing is refunded first,
                ' to the customer it was saved under, and then the new amount is charged. For the
                ' same customer the balance only moves by the difference.
                ' For example, old 10 and new 15 gives +10 then -15, a net of -5.
                daMember.UpdateMemberCredit(dtTempMaster.Rows(0)("CustomerID"), dtTempMaster.Rows(0)("UsedCreditAmount"))

                ' The reversals above use the customer stored in dtTempMaster, and the new points
                ' and credit go to the customer selected now. An order moved to another customer
                ' therefore refunds the first and charges the second.
                daMember.UpdateMemberPoint(tmpCustomerID, tmpNetTotal + tmpCreditAmount)
                daMember.UpdateMemberCredit(tmpCustomerID, -tmpCreditAmount)

                'Rollback Stock Balance
                For tmpDetailLoopCount = 0 To dtTempDetail.Rows.Count - 1
                    ' Each loaded line's quantity is added back and its serials are released
                    ' before the current lines are applied. For the same item, old qty 5 and new
                    ' qty 3 give +5 then -3.
                    tmpDetailItemID = dtTempDetail.Rows(tmpDetailLoopCount)("ItemID")
                    tmpDetailQuantity = dtTempDetail.Rows(tmpDetailLoopCount)("Quantity")
                    tmpDetailDesc = dtTempDetail.Rows(tmpDetailLoopCount)("ItemDesc")
                    daItem.UpdateItemStockBalance(tmpDetailItemID, tmpDetailQuantity)
                    If tmpDetailDesc <> "" Then
                        Dim DataArray() As String = tmpDetailDesc.Split(",")
                        For tmpSerialLoopCount = 0 To DataArray.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO_ROLLBACKNULL(tmpDetailItemID, DataArray(tmpSerialLoopCount))
                        Next
                    End If
                Next

                ' Same per-line insert, stock and serial steps as the ADD path, now under the
                ' existing master code.
                For tmpDetailLoopCount = 0 To dtDetail.Rows.Count - 1

                    tmpDetailSeqNo = dtDetail.Rows(tmpDetailLoopCount)("SeqNo")
                    tmpDetailItemID = dtDetail.Rows(tmpDetailLoopCount)("ItemID")
                    tmpDetailCode = dtDetail.Rows(tmpDetailLoopCount)("ItemCode").ToString
                    tmpDetailName = dtDetail.Rows(tmpDetailLoopCount)("ItemName").ToString
                    tmpDetailDesc = dtDetail.Rows(tmpDetailLoopCount)("ItemDesc").ToString
                    tmpDetailCategory = dtDetail.Rows(tmpDetailLoopCount)("ItemCategory").ToString
                    tmpDetailCategoryID = dtDetail.Rows(tmpDetailLoopCount)("ItemCategoryID")
                    tmpDetailBatchNo = ""
                    tmpDetailPrice = dtDetail.Rows(tmpDetailLoopCount)("UnitPrice")
                    tmpDetailQuantity = dtDetail.Rows(tmpDetailLoopCount)("Quantity")
                    tmpDetailUnit = dtDetail.Rows(tmpDetailLoopCount)("UOM").ToString
                    tmpDetailDiscount = dtDetail.Rows(tmpDetailLoopCount)("Discount")
                    tmpDetailSubTotal = dtDetail.Rows(tmpDetailLoopCount)("SubTotal")
                    tmpDetailP30Amount = dtDetail.Rows(tmpDetailLoopCount)("SubTotal")
                    tmpDetailProfit = daSales.CalculateProfit(tmpDetailSubTotal, tmpDetailQuantity, tmpDetailItemID, tmpDetailDesc, tmpDetailUnitCost, 0)
                    tmpDetailCommision = daSales.CalculateCommision(tmpDetailProfit, cboSalesPerson.EditValue)
                    tmpDetailPoint = 0
                    tmpDetailBrand = dtDetail.Rows(tmpDetailLoopCount)("ItemBrand").ToString
                    tmpDetailGSTAmount = dtDetail.Rows(tmpDetailLoopCount)("GSTAmount")
                    tmpDetailGSTCode = dtDetail.Rows(tmpDetailLoopCount)("GSTCode").ToString
                    tmpDetailSubTotalIncGST = dtDetail.Rows(tmpDetailLoopCount)("SubTotalIncGST")
                    daSales.INSERT2TTDetail(tmpDetailSeqNo, tmpMasterCode, tmpDetailItemID, tmpDetailCode, tmpDetailName, tmpDetailDesc, tmpDetailCategory, tmpDetailCategoryID, tmpDetailBatchNo, _
                                                tmpDetailPrice, tmpDetailQuantity, tmpDetailUnit, tmpDetailDiscount, tmpDetailSubTotal, tmpDetailP30Amount, tmpDetailCommision, tmpDetailProfit, tmpDetailPoint, tmpDetailBrand, tmpDetailUnitCost, tmpDetailGSTAmount, tmpDetailGSTCode, tmpDetailSubTotalIncGST)
                    daItem.UpdateItemStockBalance(tmpDetailItemID, -tmpDetailQuantity)
                    If tmpDetailDesc <> "" Then
                        Dim DataArray() As String = tmpDetailDesc.Split(",")
                        For tmpSerialLoopCount = 0 To DataArray.Length - 1
                            daItem.UPDATE_ITEM_SERIALNO(tmpDetailItemID, DataArray(tmpSerialLoopCount), tmpMasterCode, tmpOrderDate)
                        Next
                    End If


                Next

                'Update Transfer To SO
                If moSALES.PV_dsTransfer_Document.Rows.Count > 0 Then
                    For I = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
                        daSales.UpdateTransferToSO(moSALES.PV_dsTransfer_Document.Rows(I)("MasterCode"))
                    Next
                End If

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' Unlike ADD, a successful edit only disables Save and leaves the print button as
                ' it was.
                btnSave.Enabled = False

            End If
        End If

        If Action = "EDIT" Then Exit Sub
    End Sub

    ''' <summary>
    ''' Looks up a member by card number and makes them the order's customer, showing their credit
    ''' and ticking use credit when it is above zero.
    ''' </summary>
    Private Sub btnSwapMember_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSwapMember.Click
        Dim tmpCardNo As String
        Dim DT As DataTable
        tmpCardNo = InputBox("Member Card No")
        ' InputBox returns an empty string both for a blank entry and for Cancel, and both exit
        ' without change.
        If tmpCardNo = "" Then
            Exit Sub
        Else

            DT = New DataTable
            DT = daMember.GetMemberDetailByMemberCardNo(tmpCardNo)
            If DT.Rows.Count = 0 Then
                MsgBox("No Customer Found", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                ' Only the first matching member is used.
                cboCustomer.EditValue = DT.Rows(0)("ID")
                lblCredit.Text = DT.Rows(0)("Credit").ToString
                ' CDec keeps any fraction, so a credit of 0.4 ticks use credit.
                If CDec(lblCredit.Text) > 0 Then
                    chkUseCredit.Checked = True
                Else
                    chkUseCredit.Checked = False
                End If

                ' Called directly because the checkbox may already be in the right state, in which
                ' case CheckedChanged would not fire and the total would not be recomputed.
                CalculateNetTotal()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any toggle of use credit recomputes the net total.
    ''' </summary>
    Private Sub chkUseCredit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseCredit.CheckedChanged
        CalculateNetTotal()
    End Sub

    ''' <summary>
    ''' Each edit of the deposit recomputes the net total.
    ''' </summary>
    Private Sub txtDeposit_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDeposit.EditValueChanged
        CalculateNetTotal()
    End Sub

#End Region

End Class
