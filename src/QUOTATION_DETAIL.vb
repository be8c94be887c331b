' Runs a quotation entry form whose line items are held in dtDetail and shown in GridControl1. On
' load it fills the lookups and then branches on Action: ADD starts an empty line table, EDIT and
' REV read the saved master row and lines (REV also builds a revision code), and PASS copies the
' rows of dtOrder into a new quotation. Choosing a category reloads the item lookup, choosing an
' item fills the entry boxes, and Add To List appends a line from those boxes tagged T0 or T6 for
' GST. Grid edits recompute a line's subtotal, GST, cost and profit. Up, Down and Delete find
' lines by the ID column, which every load path sets to auto-increment from 1.
Partial Public Class QUOTATION
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub QUOTATION_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim lnSalesPerson As Integer

        moPublicFunction.loadLayout(Me.GridControl1, Me.Filename)


        cboDate.DateTime = Now
        ' Leaves room for the row numbers that GridView1_CustomDrawRowIndicator writes into the
        ' indicator column.
        GridView1.IndicatorWidth = 30
        ' This customer list leaves out category 3. The PASS branch reloads it without that filter
        ' before it sets the customer from a member card.
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 AND Category <> 3 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)


        cboDate.DateTime = Now
        ' The category handler treats 1 as "all active items", so this default lists every item in
        ' cboItem.
        cboCategory.EditValue = 1

        ' Sales person 1 is the fallback. The ADD branch replaces it with the current user's sales
        ' person when one is found.
        cboSalesPerson.EditValue = 1

        lblCredit.Text = 0


        ' Only the two staff levels lose the Show More button. ADMIN and any other level leave it
        ' unchanged.
        Select Case moPublicValue.CurrUserLevel
            Case "ADMIN"
            Case "FIRST LEVEL STAFF"
                btnShowMore.Enabled = False
            Case "SECOND LEVEL STAFF"
                btnShowMore.Enabled = False
        End Select


        ' Action picks the load path. Any value other than ADD, EDIT, REV or PASS runs none of the
        ' branches below.
        If Me.Action = "ADD" Then
            ' GetTTDetail is called with -1 on both paths that start a new quotation (ADD and
            ' PASS). Making ID auto-increment gives each added row a distinct ID, which Up, Down
            ' and Delete match on.
            dtDetail = daSales.GetTTDetail(-1)
            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1

            txtMasterCode.Text = "<<New Code>>"

            ' A result of 0 means the user has no sales person, so the default of 1 is kept.
            lnSalesPerson = daSales.GetSalesPersonIDByUserID()

            If lnSalesPerson = 0 Then
                cboSalesPerson.EditValue = 1
            Else
                cboSalesPerson.EditValue = lnSalesPerson
            End If

        ElseIf Me.Action = "EDIT" Then


            ' LoadDetail has to run first because it fills the header controls, including
            ' txtMasterCode, from the master row.
            LoadDetail()
            Me.dtDetail = daSales.GetTTDetail(Me.MasterCode)
            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1
            ' Copy makes a separate table, so later edits to dtDetail leave this snapshot of the
            ' loaded lines unchanged.
            dtTempDetail = dtDetail.Copy()
            GridControl1.DataSource = dtDetail
            btnPrint.Enabled = True
            ' A cancelled quotation can still be opened and printed, but it cannot be saved.
            If Me.Cancelled = 1 Then
                btnSave.Enabled = False
            End If

        ElseIf Me.Action = "REV" Then

            LoadDetail()
            Me.dtDetail = daSales.GetTTDetail(Me.MasterCode)
            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1
            dtTempDetail = dtDetail.Copy()
            GridControl1.DataSource = dtDetail
            btnPrint.Enabled = True
            If Me.Cancelled = 1 Then
                btnSave.Enabled = False
            End If

            Dim strOriginalCode, strNewCode As String
            Dim lnRevCount As Integer

            ' If the code already has a revision suffix, its last four characters are dropped
            ' before counting. For example, Q100-R01 becomes Q100, so revisions always count from
            ' the base code.
            If txtMasterCode.Text.Contains("-R") Then
                strOriginalCode = Mid(txtMasterCode.Text, 1, txtMasterCode.Text.Length - 4)
            Else
                strOriginalCode = txtMasterCode.Text
            End If
            lnRevCount = daSales.GetRevisionCOunt(strOriginalCode)

            ' The count is padded to two digits. A count of 3 on base Q100 gives Q100-R03.
            strNewCode = strOriginalCode & "-R" & lnRevCount.ToString("00")
            txtMasterCode.Text = strNewCode

        ElseIf Me.Action = "PASS" Then

            ' The customer list is reloaded without the category filter so that the member's
            ' customer can be found.
            moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

            dtDetail = daSales.GetTTDetail(-1)
            Me.dtDetail.Columns("ID").AutoIncrement = True
            Me.dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"
            ' The customer comes from the member card number on the first row of dtPax, so dtPax
            ' must hold at least one row here.
            cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0)("MemberCardNo").ToString)

            ' Each dtOrder row becomes one line, numbered 1, 2, 3 in order. Rows(lnI) is the row
            ' just added only because dtDetail holds no rows before the loop.
            For lnI As Integer = 0 To dtOrder.Rows.Count - 1
                dtDetail.Rows.Add()
                dtDetail.Rows(lnI)("SeqNo") = lnI + 1
                dtDetail.Rows(lnI)("ItemID") = dtOrder.Rows(lnI)("ItemID")
                dtDetail.Rows(lnI)("ItemCode") = dtOrder.Rows(lnI)("ItemCode")
                dtDetail.Rows(lnI)("ItemName") = dtOrder.Rows(lnI)("ItemName")
                dtDetail.Rows(lnI)("ItemDesc") = dtOrder.Rows(lnI)("ItemDesc")
                dtDetail.Rows(lnI)("ItemCategory") = dtOrder.Rows(lnI)("ItemCategoryName")
                dtDetail.Rows(lnI)("ItemCategoryID") = dtOrder.Rows(lnI)("ItemCategoryID")
                ' Serial number, unit, discount, point, commission, profit and warranty are not
                ' taken from dtOrder. They get fixed defaults instead.
                dtDetail.Rows(lnI)("ItemSerialNo") = ""
                dtDetail.Rows(lnI)("UnitPrice") = dtOrder.Rows(lnI)("UnitPrice")
                dtDetail.Rows(lnI)("Quantity") = dtOrder.Rows(lnI)("ItemQty")
                dtDetail.Rows(lnI)("UOM") = "Units"
                dtDetail.Rows(lnI)("Discount") = 0
                dtDetail.Rows(lnI)("SubTotal") = dtOrder.Rows(lnI)("SubTotal")
                dtDetail.Rows(lnI)("Point") = 0
                dtDetail.Rows(lnI)("Commision") = 0
                dtDetail.Rows(lnI)("Profit") = 0
                dtDetail.Rows(lnI)("WarrantyMonth") = 0

            Next

            GridControl1.DataSource = Me.dtDetail
            ' The net total label is read from the TotalAmount column summary after the grid is
            ' bound to the copied lines.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)


        End If


    End Sub

    ''' <summary>
    ''' Copies the first master row for MasterCode into the header controls. On any error, including
    ''' an empty result where Rows(0) fails, the message is shown and the controls not yet reached
    ''' keep their earlier values.
    ''' </summary>
    Private Sub LoadDetail()

        Try

            Me.dtMaster = daSales.GetMasterDetail(Me.MasterCode)
            ' This assigns the same table object, not a copy, so dtTempMaster always shows exactly
            ' what dtMaster holds.
            Me.dtTempMaster = Me.dtMaster

            lblCategory.Text = Me.dtMaster.Rows(0)("Category")
            txtMasterCode.Text = Me.dtMaster.Rows(0)("MasterCode").ToString
            Me.cboCustomer.EditValue = Me.dtMaster.Rows(0)("CustomerID")
            cboDate.DateTime = Me.dtMaster.Rows(0)("TTDate")
            Me.cboSalesPerson.EditValue = Me.dtMaster.Rows(0)("SalesPerson")
            Me.txtDeposit.Text = Me.dtMaster.Rows(0)("Deposit").ToString
            Me.txtMemberUseCredit.Text = Me.dtMaster.Rows(0)("UsedCreditAmount").ToString

            lblNetTotal2.Text = Me.dtMaster.Rows(0)("NetAmount").ToString
            cboPaymentMethod.Text = Me.dtMaster.Rows(0)("PaymentMethod").ToString
            txtChequeNo.Text = Me.dtMaster.Rows(0)("ChequeNo").ToString
            txtReceivedAmount.Text = Me.dtMaster.Rows(0)("ReceivedAmount").ToString
            txtPaymentInfo.Text = Me.dtMaster.Rows(0)("PaymentInfo").ToString
            chkUseCredit.EditValue = Me.dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = Me.dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = Me.dtMaster.Rows(0)("OrderNo").ToString
            txtCourierNo.Text = Me.dtMaster.Rows(0)("CourierNo").ToString
            txtRemark1.Text = Me.dtMaster.Rows(0)("Remark1").ToString
            txtRemark2.Text = Me.dtMaster.Rows(0)("Remark2").ToString
            txtRemark3.Text = Me.dtMaster.Rows(0)("Remark3").ToString
            cboTerm.Text = Me.dtMaster.Rows(0)("Term").ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Numbers data rows from 1. Negative row handles, which the grid uses for non-data rows, keep
    ''' their default text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

    Private Sub GridView1_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged

        ' Only edits in the columns captioned Unit Cost, Unit Price, Quantity or Discount trigger
        ' a recalculation.
        If GridView1.RowCount = 0 Then Exit Sub

        If e.Column.Caption = "Unit Cost" Or e.Column.Caption = "Unit Price" Or e.Column.Caption = "Quantity" Or e.Column.Caption = "Discount" Then

            Dim lnUnitPrice, lnQty, lnDisc, lnGSTAmt, lnGSTInc As Double
            Dim lnCost, lnSubTot, lnTotalCost, lnProfit As Double

            ' Cells are read by field name, but the check above uses captions. Renaming a caption
            ' therefore stops the recalculation for that column.
            lnUnitPrice = GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("UnitPrice"))
            lnCost = GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("UnitCost"))
            lnQty = GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("Quantity"))
            lnDisc = GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("Discount"))
            lnGSTAmt = GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("GSTAmount"))
            lnGSTInc = GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("SubTotalIncGST"))

            ' The subtotal is the gross line amount less discount, and GST is recomputed on it for
            ' T6 lines. For example, price 10, quantity 3 and discount 2 give 28. A unit cost of 6
            ' then gives a total cost of 18 and a profit of 10.
            lnSubTot = (lnUnitPrice * lnQty) - lnDisc
            ' Lines that are not T6 keep whatever GSTAmount is already in the row; a T0 line added
            ' by btnAddToList_Click has 0. For a T6 subtotal of 28, GST is 1.68.
            If Convert.ToString(GridView1.GetRowCellValue(e.RowHandle, GridView1.Columns("GSTCode"))) = "T6" Then
                lnGSTAmt = Math.Round(lnSubTot * 0.06, 2)
            End If
            ' Continuing the example, a subtotal of 28 plus 1.68 GST gives 29.68 including GST.
            lnGSTInc = lnSubTot + lnGSTAmt
            lnTotalCost = lnCost * lnQty
            lnProfit = lnSubTot - lnTotalCost


            GridView1.SetRowCellValue(e.RowHandle, GridView1.Columns("SubTotal"), lnSubTot)
            GridView1.SetRowCellValue(e.RowHandle, GridView1.Columns("GSTAmount"), lnGSTAmt)
            GridView1.SetRowCellValue(e.RowHandle, GridView1.Columns("SubTotalIncGST"), lnGSTInc)
            GridView1.SetRowCellValue(e.RowHandle, GridView1.Columns("TotalCost"), lnTotalCost)
            GridView1.SetRowCellValue(e.RowHandle, GridView1.Columns("ProfitMargin"), lnProfit)

        End If

    End Sub

    ''' <summary>
    ''' Category 1 lists every active item, and any other category filters Items by that ID. When
    ''' the category is cleared, the item list is left as it was.
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged

        If cboCategory.EditValue = Nothing Then Exit Sub

        If cboCategory.EditValue = 1 Then
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        Else
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & CInt(cboCategory.EditValue) & " ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        End If


    End Sub

    ''' <summary>
    ''' Fills the entry boxes from the first detail row of the chosen item and resets quantity to 1
    ''' and discount to 0. Changing these boxes also fires the shared handler below that calls
    ''' CalculateSubTotal.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles cboItem.EditValueChanged

        If cboItem.EditValue = Nothing Then Exit Sub

        Dim dtTemp As New DataTable

        dtTemp = daItem.GetItemDetail(CInt(cboItem.EditValue))
        txtUnitPrice.Text = dtTemp.Rows(0)("UnitPrice").ToString
        txtQty.Text = 1
        txtDiscount.Text = 0
        txtLastSellingPrice.Text = dtTemp.Rows(0)("LastSellingPrice").ToString
        txtUnitCost.Text = dtTemp.Rows(0)("UnitCost").ToString
        txtBalance.Text = dtTemp.Rows(0)("BalanceQty").ToString
        txtCode.Text = dtTemp.Rows(0)("ItemCode").ToString
        ' btnAddToList_Click looks up this supply GST code to decide between T0 and T6.
        txtGSTType.Text = dtTemp.Rows(0)("SupplyGSTCode").ToString

        ' If the picture is empty or unreadable, the picture is cleared.
        Try
            Dim tmpArray As Byte() = dtTemp.Rows(0)("Picture")
            Dim tmpStream As New System.IO.MemoryStream(tmpArray)
            PictureEdit1.Image = Image.FromStream(tmpStream)
        Catch ex As Exception
            PictureEdit1.Image = Nothing
        End Try


        Exit Sub


    End Sub

    ''' <summary>
    ''' A single handler serves price, discount and quantity, so a change in any of the three
    ''' recalculates the subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged


        CalculateSubTotal()

    End Sub


    Private Sub btnGotoBarcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click

        txtBarcode.Focus()

    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click

        txtSerialNo.Focus()

    End Sub

    Private Sub btnAddToList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddToList.Click

        ' No line is added until an item has been chosen.
        If cboItem.EditValue = Nothing Then Exit Sub

        Dim lnRowCount As Integer
        Dim lnCounter As Integer = 0

        lnRowCount = dtDetail.Rows.Count

        dtDetail.Rows.Add()
        ' lnRowCount is read before Add, so it is the new row's index. SeqNo is one above the
        ' highest SeqNo already in the table.
        dtDetail.Rows(lnRowCount)("SeqNo") = NextSeqNo(dtDetail)
        dtDetail.Rows(lnRowCount)("ItemID") = cboItem.EditValue
        dtDetail.Rows(lnRowCount)("ItemCode") = txtCode.Text
        dtDetail.Rows(lnRowCount)("ItemName") = cboItem.Text
        dtDetail.Rows(lnRowCount)("ItemDesc") = ""
        dtDetail.Rows(lnRowCount)("ItemCategory") = cboCategory.Text
        dtDetail.Rows(lnRowCount)("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(lnRowCount)("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(lnRowCount)("Quantity") = txtQty.Text
        dtDetail.Rows(lnRowCount)("UOM") = cboUOM.Text
        dtDetail.Rows(lnRowCount)("Discount") = txtDiscount.Text
        dtDetail.Rows(lnRowCount)("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(lnRowCount)("Point") = 0
        dtDetail.Rows(lnRowCount)("Commision") = 0
        dtDetail.Rows(lnRowCount)("Profit") = 0
        dtDetail.Rows(lnRowCount)("WarrantyMonth") = 0

        ' A GST percent of 0 for the item's code makes the line T0. Any other percent makes it T6,
        ' and the GST is fixed at 6 percent rather than the returned percent. For example, a
        ' subtotal of 50 gives GST 3 and 53 including GST. The code is also placed in front of
        ' ItemName.
        If daGST.GetGSTPercent(txtGSTType.Text) = 0 Then
            dtDetail.Rows(lnRowCount)("GSTCode") = "T0"
            dtDetail.Rows(lnRowCount)("GSTAmount") = 0
            dtDetail.Rows(lnRowCount)("SubTotalIncGST") = txtSubTotal.Text
            dtDetail.Rows(lnRowCount)("ItemName") = "T0 " & cboItem.Text
        Else
            dtDetail.Rows(lnRowCount)("GSTCode") = "T6"
            dtDetail.Rows(lnRowCount)("GSTAmount") = Math.Round(CDbl(txtSubTotal.Text) * 0.06, 2)
            dtDetail.Rows(lnRowCount)("SubTotalIncGST") = txtSubTotal.Text + dtDetail.Rows(lnRowCount)("GSTAmount")
            dtDetail.Rows(lnRowCount)("ItemName") = "T6 " & cboItem.Text
        End If

        ' Adding and deleting both run these two calls afterwards, so the grid and the total keep
        ' up with dtDetail.
        RefreshTTDetail()
        CalculateNetTotal()

    End Sub

    ''' <summary>
    ''' Moves the selected line up one place. It swaps SeqNo with the line above, finding both rows
    ''' in dtDetail by ID, and then rebinds the grid to a view sorted by SeqNo.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click

        If GridView1.RowCount = 0 Then Exit Sub

        Dim lnTopSeq, lnBottomSeq, lnTopID, lnBottomID As Integer

        Dim lnRowHandle As Integer
        lnRowHandle = CInt(moPublicFunction.ArrayToString(GridView1.GetSelectedRows()))

        ' Handle 0 is the first row shown, so there is nothing above it to swap with.
        If lnRowHandle = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        lnBottomSeq = GridView1.GetRowCellValue(lnRowHandle, GridView1.Columns("SeqNo"))
        lnTopSeq = GridView1.GetRowCellValue(lnRowHandle - 1, GridView1.Columns("SeqNo"))

        lnBottomID = GridView1.GetRowCellValue(lnRowHandle, GridView1.Columns("ID"))
        lnTopID = GridView1.GetRowCellValue(lnRowHandle - 1, GridView1.Columns("ID"))

        ' swap the seq between two items

        For Each dataRow As DataRow In Me.dtDetail.Rows

            If dataRow("ID") = lnBottomID Then
                dataRow("SeqNo") = lnTopSeq
            End If
            If dataRow("ID") = lnTopID Then
                dataRow("SeqNo") = lnBottomSeq
            End If

        Next


        'Get data from datatable and order by seqno ASC
        Dim sorted As New DataView(dtDetail)
        sorted.Sort = "SeqNo ASC"

        ' Binding to a new sorted view makes row handles follow SeqNo order. For example, if
        ' handles 0 and 1 hold SeqNo 1 and 2, moving handle 1 up gives it SeqNo 1, so it now shows
        ' at handle 0, where focus is set.
        GridControl1.DataSource = sorted
        GridView1.FocusedRowHandle = lnRowHandle - 1

    End Sub

    ''' <summary>
    ''' Moves the selected line down one place, using the same SeqNo swap with the line below and
    ''' the same sorted rebind.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click

        If GridView1.RowCount = 0 Then Exit Sub

        Dim lnTopSeq, lnBottomSeq, lnTopID, lnBottomID As Integer

        Dim lnRowHandle As Integer
        lnRowHandle = CInt(moPublicFunction.ArrayToString(GridView1.GetSelectedRows()))

        ' The last handle is RowCount - 1, and that line cannot move further down.
        If lnRowHandle = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        lnTopSeq = GridView1.GetRowCellValue(lnRowHandle, GridView1.Columns("SeqNo"))
        lnBottomSeq = GridView1.GetRowCellValue(lnRowHandle + 1, GridView1.Columns("SeqNo"))

        lnTopID = GridView1.GetRowCellValue(lnRowHandle, GridView1.Columns("ID"))
        lnBottomID = GridView1.GetRowCellValue(lnRowHandle + 1, GridView1.Columns("ID"))


        For Each dataRow As DataRow In Me.dtDetail.Rows

            If dataRow("ID") = lnTopID Then
                dataRow("SeqNo") = lnBottomSeq
            End If

            If dataRow("ID") = lnBottomID Then
                dataRow("SeqNo") = lnTopSeq
            End If

        Next

        'Get data from datatable and order by seqno ASC
        Dim sorted As New DataView(dtDetail)
        sorted.Sort = "SeqNo ASC"

        GridControl1.DataSource = sorted
        ' Focus follows the moved line to its new handle, one below where it was.
        GridView1.FocusedRowHandle = lnRowHandle + 1

    End Sub

    ''' <summary>
    ''' Deletes the dtDetail row whose ID matches the selected grid row. The loop stops at the first
    ''' match.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If GridView1.RowCount < 1 Then Exit Sub


        Dim lnRowhandle, lnDTID As Integer

        lnRowhandle = CInt(moPublicFunction.ArrayToString(GridView1.GetSelectedRows()))
        lnDTID = CInt(GridView1.GetRowCellValue(lnRowhandle, GridView1.Columns("ID")))


        For Each dr As DataRow In Me.dtDetail.Rows
            If dr("ID") = lnDTID Then
                dr.Delete()
                Exit For
            End If
        Next


        ' AcceptChanges removes the deleted row from Rows at once. It also marks every remaining
        ' row as unchanged, so row states no longer record which lines were added or edited.
        dtDetail.AcceptChanges()

        RefreshTTDetail()
        CalculateNetTotal()


        Exit Sub

    End Sub

    ''' <summary>
    ''' Opens the item dialog in ADD mode, then reloads the categories once it closes.
    ''' </summary>
    Private Sub btnNewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewItem.Click

        Dim loItemDetail As New ItemDetail

        loItemDetail.Action = "ADD"
        loItemDetail.ShowDialog()

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        ' Setting the category to Nothing and then to 1 makes EditValueChanged reload the item
        ' list, even when 1 was already selected. The handler simply returns on Nothing.
        cboCategory.EditValue = Nothing
        cboCategory.EditValue = 1

    End Sub

    ''' <summary>
    ''' Returns False after a message when the received amount is blank or not numeric. No other
    ''' field is checked here.
    ''' </summary>
    Private Function DataValidate() As Boolean


        If txtReceivedAmount.Text = "" Or IsNumeric(txtReceivedAmount.Text) = False Then
            MsgBox("Please Fill In Amount in Numeric Format", vbExclamation)
            Return False
        End If


        Return True


    End Function


End Class
