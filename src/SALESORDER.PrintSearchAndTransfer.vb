' Handles the sales order form's printing, item lookup, lookup refresh and quotation transfer
' actions. The barcode, serial number, item list and barcode-with-serial lookups each end by
' setting cboCategory and then cboItem from the found row. The two dialog-based lookups read the
' user's choice from shared values on moSALES and reset them afterwards, so a later dialog does
' not reuse an old pick. A quotation transfer appends detail rows into dtDetail, and dtDetail is
' both the grid's data source and the detail table sent to the printed report.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraCharts
Partial Public Class SALESORDER
    Inherits DevExpress.XtraEditors.XtraForm

    Dim daItem As New clsItem
    Dim daSales As New clsSales
    Dim daCode As New clsCode
    Dim daMember As New clsMemberFunc
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer

    ''' <summary>
    ''' dtMaster is reloaded from txtMasterCode at print time, while dtDetail collects the rows
    ''' shown in GridControl1 and is printed as is.
    ''' </summary>
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    Dim dtTempDetail As New DataTable
    Dim dtTempMaster As New DataTable
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\SALESORDER.xml"
    Public dtPax As New DataTable
    Public dtOrder As New DataTable
    Dim Gap As Integer = 10

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The report gets one DataSet holding copies of four tables, added in the order master,
    ''' detail, company profile, customer.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim mrptRep As New CommonPrint
        Dim mds As New DataSet
        Dim dtMainCom As New DataTable
        Dim dtCustomer As New DataTable
        dtMainCom = daCompanyProfile.GetCompanyProfile
        dtCustomer = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        dtMaster = daSales.GetMasterDetail(txtMasterCode.Text)
        Dim dt1, dt2, dt3, dt4 As New DataTable
        ' Copies are added rather than the tables themselves because a DataTable can belong to
        ' only one DataSet at a time, and this keeps the form's own tables out of mds.
        dt1 = dtMaster.Copy
        dt2 = dtDetail.Copy
        dt3 = dtMainCom.Copy
        dt4 = dtCustomer.Copy
        mds.Tables.Add(dt1)
        mds.Tables.Add(dt2)
        mds.Tables.Add(dt3)
        mds.Tables.Add(dt4)
        mrptRep.Text = "SALES ORDER"
        mrptRep.ReportCategory = ReportCategory.SalesOrder
        mrptRep.ds = mds
        mrptRep.ShowDialog()
    End Sub
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        Dim strbarcode As String = InputBox("Item Barcode")
        ' Cancelling the prompt or entering nothing leaves the form unchanged.
        If strbarcode = "" Then Exit Sub
        Dim dt As New DataTable
        dt = daItem.GetItemByBarcode(strbarcode)
        ' An unknown barcode exits silently, while the serial number lookup below shows a message
        ' instead.
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        cboCategory.EditValue = dt.Rows(0).Item("Category")
        cboItem.EditValue = dt.Rows(0).Item("ID")
    End Sub
    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        Dim strSerialno As String = InputBox("Item Serial No")
        If strSerialno = "" Then Exit Sub
        Dim dt As New DataTable
        dt = daItem.GetItemBySerialNo(strSerialno)
        If dt.Rows.Count = 0 Then
            MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim clsstock As New clsStock
        ' The receive cost is fetched for this exact item ID and serial number pair, so two units
        ' of one item can show different costs.
        txtReceiveCost.Text = clsstock.GetReceiveCostBySerialNo(dt.Rows(0).Item("ID"), strSerialno)
        cboCategory.EditValue = dt.Rows(0).Item("Category")
        cboItem.EditValue = dt.Rows(0).Item("ID")
        txtSerialNo.Text = strSerialno
    End Sub
    Private Sub btnSearchItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchItem.Click
        Dim f As New ItemList
        f.SelectItem = True
        f.ShowDialog()

        ' ItemList reports its choice through moSALES.PV_SelectedItemID, where 0 means nothing was
        ' picked. The value is set back to 0 after use so the next search starts from no
        ' selection.
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If
            cboCategory.EditValue = dt.Rows(0).Item("Category")
            cboItem.EditValue = dt.Rows(0).Item("ID")
            moSALES.PV_SelectedItemID = 0
        End If
    End Sub
    Private Sub btnBarcodeWithSerialNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarcodeWithSerialNo.Click
        Dim f As New ScanBarcodeAndSelectSerialNo
        f.ShowDialog()

        ' The dialog hands back item ID, quantity and serial number through moSALES, and all three
        ' are cleared once copied into the form.
        If moSALES.PV_SelectedItemID > 0 Then
            Dim dt As New DataTable
            dt = daItem.GetItemDetail(moSALES.PV_SelectedItemID)
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim clsstock As New clsStock
            txtReceiveCost.Text = clsstock.GetReceiveCostBySerialNo(moSALES.PV_SelectedItemID, moSALES.PV_SelectedItemSerialNo)
            cboCategory.EditValue = dt.Rows(0).Item("Category")
            cboItem.EditValue = dt.Rows(0).Item("ID")
            txtQty.Text = moSALES.PV_SelectedItemQty
            txtSerialNo.Text = moSALES.PV_SelectedItemSerialNo
            moSALES.PV_SelectedItemID = 0
            moSALES.PV_SelectedItemQty = 0
            moSALES.PV_SelectedItemSerialNo = ""
        End If
    End Sub
    Private Sub btnRefreshCustomerAndItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCustomerAndItems.Click
        ' All three lookups are refilled with active rows only (Status = 1), sorted by name.
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "ID", "Name", "Sales Person", cboSalesPerson)
    End Sub
    Private Sub btnShowMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMore.Click
        ' The button caption doubles as the toggle state: "Show More" means the cost fields are
        ' currently masked.
        If btnShowMore.Text = "Show More" Then

            ' Clearing PasswordChar shows the unit cost, last selling price and receive cost in
            ' plain text. Setting it back to "*" masks them again.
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
        If cboCustomer.EditValue <> Nothing Then
            Dim daCus As New clsCustomer
            ' Each customer change overwrites any discount rate typed by hand with that customer's
            ' stored rate.
            txtDiscountRate.Text = daCus.GetCustomerDiscountRate(cboCustomer.EditValue)
        End If
    End Sub
    Private Sub lnkTransferFromQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTransferFromQuotation.Click
        Dim master As String
        Dim f As New TransferBox_Quotation
        f.Text = "Transfer From Quotation"
        f.Mode = "QUOTATION"
        f.ShowDialog()

        ' The transfer dialog leaves the chosen documents in moSALES.PV_dsTransfer_Document, one
        ' row per quotation with its MasterCode.
        If moSALES.PV_dsTransfer_Document.Rows.Count = 0 Then Exit Sub
        For i As Integer = 0 To moSALES.PV_dsTransfer_Document.Rows.Count - 1
            master = moSALES.PV_dsTransfer_Document.Rows(i).Item("MasterCode")
            GetDataAndAddToList(master)
        Next
        ' After the loop, master holds the MasterCode of the last row only, so just that document
        ' is passed to LoadDetailByMasterCode.
        LoadDetailByMasterCode(master)
    End Sub
    ''' <summary>
    ''' Appends every detail row of one transferred document to dtDetail and rebinds the grid.
    ''' Calling it twice with the same code adds those rows twice.
    ''' </summary>
    Private Sub GetDataAndAddToList(ByVal MasterCode As String)
        Dim dt As New DataTable
        dt = daSales.GetTTDetail(MasterCode)
        For Each dr As DataRow In dt.Rows
            dtDetail.ImportRow(dr)
        Next
        GridControl1.DataSource = dtDetail
    End Sub

End Class
