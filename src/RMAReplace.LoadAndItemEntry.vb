' Sets up a return/replacement entry form and manages its line-item grid. On load it fills the
' customer, category and sales person lookups, then prepares dtDetail in one of three ways chosen
' by Action: "ADD" starts a new record, "EDIT" loads the stored header and detail rows for
' MasterCode, and "PASS" turns the rows of dtOrder into detail rows. Choosing a category reloads
' the item list and builds up to eight brand links, and clicking a link narrows the item list
' further. Choosing an item fills the entry fields, btnAddToList appends a row to dtDetail, and
' btnUp and btnDown reorder rows by swapping their SeqNo values and rebinding the grid to a view
' sorted by SeqNo.
Partial Public Class RMAReplace
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The saved grid layout is restored before the lookups are filled. The sales person defaults
    ''' to ID 1 and the credit label to 0, and LoadDetail may overwrite both in EDIT mode. In every
    ''' branch the detail table's ID column is made AutoIncrement from seed 1, because the Up and
    ''' Down buttons find rows by ID.
    ''' </summary>
    Private Sub RMAReplace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.loadLayout(GridControl1, Filename)
        cboDate.DateTime = Now
        GridView1.IndicatorWidth = 30

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)

        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

        cboDate.DateTime = Now
        cboSalesPerson.EditValue = 1
        lblCredit.Text = 0
        If Action = "ADD" Then
            ' In ADD mode the detail table is requested with -1 instead of a master code, and the
            ' customer defaults to the ID returned by GetCashID.
            dtDetail = daRMA.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"
            cboCustomer.EditValue = daRMA.GetCashID()
        Else
            If Action = "EDIT" Then
                ' The header controls are filled before the detail rows load. dtTempDetail is a
                ' separate copy of the loaded rows, so later edits to dtDetail do not change it.
                ' When Cancelled is 1, the record opens with Save disabled.
                LoadDetail()
                dtDetail = daRMA.GetTTDetail(MasterCode)
                dtDetail.Columns("ID").AutoIncrement = True
                dtDetail.Columns("ID").AutoIncrementSeed = 1
                dtTempDetail = dtDetail.Copy
                GridControl1.DataSource = dtDetail
                btnPrint.Enabled = True
                If Cancelled = 1 Then
                    btnSave.Enabled = False
                End If
            Else
                If Action = "PASS" Then
                    moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
                    dtDetail = daRMA.GetTTDetail(-1)
                    dtDetail.Columns("ID").AutoIncrement = True
                    dtDetail.Columns("ID").AutoIncrementSeed = 1
                    txtMasterCode.Text = "<<New Code>>"
                    ' The customer comes from the member card number in the first dtPax row, so
                    ' dtPax must hold at least one row or Rows(0) throws.
                    cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0)("MemberCardNo").ToString())

                    ' Each order row becomes one detail row numbered from 1, so three order rows
                    ' get SeqNo 1, 2 and 3. SubTotal is copied from the order rather than
                    ' recalculated, the serial number is blank, UOM is "Units", and discount,
                    ' point, commission, profit and warranty start at zero.
                    For i As Integer = 0 To dtOrder.Rows.Count - 1
                        dtDetail.Rows.Add()
                        dtDetail.Rows(i)("SeqNo") = i + 1
                        dtDetail.Rows(i)("ItemID") = dtOrder.Rows(i)("ItemID")
                        dtDetail.Rows(i)("ItemCode") = dtOrder.Rows(i)("ItemCode")
                        dtDetail.Rows(i)("ItemName") = dtOrder.Rows(i)("ItemName")
                        dtDetail.Rows(i)("ItemDesc") = dtOrder.Rows(i)("ItemDesc")
                        dtDetail.Rows(i)("ItemCategory") = dtOrder.Rows(i)("ItemCategoryName")
                        dtDetail.Rows(i)("ItemCategoryID") = dtOrder.Rows(i)("ItemCategoryID")
                        dtDetail.Rows(i)("ItemSerialNo") = ""
                        dtDetail.Rows(i)("UnitPrice") = dtOrder.Rows(i)("UnitPrice")
                        dtDetail.Rows(i)("Quantity") = dtOrder.Rows(i)("ItemQty")
                        dtDetail.Rows(i)("UOM") = "Units"
                        dtDetail.Rows(i)("Discount") = 0
                        dtDetail.Rows(i)("SubTotal") = dtOrder.Rows(i)("SubTotal")
                        dtDetail.Rows(i)("Point") = 0
                        dtDetail.Rows(i)("Commision") = 0
                        dtDetail.Rows(i)("Profit") = 0
                        dtDetail.Rows(i)("WarrantyMonth") = 0
                    Next

                    GridControl1.DataSource = dtDetail
                    ' The net total is read from the grid's summary for the total column. This
                    ' only works after the DataSource assignment above has bound the rows.
                    lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the header controls from the first master row for MasterCode. Any exception, such as
    ''' an empty result making Rows(0) throw or a null in a column assigned without ToString, shows
    ''' its message and leaves the controls set before the failure as they are.
    ''' </summary>
    Private Sub LoadDetail()
        Try
            dtMaster = daRMA.GetMasterDetailByMasterCode(MasterCode)
            ' dtTempMaster is assigned the same DataTable object, not a copy like dtTempDetail, so
            ' changes to one are seen through the other.
            dtTempMaster = dtMaster
            lblCategory.Text = dtMaster.Rows(0)("Category")
            txtMasterCode.Text = dtMaster.Rows(0)("MasterCode").ToString
            cboCustomer.EditValue = dtMaster.Rows(0)("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0)("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0)("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0)("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0)("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0)("NetAmount").ToString
            cboPaymentMethod.Text = dtMaster.Rows(0)("PaymentMethod").ToString

            txtChequeNo.Text = dtMaster.Rows(0)("ChequeNo").ToString

            txtReceivedAmount.Text = dtMaster.Rows(0)("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0)("PaymentInfo").ToString
            chkUseCredit.EditValue = dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0)("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0)("CourierCompany").ToString
            txtContactName.Text = dtMaster.Rows(0)("ContactName").ToString
            txtContactNo.Text = dtMaster.Rows(0)("ContactNo").ToString
            txtRepairRemark.Text = dtMaster.Rows(0)("Remarks").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a 1-based row number in the row indicator, so handle 0 shows "1". Negative handles
    ''' belong to special rows such as group rows and keep their default text. The IndicatorWidth of
    ''' 30 set on load leaves room for the number.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

    ''' <summary>
    ''' An empty category selection stops before any query runs. Otherwise the item lookup is
    ''' reloaded. When OS_HideZeroBalanceItem is on, items with no balance quantity are left out.
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue = Nothing Then
            Exit Sub
        End If
        ' For category ID 1 the item list is not filtered by category. Every other ID adds a
        ' Category condition built from the selected value.
        If cboCategory.EditValue = 1 Then
            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
            End If
        Else

            If moOptionSetting.OS_HideZeroBalanceItem = True Then
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
            Else
                moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
            End If

        End If

        Dim dt As New DataTable
        Dim item As New clsItem
        dt = item.GetItemBrand(cboCategory.EditValue)
        ' Links from the previous category are removed before any new ones are built, so brand
        ' links do not pile up when the category changes.
        RemoveBrandLinks(Me)
        ' When the category has no brands, the method returns here with no links on the form.
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim sum As Integer

        ' Links go 25 pixels below the item box, left to right, and sum tracks the width used so
        ' far. For example, if the first link is 40 wide, the second starts at the item box X plus
        ' 40 plus Gap. Each link's width is read after AutoSize has sized it to its text, so there
        ' is exactly one Gap between neighbouring links.
        If dt.Rows.Count > 0 Then
            Dim lnkBrand01 As New LinkLabel()
            lnkBrand01.Name = "lnkBrand01"
            lnkBrand01.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
            lnkBrand01.Text = dt.Rows(0)("ItemBrand").ToString
            lnkBrand01.AutoSize = True
            Me.Controls.Add(lnkBrand01)
            ' Every brand link shares Link_Click, which reads the brand from the clicked link's
            ' text.
            AddHandler lnkBrand01.Click, AddressOf Link_Click
            sum = sum + lnkBrand01.Width
        End If
        If dt.Rows.Count > 1 Then
            Dim lnkBrand02 As New LinkLabel()
            lnkBrand02.Name = "lnkBrand02"
            lnkBrand02.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand02.Text = dt.Rows(1)("ItemBrand").ToString
            lnkBrand02.AutoSize = True
            Me.Controls.Add(lnkBrand02)
            AddHandler lnkBrand02.Click, AddressOf Link_Click
            sum = sum + lnkBrand02.Width + Gap
        End If
        If dt.Rows.Count > 2 Then
            Dim lnkBrand03 As New LinkLabel()
            lnkBrand03.Name = "lnkBrand03"
            lnkBrand03.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand03.Text = dt.Rows(2)("ItemBrand").ToString
            lnkBrand03.AutoSize = True
            Me.Controls.Add(lnkBrand03)
            AddHandler lnkBrand03.Click, AddressOf Link_Click
            sum = sum + lnkBrand03.Width + Gap
        End If
        If dt.Rows.Count > 3 Then
            Dim lnkBrand04 As New LinkLabel()
            lnkBrand04.Name = "lnkBrand04"
            lnkBrand04.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand04.Text = dt.Rows(3)("ItemBrand").ToString
            lnkBrand04.AutoSize = True
            Me.Controls.Add(lnkBrand04)
            AddHandler lnkBrand04.Click, AddressOf Link_Click
            sum = sum + lnkBrand04.Width + Gap
        End If
        If dt.Rows.Count > 4 Then
            Dim lnkBrand05 As New LinkLabel()
            lnkBrand05.Name = "lnkBrand05"
            lnkBrand05.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand05.Text = dt.Rows(4)("ItemBrand").ToString
            lnkBrand05.AutoSize = True
            Me.Controls.Add(lnkBrand05)
            AddHandler lnkBrand05.Click, AddressOf Link_Click
            sum = sum + lnkBrand05.Width + Gap
        End If
        If dt.Rows.Count > 5 Then
            Dim lnkBrand06 As New LinkLabel()
            lnkBrand06.Name = "lnkBrand06"
            lnkBrand06.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand06.Text = dt.Rows(5)("ItemBrand").ToString
            lnkBrand06.AutoSize = True
            Me.Controls.Add(lnkBrand06)
            AddHandler lnkBrand06.Click, AddressOf Link_Click
            sum = sum + lnkBrand06.Width + Gap
        End If
        If dt.Rows.Count > 6 Then
            Dim lnkBrand07 As New LinkLabel()
            lnkBrand07.Name = "lnkBrand07"
            lnkBrand07.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand07.Text = dt.Rows(6)("ItemBrand").ToString
            lnkBrand07.AutoSize = True
            Me.Controls.Add(lnkBrand07)
            AddHandler lnkBrand07.Click, AddressOf Link_Click
            sum = sum + lnkBrand07.Width + Gap
        End If
        ' The eighth and last link. Brand rows after the eighth get no link.
        If dt.Rows.Count > 7 Then
            Dim lnkBrand08 As New LinkLabel()
            lnkBrand08.Name = "lnkBrand08"
            lnkBrand08.Location = New Point(cboItem.Location.X + sum + Gap, cboItem.Location.Y + 25)
            lnkBrand08.Text = dt.Rows(7)("ItemBrand").ToString
            lnkBrand08.AutoSize = True
            Me.Controls.Add(lnkBrand08)
            AddHandler lnkBrand08.Click, AddressOf Link_Click
            sum = sum + lnkBrand08.Width + Gap
        End If
    End Sub

    ''' <summary>
    ''' Reloads the item list for the current category and the clicked brand, using the same balance
    ''' filter as a category change. Unlike that path, category 1 is also filtered by category here.
    ''' Single quotes in the brand are doubled so a name like O'Neil becomes 'O''Neil' inside the
    ''' SQL literal.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lnkBrand As LinkLabel = DirectCast(sender, LinkLabel)
        Dim stCode As String
        stCode = lnkBrand.Text
        If moOptionSetting.OS_HideZeroBalanceItem = True Then
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & stCode.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        Else
            moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & stCode.Replace("'", "''") & "'", "ID", "ItemName", "Item", cboItem)
        End If
    End Sub

#Region "ADD TO LIST LIST question"
    ''' <summary>
    ''' Fills the entry fields for the chosen item. GetItemDetail must return at least one row.
    ''' Setting price to 0, quantity to 1 and discount to 0 fires the shared edit handler, which
    ''' recalculates the subtotal.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If
        Dim dt As New DataTable
        dt = daItem.GetItemDetail(cboItem.EditValue)
        txtUnitPrice.Text = 0
        txtQty.Text = 1
        txtDiscount.Text = 0

        txtLastSellingPrice.Text = dt.Rows(0)("LastSellingPrice").ToString
        txtUnitCost.Text = dt.Rows(0)("UnitCost").ToString
        txtUnitCost.Text = 0
        txtBalance.Text = dt.Rows(0)("BalanceQty").ToString
        txtCode.Text = dt.Rows(0)("ItemCode").ToString
        ' A null NoStockControl value is shown as 0 (unchecked).
        chkNoNeedStockControl.EditValue = IIf(IsDBNull(dt.Rows(0)("NoStockControl")) = True, 0, dt.Rows(0)("NoStockControl"))

        'Load Picture
        Me.PictureEdit1.Image = Nothing
        ' The picture is cleared first. A null, non-byte or undecodable Picture value raises an
        ' exception that is caught and ignored, so the item is shown with no image.
        Try
            Dim bytImage As Byte() = CType(dt.Rows(0)("Picture"), Byte())
            Dim memStream As New IO.MemoryStream(bytImage)
            Me.PictureEdit1.Image = Image.FromStream(memStream)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Price, discount and quantity share this handler, so a change to any of them recomputes the
    ''' subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        Call CalculateSubTotal()
    End Sub

    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        txtBarcode.Focus()
    End Sub

    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub

    ''' <summary>
    ''' Copies the entry fields into a new detail row. Text values are converted to the column types
    ''' when assigned, so text that a column cannot convert raises an exception. After the row is
    ''' added, RefreshTTDetail and CalculateNetTotal update the display and the total, and the
    ''' serial box is cleared for the next item.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If
        Dim rownum As Integer
        Dim row_ID As Integer = 0

        ' The row count before Add is the index of the new row. SeqNo is one above the highest
        ' SeqNo already in the table.
        rownum = dtDetail.Rows.Count
        dtDetail.Rows.Add()
        dtDetail.Rows(rownum)("SeqNo") = NextSeqNo(dtDetail)
        dtDetail.Rows(rownum)("ItemID") = cboItem.EditValue
        dtDetail.Rows(rownum)("ItemCode") = txtCode.Text
        dtDetail.Rows(rownum)("ItemName") = cboItem.Text
        dtDetail.Rows(rownum)("ItemDesc") = ""
        dtDetail.Rows(rownum)("ItemCategory") = cboCategory.Text
        dtDetail.Rows(rownum)("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(rownum)("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(rownum)("Quantity") = txtQty.Text
        dtDetail.Rows(rownum)("UOM") = cboUOM.Text
        dtDetail.Rows(rownum)("Discount") = txtDiscount.Text
        dtDetail.Rows(rownum)("SubTotal") = txtSubTotal.Text

        dtDetail.Rows(rownum)("Point") = 0
        dtDetail.Rows(rownum)("Commision") = 0
        dtDetail.Rows(rownum)("Profit") = 0
        dtDetail.Rows(rownum)("WarrantyMonth") = 0
        ' ItemDesc is first set blank and then here to the serial number, so the serial number is
        ' what the row keeps.
        dtDetail.Rows(rownum)("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)

        dtDetail.Rows(rownum)("ItemBrand") = 0
        RefreshTTDetail()
        Call CalculateNetTotal()
        txtSerialNo.Text = ""
    End Sub

    ''' <summary>
    ''' The selected row handle comes from ArrayToString applied to the selected rows. The row is
    ''' swapped with the one above by exchanging SeqNo values. Rows are matched in dtDetail by their
    ''' unique ID rather than by position, because grid handles follow the sorted view and not the
    ''' table order.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim ap As Integer
        ap = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        If (ap = 0) Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
        Else
            Dim seqIntUP, idIntUP, idIntDOWN, seqIntDOWN As Integer
            seqIntDOWN = GridView1.GetRowCellValue(ap, Me.GridView1.Columns("SeqNo"))
            seqIntUP = GridView1.GetRowCellValue(ap - 1, Me.GridView1.Columns("SeqNo"))
            idIntDOWN = GridView1.GetRowCellValue(ap, Me.GridView1.Columns("ID"))
            idIntUP = GridView1.GetRowCellValue(ap - 1, Me.GridView1.Columns("ID"))

            For Each row As DataRow In dtDetail.Rows
                If row("ID") = idIntDOWN Then
                    row("SeqNo") = seqIntUP
                End If
                If row("ID") = idIntUP Then
                    row("SeqNo") = seqIntDOWN
                End If
            Next
            ' The grid is rebound to a view sorted by SeqNo so the swap shows on screen, and focus
            ' follows the moved row. For example, with the rows at handles 2 and 3 holding SeqNo 3
            ' and 4, moving handle 3 up gives it SeqNo 3 and puts it at handle 2.
            Dim DV As New DataView(dtDetail)
            DV.Sort = "SeqNo ASC"
            GridControl1.DataSource = DV
            GridView1.FocusedRowHandle = ap - 1
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnUp and swaps SeqNo with the row below. The last handle, RowCount - 1, counts as
    ''' the bottom, and focus moves to ap + 1 after the rebind.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim ap As Integer
        ap = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)

        If (ap = GridView1.RowCount - 1) Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
        Else
            Dim seqIntUP, idIntUP, idIntDOWN, seqIntDOWN As Integer
            seqIntDOWN = GridView1.GetRowCellValue(ap, Me.GridView1.Columns("SeqNo"))
            seqIntUP = GridView1.GetRowCellValue(ap + 1, Me.GridView1.Columns("SeqNo"))

            idIntDOWN = GridView1.GetRowCellValue(ap, Me.GridView1.Columns("ID"))
            idIntUP = GridView1.GetRowCellValue(ap + 1, Me.GridView1.Columns("ID"))

            For Each row As DataRow In dtDetail.Rows
                If row("ID") = idIntDOWN Then
                    row("SeqNo") = seqIntUP
                End If
                If row("ID") = idIntUP Then
                    row("SeqNo") = seqIntDOWN
                End If
            Next
            Dim DV As New DataView(dtDetail)
            DV.Sort = "SeqNo ASC"
            GridControl1.DataSource = DV

            GridView1.FocusedRowHandle = ap + 1
        End If
    End Sub

#End Region

End Class
