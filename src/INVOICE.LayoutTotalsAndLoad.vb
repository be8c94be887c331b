' Drives an invoice form: on load it fills the lookup editors, restores the saved grid layout and,
' depending on Action, starts an empty detail table (ADD), reloads a stored invoice with its
' header fields and payments (EDIT), or builds detail rows from dtOrder (PASS). The DataTable
' dtDetail is the grid's data source, and CalculateSubTotal and CalculateNetTotal turn the text
' boxes and grid summaries into line and invoice totals. The layout file named by Filename is
' shared by the load step and both layout menu items, and closing the form clears the two transfer
' tables held by moSALES.
Partial Public Class INVOICE
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Class Variable"
#End Region

#Region "Oject involved"

#End Region


#Region "Menu Bar"
    ''' <summary>
    ''' Writes the current column layout of GridControl1 to Filename, which loadLayout reads back in
    ''' INVOICE_Load the next time the form opens.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub
    ''' <summary>
    ''' Restoring the default only deletes the saved layout file, and the open grid keeps its
    ''' current layout, which is why the form closes. Choosing Cancel leaves the file in place.
    ''' </summary>
    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If IO.File.Exists(Filename) Then
                IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub
#End Region

#Region "EVENT 4 GRIDCONTROL1"
    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown

        ' Only a right click swaps the form's context menu to ContextMenu1. Other buttons leave
        ' whatever menu is already set.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = Me.ContextMenu1
        Else
        End If

    End Sub

#End Region

#Region "Function"

    ''' <summary>
    ''' Works out the amount still payable: the rounded grid total, less the deposit and the member
    ''' credit used. Example: a total of 100.00, a deposit of 20 and credit unticked gives credit 0
    ''' and a net of 80.00 if the rounding leaves 100.00 unchanged.
    ''' </summary>
    Private Sub CalculateNetTotal()
        Dim strAmt As String
        Dim RoundingAmt As Double
        Dim NetAmt As Double
        Dim dDeposit, dMemberUseCredit As Double

        '메모리나 빈칸인 경우 처리
        If txtDeposit.Text = "" Or Not IsNumeric(txtDeposit.Text) Then
            ' If either box is blank or not a number, nothing is recalculated and lblNetTotal2
            ' keeps its old value.
            Exit Sub
        End If
        If txtMemberUseCredit.Text = "" Or Not IsNumeric(txtMemberUseCredit.Text) Then
            Exit Sub
        End If

        ' This is the footer summary of the TotalIncGST column, so it reflects the rows currently
        ' in the grid.
        NetAmt = GridColumn_TotalIncGST.SummaryItem.SummaryValue
        If chkUseCredit.Checked Then
            ' Credit used is capped at the invoice total. Credit 150 on a total of 100 uses 100,
            ' and credit 40 uses 40. The comparison depends on VB converting the label text to a
            ' number.
            If lblCredit.Text > NetAmt Then
                txtMemberUseCredit.Text = NetAmt
            Else
                txtMemberUseCredit.Text = CDbl(lblCredit.Text)
            End If
        Else
            txtMemberUseCredit.Text = 0
        End If
        dMemberUseCredit = txtMemberUseCredit.Text

        'Deposit기능 때문에 Deposit부분 -를 해준다. 
        RoundingAmt = MalaysiaMoneyConvert(NetAmt, strAmt)
        txtRoundingAdj.Text = strAmt
        ' The deposit and credit are taken off the rounded amount, not off NetAmt. The result goes
        ' negative when together they exceed it.
        dDeposit = RoundingAmt - txtDeposit.Text - dMemberUseCredit
        lblNetTotal2.Text = FormatNumber(dDeposit, 2)


    End Sub

    ''' <summary>
    ''' The line subtotal is price × quantity − discount. A nonzero discount rate first overwrites
    ''' the discount: price 12.50, qty 4 and rate 10 give a discount of 5.00 and a subtotal of 45.
    ''' With the rate blank or 0, the typed discount is kept.
    ''' </summary>
    Private Sub CalculateSubTotal()

        ' Price, quantity and discount must all be numeric, or the subtotal is left unchanged.
        If txtUnitPrice.Text = "" Or Not IsNumeric(txtUnitPrice.Text) Then Exit Sub
        If txtQty.Text = "" Or Not IsNumeric(txtQty.Text) Then Exit Sub
        If txtDiscount.Text = "" Or Not IsNumeric(txtDiscount.Text) Then Exit Sub

        If IsNumeric(txtDiscountRate.Text) AndAlso (Not CDbl(txtDiscountRate.Text) = 0) Then
            txtDiscount.Text = Math.Round(CDbl(txtUnitPrice.Text) * (CDbl(txtDiscountRate.Text) / 100) * CDbl(txtQty.Text), 2)
        End If
        txtSubTotal.Text = ((CDbl(txtUnitPrice.Text) * CDbl(txtQty.Text)) - CDbl(txtDiscount.Text))

    End Sub

    ''' <summary>
    ''' Rebinds the grid, which is needed whenever dtDetail is replaced by a new table.
    ''' </summary>
    Private Sub RefreshTTDetail()
        GridControl1.DataSource = dtDetail
    End Sub

