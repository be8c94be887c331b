' Lets the user pick items for a sale from a grid of thirty buttons. Category buttons choose a
' category, LoadItemByCategory fills the buttons with one page of that category's rows from the
' Items table, and the paging buttons move through the pages. The chosen category lives in the
' form-level CategoryID, and the current and last page numbers are kept as text in txtPageNo and
' txtMaxPageNo. Each item button carries its item ID in Tag and its caption in Text. Clicking a
' filled item button appends a line to dtDetail, which backs GridControl1; Delete removes the
' selected line, and both then call CalculateSubTotal.
Imports System.Data.SqlClient
Partial Public Class FNB
    Inherits DevExpress.XtraEditors.XtraForm

    'Variable untuk menampung penjualan, Category atau langsung itemname
    Private Function GetTotalPage_ByCategory(ByVal CategoryID As Integer) As Integer
        Dim SQLCmd As SqlCommand
        Dim DA As SqlDataAdapter
        Dim DS As DataSet
        Dim sSql As String
        Dim TotalPage As Integer

        ' Counts the items in a category and turns the count into a number of pages of thirty
        ' items each, rounding up. LoadItemByCategory repeats the same query and arithmetic
        ' inline, and the category handlers take their page count from LoadItemByCategory's return
        ' value.
        sSql = "SELECT * FROM Items WHERE Category = @CategoryID"
        SQLCmd = New SqlCommand(sSql, gCnnPCE)
        ' The category is bound as a parameter rather than written into the SQL text.
        SQLCmd.Parameters.AddWithValue("@CategoryID", CategoryID)
        DA = New SqlDataAdapter(SQLCmd)
        DS = New DataSet
        ' The whole row set is loaded only so that Rows.Count can be read. Fill opens the shared
        ' connection gCnnPCE itself if it is closed and closes it again afterwards.
        DA.Fill(DS, "ALLRECORDS")
        ' Integer division plus a remainder check gives a ceiling. For 61 items, 61 \ 30 = 2 and
        ' 61 Mod 30 = 1, so there are 3 pages; 60 items give exactly 2, and an empty category
        ' gives 0.
        TotalPage = DS.Tables("ALLRECORDS").Rows.Count \ 30
        If DS.Tables("ALLRECORDS").Rows.Count Mod 30 > 0 Then
            TotalPage = TotalPage + 1
        End If
        Return TotalPage
    End Function
    ''' <summary>
    ''' Each category button keeps its category ID in its Tag. The click stores that ID in
    ''' CategoryID, which the paging handlers reuse, resets the page box to 1 and shows page 1. The
    ''' returned page count goes into txtMaxPageNo so that Next knows where to stop.
    ''' </summary>
    Private Sub btnCategory1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory1.Click
        CategoryID = btnCategory1.Tag
        txtPageNo.Text = 1
        txtMaxPageNo.Text = LoadItemByCategory(CategoryID, 1)
    End Sub

    ''' <summary>
    ''' Same steps as the first category button, reading this button's Tag instead.
    ''' </summary>
    Private Sub btnCategory2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory2.Click
        CategoryID = btnCategory2.Tag
        txtPageNo.Text = 1
        txtMaxPageNo.Text = LoadItemByCategory(CategoryID, 1)
    End Sub

    ''' <summary>
    ''' Moves one page forward unless the current page is already the last. Both page numbers are
    ''' stored as text and converted to Integer here, so the boxes must hold numbers, which means a
    ''' category must have been chosen first.
    ''' </summary>
    Private Sub btnPageNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPageNext.Click
        Dim iPageNo, MaxPageNo As Integer
        iPageNo = txtPageNo.Text
        MaxPageNo = txtMaxPageNo.Text
        ' On page 3 of 3, 3 + 1 > 3, so the click does nothing. With a last page of 0 (an empty
        ' category), Next never moves.
        If iPageNo + 1 > MaxPageNo Then
            Exit Sub
        End If
        ClearAllButton()
        ' The page box is raised only after the load, so LoadItemByCategory receives the old text
        ' plus one. The returned page count is not kept here, so txtMaxPageNo still holds the
        ' value from the last category click.
        LoadItemByCategory(CategoryID, txtPageNo.Text + 1)
        txtPageNo.Text = CInt(txtPageNo.Text) + 1
    End Sub

    ''' <summary>
    ''' Moves one page back. Page 1 is the floor because 1 - 1 = 0 ends the click before anything is
    ''' cleared or loaded.
    ''' </summary>
    Private Sub btnPagePrevius_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPagePrevius.Click
        Dim iPageNo, MaxPageNo As Integer
        iPageNo = txtPageNo.Text
        MaxPageNo = txtMaxPageNo.Text
        If iPageNo - 1 = 0 Then
            Exit Sub
        End If
        ClearAllButton()
        ' As with Next, the page is loaded before txtPageNo is lowered, so both steps use the same
        ' old value minus one.
        LoadItemByCategory(CategoryID, txtPageNo.Text - 1)
        txtPageNo.Text = CInt(txtPageNo.Text) - 1
    End Sub

    ''' <summary>
    ''' Jumps back to page 1 of the current CategoryID without checking the page count, so an empty
    ''' category simply leaves every item button blank.
    ''' </summary>
    Private Sub btnFirstPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirstPage.Click
        ClearAllButton()
        LoadItemByCategory(CategoryID, 1)
        txtPageNo.Text = 1
    End Sub

    ''' <summary>
    ''' Resets all thirty item buttons to Tag 0 and empty Text. The item click handler tests for
    ''' empty Text to ignore a button that holds no item on the current page.
    ''' </summary>
    Private Sub ClearAllButton()
        btnItem01.Tag = 0
        btnItem01.Text = ""
        btnItem02.Tag = 0
        btnItem02.Text = ""
        btnItem03.Tag = 0
        btnItem03.Text = ""
        btnItem04.Tag = 0
        btnItem04.Text = ""
        btnItem05.Tag = 0
        btnItem05.Text = ""
        btnItem06.Tag = 0
        btnItem06.Text = ""
        btnItem07.Tag = 0
        btnItem07.Text = ""
        btnItem08.Tag = 0
        btnItem08.Text = ""
        btnItem09.Tag = 0
        btnItem09.Text = ""
        btnItem10.Tag = 0
        btnItem10.Text = ""
        btnItem11.Tag = 0
        btnItem11.Text = ""
        btnItem12.Tag = 0
        btnItem12.Text = ""
        btnItem13.Tag = 0
        btnItem13.Text = ""
        btnItem14.Tag = 0
        btnItem14.Text = ""
        btnItem15.Tag = 0
        btnItem15.Text = ""
        btnItem16.Tag = 0
        btnItem16.Text = ""
        btnItem17.Tag = 0
        btnItem17.Text = ""
        btnItem18.Tag = 0
        btnItem18.Text = ""
        btnItem19.Tag = 0
        btnItem19.Text = ""
        btnItem20.Tag = 0
        btnItem20.Text = ""
        btnItem21.Tag = 0
        btnItem21.Text = ""
        btnItem22.Tag = 0
        btnItem22.Text = ""
        btnItem23.Tag = 0
        btnItem23.Text = ""
        btnItem24.Tag = 0
        btnItem24.Text = ""
        btnItem25.Tag = 0
        btnItem25.Text = ""
        btnItem26.Tag = 0
        btnItem26.Text = ""
        btnItem27.Tag = 0
        btnItem27.Text = ""
        btnItem28.Tag = 0
        btnItem28.Text = ""
        btnItem29.Tag = 0
        btnItem29.Text = ""
        btnItem30.Tag = 0
        btnItem30.Text = ""
    End Sub

    ''' <summary>
    ''' Shows one page of a category on the thirty item buttons and returns the category's total
    ''' page count. It first clears every button, then counts all items in the category to write
    ''' "page/total" into lblPageNo. Next it fetches only the rows whose SeqNo falls inside the
    ''' page's range and copies them, in SeqNo order, onto btnItem01 through btnItem30.
    ''' </summary>
    Private Function LoadItemByCategory(ByVal ID As Integer, ByVal PageNo As Integer) As Integer
        ClearAllButton()
        Dim SQLCmd As SqlCommand
        Dim DA As SqlDataAdapter
        Dim DS As DataSet
        Dim sSql As String
        Dim TotalPage As Integer
        'Load Data Based On Page No
        Dim StartRow, iEndRow As Integer
        ' Page N covers SeqNo values (N - 1) * 30 + 1 through N * 30, so page 2 asks for SeqNo 31
        ' to 60. Paging goes by SeqNo values rather than row positions, so a page holds thirty
        ' items only when the category's SeqNo values run without gaps.
        StartRow = ((PageNo - 1) * 30) + 1
        iEndRow = (PageNo * 30)
        sSql = "SELECT * FROM Items WHERE Category = @CategoryID"
        SQLCmd = New SqlCommand(sSql, gCnnPCE)
        SQLCmd.Parameters.AddWithValue("@CategoryID", ID)
        DA = New SqlDataAdapter(SQLCmd)
        DS = New DataSet
        DA.Fill(DS, "ALLRECORDS")
        ' Same rounded-up page count as GetTotalPage_ByCategory: 45 items give 45 \ 30 = 1, plus 1
        ' for the remainder of 15, so 2 pages.
        TotalPage = DS.Tables("ALLRECORDS").Rows.Count \ 30
        If DS.Tables("ALLRECORDS").Rows.Count Mod 30 > 0 Then
            TotalPage = TotalPage + 1
        End If
        ' For page 2 of that example the label reads "2/2". The label shows the requested PageNo
        ' as given, even when it is past the total.
        lblPageNo.Text = PageNo & "/" & TotalPage

        ' The same SqlCommand and adapter are reused. Only the text changes, @CategoryID is still
        ' bound from the count query, and just the two range parameters are added, so this order
        ' of steps has to stay.
        sSql = "SELECT * FROM Items WHERE Category = @CategoryID AND SeqNo >= @StartRow AND SeqNo <= @EndRow ORDER BY SeqNo"
        SQLCmd.CommandText = sSql
        SQLCmd.Parameters.AddWithValue("@StartRow", StartRow)
        SQLCmd.Parameters.AddWithValue("@EndRow", iEndRow)
        DA.SelectCommand = SQLCmd
        ' Filling the same DataSet under a second table name keeps the RECORDS rows separate from
        ' ALLRECORDS.
        DA.Fill(DS, "RECORDS")
        'Mengupdate tombol berdasarkan hasil data sql
        If DS.Tables("RECORDS").Rows.Count = 0 Then
            Return TotalPage
        End If
        ' Row i of the page goes to button i + 1, and each block runs only if the page has more
        ' than i rows. A page with 7 rows fills btnItem01 to btnItem07 and leaves btnItem08 to
        ' btnItem30 blank. Rows past the thirtieth would not be shown, but a 30-wide SeqNo range
        ' holds at most thirty rows when SeqNo values are distinct.
        If DS.Tables("RECORDS").Rows.Count > 0 Then
            ' The caption is the item name, a line break, then the unit price in parentheses.
            btnItem01.Text = DS.Tables("RECORDS").Rows(0)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(0)("UnitPrice").ToString & ")"
            ' The Tag holds the item's ID, which the item click handler parses to look up the
            ' item.
            btnItem01.Tag = DS.Tables("RECORDS").Rows(0)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 1 Then
            btnItem02.Text = DS.Tables("RECORDS").Rows(1)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(1)("UnitPrice").ToString & ")"
            btnItem02.Tag = DS.Tables("RECORDS").Rows(1)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 2 Then
            btnItem03.Text = DS.Tables("RECORDS").Rows(2)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(2)("UnitPrice").ToString & ")"
            btnItem03.Tag = DS.Tables("RECORDS").Rows(2)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 3 Then
            btnItem04.Text = DS.Tables("RECORDS").Rows(3)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(3)("UnitPrice").ToString & ")"
            btnItem04.Tag = DS.Tables("RECORDS").Rows(3)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 4 Then
            btnItem05.Text = DS.Tables("RECORDS").Rows(4)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(4)("UnitPrice").ToString & ")"
            btnItem05.Tag = DS.Tables("RECORDS").Rows(4)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 5 Then
            btnItem06.Text = DS.Tables("RECORDS").Rows(5)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(5)("UnitPrice").ToString & ")"
            btnItem06.Tag = DS.Tables("RECORDS").Rows(5)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 6 Then
            btnItem07.Text = DS.Tables("RECORDS").Rows(6)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(6)("UnitPrice").ToString & ")"
            btnItem07.Tag = DS.Tables("RECORDS").Rows(6)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 7 Then
            btnItem08.Text = DS.Tables("RECORDS").Rows(7)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(7)("UnitPrice").ToString & ")"
            btnItem08.Tag = DS.Tables("RECORDS").Rows(7)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 8 Then
            btnItem09.Text = DS.Tables("RECORDS").Rows(8)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(8)("UnitPrice").ToString & ")"
            btnItem09.Tag = DS.Tables("RECORDS").Rows(8)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 9 Then
            btnItem10.Text = DS.Tables("RECORDS").Rows(9)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(9)("UnitPrice").ToString & ")"
            btnItem10.Tag = DS.Tables("RECORDS").Rows(9)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 10 Then
            btnItem11.Text = DS.Tables("RECORDS").Rows(10)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(10)("UnitPrice").ToString & ")"
            btnItem11.Tag = DS.Tables("RECORDS").Rows(10)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 11 Then
            btnItem12.Text = DS.Tables("RECORDS").Rows(11)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(11)("UnitPrice").ToString & ")"
            btnItem12.Tag = DS.Tables("RECORDS").Rows(11)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 12 Then
            btnItem13.Text = DS.Tables("RECORDS").Rows(12)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(12)("UnitPrice").ToString & ")"
            btnItem13.Tag = DS.Tables("RECORDS").Rows(12)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 13 Then
            btnItem14.Text = DS.Tables("RECORDS").Rows(13)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(13)("UnitPrice").ToString & ")"
            btnItem14.Tag = DS.Tables("RECORDS").Rows(13)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 14 Then
            btnItem15.Text = DS.Tables("RECORDS").Rows(14)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(14)("UnitPrice").ToString & ")"
            btnItem15.Tag = DS.Tables("RECORDS").Rows(14)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 15 Then
            btnItem16.Text = DS.Tables("RECORDS").Rows(15)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(15)("UnitPrice").ToString & ")"
            btnItem16.Tag = DS.Tables("RECORDS").Rows(15)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 16 Then
            btnItem17.Text = DS.Tables("RECORDS").Rows(16)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(16)("UnitPrice").ToString & ")"
            btnItem17.Tag = DS.Tables("RECORDS").Rows(16)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 17 Then
            btnItem18.Text = DS.Tables("RECORDS").Rows(17)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(17)("UnitPrice").ToString & ")"
            btnItem18.Tag = DS.Tables("RECORDS").Rows(17)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 18 Then
            btnItem19.Text = DS.Tables("RECORDS").Rows(18)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(18)("UnitPrice").ToString & ")"
            btnItem19.Tag = DS.Tables("RECORDS").Rows(18)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 19 Then
            btnItem20.Text = DS.Tables("RECORDS").Rows(19)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(19)("UnitPrice").ToString & ")"
            btnItem20.Tag = DS.Tables("RECORDS").Rows(19)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 20 Then
            btnItem21.Text = DS.Tables("RECORDS").Rows(20)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(20)("UnitPrice").ToString & ")"
            btnItem21.Tag = DS.Tables("RECORDS").Rows(20)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 21 Then
            btnItem22.Text = DS.Tables("RECORDS").Rows(21)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(21)("UnitPrice").ToString & ")"
            btnItem22.Tag = DS.Tables("RECORDS").Rows(21)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 22 Then
            btnItem23.Text = DS.Tables("RECORDS").Rows(22)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(22)("UnitPrice").ToString & ")"
            btnItem23.Tag = DS.Tables("RECORDS").Rows(22)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 23 Then
            btnItem24.Text = DS.Tables("RECORDS").Rows(23)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(23)("UnitPrice").ToString & ")"
            btnItem24.Tag = DS.Tables("RECORDS").Rows(23)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 24 Then
            btnItem25.Text = DS.Tables("RECORDS").Rows(24)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(24)("UnitPrice").ToString & ")"
            btnItem25.Tag = DS.Tables("RECORDS").Rows(24)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 25 Then
            btnItem26.Text = DS.Tables("RECORDS").Rows(25)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(25)("UnitPrice").ToString & ")"
            btnItem26.Tag = DS.Tables("RECORDS").Rows(25)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 26 Then
            btnItem27.Text = DS.Tables("RECORDS").Rows(26)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(26)("UnitPrice").ToString & ")"
            btnItem27.Tag = DS.Tables("RECORDS").Rows(26)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 27 Then
            btnItem28.Text = DS.Tables("RECORDS").Rows(27)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(27)("UnitPrice").ToString & ")"
            btnItem28.Tag = DS.Tables("RECORDS").Rows(27)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 28 Then
            btnItem29.Text = DS.Tables("RECORDS").Rows(28)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(28)("UnitPrice").ToString & ")"
            btnItem29.Tag = DS.Tables("RECORDS").Rows(28)("ID")
        End If
        If DS.Tables("RECORDS").Rows.Count > 29 Then
            btnItem30.Text = DS.Tables("RECORDS").Rows(29)("ItemName").ToString & vbCrLf & _
                             "(" & DS.Tables("RECORDS").Rows(29)("UnitPrice").ToString & ")"
            btnItem30.Tag = DS.Tables("RECORDS").Rows(29)("ID")
        End If
        ' Next, Previous and First ignore this value; only the category handlers store it.
        Return TotalPage
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, reading this button's Tag.
    ''' </summary>
    Private Sub btnCategory3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory3.Click
        CategoryID = btnCategory3.Tag
        txtPageNo.Text = 1
        txtMaxPageNo.Text = LoadItemByCategory(CategoryID, 1)
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, reading this button's Tag.
    ''' </summary>
    Private Sub btnCategory4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory4.Click
        CategoryID = btnCategory4.Tag
        txtPageNo.Text = 1
        txtMaxPageNo.Text = LoadItemByCategory(CategoryID, 1)
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, reading this button's Tag.
    ''' </summary>
    Private Sub btnCategory5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory5.Click
        CategoryID = btnCategory5.Tag
        txtPageNo.Text = 1
        txtMaxPageNo.Text = LoadItemByCategory(CategoryID, 1)
    End Sub

    ''' <summary>
    ''' Same steps as the other category buttons, reading this button's Tag.
    ''' </summary>
    Private Sub btnCategory6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory6.Click
        CategoryID = btnCategory6.Tag
        txtPageNo.Text = 1
        txtMaxPageNo.Text = LoadItemByCategory(CategoryID, 1)
    End Sub
    ''' <summary>
    ''' One handler serves all thirty item buttons. It ignores a blank button or a Tag that does not
    ''' parse as an Integer. Otherwise it looks the item up through daItem.GetItemDetail and appends
    ''' a line to dtDetail with quantity 1, discount 0 and unit "Unit". It then rebinds the grid,
    ''' focuses the new line and recalculates. Clicking the same item twice adds two separate lines
    ''' rather than raising a quantity.
    ''' </summary>
    Private Sub btnItem01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem01.Click, btnItem30.Click, btnItem29.Click, btnItem28.Click, btnItem27.Click, btnItem26.Click, btnItem25.Click, btnItem24.Click, btnItem23.Click, btnItem22.Click, btnItem21.Click, btnItem20.Click, btnItem19.Click, btnItem18.Click, btnItem17.Click, btnItem16.Click, btnItem15.Click, btnItem14.Click, btnItem13.Click, btnItem12.Click, btnItem11.Click, btnItem10.Click, btnItem09.Click, btnItem08.Click, btnItem07.Click, btnItem06.Click, btnItem05.Click, btnItem04.Click, btnItem03.Click, btnItem02.Click
        Dim btn As DevExpress.XtraEditors.SimpleButton = TryCast(sender, DevExpress.XtraEditors.SimpleButton)
        ' Cleared buttons have empty Text, so clicks on unused slots of a short page stop here.
        If btn.Text = "" Then
            Exit Sub
        End If
        Dim ID As Integer
        If Not Integer.TryParse(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag.ToString, ID) Then
            Return
        End If
        Dim dt As New DataTable
        ' Only the first row of the returned table is read, so the lookup is expected to find the
        ' item.
        dt = daItem.GetItemDetail(ID)

        Dim iRow As Integer
        ' The row count taken before Rows.Add is the index the new row will get, so iRow addresses
        ' the added row. With 3 lines already present, the new line is row 3.
        iRow = dtDetail.Rows.Count
        dtDetail.Rows.Add()
        dtDetail.Rows(iRow)("ItemID") = dt.Rows(0)("ID")
        dtDetail.Rows(iRow)("ItemCode") = dt.Rows(0)("ItemCode").ToString
        dtDetail.Rows(iRow)("ItemName") = dt.Rows(0)("ItemName").ToString
        dtDetail.Rows(iRow)("ItemCategoryID") = dt.Rows(0)("Category")
        dtDetail.Rows(iRow)("UnitPrice") = dt.Rows(0)("UnitPrice")
        dtDetail.Rows(iRow)("Quantity") = 1
        dtDetail.Rows(iRow)("UOM") = "Unit"
        dtDetail.Rows(iRow)("Discount") = 0
        dtDetail.Rows(iRow)("ItemBrand") = dt.Rows(0)("ItemBrand").ToString
        ' SubTotal starts at the unit price because quantity is 1 and discount is 0.
        ' CalculateSubTotal runs once the grid has been refreshed.
        dtDetail.Rows(iRow)("SubTotal") = dt.Rows(0)("UnitPrice")
        ' Rebinding the table refreshes the grid before iRow is focused.
        GridControl1.DataSource = dtDetail
        GridView1.FocusedRowHandle = iRow
        CalculateSubTotal()
    End Sub
    ''' <summary>
    ''' Removes the selected grid line from dtDetail and then rebinds and recalculates. The row is
    ''' found by value, not by position: the selected row gives an ID, and the loop deletes the
    ''' first dtDetail row whose "ID" matches.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click 'Delete Row
        ' With an empty grid there is no selection to read, so the click stops here.
        If GridView1.RowCount = 0 Then Exit Sub
        Dim iRow As Integer
        ' The selected row handles from GetSelectedRows pass through
        ' moPublicFunction.ArrayToString, and the result is converted to the Integer row handle
        ' used below.
        iRow = moPublicFunction.ArrayToString(GridView1.GetSelectedRows)
        Dim iDeleteID As Integer
        ' The line's ID, read from the grid, is what links the selected grid row back to its
        ' DataRow in dtDetail.
        iDeleteID = GridView1.GetRowCellValue(iRow, GridView1.Columns("ID"))
        For Each rw As DataRow In dtDetail.Rows
            If rw("ID") = iDeleteID Then
                rw.Delete()
                ' Only the first match is deleted. Leaving the loop right after Delete also stops
                ' the For Each from walking on over a Rows collection that Delete may have just
                ' changed.
                Exit For
            End If
        Next
        ' AcceptChanges commits the deletion, so the row leaves dtDetail.Rows instead of staying
        ' there as a Deleted row. A later loop like the one above would fail on rw("ID") if it
        ' reached such a row.
        dtDetail.AcceptChanges()
        GridControl1.DataSource = dtDetail
        CalculateSubTotal()
    End Sub

End Class
