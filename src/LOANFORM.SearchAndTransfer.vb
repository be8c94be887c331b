' Lets the loan form pick an item in four ways: barcode, serial number, list search or a combined
' barcode-and-serial scan. It can also reload the customer, category and sales-person lookups,
' mask or unmask the cost fields, and pull detail rows from chosen quotations into the detail
' grid. Dialog forms hand their choice back through shared moSALES properties. The handlers read
' those properties and then reset them to zero or empty, so a later dialog closed without a choice
' is not read as a new pick. Transferred rows build up in dtDetail, which is bound to
' GridControl1.
Imports DevExpress.XtraEditors
Imports System.Xml
Imports DevExpress.XtraReports.UI

Partial Public Class LOANFORM
    Inherits DevExpress.XtraEditors.XtraForm

    Dim daItem As New clsItem
    Dim daSales As New clsSales
    Dim daCode As New clsCode
    Dim daMember As New clsMemberFunc
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer

    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    Dim dtTempDetail As New DataTable
    Dim dtTempMaster As New DataTable

    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\LOANOUT.xml"

    Public dtPax As New DataTable
    Public dtOrder As New DataTable

    Dim Gap As Integer = 10

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim KeyCode As String
        KeyCode = InputBox("Item Barcode", "")
        ' InputBox returns an empty string on Cancel as well as on blank input, so both end the
        ' lookup here.
        If KeyCode = "" Then Exit Sub
        Dim dt As New DataTable
        dt = daItem.GetItemByBarcode(KeyCode)
        If dt.Rows.Count = 0 Then Exit Sub
        cboCategory.EditValue = dt.Rows(0)("Category")
        cboItem.EditValue = dt.Rows(0)("ID")
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim SerialNo As String
        SerialNo = InputBox("Item Serial No", "")
        If SerialNo = "" Then Exit Sub

        Dim dt As New DataTable
        dt = daItem.GetItemBySerialNo(SerialNo)
        If dt.Rows.Count = 0 Then
            MsgBox("No Item Found", vbExclamation)
            Exit Sub
        End If

        Dim da As New clsStock
        ' The receive cost is looked up from the matched item ID together with the typed serial
        ' number.
        txtReceiveCost.Text = da.GetReceiveCostBySerialNo(dt.Rows(0)("ID"), SerialNo)
        cboCategory.EditValue = dt.Rows(0)("Category")
        cboItem.EditValue = dt.Rows(0)("ID")
        txtSerialNo.Text = SerialNo
    End Sub

    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        Dim oForm As New ItemList
        With oForm
            .SelectItem = True
            .ShowDialog()
        End With
        ' A positive ID means the list dialog recorded a pick. Only the ID is cleared afterwards,
        ' since this path reads no quantity or serial.
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dt.Rows.Count = 0 Then Exit Sub
            cboCategory.EditValue = dt.Rows(0)("Category")
            cboItem.EditValue = dt.Rows(0)("ID")
            moSALES.PV_SelectedItemID = 0
        End If
    End Sub

    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim oForm As New ScanBarcodeAndSelectSerialNo
        With oForm
            .ShowDialog()
        End With
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dt.Rows.Count = 0 Then Exit Sub
            Dim clsStock As New clsStock
            ' Cost, quantity and serial all come from what the scan dialog stored. All three are
            ' cleared below so a later dialog starts from zero and an empty serial.
            txtReceiveCost.Text = clsStock.GetReceiveCostBySerialNo(moSALES.PV_SelectedItemID, moSALES.PV_SelectedItemSerialNo)
            cboCategory.EditValue = dt.Rows(0)("Category")
            cboItem.EditValue = dt.Rows(0)("ID")
            txtQty.Text = moSALES.PV_SelectedItemQty
            txtSerialNo.Text = moSALES.PV_SelectedItemSerialNo
            moSALES.PV_SelectedItemID = 0
            moSALES.PV_SelectedItemQty = 0
            moSALES.PV_SelectedItemSerialNo = ""
        End If
    End Sub

    Private Sub btnRefreshCustomerAndItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCustomerAndItems.Click
        ' Reloads the three lookups from active records (Status = 1) in name order, so records
        ' added while the form is open become selectable.
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
    End Sub

    Private Sub btnShowMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMore.Click
        ' The button caption doubles as the toggle state: an empty PasswordChar shows plain text,
        ' "*" masks it. Changing the caption strings without updating this test would break the
        ' toggle.
        If btnShowMore.Text = "Show More" Then
            txtUnitCost.Properties.PasswordChar = ""
            txtLastSellingPrice.Properties.PasswordChar = ""
            txtReceiveCost.Properties.PasswordChar = ""
            btnShowMore.Text = "Hide"
        Else
            txtUnitCost.Properties.PasswordChar = "*"
            txtLastSellingPrice.Properties.PasswordChar = "*"
            txtReceiveCost.Properties.PasswordChar = "*"
            btnShowMore.Text = "Show More"
        End If
    End Sub

    Private Sub cboCustomer_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.EditValueChanged
        ' The discount rate follows the chosen customer and is left as it is when the customer is
        ' cleared.
        If cboCustomer.EditValue <> Nothing Then
            Dim oCustomer As New clsCustomer
            txtDiscountRate.Text = oCustomer.GetCustomerDiscountRate(cboCustomer.EditValue)
        End If
    End Sub

    Private Sub lnkTransferFromQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTransferFromQuotation.Click
        Dim oForm As New TransferBox_Quotation
        With oForm
            .Text = "Transfer From Quotation"
            .Mode = "QUOTATION"
            .ShowDialog()
        End With
        ' PV_dsTransfer_Document holds the quotations picked in the dialog; with none picked,
        ' nothing is transferred.
        If moSALES.PV_dsTransfer_Document.Rows.Count = 0 Then Exit Sub
        Dim tMasterCode As String
        Dim I As Integer = 0
        ' Detail rows of every picked quotation are appended, but only the last master code
        ' reaches LoadDetailByMasterCode. For example, picking Q1 then Q2 imports both sets of
        ' rows and then loads detail for Q2.
        For I = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1 Step 1
            tMasterCode = moSALES.PV_dsTransfer_Document.Rows(I)("MasterCode")
            GetDataAndAddToList(tMasterCode)
        Next
        LoadDetailByMasterCode(tMasterCode)
    End Sub

    Private Sub GetDataAndAddToList(ByVal MasterCode As String)
        Dim dt As New DataTable
        dt = daSales.GetTTDetail(MasterCode)
        ' ImportRow copies each row's values into dtDetail, so transferring the same master code
        ' twice adds its rows twice. The grid is then rebound to show the combined table.
        For Each row As DataRow In dt.Rows
            dtDetail.ImportRow(row)
        Next
        GridControl1.DataSource = dtDetail
    End Sub

End Class
