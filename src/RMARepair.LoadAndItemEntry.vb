' Sets up a repair entry form and lets the user build its list of line items in dtDetail, which is
' bound to GridControl1. On load, the lookups are filled, and then Action chooses the starting
' state: "ADD" gives an empty list, "EDIT" reloads the header and lines for MasterCode, and "PASS"
' fills lines from dtOrder for the member in dtPax. Choosing a category reloads cboItem and builds
' up to eight brand links that narrow it further. Choosing an item fills the entry fields, and
' btnAddToList appends them as a row. btnUp and btnDown reorder rows by swapping SeqNo between
' rows found by ID and rebinding a view sorted on SeqNo.
Imports System.IO
Partial Public Class RMARepair
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Lookups are filled before any Action branch runs, because the branches assign EditValue to
    ''' cboCustomer, and a lookup holding no rows would show nothing for that ID. cboSalesPerson
    ''' starts at ID 1, and in "EDIT" LoadDetail then overwrites it.
    ''' </summary>
    Private Sub RMARepair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadLayout(GridControl1, Filename)

        cboDate.DateTime = Now

        ' Widens the row indicator so that the row numbers drawn by
        ' GridView1_CustomDrawRowIndicator fit.
        GridView1.IndicatorWidth = 30

        'LOAD DATA TO LOOKUP CONTROLS
        Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        Call LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        Call LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

        cboDate.DateTime = Now
        cboSalesPerson.EditValue = 1
        lblCredit.Text = 0

        'NEW CASH BILL
        If Action = "ADD" Then
            dtDetail = daRMA.GetTTDetail(-1)
            ' ID is made auto-increment from 1 so that every row added on this form gets its own
            ' ID. btnUp and btnDown locate rows by ID, not by position.
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            txtMasterCode.Text = "<<New Code>>"
            cboCustomer.EditValue = daRMA.GetCashID

            'EDIT OLD CASH BILL
        ElseIf Action = "EDIT" Then
            ' LoadDetail fills the header controls from the master row first, and the detail lines
            ' are then read for the same MasterCode.
            LoadDetail()

            dtDetail = daRMA.GetTTDetail(MasterCode)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            ' Copy makes a separate table, so later edits to dtDetail through the grid leave
            ' dtTempDetail holding the lines as they were loaded.
            dtTempDetail = dtDetail.Copy
            GridControl1.DataSource = dtDetail

            btnPrint.Enabled = True
            ' A bill whose Cancelled flag is 1 can be viewed and printed but not saved.
            If Cancelled = 1 Then
                btnSave.Enabled = False
            End If

        ElseIf Action = "PASS" Then
            Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
            dtDetail = daRMA.GetTTDetail(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            txtMasterCode.Text = "<<New Code>>"
            ' Takes the customer from the member card number in the first row of dtPax, so dtPax
            ' must hold at least one row here.
            cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0).Item("MemberCardNo").ToString)

            ' Each pass adds one row and then writes Rows(i), which assumes dtDetail held no rows
            ' before the loop. SeqNo runs from 1, so order row 0 becomes SeqNo 1. Cost-related
            ' fields start at 0 and UOM at "Units".
            For i As Integer = 0 To dtOrder.Rows.Count - 1
                dtDetail.Rows.Add()
                dtDetail.Rows(i).Item("SeqNo") = i + 1
                dtDetail.Rows(i).Item("ItemID") = dtOrder.Rows(i).Item("ItemID")
                dtDetail.Rows(i).Item("ItemCode") = dtOrder.Rows(i).Item("ItemCode")
                dtDetail.Rows(i).Item("ItemName") = dtOrder.Rows(i).Item("ItemName")
                dtDetail.Rows(i).Item("ItemDesc") = dtOrder.Rows(i).Item("ItemDesc")
                dtDetail.Rows(i).Item("ItemCategory") = dtOrder.Rows(i).Item("ItemCategoryName")
                dtDetail.Rows(i).Item("ItemCategoryID") = dtOrder.Rows(i).Item("ItemCategoryID")
                dtDetail.Rows(i).Item("ItemSerialNo") = ""
                dtDetail.Rows(i).Item("UnitPrice") = dtOrder.Rows(i).Item("UnitPrice")
                dtDetail.Rows(i).Item("Quantity") = dtOrder.Rows(i).Item("ItemQty")
                dtDetail.Rows(i).Item("UOM") = "Units"
                dtDetail.Rows(i).Item("Discount") = 0
                dtDetail.Rows(i).Item("SubTotal") = dtOrder.Rows(i).Item("SubTotal")
                dtDetail.Rows(i).Item("Point") = 0
                dtDetail.Rows(i).Item("Commision") = 0
                dtDetail.Rows(i).Item("Profit") = 0
                dtDetail.Rows(i).Item("WarrantyMonth") = 0
            Next
            GridControl1.DataSource = dtDetail
            ' The net total is read from the grid's summary on GridColumn_TotalAmount after
            ' binding, so it reflects the rows just copied from dtOrder.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)
        End If
    End Sub
    ''' <summary>
    ''' Copies the first master row for MasterCode into the header controls. If anything fails, such
    ''' as no row being found, a message box shows the error, and every control not yet reached
    ''' keeps its earlier value. dtTempMaster refers to the same DataTable object as dtMaster, not
    ''' to a copy.
    ''' </summary>
    Private Sub LoadDetail()
        Try
            dtMaster = daRMA.GetMasterDetailByMasterCode(MasterCode)
            dtTempMaster = dtMaster
            lblCategory.Text = dtMaster.Rows(0).Item("Category")
            txtMasterCode.Text = dtMaster.Rows(0).Item("MasterCode").ToString
            cboCustomer.EditValue = dtMaster.Rows(0).Item("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0).Item("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0).Item("SalesPerson")
            txtDeposit.Text = dtMaster.Rows(0).Item("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0).Item("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0).Item("NetAmount").ToString
            cboPaymentMethod.Text = dtMaster.Rows(0).Item("PaymentMethod").ToString
            txtChequeNo.Text = dtMaster.Rows(0).Item("ChequeNo").ToString
            txtReceivedAmount.Text = dtMaster.Rows(0).Item("ReceivedAmount").ToString
            txtPaymentInfo.Text = dtMaster.Rows(0).Item("PaymentInfo").ToString
            chkUseCredit.EditValue = dtMaster.Rows(0).Item("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0).Item("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0).Item("OrderNo").ToString
            txtCourierNo.Text = dtMaster.Rows(0).Item("CourierNo").ToString
            cboCourierCompany.Text = dtMaster.Rows(0).Item("CourierCompany").ToString
            txtContactName.Text = dtMaster.Rows(0).Item("ContactName").ToString
            txtContactNo.Text = dtMaster.Rows(0).Item("ContactNo").ToString
            txtRepairRemark.Text = dtMaster.Rows(0).Item("Remarks").ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Shows a 1-based row number in the indicator of data rows. Negative handles, which the
        ' grid uses for rows that are not data rows, keep their default text.
        If e.Info.IsRowIndicator = True And e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
    End Sub
    ''' <summary>
    ''' Category 1 lists items from every category, while any other category filters Items by its
    ''' ID. In both cases, OS_HideZeroBalanceItem drops items with no stock. The brand links for the
    ''' category are then rebuilt.
    ''' </summary>
    Private Sub cboCategory_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue = Nothing Then
        Else
            If cboCategory.EditValue = 1 Then               'CODE ITEM
                If moOptionSetting.OS_HideZeroBalanceItem Then  'EXCLUDE ZERO BALANCE ITEM
                    LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
                Else
                    LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
                End If
            Else
                If moOptionSetting.OS_HideZeroBalanceItem Then
                    LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
                Else
                    LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue, "ID", "ItemName", "Item", cboItem)
                End If
            End If

            Dim dtBrand As New DataTable
            Dim daItem As New clsItem
            Dim LinkLWidth As Integer
            ' RemoveBrandLinks runs before the empty check, so a category with no brands still
            ' clears the links left from the previous category.
            dtBrand = daItem.GetItemBrand(cboCategory.EditValue)

            'CLEAR OLD LINK
            RemoveBrandLinks(Me)

            If dtBrand.Rows.Count = 0 Then
                Exit Sub
            End If

            'ADD BRAND LINK
            If dtBrand.Rows.Count > 0 Then
                ' Links sit 25 pixels below cboItem. LinkLWidth holds the running width so far,
                ' and each later link starts at cboItem.X + LinkLWidth + Gap. For example, with
                ' widths 40 and 50 and a Gap of 5, link 1 is at X, link 2 is at X+45, LinkLWidth
                ' becomes 95, and link 3 is at X+100, which keeps a 5-pixel gap between each pair.
                Dim lnkBrand01 As New LinkLabel
                lnkBrand01.Name = "lnkBrand01"
                lnkBrand01.Location = New Point(cboItem.Location.X, cboItem.Location.Y + 25)
                lnkBrand01.Text = dtBrand.Rows(0).Item("ItemBrand").ToString
                lnkBrand01.AutoSize = True
                Me.Controls.Add(lnkBrand01)
                AddHandler lnkBrand01.Click, AddressOf Link_Click
                ' Width is read after AutoSize is set and the link is added to the form, so it is
                ' the width that fits the brand text.
                LinkLWidth = LinkLWidth + lnkBrand01.Width
            End If

            If dtBrand.Rows.Count > 1 Then
                Dim lnkBrand02 As New LinkLabel
                lnkBrand02.Name = "lnkBrand02"
                lnkBrand02.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand02.Text = dtBrand.Rows(1).Item("ItemBrand").ToString
                lnkBrand02.AutoSize = True
                Me.Controls.Add(lnkBrand02)
                AddHandler lnkBrand02.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand02.Width + Gap
            End If
            If dtBrand.Rows.Count > 2 Then
                Dim lnkBrand03 As New LinkLabel
                lnkBrand03.Name = "lnkBrand03"
                lnkBrand03.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand03.Text = dtBrand.Rows(2).Item("ItemBrand").ToString
                lnkBrand03.AutoSize = True
                Me.Controls.Add(lnkBrand03)
                AddHandler lnkBrand03.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand03.Width + Gap
            End If
            If dtBrand.Rows.Count > 3 Then
                Dim lnkBrand04 As New LinkLabel
                lnkBrand04.Name = "lnkBrand04"
                lnkBrand04.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand04.Text = dtBrand.Rows(3).Item("ItemBrand").ToString
                lnkBrand04.AutoSize = True
                Me.Controls.Add(lnkBrand04)
                AddHandler lnkBrand04.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand04.Width + Gap
            End If
            If dtBrand.Rows.Count > 4 Then
                Dim lnkBrand05 As New LinkLabel
                lnkBrand05.Name = "lnkBrand05"
                lnkBrand05.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand05.Text = dtBrand.Rows(4).Item("ItemBrand").ToString
                lnkBrand05.AutoSize = True
                Me.Controls.Add(lnkBrand05)
                AddHandler lnkBrand05.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand05.Width + Gap
            End If
            If dtBrand.Rows.Count > 5 Then
                Dim lnkBrand06 As New LinkLabel
                lnkBrand06.Name = "lnkBrand06"
                lnkBrand06.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand06.Text = dtBrand.Rows(5).Item("ItemBrand").ToString
                lnkBrand06.AutoSize = True
                Me.Controls.Add(lnkBrand06)
                AddHandler lnkBrand06.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand06.Width + Gap
            End If
            If dtBrand.Rows.Count > 6 Then
                Dim lnkBrand07 As New LinkLabel
                lnkBrand07.Name = "lnkBrand07"
                lnkBrand07.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand07.Text = dtBrand.Rows(6).Item("ItemBrand").ToString
                lnkBrand07.AutoSize = True
                Me.Controls.Add(lnkBrand07)
                AddHandler lnkBrand07.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand07.Width + Gap
            End If
            ' Eight links is the most this builds. Brand rows past the eighth get no link.
            If dtBrand.Rows.Count > 7 Then
                Dim lnkBrand08 As New LinkLabel
                lnkBrand08.Name = "lnkBrand08"
                lnkBrand08.Location = New Point(cboItem.Location.X + LinkLWidth + Gap, cboItem.Location.Y + 25)
                lnkBrand08.Text = dtBrand.Rows(7).Item("ItemBrand").ToString
                lnkBrand08.AutoSize = True
                Me.Controls.Add(lnkBrand08)
                AddHandler lnkBrand08.Click, AddressOf Link_Click
                LinkLWidth = LinkLWidth + lnkBrand08.Width + Gap
            End If
        End If

    End Sub
    ''' <summary>
    ''' Filters cboItem by the clicked link's brand within the current category. Single quotes in
    ''' the brand are doubled so that the name stays one SQL string literal. Unlike the category
    ''' handler, this query always filters by Category, including when the category is 1.
    ''' </summary>
    Private Sub Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lnkBrand As LinkLabel
        lnkBrand = sender
        Dim strBrand As String
        strBrand = lnkBrand.Text.Replace("'", "''")
        If moOptionSetting.OS_HideZeroBalanceItem Then  'EXCLUDE ZERO BALANCE ITEM
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & strBrand & "'", "ID", "ItemName", "Item", cboItem)
        Else
            LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & cboCategory.EditValue & " AND ItemBrand = '" & strBrand & "'", "ID", "ItemName", "Item", cboItem)
        End If
    End Sub
    ''' <summary>
    ''' Fills the entry fields from the first detail row of the chosen item. Quantity resets to 1,
    ''' and price and discount reset to 0. A null NoStockControl value is shown as 0.
    ''' </summary>
    Private Sub cboItem_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        If cboItem.EditValue = Nothing Then
        Else
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemDetail(cboItem.EditValue)
            'CLEAR FIELD
            txtUnitPrice.Text = 0
            txtQty.Text = 1
            txtDiscount.Text = 0
            txtLastSellingPrice.Text = dtItem.Rows(0).Item("LastSellingPrice").ToString
            txtUnitCost.Text = dtItem.Rows(0).Item("UnitCost").ToString
            txtUnitCost.Text = 0
            txtBalance.Text = dtItem.Rows(0).Item("BalanceQty").ToString
            txtCode.Text = dtItem.Rows(0).Item("ItemCode").ToString
            chkNoNeedStockControl.EditValue = IIf(IsDBNull(dtItem.Rows(0).Item("NoStockControl")), 0, dtItem.Rows(0).Item("NoStockControl"))

            ' A missing, null or unreadable picture throws here and is ignored, and no image is
            ' shown.
            PictureEdit1.Image = Nothing
            Try
                Dim rawData() As Byte = CType(dtItem.Rows(0).Item("Picture"), Byte())
                Dim mstream As New System.IO.MemoryStream(rawData)
                PictureEdit1.Image = Image.FromStream(mstream)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' One handler serves price, discount and quantity, so a change to any of them, including the
    ''' resets in cboItem_EditValueChanged, recalculates the subtotal.
    ''' </summary>
    Private Sub txtUnitPrice_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnitPrice.EditValueChanged, txtDiscount.EditValueChanged, txtQty.EditValueChanged
        CalculateSubTotal()
    End Sub
    Private Sub btnGotoBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBarcode.Click
        txtBarcode.Focus()
    End Sub
    Private Sub btnGoToSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSerialNo.Click
        txtSerialNo.Focus()
    End Sub
    ''' <summary>
    ''' Does nothing until an item is chosen. The new row takes its values from the entry fields as
    ''' they stand, so txtSubTotal must already hold the value from CalculateSubTotal.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click
        If cboItem.EditValue = Nothing Then
            Exit Sub
        End If

        Dim iIndex As Integer
        Dim ErrCode As Integer
        ErrCode = 0

        ' iIndex is the count before Add, so it is the new row's index. Its SeqNo is one above
        ' the highest SeqNo already in the table.
        iIndex = dtDetail.Rows.Count
        dtDetail.Rows.Add()
        dtDetail.Rows(iIndex).Item("SeqNo") = NextSeqNo(dtDetail)            'New row = Current Row
        dtDetail.Rows(iIndex).Item("ItemID") = cboItem.EditValue
        dtDetail.Rows(iIndex).Item("ItemCode") = txtCode.Text
        dtDetail.Rows(iIndex).Item("ItemName") = cboItem.Text
        dtDetail.Rows(iIndex).Item("ItemDesc") = ""
        dtDetail.Rows(iIndex).Item("ItemCategory") = cboCategory.Text
        dtDetail.Rows(iIndex).Item("ItemCategoryID") = cboCategory.EditValue
        dtDetail.Rows(iIndex).Item("UnitPrice") = txtUnitPrice.Text
        dtDetail.Rows(iIndex).Item("Quantity") = txtQty.Text
        dtDetail.Rows(iIndex).Item("UOM") = cboUOM.Text
        dtDetail.Rows(iIndex).Item("Discount") = txtDiscount.Text
        dtDetail.Rows(iIndex).Item("SubTotal") = txtSubTotal.Text
        dtDetail.Rows(iIndex).Item("Point") = 0
        dtDetail.Rows(iIndex).Item("Commision") = 0
        dtDetail.Rows(iIndex).Item("Profit") = 0
        dtDetail.Rows(iIndex).Item("WarrantyMonth") = 0
        ' ItemDesc ends up holding the serial number text, because this assignment replaces the
        ' empty string set above.
        dtDetail.Rows(iIndex).Item("ItemDesc") = IIf(txtSerialNo.Text = "", "", txtSerialNo.Text)
        dtDetail.Rows(iIndex).Item("ItemBrand") = 0

        ' After the new row is added, the grid is refreshed and the net total is recalculated.
        ' Only the serial number is cleared, so the same item can be added again with a new
        ' serial.
        RefreshTTDetail()
        CalculateNetTotal()
        txtSerialNo.Text = ""

    End Sub
    ''' <summary>
    ''' Moves the selected row up one place. The selected row handle is turned into an Integer, and
    ''' an index of 0 is already the top.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim SelectIndex As Integer      'Selected Row On Grid
        SelectIndex = ArrayToString(GridView1.GetSelectedRows())
        If SelectIndex = 0 Then
            MsgBox("Already Top", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim SelectRowSeqNo As Integer   'SeqNo of Selected Row
        Dim SelectRowID As Integer      'ID of  Selected Row 
        Dim BelowRowID As Integer       'ID of Above Row
        Dim BeloRowOldSeqNo As Integer      'OLD SeqNo of Above Row

        ' Values are read by grid position, but the swap below finds rows by ID, because the grid
        ' order can differ from the row order of dtDetail after earlier sorts.
        SelectRowSeqNo = GridView1.GetRowCellValue(SelectIndex, GridView1.Columns("SeqNo"))
        BeloRowOldSeqNo = GridView1.GetRowCellValue(SelectIndex - 1, GridView1.Columns("SeqNo"))
        SelectRowID = GridView1.GetRowCellValue(SelectIndex, GridView1.Columns("ID"))
        BelowRowID = GridView1.GetRowCellValue(SelectIndex - 1, GridView1.Columns("ID"))

        'SwitchSeq
        For Each row As DataRow In dtDetail.Rows
            If row("ID") = SelectRowID Then
                row("SeqNo") = BeloRowOldSeqNo
            End If
            If row("ID") = BelowRowID Then
                row("SeqNo") = SelectRowSeqNo
            End If
        Next

        'Sort DataTable
        Dim dtView As New DataView(dtDetail)
        dtView.Sort = "SeqNo" & " ASC"

        'Result
        GridControl1.DataSource = dtView
        GridView1.FocusedRowHandle = SelectIndex - 1
    End Sub
    ''' <summary>
    ''' Mirrors btnUp_Click, moving the selected row down one place. The last row, at RowCount - 1,
    ''' cannot move further.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim SelectIndex As Integer      'Selected Row On Grid
        SelectIndex = ArrayToString(GridView1.GetSelectedRows())
        If SelectIndex = GridView1.RowCount - 1 Then
            MsgBox("Already Bottom", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim SelectRowSeqNo As Integer   'SeqNo of Selected Row
        Dim SelectRowID As Integer      'ID of  Selected Row 
        Dim AboveRowID As Integer       'ID of Below Row
        Dim AboveRowOldSeqNo As Integer    'OLD SeqNo of Below Row

        SelectRowSeqNo = GridView1.GetRowCellValue(SelectIndex, GridView1.Columns("SeqNo"))
        AboveRowOldSeqNo = GridView1.GetRowCellValue(SelectIndex + 1, GridView1.Columns("SeqNo"))
        SelectRowID = GridView1.GetRowCellValue(SelectIndex, GridView1.Columns("ID"))
        AboveRowID = GridView1.GetRowCellValue(SelectIndex + 1, GridView1.Columns("ID"))

        'SwitchSeq
        For Each row As DataRow In dtDetail.Rows
            If row("ID") = SelectRowID Then
                row("SeqNo") = AboveRowOldSeqNo
            End If
            If row("ID") = AboveRowID Then
                row("SeqNo") = SelectRowSeqNo
            End If
        Next

        'Sort DataTable
        Dim dtView As New DataView(dtDetail)
        dtView.Sort = "SeqNo" & " ASC"

        'Result
        GridControl1.DataSource = dtView
        GridView1.FocusedRowHandle = SelectIndex + 1

    End Sub

End Class