#End Region

#Region "Button Event"

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every close, including btnClose and the default-layout menu, so transfer data
    ''' does not carry over to the next opening.
    ''' </summary>
    Private Sub INVOICE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        moSALES.PV_dsTransfer_Document.Clear()
        moSALES.PV_dsTransfer_Items.Clear()
    End Sub

    Private Sub INVOICE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The function keys reuse the button handlers, passing the key event arguments as their
        ' EventArgs.
        Select Case e.KeyCode
            Case Keys.F3
                btnF3_Click(sender, e)
            Case Keys.F4
                btnF4_Click(sender, e)
            Case Keys.F5
                btnSearchItem_Click(sender, e)
            Case Keys.F6
                btnBarcodeWithSerialNo_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Payments are looked up by the text in txtMasterCode, so that box must already hold the
    ''' invoice code. In EDIT, LoadDetail fills it first.
    ''' </summary>
    Private Sub RefreshGrid_Payment()

        Dim dtGrid As New DataTable

        Dim daPayment As New clsPayment

        dtGrid = daPayment.GetPaymentRecordByBillNo(txtMasterCode.Text)
        GridControl2.DataSource = dtGrid

    End Sub

#End Region

    Private Sub INVOICE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strUserLevel As String
        Dim iRowcount, ilastestRow As Integer

        ' 그리드 레이아웃려고
        loadLayout(GridControl1, Filename)
        cboDate.DateTime = Now
        cboPaymentReceivedDate.DateTime = Now
        GridView1.IndicatorWidth = 30

        'Category part Combobox
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)

        ' With OS_HideZeroBalanceItem set, the item picker leaves out items whose BalanceQty is 0
        ' or below.
        If OS_HideZeroBalanceItem = True Then
            LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 AND BalanceQty > 0 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        Else
            LoadDataToLookUpEdit_WithADDFunction("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
        End If

        cboDate.DateTime = Now
        ' Sales person ID 1 is the default, and ADD may replace it with the user's own.
        cboSalesPerson.EditValue = 1

        ' Starting credit at 0 means CalculateNetTotal uses no credit until this label is updated.
        lblCredit.Text = 0
        strUserLevel = CurrUserLevel
        ' Only the four staff levels listed lose btnShowMore. ADMIN and any unlisted level keep it
        ' enabled.
        If strUserLevel = "ADMIN" Then
        ElseIf strUserLevel = "FIRST LEVEL STAFF" Then
            btnShowMore.Enabled = False
        ElseIf strUserLevel = "SECOND LEVEL STAFF" Then
            btnShowMore.Enabled = False
        ElseIf strUserLevel = "FIRST LEVEL (OOS)" Then
            btnShowMore.Enabled = False
        ElseIf strUserLevel = "SECOND LEVEL (OOS)" Then
            btnShowMore.Enabled = False
        End If

        '###########################33
        '처음에 검색된 내용이 없는 화면을 보여준다. 
        '그냥 ADD시는 빈 화면이지만, Edit시는 검색된 내용을 보여주어야 한다. 
        ''###########################33
        If Action = "ADD" Then
            ' Detail rows for code -1 give the table that new lines are added to.
            dtDetail = daSales.GetTTDetail(-1)

            ' New rows get their IDs from this table's counter, starting at 1.
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"
            cboCustomer.EditValue = daSales.GetCashID
            Dim intSalesPerson As Integer
            intSalesPerson = daSales.GetSalesPersonIDByUserID
            ' A result of 0 means the user has no linked sales person, so the default ID 1 stays.
            If intSalesPerson = 0 Then
                cboSalesPerson.EditValue = 1
            Else
                cboSalesPerson.EditValue = intSalesPerson
            End If

            '@ENABLE BUTTON
            btnAddToListPayment.Enabled = False
            ' Payment entry and status stay off in ADD and PASS. Only EDIT loads payments.
            lblPaymentStatus.Visible = False

        ElseIf Action = "EDIT" Then
            ' LoadDetail must run before RefreshGrid_Payment, because it fills txtMasterCode,
            ' which the payment lookup reads.
            Call LoadDetail()

            dtDetail = daSales.GetTTDetail(MasterCode)

            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            ' Copy makes a separate table, so later edits to dtDetail in the grid leave
            ' dtTempDetail as loaded.
            dtTempDetail = dtDetail.Copy
            GridControl1.DataSource = dtDetail

            '####################################
            ' 출력버튼은 검색되었을때만 사용가능하게 한다. 
            '####################################
            btnPrint.Enabled = True
            btnPrintDeliverAddress.Enabled = True
            ' A cancelled invoice can still be viewed and printed, but not saved.
            If Cancelled = 1 Then
                btnSave.Enabled = False
            End If

            RefreshGrid_Payment()
            RefreshPaymentStatus()

        ElseIf Action = "PASS" Then

            LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)

            '###########################33
            '처음에 검색된 내용이 없는 화면을 보여준다. 
            '그냥 ADD시는 빈 화면이지만, Edit시는 검색된 내용을 보여주어야 한다. 
            ''###########################33

            dtDetail = daSales.GetTTDetail(-1)

            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1
            txtMasterCode.Text = "<<New Code>>"

            ' The customer comes from the member card number in the first row of dtPax, so dtPax
            ' needs at least one row.
            cboCustomer.EditValue = daMember.GetMemberIDByMemberCardNo(dtPax.Rows(0)("MemberCardNo").ToString)

            'Create the TT Detail
            ilastestRow = dtOrder.Rows.Count - 1
            ' Each dtOrder row becomes one detail line numbered from 1: three orders give SeqNo 1,
            ' 2 and 3. Price, quantity and subtotal are copied, while discount, point, commission,
            ' profit and warranty are set to 0.
            For iRowcount = 0 To ilastestRow
                ' Rows(iRowcount) is the row just added only because dtDetail starts this loop
                ' with no rows.
                dtDetail.Rows.Add()
                dtDetail.Rows(iRowcount)("SeqNo") = iRowcount + 1
                dtDetail.Rows(iRowcount)("ItemID") = dtOrder.Rows(iRowcount)("ItemID")
                dtDetail.Rows(iRowcount)("ItemCode") = dtOrder.Rows(iRowcount)("ItemCode")
                dtDetail.Rows(iRowcount)("ItemName") = dtOrder.Rows(iRowcount)("ItemName")
                dtDetail.Rows(iRowcount)("ItemDesc") = dtOrder.Rows(iRowcount)("ItemDesc")
                dtDetail.Rows(iRowcount)("ItemCategory") = dtOrder.Rows(iRowcount)("ItemCategoryName")
                dtDetail.Rows(iRowcount)("ItemCategoryID") = dtOrder.Rows(iRowcount)("ItemCategoryID")
                dtDetail.Rows(iRowcount)("ItemSerialNo") = ""
                dtDetail.Rows(iRowcount)("UnitPrice") = dtOrder.Rows(iRowcount)("UnitPrice")
                dtDetail.Rows(iRowcount)("Quantity") = dtOrder.Rows(iRowcount)("ItemQty")
                dtDetail.Rows(iRowcount)("UOM") = "Units"
                dtDetail.Rows(iRowcount)("Discount") = 0
                dtDetail.Rows(iRowcount)("SubTotal") = dtOrder.Rows(iRowcount)("SubTotal")
                dtDetail.Rows(iRowcount)("Point") = 0
                dtDetail.Rows(iRowcount)("Commision") = 0
                dtDetail.Rows(iRowcount)("Profit") = 0
                dtDetail.Rows(iRowcount)("WarrantyMonth") = 0
            Next
            GridControl1.DataSource = dtDetail
            ' The net total here is the plain TotalAmount summary, with no rounding, deposit or
            ' credit applied.
            lblNetTotal2.Text = CDbl(GridColumn_TotalAmount.SummaryItem.SummaryValue)

            '@ENABLE BUTTON
            btnAddToListPayment.Enabled = False
            lblPaymentStatus.Visible = False
        End If ' Action = "ADD" Then
    End Sub

    ''' <summary>
    ''' Fills the header controls from the first master row for MasterCode. Any error, including no
    ''' row found, is shown in a message box, and the fields not yet set keep their previous values.
    ''' </summary>
    Private Sub LoadDetail()

        Try

            dtMaster = daSales.GetMasterDetail(MasterCode)

            ' This copies the reference, so dtTempMaster and dtMaster are the same table.
            dtTempMaster = dtMaster
            lblCategory.Text = dtMaster.Rows(0)("Category")
            txtMasterCode.Text = dtMaster.Rows(0)("MasterCode").ToString
            cboCustomer.EditValue = dtMaster.Rows(0)("CustomerID")
            cboDate.DateTime = dtMaster.Rows(0)("TTDate")
            cboSalesPerson.EditValue = dtMaster.Rows(0)("SalesPerson")


            txtDeposit.Text = dtMaster.Rows(0)("Deposit").ToString
            txtMemberUseCredit.Text = dtMaster.Rows(0)("UsedCreditAmount").ToString
            lblNetTotal2.Text = dtMaster.Rows(0)("NetAmount").ToString

            chkUseCredit.EditValue = dtMaster.Rows(0)("UseCreditYeNo")
            chkOfficeUse.EditValue = dtMaster.Rows(0)("OfficeUse")
            txtOrderNo.Text = dtMaster.Rows(0)("OrderNo").ToString

            txtCourierNo.Text = dtMaster.Rows(0)("CourierNo").ToString
            cboTerm.Text = dtMaster.Rows(0)("Term").ToString
            cboCourierCompany.Text = dtMaster.Rows(0)("CourierCompany").ToString

            txtRemark1.Text = dtMaster.Rows(0)("Remark1").ToString
            txtRemark2.Text = dtMaster.Rows(0)("Remark2").ToString
            txtRemark3.Text = dtMaster.Rows(0)("Remark3").ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Data rows get 1-based numbers in the indicator, using the width set in INVOICE_Load.
        ' Negative row handles keep their default text.
        If e.Info.IsRowIndicator And (e.RowHandle >= 0) Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub

End Class
