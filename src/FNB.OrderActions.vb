' Handles the order screen's buttons and text boxes, which build a list of order lines in the
' shared table dtDetail, change a line's quantity or note, add a discount line, attach a member,
' and save the list as a sales order. Each dialog is shown modally while PanelBackground sits in
' front. Its answer comes back through shared fields such as FNB_Qty, FNB_strItemNotes,
' FNB_strDiscount and FNB_strMemberCardNo, which are cleared again after use. After dtDetail
' changes, the grid is rebound to it and CalculateSubTotal is called. Saving reads the totals back
' from the labels, and Action decides whether a new order is inserted or the table's open order is
' rewritten.
Imports System.Math
Imports System.Drawing
Imports System.Data.SqlClient
Imports SYVARO.clsTable
Imports System.ComponentModel
Imports System.IO

Partial Public Class FNB
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads the selected line's Quantity to prefill the dialog, then applies the dialog's answer
    ''' from FNB_Qty. The dtDetail row is found by matching its ID column to the grid row's ID, so
    ''' the lookup does not depend on the grid's row order matching the table's.
    ''' </summary>
    Private Sub btnQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQty.Click
        If Me.GridView1.RowCount = 0 Then Exit Sub

        Dim row1 As Integer = ArrayToString(Me.GridView1.GetSelectedRows)
        Dim Qty As Integer = Me.GridView1.GetRowCellValue(row1, Me.GridView1.Columns("Quantity"))

        Me.PanelBackground.Visible = True
        Me.PanelBackground.BringToFront()
        Dim page As New FNB_ChangeQty
        page.txtQty.Text = Qty
        page.ShowDialog()
        Me.PanelBackground.Visible = False
        Me.PanelBackground.SendToBack()

        ' A zero in FNB_Qty means no new quantity was given, so the line is left untouched and
        ' FNB_Qty is already in its reset state.
        If FNB_Qty = 0 Then Exit Sub
        Dim itemID As Integer = Me.GridView1.GetRowCellValue(row1, Me.GridView1.Columns("ID"))

        For Each dr As DataRow In dtDetail.Rows
            If dr("ID") = itemID Then
                dr("Quantity") = FNB_Qty
                ' SubTotal is recomputed from the new quantity and the stored UnitPrice, and the
                ' Discount column plays no part. For example, 3 at 4.50 gives "13.50".
                dr("SubTotal") = Format(FNB_Qty * dr("UnitPrice"), "0.00")
                Exit For
            End If
        Next

        ' Commits the edit so the row's state returns to Unchanged before the grid is rebound.
        dtDetail.AcceptChanges()

        Me.GridControl1.DataSource = dtDetail
        CalculateSubTotal()
        ' Cleared so that a later dialog which sets nothing is read as "no change" and not as this
        ' quantity.
        FNB_Qty = 0
    End Sub

    ''' <summary>
    ''' Clearing on click removes the "Barcode" placeholder that txtBarcode_Leave puts back.
    ''' </summary>
    Private Sub txtBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarcode.Click
        Me.txtBarcode.Text = ""
    End Sub

    Private Sub txtBarcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyDown
        ' An empty box ends the handler before the key is checked, so Enter on an empty box adds
        ' nothing.
        If Me.txtBarcode.Text = "" Then Exit Sub
        Dim strSQL As String = ""
        If e.KeyCode = Keys.Enter Then
            Dim dtItem As New DataTable
            ' Only the first row of the lookup result is used if more than one item matches the
            ' barcode.
            dtItem = daItem.GetItemByBarcode(Me.txtBarcode.Text)

            If dtItem.Rows.Count = 0 Then
                MsgBox("No Item Found", MsgBoxStyle.Exclamation)
                Me.txtBarcode.Text = ""
                Exit Sub
            End If

            'INSERT INTO Search Result
            Dim iRow As Integer = dtDetail.Rows.Count
            ' The new row's index equals the old row count, so SeqNo is its 1-based position. With
            ' two lines already present, the new row has index 2 and SeqNo 3.
            dtDetail.Rows.Add()
            dtDetail.Rows(iRow).Item("SeqNo") = iRow + 1
            dtDetail.Rows(iRow).Item("MasterCode") = ""
            dtDetail.Rows(iRow).Item("ItemID") = dtItem.Rows(0).Item("ID")
            dtDetail.Rows(iRow).Item("ItemCode") = dtItem.Rows(0).Item("ItemCode")
            dtDetail.Rows(iRow).Item("ItemName") = dtItem.Rows(0).Item("ItemName")
            dtDetail.Rows(iRow).Item("ItemCategory") = dtItem.Rows(0).Item("CategoryName")
            dtDetail.Rows(iRow).Item("ItemCategoryID") = dtItem.Rows(0).Item("Category")
            dtDetail.Rows(iRow).Item("UnitPrice") = dtItem.Rows(0).Item("UnitPrice")
            dtDetail.Rows(iRow).Item("Quantity") = 1
            dtDetail.Rows(iRow).Item("UOM") = "Units"
            dtDetail.Rows(iRow).Item("Discount") = 0

            ' Quantity starts at 1, so the line's SubTotal is simply the unit price.
            dtDetail.Rows(iRow).Item("SubTotal") = dtItem.Rows(0).Item("UnitPrice")
            dtDetail.Rows(iRow).Item("Point") = 0
            dtDetail.Rows(iRow).Item("Commision") = 0
            dtDetail.Rows(iRow).Item("Profit") = 0
            dtDetail.Rows(iRow).Item("WarrantyMonth") = 0
            dtDetail.Rows(iRow).Item("ItemBrand") = dtItem.Rows(0).Item("ItemBrand").ToString

            Me.GridControl1.DataSource = dtDetail
            CalculateSubTotal()

            Me.txtBarcode.Text = ""
            Me.txtBarcode.Focus()

            ' Moves focus to the line just added, which is also the index it was given in
            ' dtDetail.
            Me.GridView1.FocusedRowHandle = iRow
        End If
    End Sub

    Private Sub txtCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustomer.Click
        Me.txtCustomer.Text = ""
    End Sub

    Private Sub txtCustomer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetMemberDetail()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the member by the trimmed card number and keeps the result in dtCustomer, which
    ''' btnPark_Click later uses to choose the order's customer. The text box is cleared whether or
    ''' not a member is found.
    ''' </summary>
    Private Sub GetMemberDetail()
        If Me.txtCustomer.Text = "" Then Exit Sub
        dtCustomer = daCustomer.GetMemberDetailByMemberCardNo(Me.txtCustomer.Text.Trim)

        If dtCustomer.Rows.Count > 0 Then
            Me.lblCustomerName.Text = dtCustomer.Rows(0).Item("Name").ToString & vbNewLine & "Credit : " & dtCustomer.Rows(0).Item("Credit").ToString & "   Point : " & dtCustomer.Rows(0).Item("Point").ToString
            If dtDetail.Rows.Count <> 0 Then

            End If

            Me.txtCustomer.Text = ""

        ElseIf dtCustomer.Rows.Count = 0 Then
            ' dtCustomer now holds zero rows, so a later park falls back to the cash customer even
            ' if a member was found earlier.
            Me.txtCustomer.Text = ""
            MsgBox("Customer Not Found", MsgBoxStyle.Exclamation)

        End If
    End Sub

    Private Sub txtCustomer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustomer.Leave
        Me.txtCustomer.Text = "Search Customer"
    End Sub

    Private Sub txtBarcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.Leave
        Me.txtBarcode.Text = "Barcode"

    End Sub

    ''' <summary>
    ''' The note dialog is prefilled with the current note. An empty FNB_strNotes afterwards leaves
    ''' txtNote as it was.
    ''' </summary>
    Private Sub btnAddNOte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNOte.Click
        Me.PanelBackground.Visible = True
        Me.PanelBackground.BringToFront()
        Dim page As New FNB_Note
        page.txtNote.Text = Me.txtNote.Text
        page.ShowDialog()
        Me.PanelBackground.Visible = False
        Me.PanelBackground.SendToBack()

        If FNB_strNotes <> "" Then
            Me.txtNote.Text = FNB_strNotes

        End If
    End Sub

    ''' <summary>
    ''' The payment dialog gets the amount to pay as the text of lblTOPay. Nothing is read back from
    ''' it here.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        Me.PanelBackground.Visible = True
        Me.PanelBackground.BringToFront()
        Dim page As New FNB_Payment
        page.txtToPay.Text = Me.lblTOPay.Text

        page.ShowDialog()
        Me.PanelBackground.Visible = False
        Me.PanelBackground.SendToBack()
    End Sub

    Private Sub btnDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesc.Click
        If Me.GridView1.RowCount = 0 Then Exit Sub

        Dim row1 As Integer = ArrayToString(Me.GridView1.GetSelectedRows)
        Dim Qty As Integer = Me.GridView1.GetRowCellValue(row1, Me.GridView1.Columns("Quantity"))
        Dim Des As String = Me.GridView1.GetRowCellValue(row1, Me.GridView1.Columns("ItemDesc")).ToString
        Me.PanelBackground.Visible = True
        Me.PanelBackground.BringToFront()
        Dim page As New FNB_ItemNote
        page.txtNote.Text = Des
        page.ShowDialog()
        Me.PanelBackground.Visible = False
        Me.PanelBackground.SendToBack()

        ' An empty FNB_strItemNotes means no change. The value "NULL" is used to clear the line's
        ' description, since an empty string cannot carry that meaning.
        If FNB_strItemNotes <> "" Then

            Dim itemID As Integer = Me.GridView1.GetRowCellValue(row1, Me.GridView1.Columns("ID"))

            For Each dr As DataRow In dtDetail.Rows
                If dr("ID") = itemID Then
                    If FNB_strItemNotes = "NULL" Then
                        dr("ItemDesc") = ""
                    Else
                        dr("ItemDesc") = FNB_strItemNotes
                    End If
                    Exit For
                End If
            Next

            dtDetail.AcceptChanges()
            Me.GridControl1.DataSource = dtDetail

            FNB_strItemNotes = ""
        End If

    End Sub

    ''' <summary>
    ''' Adds the discount as a separate order line rather than changing any existing line. An empty
    ''' FNB_strDiscount means the dialog gave no discount.
    ''' </summary>
    Private Sub btnDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDiscount.Click
        If Me.GridView1.RowCount = 0 Then Exit Sub

        Me.PanelBackground.Visible = True
        Me.PanelBackground.BringToFront()
        Dim page As New FNB_Discount
        page.ShowDialog()
        Me.PanelBackground.Visible = False
        Me.PanelBackground.SendToBack()

        If FNB_strDiscount = "" Then Exit Sub

        ' Every discount line points at the single item coded "#DISCOUNT", which is created the
        ' first time it is needed.
        Dim iItemID As Integer = GetkDiscountItemID()

        Dim SubTotal As Double = Me.lblSubTotal.Text
        Dim Dis As Double
        ' A value ending in "%" is a percentage of the subtotal shown now, and anything else is a
        ' fixed amount. For example, "10%" on 85.00 gives 8.50, while "5" gives 5.00.
        If FNB_strDiscount.Contains("%") Then
            FNB_strDiscount = FNB_strDiscount.Replace("%", "")

            ' Math.Round with no mode rounds a midpoint to the even neighbour.
            Dis = Round(SubTotal * (CDbl(FNB_strDiscount) / 100), 2)
        Else
            Dis = Round(CDbl(FNB_strDiscount), 2)
        End If

        Dim dtItem = New DataTable
        dtItem = daItem.GetItemDetail(iItemID)

        'INSERT INTO Search Result
        Dim iRow As Integer = dtDetail.Rows.Count

        dtDetail.Rows.Add()
        dtDetail.Rows(iRow).Item("ItemID") = dtItem.Rows(0).Item("ID")
        dtDetail.Rows(iRow).Item("ItemCode") = dtItem.Rows(0).Item("ItemCode").ToString
        dtDetail.Rows(iRow).Item("ItemName") = dtItem.Rows(0).Item("ItemName").ToString
        dtDetail.Rows(iRow).Item("ItemCategoryID") = dtItem.Rows(0).Item("Category")
        ' The price and SubTotal are stored negative so that the line takes the amount off the
        ' sum. An 8.50 discount becomes a line of -8.50 with quantity 1.
        dtDetail.Rows(iRow).Item("UnitPrice") = -Dis
        dtDetail.Rows(iRow).Item("Quantity") = 1
        dtDetail.Rows(iRow).Item("UOM") = "Unit"
        dtDetail.Rows(iRow).Item("Discount") = 0
        dtDetail.Rows(iRow).Item("ItemBrand") = dtItem.Rows(0).Item("ItemBrand").ToString

        dtDetail.Rows(iRow).Item("SubTotal") = -Dis

        Me.GridControl1.DataSource = dtDetail

        Me.GridView1.FocusedRowHandle = iRow
        CalculateSubTotal()

        FNB_strDiscount = ""
    End Sub

    ''' <summary>
    ''' Returns the ID of the "#DISCOUNT" item. If there is none, it inserts one with the picture in
    ''' PictureEdit2 as its image and then reads the new ID back.
    ''' </summary>
    Private Function GetkDiscountItemID() As Integer
        Dim strSQL As String = "SELECT ID,ItemCode FROM Items WHERE ItemCode = '#DISCOUNT'"
        Dim oCmd As New SqlCommand(strSQL, gCnnPCE)
        Dim oDa As New SqlDataAdapter(oCmd)
        Dim ods As New DataSet
        oDa.Fill(ods, "RECORDS")
        If ods.Tables(0).Rows.Count > 0 Then
            Return ods.Tables(0).Rows(0).Item("ID")
        Else
            Dim clsItem As New clsItem
            Dim strMStream As New MemoryStream()
            ' PictureEdit2 must hold an image at this point, because its bytes become the new
            ' item's picture.
            Me.PictureEdit2.Image.Save(strMStream, Me.PictureEdit2.Image.RawFormat)
            Dim arrImage() As Byte = strMStream.ToArray
            clsItem.INSERT2Items(0, "#DISCOUNT", "#DISCOUNT", "<<DISCOUNT>>", 0D, 0D, 0, 0D, "", arrImage, 0, 0, 1, Now, CurrUserName, 0, "", True, True, OS_DefultPurchaseTax, OS_DefaultSupplyTax)

            strSQL = "SELECT ID FROM Items WHERE ItemCode = '#DISCOUNT'"
            oCmd.CommandText = strSQL
            ' ExecuteScalar returns the first column of the first row. Unlike Fill, which opens a
            ' closed connection by itself, ExecuteScalar needs gCnnPCE already open.
            Return oCmd.ExecuteScalar
        End If
    End Function

    ''' <summary>
    ''' The search dialog passes the chosen card number back through FNB_strMemberCardNo. It is fed
    ''' through txtCustomer into GetMemberDetail, the same path a typed card number takes.
    ''' </summary>
    Private Sub btnNewMember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMember.Click
        Me.PanelBackground.Visible = True
        Me.PanelBackground.BringToFront()
        Dim page As New FnB_SearchCustomer
        page.ShowDialog()
        Me.PanelBackground.Visible = False
        Me.PanelBackground.SendToBack()

        If FNB_strMemberCardNo <> "" Then
            Me.txtCustomer.Text = FNB_strMemberCardNo
            GetMemberDetail()
            Me.txtBarcode.Focus()
        End If

        ' Cleared on every exit so that an earlier choice is not applied again after a later
        ' search is cancelled.
        FNB_strMemberCardNo = ""
    End Sub

    ''' <summary>
    ''' Saves the current lines as a sales order. The order's totals are taken from the label texts,
    ''' so those labels must hold numeric text or the implicit conversions throw.
    ''' </summary>
    Private Sub btnPark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPark.Click
        Dim SalesType As String = "SALES ORDER"
        ' A new code is fetched before saving. The running number is only advanced after a
        ' successful insert, and in edit mode the order's existing code replaces this one.
        Dim SalesCode As String = daCode.GetNewSalesOrderCode
        Dim CustomerID As Integer

        ' When the last member lookup found nobody, the order is saved against the cash customer.
        If dtCustomer.Rows.Count > 0 Then
            CustomerID = dtCustomer.Rows(0).Item("ID")
        Else
            CustomerID = daSales.GetCashID()
        End If

        Dim MemberCardNo As Integer = 0
        Dim Credit As Decimal = 0
        Dim SubTotal As Decimal = Me.lblSubTotal.Text
        Dim Discount As Decimal = 0
        Dim Total As Decimal = Me.lblTotal.Text
        Dim DiscountAmount As Decimal = 0
        Dim TotalDiscountAmount As Decimal = 0
        Dim TotalPoint As Decimal = 0
        ' TableTotalPax is the number of lines in the grid.
        Dim TableTotalPax As Integer = Me.GridView1.RowCount

        ' TableNo is refreshed from dtTable when a table is loaded. Otherwise it keeps whatever
        ' value it already had.
        If dtTable IsNot Nothing Then
            TableNo = dtTable.Rows(0).Item("TableNo").ToString
        End If
        Dim TableNumber As String = TableNo
        Dim TotalPax As Integer = CurrUserID
        Dim MachineID As Integer = 0
        Dim MachineName As String = ""
        Dim InvoiceNo As String = ""
        Dim RefNo As String
        Dim InvoiceDate As Date = Now
        Dim UserName As String = CurrUserName
        Dim PONo As String = ""
        Dim CreditNoteNo As String = ""
        Dim Remark As String = Me.txtNote.Text
        Dim CreditTerm As String
        Dim DueDate As Date = Now
        Dim LastModify As String = CurrUserName
        Dim PaymentMethod As String = "CASH"
        Dim PaymentRefNo As String = ""
        Dim ChequeNo As String = ""
        Dim ChequeBank As String = ""
        Dim ChequeDate As String = ""
        Dim TotalRounded As Double = Me.lblRounded.Text
        Dim GSTAmount As Double = Me.lblTax.Text
        Dim GST As Double = Me.lblGST.Text
        Dim TableNumber1 As String = TableNo

        If Action = "ADD" Then
            ' Only a successful insert advances the running code, marks the table busy, writes the
            ' lines and closes the form. On failure the form stays open with nothing else changed.
            If daSales.INSERT2TTMaster(SalesType, SalesCode, CustomerID, MemberCardNo, Credit, SubTotal, Discount, Total, DiscountAmount, TotalDiscountAmount, TotalPoint, TableTotalPax, TableNumber, TotalPax, MachineID, MachineName, InvoiceNo, InvoiceDate, UserName, PONo, CreditNoteNo, _
                            Remark, PaymentMethod, PaymentRefNo, TotalRounded, GST, GSTAmount, TableNumber1, ChequeNo, ChequeBank, ChequeDate, 0, 0, 0) = True Then

                'Update Sales Order Running
                daCode.UpdateSalesOrderCode()

                If dtTable IsNot Nothing Then
                    TableNo = dtTable.Rows(0).Item("TableNo").ToString
                    daTable.UpdateTableStatus(TableNo, "BUSY", 0)
                End If

                'INSERT DETAIL
                InsertDetail(SalesCode)

                Me.Close()

            End If

        ElseIf Action = "EDIT" Then
            ' The table's open order, found as LoadDetail finds it, keeps its code, customer, date
            ' and table; its totals come from the labels and its lines are written again.
            Dim dtOrder As DataTable = daSales.GetAllMasteDetail_SalesOrder_ID(SelectOrderIDByTableNo(TableNo))
            SalesCode = dtOrder.Rows(0).Item("MasterCode").ToString
            If daSales.UPDATE2TTMaster(dtOrder.Rows(0).Item("ID"), SalesType, SalesCode, dtOrder.Rows(0).Item("CustomerID"), MemberCardNo, Credit, SubTotal, Discount, Total, DiscountAmount, TotalDiscountAmount, TotalPoint, TableTotalPax, TableNumber, TotalPax, MachineID, MachineName, InvoiceNo, dtOrder.Rows(0).Item("TTDate"), dtOrder.Rows(0).Item("CreatedBy").ToString, Now, LastModify, _
                            PONo, CreditNoteNo, Remark, PaymentMethod, PaymentRefNo, TotalRounded, GST, GSTAmount, TableNumber1, ChequeNo, ChequeBank, ChequeDate, 0, 0, 0) = True Then
                ' The stored lines are deleted by code and then rewritten from dtDetail, so the
                ' saved lines end up matching the screen exactly, including any lines removed.
                daSales.DELETE2TTDetail(SalesCode)
                InsertDetail(SalesCode)
                Me.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes each dtDetail row as a detail line of SalesCode. Each line's profit comes from
    ''' CalculateProfit, and its commission for the current user is derived from that profit.
    ''' </summary>
    Private Sub InsertDetail(ByVal SalesCode As String)
        For i As Integer = 0 To dtDetail.Rows.Count - 1
            Dim RowNum As Integer = 0
            Dim ItemID As Integer = dtDetail.Rows(i).Item("ItemID")
            Dim ItemCode As String = dtDetail.Rows(i).Item("ItemCode").ToString
            Dim ItemName As String = dtDetail.Rows(i).Item("ItemName").ToString
            Dim BatchNo As String = ""
            Dim CategoryName As String = dtDetail.Rows(i).Item("ItemCategory").ToString
            Dim Category As Integer = dtDetail.Rows(i).Item("ItemCategoryID")
            Dim ItemDesc As String = dtDetail.Rows(i).Item("ItemDesc").ToString
            Dim UnitPrice As Decimal = dtDetail.Rows(i).Item("UnitPrice")
            Dim Quantity As Double = dtDetail.Rows(i).Item("Quantity")
            Dim UOM As String = dtDetail.Rows(i).Item("UOM").ToString
            Dim DiscountPercent As Decimal = dtDetail.Rows(i).Item("Discount")
            Dim SubTotalDT As Decimal = dtDetail.Rows(i).Item("SubTotal")
            ' PV is the SubTotal converted to Integer, which rounds a midpoint to the even
            ' neighbour. So 13.50 gives 14, and 12.50 gives 12.
            Dim PV As Integer = dtDetail.Rows(i).Item("SubTotal")
            Dim CostPrice As Decimal

            ' Quantity goes in as CInt, so a fractional quantity is rounded to a whole number
            ' before the profit is calculated.
            Dim CalProfit As Decimal = daSales.CalculateProfit(CDbl(SubTotalDT), CInt(Quantity), ItemID, BatchNo, CostPrice, 0)
            Dim Com As Decimal = daSales.CalculateCommision(CDbl(CalProfit), CurrUserID)

            Dim SalesPaymentID As Integer = 0
            Dim Reftablelink As String = ""

            daSales.INSERT2TTDetail(RowNum, SalesCode, ItemID, ItemCode, ItemName, ItemDesc, CategoryName, Category, BatchNo, UnitPrice, Quantity, UOM, DiscountPercent, SubTotalDT, PV, Com, CalProfit, SalesPaymentID, Reftablelink, CostPrice, 0.0, "", 0.0)
        Next
    End Sub

    ''' <summary>
    ''' Keeps PageNo between 1 and TotalPageNo. Moving past the last page is ignored, and each move
    ''' reloads the categories for the new page.
    ''' </summary>
    Private Sub btnNextCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextCategory.Click
        If PageNo = TotalPageNo Then Exit Sub
        PageNo = PageNo + 1
        LoadItemCategory(PageNo)
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If PageNo = 1 Then Exit Sub
        PageNo = PageNo - 1
        LoadItemCategory(PageNo)
    End Sub
End Class
