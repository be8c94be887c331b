''' <summary>
''' Records stock received one serial number at a time. A supplier, a date and an order number form
''' the master, and each scanned serial becomes a detail row in an in-memory table shown in the
''' grid. The public fields are set before the form loads and decide whether it starts an empty
''' table ("ADD") or loads an existing receipt ("EDIT"). Picking a category narrows the item list,
''' picking an item fills its code and unit cost, and Enter in the serial box appends a row. Save
''' writes the master and then each detail row, adjusting item cost and stock balances; in edit mode
''' it first reverses the quantities captured at load time.
''' </summary>
Public Class ReceiveBySerialNo

    ''' <summary>
    ''' Compared against "ADD" and "EDIT" in both Load and Save; any other value leaves the form
    ''' without a detail table setup and makes Save do nothing after validation.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Receipt code used in edit mode to load the master and detail rows, and again on save to
    ''' delete the stored detail rows before they are rewritten.
    ''' </summary>
    Public MasterCode As String
    Public ID As Integer
    Dim daTable As New clsTable
    Dim daItem As New clsItem
    Dim daMember As New clsMemberFunc
    Dim daSerialNoItem As New clsSerialNoItem
    Dim daStock As New clsStock
    Dim daCode As New clsCode
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    ''' <summary>
    ''' Copy of the detail rows as loaded, left untouched by scanning and deleting, so Save can
    ''' reverse exactly the balances the stored receipt had added, and Load can check it for sold
    ''' items.
    ''' </summary>
    Dim dtDetailTemp As New DataTable
    ''' <summary>
    ''' When 1, an edited receipt opens with Save disabled.
    ''' </summary>
    Public Cancelled As Integer

