' Sets up the food-and-beverage order form. On load it prepares an empty order-line table and
' shows the first page of item categories. For EDIT or CLOSEBILL it also reloads the newest order
' of the current table. Category buttons are filled six per page from one query, with TotalPageNo
' set for paging. CalculateSubTotal turns the grid's sub-total summary into the tax, GST, total
' and payable labels, and LoadDetail calls it after binding the loaded lines. All queries run on
' moNetwork.gCnnPCE.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class FNB
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub CalculateSubTotal()

        Dim SubTotal As Double = 0
        Dim MYR As String
        ' The sub-total comes from the grid column's summary, so it follows whatever rows are
        ' bound to the grid.
        SubTotal = CDbl(GridColumn_SubTotal.SummaryItem.SummaryValue)

        lblSubTotal.Text = Format(Math.Round(SubTotal, 2), "0.00")
        ' Tax and GST are worked from the sub-total as shown, already rounded to two places, and
        ' each is rounded again. The total adds the three rounded figures, so 20.00 with OS_Tax 10
        ' and OS_Gst 6 gives 2.00, 1.20 and 23.20.
        lblTax.Text = Format(Math.Round((CDbl(lblSubTotal.Text) * (moOptionSetting.OS_Tax / 100)), 2), "0.00")
        lblGST.Text = Format(Math.Round((CDbl(lblSubTotal.Text) * (moOptionSetting.OS_Gst / 100)), 2), "0.00")
        lblTotal.Text = Format(CDbl(lblSubTotal.Text) + (CDbl(lblTax.Text)) + (CDbl(lblGST.Text)), "0.00")

        ' lblRounded shows MYR as it stands after MalaysiaMoneyConvert, and the payable amount is
        ' shown in the current culture's currency format.
        Dim ToPay As Double = CDbl(MalaysiaMoneyConvert(lblTotal.Text, MYR))
        lblRounded.Text = MYR
        lblTOPay.Text = ToPay.ToString("C2")
    End Sub
    Private Sub FNB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' New lines number themselves, so Qty and Delete can find them by ID. LoadDetail does the
        ' same for the table it loads.
        dtDetail = GetEmptyDataSet()
        dtDetail.Columns("ID").AutoIncrement = True
        dtDetail.Columns("ID").AutoIncrementSeed = 1
        'Pagination
        PageNo = 1

        LoadItemCategory(PageNo)

        ' Only EDIT and CLOSEBILL reload an order. ADD keeps the empty table made above.
        Select Case Action
            Case "EDIT", "CLOSEBILL"

                LoadDetail()

            Case "ADD"

        End Select

    End Sub
    Private Function SelectOrderIDByTableNo(ByVal TableNo As String) As Integer
        Dim strSQL As String
        Dim cmTable As SqlCommand
        ' Takes the newest order for the table, judged by the highest ID. With no match,
        ' ExecuteScalar gives Nothing and CInt turns it into 0.
        strSQL = "SELECT TOP 1 ID FROM TTMaster WHERE TableNo = @TableNo ORDER BY ID DESC"
        cmTable = New SqlCommand(strSQL, moNetwork.gCnnPCE)
        cmTable.Parameters.AddWithValue("TableNo", TableNo)
        Return CInt(cmTable.ExecuteScalar)
    End Function
    Private Sub LoadDetail()
        Dim dt As New DataTable
        ' Needs at least one row in dtTable and one master row for the order, or Rows(0) throws.
        Dim OrderID As Integer = SelectOrderIDByTableNo(dtTable.Rows(0)("TableNo").ToString)

        dt = daSales.GetAllMasteDetail_SalesOrder_ID(OrderID)
        ' The detail lines are looked up by the master's MasterCode, not by its ID.
        dtDetail = daSales.GetTTDetail(dt.Rows(0)("MasterCode").ToString)
        ' Lines added now count down from -1, so no loaded line has their ID.
        dtDetail.Columns("ID").AutoIncrement = True
        dtDetail.Columns("ID").AutoIncrementStep = -1
        dtDetail.Columns("ID").AutoIncrementSeed = -1

        GridControl1.DataSource = dtDetail
        ' The labels are worked out from the lines, as when they are entered.
        CalculateSubTotal()
        txtCustomer.Text = dt.Rows(0)("MemberCardNo").ToString
        GetMemberDetail()
        ' Park writes the order note into PaymentInfo.
        txtNote.Text = dt.Rows(0)("PaymentInfo").ToString

    End Sub
    Private Function GetEmptyDataSet() As DataTable
        Dim strSQL As String
        Dim cmDetail As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        ' Only TTDetail's column layout is wanted here. Fill builds the table's columns from the
        ' query result.
        strSQL = "SELECT * FROM TTDetail WHERE ID = -1"
        cmDetail = New SqlCommand(strSQL, moNetwork.gCnnPCE)
        da = New SqlDataAdapter(cmDetail)
        ds = New DataSet
        da.Fill(ds, "DETAIL")

        Return ds.Tables(0)

    End Function
    Private Sub LoadItemCategory(ByVal PageNo As Integer)
        Dim strSQL As String
        Dim cmCategory As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As DataSet
        Dim StartIndex As Integer

        ' All active categories shown in FnB are read on each call, and the page is picked out
        ' afterwards.
        strSQL = "SELECT * FROM Category_Item WHERE Status = 1 AND ShowInFnB = 1"
        cmCategory = New SqlCommand(strSQL, moNetwork.gCnnPCE)
        da = New SqlDataAdapter(cmCategory)
        ds = New DataSet
        da.Fill(ds, "RECORDS")


        ' With no categories the buttons are left as they were and TotalPageNo is not changed.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub

        ' All six buttons are hidden first, so on a short last page the unused ones stay hidden.
        btnCategory1.Visible = False
        btnCategory2.Visible = False
        btnCategory3.Visible = False
        btnCategory4.Visible = False
        btnCategory5.Visible = False
        btnCategory6.Visible = False

        With ds.Tables(0)

            TotalPageNo = -(.Rows.Count / 6 > .Rows.Count \ 6)
            ' Integer division rounded up, for example 13 categories give (13 + 5) \ 6 = 3 pages,
            ' and 12 give 2 pages.
            TotalPageNo = (.Rows.Count + 5) \ 6
        End With


        ' Each page shows rows StartIndex to StartIndex + 5. Page 3 starts at row 12, so with 13
        ' categories only the first button shows.
        StartIndex = (PageNo - 1) * 6
        If ds.Tables(0).Rows.Count > StartIndex + 0 Then
            btnCategory1.Visible = True
            btnCategory1.Text = ds.Tables(0).Rows(StartIndex + 0)("CategoryName").ToString
            ' Tag keeps the category's ID alongside the name shown on the button.
            btnCategory1.Tag = ds.Tables(0).Rows(StartIndex + 0)("ID")
        End If

        If ds.Tables(0).Rows.Count > StartIndex + 1 Then
            btnCategory2.Visible = True
            btnCategory2.Text = ds.Tables(0).Rows(StartIndex + 1)("CategoryName").ToString
            btnCategory2.Tag = ds.Tables(0).Rows(StartIndex + 1)("ID")
        End If

        If ds.Tables(0).Rows.Count > StartIndex + 2 Then
            btnCategory3.Visible = True
            btnCategory3.Text = ds.Tables(0).Rows(StartIndex + 2)("CategoryName").ToString
            btnCategory3.Tag = ds.Tables(0).Rows(StartIndex + 2)("ID")
        End If

        If ds.Tables(0).Rows.Count > StartIndex + 3 Then
            btnCategory4.Visible = True
            btnCategory4.Text = ds.Tables(0).Rows(StartIndex + 3)("CategoryName").ToString
            btnCategory4.Tag = ds.Tables(0).Rows(StartIndex + 3)("ID")
        End If

        If ds.Tables(0).Rows.Count > StartIndex + 4 Then
            btnCategory5.Visible = True
            btnCategory5.Text = ds.Tables(0).Rows(StartIndex + 4)("CategoryName").ToString
            btnCategory5.Tag = ds.Tables(0).Rows(StartIndex + 4)("ID")
        End If


        If ds.Tables(0).Rows.Count > StartIndex + 5 Then
            btnCategory6.Visible = True
            btnCategory6.Text = ds.Tables(0).Rows(StartIndex + 5)("CategoryName").ToString
            btnCategory6.Tag = ds.Tables(0).Rows(StartIndex + 5)("ID")
        End If

    End Sub

End Class
