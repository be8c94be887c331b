''' <summary>
''' Lets the user pick serial-numbered units of one item, found either by scanning a barcode and
''' pressing Enter or through the SearchItem dialog. Both lookups load that item's serial-number
''' rows into the grid, add a SelectMe column set to 0, and store the item in ItemID. Choose then
''' gathers the rows marked 1 and closes the form. It reports back through the shared
''' PV_SelectedItemID, PV_SelectedItemQty and PV_SelectedItemSerialNo values.
''' </summary>
Public Class ScanBarcodeAndSelectSerialNo
    Private daItem As New clsItem
    Private daSerialNoItem As New clsSerialNoItem
    ''' <summary>
    ''' ItemID is set by whichever lookup ran last and is read by btnChoose_Click when it reports
    ''' the selection.
    ''' </summary>
    Private ItemID As Integer

    Private Sub ScanBarcodeAndSelectSerialNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
    End Sub
    Private Sub txtBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then 'presionó Enter

            If txtBarcode.Text = "" Then Exit Sub

            Dim dtItem As New DataTable
            dtItem = daItem.GetItemByBarcode(txtBarcode.Text)

            If dtItem.Rows.Count = 0 Then
                MsgBox("No Item Found", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' Only the first row is used if a barcode matches several items.
            ItemID = dtItem.Rows(0)("ID")

            Dim dtSerialNoItem As New DataTable
            dtSerialNoItem = daSerialNoItem.GetAllSerialNoItemByItemID(ItemID)

            ' SelectMe is added here rather than read from the data, and zeroed so every row
            ' starts unselected.
            dtSerialNoItem.Columns.Add("SelectMe", GetType(Integer))
            For i As Integer = 0 To dtSerialNoItem.Rows.Count - 1
                dtSerialNoItem.Rows(i)("SelectMe") = 0
            Next

            GridControl1.DataSource = dtSerialNoItem
        End If
    End Sub

    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        ' An empty grid, like a grid with nothing marked, clears all three shared values so the
        ' caller sees ID 0, quantity 0 and no serial numbers.
        If GridView1.RowCount = 0 Then
            PV_SelectedItemID = 0
            PV_SelectedItemQty = 0
            PV_SelectedItemSerialNo = ""
            Me.Close()
            Exit Sub
        End If

        Dim x As Integer
        Dim SerialNo As String

        For i As Integer = 0 To GridView1.RowCount - 1
            SerialNo = (GridView1.GetRowCellValue(i, GridView1.Columns("SerialNo"))).ToString

            ' Only a value of 1 counts as selected. Marking rows with serials A and C gives
            ' quantity 2 and "A,C": the first hit overwrites the shared values and later hits
            ' append.
            If GridView1.GetRowCellValue(i, GridView1.Columns("SelectMe")) = 1 Then
                x = x + 1
                If x = 1 Then
                    PV_SelectedItemQty = 1
                    PV_SelectedItemSerialNo = SerialNo
                Else
                    PV_SelectedItemQty += 1
                    PV_SelectedItemSerialNo &= "," & SerialNo
                End If
            End If
        Next

        If x = 0 Then
            PV_SelectedItemID = 0
            PV_SelectedItemQty = 0
            PV_SelectedItemSerialNo = ""
            Me.Close()
            Exit Sub
        End If

        PV_SelectedItemID = ItemID
        PV_SelectedItemQty = PV_SelectedItemQty
        PV_SelectedItemSerialNo = PV_SelectedItemSerialNo

        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ofrm As New SearchItem
        ofrm.ShowDialog()

        ' SearchItem reports its pick through PV_SelectedItemID, and a value of 0 or less means
        ' nothing was chosen.
        If PV_SelectedItemID > 0 Then
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemDetail(PV_SelectedItemID)

            If dtItem.Rows.Count = 0 Then
                Exit Sub
            End If

            ItemID = dtItem.Rows(0)("ID")

            Dim dtSerialNoItem As New DataTable
            dtSerialNoItem = daSerialNoItem.GetAllSerialNoItemByItemID(ItemID)

            dtSerialNoItem.Columns.Add("SelectMe", GetType(Integer))
            For i As Integer = 0 To dtSerialNoItem.Rows.Count - 1
                dtSerialNoItem.Rows(i)("SelectMe") = 0
            Next

            GridControl1.DataSource = dtSerialNoItem

            ' The search result is reset here, and btnChoose_Click sets PV_SelectedItemID again
            ' from ItemID.
            PV_SelectedItemID = 0
        End If

    End Sub
End Class
