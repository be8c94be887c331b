''' <summary>
''' Lists the open quotations (Mode "QUOTATION") or sales orders (Mode "SALESORDER"). The
''' documents moved to the lower list are handed back through moSALES.PV_dsTransfer_Document, and
''' their lines through moSALES.PV_dsTransfer_Items; the caller then reads them.
''' </summary>
Public Class TransferBox_Quotation
    ''' <summary>
    ''' "SALESORDER" lists sales orders; any other value, including an empty one, lists quotations.
    ''' </summary>
    Public Mode As String
    Private daSales As New clsSales
    ''' <summary>
    ''' dtDocs feeds the upper grid; dtChosen feeds the lower one, starts from the _Dummy query and
    ''' gets rows copied from dtDocs.
    ''' </summary>
    Private dtDocs, dtChosen As DataTable

    Private Sub TransferBox_Quotation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' Closing without Transfer hands back nothing.
        moSALES.PV_dsTransfer_Document.Clear()
        moSALES.PV_dsTransfer_Items.Clear()
        ' Both tables are fetched fresh each time the form loads.
        If Mode = "SALESORDER" Then
            dtDocs = daSales.GetAllMasteDetail_SalesOrder_TransferMode
            dtChosen = daSales.GetAllMasteDetail_SalesOrder_TransferMode_Dummy
        Else
            dtDocs = daSales.GetAllMasteDetail_Quotation_TransferMode
            dtChosen = daSales.GetAllMasteDetail_Quotation_TransferMode_Dummy
        End If
        GridControl1.DataSource = dtDocs
        GridControl2.DataSource = dtChosen
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If GridView1.RowCount = 0 Then Exit Sub
        ' With no focused row, the first row is taken.
        Dim row As Integer = GridView1.FocusedRowHandle
        If row < 0 Then row = 0
        Dim code As String = GridView1.GetRowCellValue(row, GridView1.Columns("MasterCode")).ToString
        ' A document is taken once.
        For Each dr As DataRow In dtChosen.Rows
            If dr("MasterCode").ToString = code Then Exit Sub
        Next
        For Each dr As DataRow In dtDocs.Rows
            ' Copies every row in dtDocs that carries this MasterCode.
            If dr("MasterCode").ToString = code Then dtChosen.ImportRow(dr)
        Next
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If GridView2.RowCount = 0 Then Exit Sub
        Dim row As Integer = GridView2.FocusedRowHandle
        If row < 0 Then row = 0
        Dim code As String = GridView2.GetRowCellValue(row, GridView2.Columns("MasterCode")).ToString
        ' Walks backwards so that RemoveAt does not shift the rows still to be checked.
        For i As Integer = dtChosen.Rows.Count - 1 To 0 Step -1
            If dtChosen.Rows(i)("MasterCode").ToString = code Then dtChosen.Rows.RemoveAt(i)
        Next
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnAdd_Click(sender, e)
    End Sub

    Private Sub btnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransfer.Click
        ' With nothing moved down, the focused document is the one taken.
        If dtChosen.Rows.Count = 0 Then btnAdd_Click(sender, e)
        If dtChosen.Rows.Count = 0 Then
            MsgBox("Please Select Document", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Hands over a copy, so the table the caller reads is not the lower grid's data source.
        moSALES.PV_dsTransfer_Document = dtChosen.Copy
        Dim dtItems As DataTable = Nothing
        For Each dr As DataRow In dtChosen.Rows
            Dim dt As DataTable = daSales.GetTTDetail(dr("MasterCode").ToString)
            ' The first document's lines become the result and each later document's lines are
            ' merged into it; with no primary key, the rows are appended, so documents with 3 and
            ' 2 lines give 5 rows.
            If dtItems Is Nothing Then dtItems = dt Else dtItems.Merge(dt)
        Next
        ' Replaces the module's table object outright; the caller reads it after this form closes.
        moSALES.PV_dsTransfer_Items = dtItems
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