#Region "Function Sub"
#Region "KeyDown"
    ''' <summary>
    ''' The button and the F1 key both return focus to the serial box so scanning can resume.
    ''' </summary>
    Private Sub btnF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF.Click
        txtSerialNo.Focus()
    End Sub
    Private Sub ReceiveBySerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            txtSerialNo.Focus()
        End If
    End Sub
#End Region

    Private Sub ReceiveBySerialNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)
        Call moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Supplier WHERE Status = 1 ORDER BY Name", "ID", "Name", "Supplier", cboSupplier)
        Call moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        cboDate.DateTime = Now
        ' Widened so the 1-based row numbers drawn in GridView1_CustomDrawRowIndicator fit.
        GridView1.IndicatorWidth = 30
        If Action = "ADD" Then
            txtCode.Text = "<<New Code>>"
            ' Uses the same detail query as edit mode, with -1 in place of a master code, so rows
            ' added by scanning get the same columns Save reads.
            dtDetail = daStock.GetReceiveTTDetail(-1)
            ' ID is made auto-increment so each scanned row gets its own ID, which btnDelete_Click
            ' uses to find the row to remove.
            dtDetail.Columns.Item("ID").AutoIncrement = True
            dtDetail.Columns.Item("ID").AutoIncrementSeed = 1
        ElseIf Action = "EDIT" Then
            Call LoadDetail()
            Call RefreshGrid()
            If Cancelled = 1 Then
                btnSave.Enabled = False
            End If

            ' One row with SoldYesNo = 1 is enough to lock the whole receipt; the scan stops at
            ' the first one found.
            For i As Integer = 0 To dtDetailTemp.Rows.Count - 1
                If dtDetailTemp.Rows(i).Item("SoldYesNo") = 1 Then
                    btnSave.Enabled = False
                    lblStatus.Text = "This Transaction Cannot Be Edit Since Some Item (Highlighted) Was Sold"
                    Exit Sub
                End If
            Next
        End If


    End Sub
#End Region

#Region "Function"
    Private Sub LoadDetail()
        ' Assumes the master query returns at least one row, since row 0 fills the header fields.
        dtMaster = daStock.GetReceiveTTMaster(MasterCode)
        dtDetail = daStock.GetReceiveTTDetail(MasterCode)
        dtDetail.Columns.Item("ID").AutoIncrement = True
        dtDetail.Columns.Item("ID").AutoIncrementSeed = 1
        ' Copy duplicates both structure and data, so later changes to dtDetail do not reach this
        ' snapshot.
        dtDetailTemp = dtDetail.Copy
        cboDate.DateTime = dtMaster.Rows(0).Item("TTDate")
        cboSupplier.EditValue = dtMaster.Rows(0).Item("SupplierID")
        txtOrderNo.Text = dtMaster.Rows(0).Item("OrderNo").ToString
        txtCode.Text = MasterCode
        ID = dtMaster.Rows(0).Item("ID") ' Save updates the master by ID; SerialNoItem hands over the serial row's ID
    End Sub

    Private Sub RefreshGrid()
        GridControl1.DataSource = dtDetail
    End Sub
#End Region

#Region "Grid"
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Only real data rows are numbered, with the handle shifted to 1-based; handle 0 shows
        ' "1", and negative handles are left as drawn.
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If
    End Sub
#End Region

    Private Sub cboCategory_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.EditValueChanged
        If cboCategory.EditValue = Nothing Then
        Else
            ' Category ID 1 lists every active item regardless of category, while any other ID
            ' filters on it; the item choice is cleared in both cases so an item from the previous
            ' list is not kept.
            If cboCategory.EditValue = 1 Then
                Call moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 ORDER BY ItemName", "ID", "ItemName", "Item", cboItem)
                cboItem.EditValue = Nothing
            Else
                Call moPublicFunction.LoadDataToLookUpEdit("SELECT ID, ItemName FROM Items WHERE Status = 1 AND Category = " & CInt(cboCategory.EditValue), "ID", "ItemName", "Item", cboItem)
                cboItem.EditValue = Nothing
            End If

        End If
    End Sub

    Private Sub cboItem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.EditValueChanged
        ' Reads the first row of the item detail to fill the code label and unit cost, which the
        ' Enter handler then copies into each new row, then moves focus to the serial box.
        If cboItem.EditValue = Nothing Then
            Exit Sub
        Else
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemDetail(cboItem.EditValue)
            lblItemCode.Text = dtItem.Rows(0).Item("ItemCode").ToString
            txtUnitCost.Text = dtItem.Rows(0).Item("UnitCost").ToString
            txtSerialNo.Focus()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub RefresgGrid()
        GridControl1.DataSource = dtDetail
    End Sub

    Private Sub txtSerialNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSerialNo.KeyDown
        ' Empty text exits before the key is checked, so Enter on an empty box adds nothing.
        If txtSerialNo.Text = "" Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            ' The trimmed serial is checked, and the trimmed text is what gets stored.
            If daStock.CheckExistSerialNo(txtSerialNo.Text.Trim) = True Then
                MsgBox("Serial No Exist Already", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Also checks the rows scanned in this session, which are not in the database yet.
            For Each Value As DataRow In dtDetail.Rows
                If Value("SerialNo").ToString.Trim = txtSerialNo.Text.Trim Then
                    MsgBox("Serial No Exist Already", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next
            ' The serial checks run before the item check, so a duplicate is reported even when no
            ' item is chosen.
            If cboItem.EditValue Is Nothing OrElse IsDBNull(cboItem.EditValue) Then
                MsgBox("Please Select An Item", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The count before Add equals the new row's index, so with 3 rows the new row is index
            ' 3 and gets SeqNo 3, which makes SeqNo zero-based.
            Dim RowCount As Integer = dtDetail.Rows.Count
            dtDetail.Rows.Add()
            dtDetail.Rows(RowCount).Item("SeqNo") = RowCount
            ' Left blank here because Save passes the receipt code separately to each detail
            ' insert.
            dtDetail.Rows(RowCount).Item("MasterCode") = ""
            dtDetail.Rows(RowCount).Item("ItemID") = cboItem.EditValue
            dtDetail.Rows(RowCount).Item("ItemCode") = lblItemCode.Text
            dtDetail.Rows(RowCount).Item("ItemName") = cboItem.Text
            ' One unit per serial, so SubTotal is simply the unit cost.
            dtDetail.Rows(RowCount).Item("Qty") = 1
            dtDetail.Rows(RowCount).Item("SerialNo") = txtSerialNo.Text.Trim
            dtDetail.Rows(RowCount).Item("UnitCost") = txtUnitCost.Text
            dtDetail.Rows(RowCount).Item("SubTotal") = txtUnitCost.Text

            ' Clearing and refocusing lets the next serial be scanned straight away.
            txtSerialNo.Text = ""
            txtSerialNo.Focus()
            Call RefresgGrid()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If GridView1.RowCount < 1 Then
            Exit Sub
        End If

        Dim Row As Integer
        Dim TTDetailID As Integer
        Dim SoldYesNo As Integer
        ' The row handle is read from GetSelectedRows through moPublicFunction.ArrayToString and
        ' used as a grid row handle below.
        Row = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        TTDetailID = GridView1.GetRowCellValue(Row, GridView1.Columns("ID"))
        ' A null SoldYesNo, as on rows scanned in this session, counts as not sold, so those rows
        ' can always be deleted.
        SoldYesNo = IIf(IsDBNull(GridView1.GetRowCellValue(Row, GridView1.Columns("SoldYesNo"))) = True, 0, GridView1.GetRowCellValue(Row, GridView1.Columns("SoldYesNo")))
        If SoldYesNo = 1 Then
            MsgBox("This Item Already Sold, Cannot Delete", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Matched by the auto-increment ID rather than grid position; AcceptChanges then drops the
        ' deleted row from the table, so Save's loops never see it.
        For Each Value As DataRow In dtDetail.Rows
            If Value("ID") = TTDetailID Then
                Value.Delete()
                Exit For
            End If
        Next

        dtDetail.AcceptChanges()
        Call RefresgGrid()
    End Sub

#Region "Save"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is written unless the validation provider passes.
        If Not DxValidationProvider1.Validate Then Exit Sub

        Dim TTModulesCode As String
        ' A new receipt takes a fresh code from daCode, while an edit keeps the code shown.
        If Action = "ADD" Then
            TTModulesCode = daCode.GetNewReceiveCode
        Else
            TTModulesCode = txtCode.Text
        End If

        Dim strMasterCode As String = TTModulesCode
        Dim strSupplierID As Integer = cboSupplier.EditValue
        Dim strTTDate As Date = cboDate.DateTime
        Dim strOrderNo As String = txtOrderNo.Text

        Dim strCreateBy As String = moPublicValue.CurrUserName
        If Action = "ADD" Then
            ' The code counter is advanced, and details are written, only when the master insert
            ' reports success.
            If daStock.INSERT2TTMasterReceive(TTModulesCode, strSupplierID, strTTDate, strOrderNo, moPublicValue.CurrUserName, 1) = True Then
                Call daCode.UpdateReceiveCode()
                Dim strSeqNo As Integer
                Dim strOItemID As Integer
                Dim strOItemCode As String
                Dim strOItemName As String
                Dim strOQty As Integer
                Dim strOColor As String
                Dim strOSerialNoID As String
                Dim strOUnitCost As Decimal
                Dim strOSubTotal As Decimal
                ' For each row, the detail is inserted with an empty color and 0, 0, "" for the
                ' trailing arguments, and then the item's unit-cost balance and stock balance are
                ' raised by its Qty.
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    strSeqNo = dtDetail.Rows(i).Item("SeqNo")
                    strOItemID = dtDetail.Rows(i).Item("ItemID")
                    strOItemCode = dtDetail.Rows(i).Item("ItemCode")
                    strOItemName = dtDetail.Rows(i).Item("ItemName")
                    strOQty = dtDetail.Rows(i).Item("Qty")
                    strOColor = ""
                    strOSerialNoID = dtDetail.Rows(i).Item("SerialNo").ToString
                    strOUnitCost = dtDetail.Rows(i).Item("UnitCost")
                    strOSubTotal = dtDetail.Rows(i).Item("SubTotal")

                    daStock.INSERT2TTDetailReceive(strSeqNo, strMasterCode, strOItemID, strOItemCode, strOItemName, strOQty, strOColor, strOSerialNoID, strOUnitCost, strOSubTotal, 0, 0, "")

                    daItem.UpdateItemUnitCost_Balance(strOItemID, strOQty, strOUnitCost)
                    daItem.UpdateItemStockBalance(strOItemID, strOQty)

                Next i
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                txtCode.Text = strMasterCode
                ' Disabling Save after success blocks a second insert of the same receipt; Print
                ' becomes available once the code exists.
                btnSave.Enabled = False
                btnPrint.Enabled = True
            End If
        ElseIf Action = "EDIT" Then
            ' Updates the master by the ID captured in LoadDetail, then rewrites the details from
            ' scratch.
            If daStock.UPDATE2TTMasterReceive(ID, TTModulesCode, strSupplierID, strTTDate, strOrderNo, moPublicValue.CurrUserName) = True Then
                daStock.DeleteReceiveDetail(MasterCode)

                ' The original quantities are subtracted from the loaded snapshot before the
                ' current rows are added back. For example, a receipt that had 3 units of an item
                ' and now has 2 applies -3 and then +2, a net change of -1.
                For i As Integer = 0 To dtDetailTemp.Rows.Count - 1
                    daItem.UpdateItemUnitCost_Balance(dtDetailTemp.Rows(i).Item("ItemID"), -dtDetailTemp.Rows(i).Item("Qty"), dtDetailTemp.Rows(i).Item("UnitCost"))
                    daItem.UpdateItemStockBalance(dtDetailTemp.Rows(i).Item("ItemID"), -dtDetailTemp.Rows(i).Item("Qty"))
                Next

                Dim strSeqNo As Integer
                Dim strOItemID As Integer
                Dim strOItemCode As String
                Dim strOItemName As String
                Dim strOQty As Integer
                Dim strOColor As String
                Dim strOSerialNoID As String
                Dim strOUnitCost As Decimal
                Dim strOSubTotal As Decimal
                ' Re-inserts every row currently in the grid under the same receipt code and
                ' re-applies its quantity and cost, exactly as in the add path.
                For i As Integer = 0 To dtDetail.Rows.Count - 1
                    strSeqNo = dtDetail.Rows(i).Item("SeqNo")
                    strOItemID = dtDetail.Rows(i).Item("ItemID")
                    strOItemCode = dtDetail.Rows(i).Item("ItemCode")
                    strOItemName = dtDetail.Rows(i).Item("ItemName")
                    strOQty = dtDetail.Rows(i).Item("Qty")
                    strOColor = ""
                    strOSerialNoID = dtDetail.Rows(i).Item("SerialNo").ToString
                    strOUnitCost = dtDetail.Rows(i).Item("UnitCost")
                    strOSubTotal = dtDetail.Rows(i).Item("SubTotal")

                    daStock.INSERT2TTDetailReceive(strSeqNo, strMasterCode, strOItemID, strOItemCode, strOItemName, strOQty, strOColor, strOSerialNoID, strOUnitCost, strOSubTotal, 0, 0, "")

                    daItem.UpdateItemUnitCost_Balance(strOItemID, strOQty, strOUnitCost)
                    daItem.UpdateItemStockBalance(strOItemID, strOQty)

                Next i

                MsgBox("Save Successfully", MsgBoxStyle.Information)
                btnSave.Enabled = False
            End If
        End If
    End Sub
#End Region

  
End Class
