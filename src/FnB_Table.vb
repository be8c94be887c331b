''' <summary>
''' Shows the tables as a grid of thirty image buttons per page, each marked with a picture for the
''' table's stored status, and opens the FNB order form for a chosen table. LoadItemByCategory is
''' the single redraw routine: it clears the buttons, refreshes the ready and busy counts, works out
''' the page count, fills the buttons for one SeqNo range and writes "page/total" into lblPageNo,
''' which btnPageNext later parses to decide whether to advance. Each filled button carries the
''' table ID in Tag and the table number in Text. The shared click handler reads both, stores the ID
''' in SelectedTableID and opens FNB in edit or add mode according to the stored status.
''' btnRefreshTable uses that remembered SelectedTableID to set the table back to READY.
''' </summary>
Public Class FnB_Table

    ''' <summary>
    ''' Set by the opener before the form is shown. It is displayed in lblCategory on load and
    ''' passed upper-cased to FNB on each table click, where ToUpper requires it to be non-Nothing.
    ''' </summary>
    Public Category As String
    ''' <summary>
    ''' Table data access used for the READY/BUSY counts, the single-table lookup on click and the
    ''' status reset on refresh.
    ''' </summary>
    Private daTableList As New clsTable
    ''' <summary>
    ''' ID of the last table button clicked whose Tag parsed as an integer. It starts at 0, so
    ''' refresh does nothing until a table is clicked, and it is not cleared after a refresh, so a
    ''' second refresh targets the same table.
    ''' </summary>
    Private SelectedTableID As Integer
    Private daSales As New clsSales
    Private daCode As New clsCode

    ''' <summary>
    ''' Draws page 1 first, then re-reads the counts and shows the category. Changing Category after
    ''' Load does not update lblCategory, though later clicks pass the new value to FNB.
    ''' </summary>
    Private Sub FnB_Table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        moPublicFunction.LoadIcon(Me)

        ' The returned page count is not used here; lblPageNo already holds it after the call.
        LoadItemByCategory(1)

        ' These counts are taken at load and are taken again each time the grid is reloaded after
        ' an order or a refresh.
        txtAvaibleTable.Text = daTableList.GetTableByTableStatus("READY").Rows.Count
        txtBusyTable.Text = daTableList.GetTableByTableStatus("BUSY").Rows.Count
        lblCategory.Text = Category

    End Sub

    ''' <summary>
    ''' Redraws the grid for one page and returns the total page count. Page n covers SeqNo values
    ''' (n-1)*30+1 through n*30, so page 2 shows SeqNo 31 to 60. The total comes from all rows with
    ''' Status = 1, while the page itself is chosen only by SeqNo range. Both line up only when
    ''' SeqNo runs from 1 without gaps. When the page query returns no rows, the assignment to the
    ''' return value is skipped and the function returns 0.
    ''' </summary>
    Private Function LoadItemByCategory(ByVal PageNo As Integer) As Integer

        Dim sSQLSelection As String

        ' iStart and iCurrentPageTotalRec are the inclusive SeqNo bounds of the requested page.
        Dim iCurrentPageTotalRec, iStart, iTotalPage As Integer

        ' One status string per button; each is read once to choose that button's image.
        Dim strTableStatus01, strTableStatus02, strTableStatus03, strTableStatus04, strTableStatus05 As String
        Dim strTableStatus06, strTableStatus07, strTableStatus08, strTableStatus09, strTableStatus10 As String
        Dim strTableStatus11, strTableStatus12, strTableStatus13, strTableStatus14, strTableStatus15 As String
        Dim strTableStatus16, strTableStatus17, strTableStatus18, strTableStatus19, strTableStatus20 As String
        Dim strTableStatus21, strTableStatus22, strTableStatus23, strTableStatus24, strTableStatus25 As String
        Dim strTableStatus26, strTableStatus27, strTableStatus28, strTableStatus29, strTableStatus30 As String

        ' Clearing comes first because a page with fewer than 30 rows leaves the later buttons
        ' untouched. Only Text and Tag are reset, so Image and Enabled keep whatever an earlier
        ' draw set, and the empty Text is what makes the click handler ignore those buttons.
        ClearAllButton()

        ' These counts come from separate status queries and do not depend on the page being
        ' drawn.
        txtAvaibleTable.Text = daTableList.GetTableByTableStatus("READY").Rows.Count
        txtBusyTable.Text = daTableList.GetTableByTableStatus("BUSY").Rows.Count

        ' Example: PageNo 3 gives iStart 61 and iCurrentPageTotalRec 90; PageNo 1 gives 1 and 30.
        iStart = (PageNo - 1) * 30 + 1
        iCurrentPageTotalRec = PageNo * 30

        ' Counts only rows with Status = 1, to size the pager.
        sSQLSelection = "SELECT * FROM TableList WHERE Status = 1 ORDER BY SeqNo"

        ' gCnnPCE is a shared connection; SqlDataAdapter.Fill opens it when it is closed and
        ' returns it to its prior state, so no explicit Open is made here.
        Dim sqlcmd As New SqlClient.SqlCommand(sSQLSelection, gCnnPCE)
        Dim sdadef As New SqlClient.SqlDataAdapter(sqlcmd)
        ' One DataSet holds both result tables: ALLRECORDS for the count and RECORDS for the page.
        Dim dstable As New DataSet

        sdadef.Fill(dstable, "ALLRECORDS")

        ' Integer division, then round up below. 65 rows give 65 \ 30 = 2 with remainder 5, so 3
        ' pages; 60 rows give exactly 2; 0 rows give 0.
        iTotalPage = dstable.Tables("ALLRECORDS").Rows.Count \ 30

        If dstable.Tables("ALLRECORDS").Rows.Count Mod 30 > 0 Then
            iTotalPage = iTotalPage + 1
        End If

        ' This "page/total" text is the only pager state kept. btnPageNext splits it on "/" and
        ' converts both parts with CInt, so the format must stay two integers joined by a slash.
        lblPageNo.Text = PageNo & "/" & iTotalPage

        ' Selects by SeqNo range alone, without the Status = 1 condition used for the count; the
        ' integer bounds are written into the SQL text.
        sSQLSelection = "SELECT * FROM TableList WHERE SeqNo >= " & iStart & " AND SeqNo <= " & iCurrentPageTotalRec & " ORDER BY SeqNo"

        ' Reuses the same command and adapter. Setting SelectCommand again points the adapter at
        ' the changed text before the second Fill.
        sqlcmd.CommandText = sSQLSelection

        sdadef.SelectCommand = sqlcmd
        ' Fill adds RECORDS beside ALLRECORDS in the same DataSet; the order comes from ORDER BY
        ' SeqNo.
        sdadef.Fill(dstable, "RECORDS")

        ' No rows: every button stays as ClearAllButton left it and the function returns 0,
        ' although lblPageNo has already been written.
        If dstable.Tables("RECORDS").Rows.Count = 0 Then
        Else

            ' Each of the thirty blocks below maps row index k to button k+1, guarded by
            ' Rows.Count > k so a short page fills only the leading buttons.
            If dstable.Tables("RECORDS").Rows.Count > 0 Then

                ' Text shows the table number and also serves as the click handler's in-use flag:
                ' an empty Text makes the click do nothing.
                btnItem01.Text = dstable.Tables("RECORDS").Rows(0).Item("TableNo").ToString
                ' The ID in Tag is what the click handler parses with Integer.TryParse and looks
                ' up in the database.
                btnItem01.Tag = dstable.Tables("RECORDS").Rows(0).Item("ID")

                ' Active comes back as an Object and is converted to Boolean implicitly. An
                ' inactive table's button is still drawn with its number and image but cannot be
                ' clicked.
                btnItem01.Enabled = dstable.Tables("RECORDS").Rows(0).Item("Active")
                ' ToString turns a DBNull status into an empty string, which then takes the
                ' picElse branch.
                strTableStatus01 = dstable.Tables("RECORDS").Rows(0).Item("TableStatus").ToString

                ' BUSY, READY and BOOKING each have their own picture box as image source, and any
                ' other value falls to picElse. In this code the picture boxes are used only as
                ' image sources.
                If strTableStatus01 = "BUSY" Then
                    btnItem01.Image = picBusy.Image
                ElseIf strTableStatus01 = "READY" Then
                    btnItem01.Image = picReady.Image
                ElseIf strTableStatus01 = "BOOKING" Then
                    btnItem01.Image = picBooking.Image
                Else
                    btnItem01.Image = picElse.Image
                End If

            End If

            ' Second row to the second button; the remaining blocks repeat this pattern with the
            ' row index and button number each advanced by one.
            If dstable.Tables("RECORDS").Rows.Count > 1 Then
                btnItem02.Text = dstable.Tables("RECORDS").Rows(1).Item("TableNo").ToString
                btnItem02.Tag = dstable.Tables("RECORDS").Rows(1).Item("ID")

                ' Enabled is set on every filled button, so a button disabled on an earlier draw
                ' is enabled again when an active table lands on it.
                btnItem02.Enabled = dstable.Tables("RECORDS").Rows(1).Item("Active")
                strTableStatus02 = dstable.Tables("RECORDS").Rows(1).Item("TableStatus").ToString

                If strTableStatus02 = "BUSY" Then
                    btnItem02.Image = picBusy.Image
                ElseIf strTableStatus02 = "READY" Then
                    btnItem02.Image = picReady.Image
                ElseIf strTableStatus02 = "BOOKING" Then
                    btnItem02.Image = picBooking.Image
                Else
                    btnItem02.Image = picElse.Image
                End If

            End If


            If dstable.Tables("RECORDS").Rows.Count > 2 Then
                btnItem03.Text = dstable.Tables("RECORDS").Rows(2).Item("TableNo").ToString
                btnItem03.Tag = dstable.Tables("RECORDS").Rows(2).Item("ID")

                btnItem03.Enabled = dstable.Tables("RECORDS").Rows(2).Item("Active")
                strTableStatus03 = dstable.Tables("RECORDS").Rows(2).Item("TableStatus").ToString

                If strTableStatus03 = "BUSY" Then
                    btnItem03.Image = picBusy.Image
                ElseIf strTableStatus03 = "READY" Then
                    btnItem03.Image = picReady.Image
                ElseIf strTableStatus03 = "BOOKING" Then
                    btnItem03.Image = picBooking.Image
                Else
                    btnItem03.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 3 Then
                btnItem04.Text = dstable.Tables("RECORDS").Rows(3).Item("TableNo").ToString
                btnItem04.Tag = dstable.Tables("RECORDS").Rows(3).Item("ID")

                btnItem04.Enabled = dstable.Tables("RECORDS").Rows(3).Item("Active")
                strTableStatus04 = dstable.Tables("RECORDS").Rows(3).Item("TableStatus").ToString

                If strTableStatus04 = "BUSY" Then
                    btnItem04.Image = picBusy.Image
                ElseIf strTableStatus04 = "READY" Then
                    btnItem04.Image = picReady.Image
                ElseIf strTableStatus04 = "BOOKING" Then
                    btnItem04.Image = picBooking.Image
                Else
                    btnItem04.Image = picElse.Image
                End If

            End If


            If dstable.Tables("RECORDS").Rows.Count > 4 Then
                btnItem05.Text = dstable.Tables("RECORDS").Rows(4).Item("TableNo").ToString
                btnItem05.Tag = dstable.Tables("RECORDS").Rows(4).Item("ID")

                btnItem05.Enabled = dstable.Tables("RECORDS").Rows(4).Item("Active")
                strTableStatus05 = dstable.Tables("RECORDS").Rows(4).Item("TableStatus").ToString

                If strTableStatus05 = "BUSY" Then
                    btnItem05.Image = picBusy.Image
                ElseIf strTableStatus05 = "READY" Then
                    btnItem05.Image = picReady.Image
                ElseIf strTableStatus05 = "BOOKING" Then
                    btnItem05.Image = picBooking.Image
                Else
                    btnItem05.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 5 Then
                btnItem06.Text = dstable.Tables("RECORDS").Rows(5).Item("TableNo").ToString
                btnItem06.Tag = dstable.Tables("RECORDS").Rows(5).Item("ID")

                btnItem06.Enabled = dstable.Tables("RECORDS").Rows(5).Item("Active")
                strTableStatus06 = dstable.Tables("RECORDS").Rows(5).Item("TableStatus").ToString

                If strTableStatus06 = "BUSY" Then
                    btnItem06.Image = picBusy.Image
                ElseIf strTableStatus06 = "READY" Then
                    btnItem06.Image = picReady.Image
                ElseIf strTableStatus06 = "BOOKING" Then
                    btnItem06.Image = picBooking.Image
                Else
                    btnItem06.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 6 Then
                btnItem07.Text = dstable.Tables("RECORDS").Rows(6).Item("TableNo").ToString
                btnItem07.Tag = dstable.Tables("RECORDS").Rows(6).Item("ID")

                btnItem07.Enabled = dstable.Tables("RECORDS").Rows(6).Item("Active")
                strTableStatus07 = dstable.Tables("RECORDS").Rows(6).Item("TableStatus").ToString

                If strTableStatus07 = "BUSY" Then
                    btnItem07.Image = picBusy.Image
                ElseIf strTableStatus07 = "READY" Then
                    btnItem07.Image = picReady.Image
                ElseIf strTableStatus07 = "BOOKING" Then
                    btnItem07.Image = picBooking.Image
                Else
                    btnItem07.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 7 Then
                btnItem08.Text = dstable.Tables("RECORDS").Rows(7).Item("TableNo").ToString
                ' Tag receives the raw ID object from the row; the click handler later turns it
                ' back into an integer through ToString and TryParse.
                btnItem08.Tag = dstable.Tables("RECORDS").Rows(7).Item("ID")

                btnItem08.Enabled = dstable.Tables("RECORDS").Rows(7).Item("Active")
                strTableStatus08 = dstable.Tables("RECORDS").Rows(7).Item("TableStatus").ToString

                If strTableStatus08 = "BUSY" Then
                    btnItem08.Image = picBusy.Image
                ElseIf strTableStatus08 = "READY" Then
                    btnItem08.Image = picReady.Image
                ElseIf strTableStatus08 = "BOOKING" Then
                    btnItem08.Image = picBooking.Image
                Else
                    btnItem08.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 8 Then
                btnItem09.Text = dstable.Tables("RECORDS").Rows(8).Item("TableNo").ToString
                btnItem09.Tag = dstable.Tables("RECORDS").Rows(8).Item("ID")

                btnItem09.Enabled = dstable.Tables("RECORDS").Rows(8).Item("Active")

                strTableStatus09 = dstable.Tables("RECORDS").Rows(8).Item("TableStatus").ToString

                If strTableStatus09 = "BUSY" Then
                    btnItem09.Image = picBusy.Image
                ElseIf strTableStatus09 = "READY" Then
                    btnItem09.Image = picReady.Image
                ElseIf strTableStatus09 = "BOOKING" Then
                    btnItem09.Image = picBooking.Image
                Else
                    btnItem09.Image = picElse.Image
                End If

            End If

            ' Row index 9 fills btnItem10; from here the button suffix equals the index plus one
            ' with two digits.
            If dstable.Tables("RECORDS").Rows.Count > 9 Then
                btnItem10.Text = dstable.Tables("RECORDS").Rows(9).Item("TableNo").ToString
                btnItem10.Tag = dstable.Tables("RECORDS").Rows(9).Item("ID")

                btnItem10.Enabled = dstable.Tables("RECORDS").Rows(9).Item("Active")

                strTableStatus10 = dstable.Tables("RECORDS").Rows(9).Item("TableStatus").ToString

                If strTableStatus10 = "BUSY" Then
                    btnItem10.Image = picBusy.Image
                ElseIf strTableStatus10 = "READY" Then
                    btnItem10.Image = picReady.Image
                ElseIf strTableStatus10 = "BOOKING" Then
                    btnItem10.Image = picBooking.Image
                Else
                    btnItem10.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 10 Then
                btnItem11.Text = dstable.Tables("RECORDS").Rows(10).Item("TableNo").ToString
                btnItem11.Tag = dstable.Tables("RECORDS").Rows(10).Item("ID")

                btnItem11.Enabled = dstable.Tables("RECORDS").Rows(10).Item("Active")
                strTableStatus11 = dstable.Tables("RECORDS").Rows(10).Item("TableStatus").ToString

                If strTableStatus11 = "BUSY" Then
                    btnItem11.Image = picBusy.Image
                ElseIf strTableStatus11 = "READY" Then
                    btnItem11.Image = picReady.Image
                ElseIf strTableStatus11 = "BOOKING" Then
                    btnItem11.Image = picBooking.Image
                Else
                    btnItem11.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 11 Then
                btnItem12.Text = dstable.Tables("RECORDS").Rows(11).Item("TableNo").ToString
                btnItem12.Tag = dstable.Tables("RECORDS").Rows(11).Item("ID")

                btnItem12.Enabled = dstable.Tables("RECORDS").Rows(11).Item("Active")
                strTableStatus12 = dstable.Tables("RECORDS").Rows(11).Item("TableStatus").ToString

                If strTableStatus12 = "BUSY" Then
                    btnItem12.Image = picBusy.Image
                ElseIf strTableStatus12 = "READY" Then
                    btnItem12.Image = picReady.Image
                ElseIf strTableStatus12 = "BOOKING" Then
                    btnItem12.Image = picBooking.Image
                Else
                    btnItem12.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 12 Then
                btnItem13.Text = dstable.Tables("RECORDS").Rows(12).Item("TableNo").ToString
                btnItem13.Tag = dstable.Tables("RECORDS").Rows(12).Item("ID")

                btnItem13.Enabled = dstable.Tables("RECORDS").Rows(12).Item("Active")
                strTableStatus13 = dstable.Tables("RECORDS").Rows(12).Item("TableStatus").ToString

                If strTableStatus13 = "BUSY" Then
                    btnItem13.Image = picBusy.Image
                ElseIf strTableStatus13 = "READY" Then
                    btnItem13.Image = picReady.Image
                ElseIf strTableStatus13 = "BOOKING" Then
                    btnItem13.Image = picBooking.Image
                Else
                    btnItem13.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 13 Then
                btnItem14.Text = dstable.Tables("RECORDS").Rows(13).Item("TableNo").ToString
                btnItem14.Tag = dstable.Tables("RECORDS").Rows(13).Item("ID")

                btnItem14.Enabled = dstable.Tables("RECORDS").Rows(13).Item("Active")
                strTableStatus14 = dstable.Tables("RECORDS").Rows(13).Item("TableStatus").ToString

                If strTableStatus14 = "BUSY" Then
                    btnItem14.Image = picBusy.Image
                ElseIf strTableStatus14 = "READY" Then
                    btnItem14.Image = picReady.Image
                ElseIf strTableStatus14 = "BOOKING" Then
                    btnItem14.Image = picBooking.Image
                Else
                    btnItem14.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 14 Then
                btnItem15.Text = dstable.Tables("RECORDS").Rows(14).Item("TableNo").ToString
                btnItem15.Tag = dstable.Tables("RECORDS").Rows(14).Item("ID")

                btnItem15.Enabled = dstable.Tables("RECORDS").Rows(14).Item("Active")
                strTableStatus15 = dstable.Tables("RECORDS").Rows(14).Item("TableStatus").ToString

                If strTableStatus15 = "BUSY" Then
                    btnItem15.Image = picBusy.Image
                ElseIf strTableStatus15 = "READY" Then
                    btnItem15.Image = picReady.Image
                ElseIf strTableStatus15 = "BOOKING" Then
                    btnItem15.Image = picBooking.Image
                Else
                    btnItem15.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 15 Then
                btnItem16.Text = dstable.Tables("RECORDS").Rows(15).Item("TableNo").ToString
                btnItem16.Tag = dstable.Tables("RECORDS").Rows(15).Item("ID")

                btnItem16.Enabled = dstable.Tables("RECORDS").Rows(15).Item("Active")
                strTableStatus16 = dstable.Tables("RECORDS").Rows(15).Item("TableStatus").ToString

                If strTableStatus16 = "BUSY" Then
                    btnItem16.Image = picBusy.Image
                ElseIf strTableStatus16 = "READY" Then
                    btnItem16.Image = picReady.Image
                ElseIf strTableStatus16 = "BOOKING" Then
                    btnItem16.Image = picBooking.Image
                Else
                    btnItem16.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 16 Then
                btnItem17.Text = dstable.Tables("RECORDS").Rows(16).Item("TableNo").ToString
                btnItem17.Tag = dstable.Tables("RECORDS").Rows(16).Item("ID")

                btnItem17.Enabled = dstable.Tables("RECORDS").Rows(16).Item("Active")
                strTableStatus17 = dstable.Tables("RECORDS").Rows(16).Item("TableStatus").ToString

                If strTableStatus17 = "BUSY" Then
                    btnItem17.Image = picBusy.Image
                ElseIf strTableStatus17 = "READY" Then
                    btnItem17.Image = picReady.Image
                ElseIf strTableStatus17 = "BOOKING" Then
                    btnItem17.Image = picBooking.Image
                Else
                    btnItem17.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 17 Then
                btnItem18.Text = dstable.Tables("RECORDS").Rows(17).Item("TableNo").ToString
                btnItem18.Tag = dstable.Tables("RECORDS").Rows(17).Item("ID")

                btnItem18.Enabled = dstable.Tables("RECORDS").Rows(17).Item("Active")
                strTableStatus18 = dstable.Tables("RECORDS").Rows(17).Item("TableStatus").ToString

                If strTableStatus18 = "BUSY" Then
                    btnItem18.Image = picBusy.Image
                ElseIf strTableStatus18 = "READY" Then
                    btnItem18.Image = picReady.Image
                ElseIf strTableStatus18 = "BOOKING" Then
                    btnItem18.Image = picBooking.Image
                Else
                    btnItem18.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 18 Then
                btnItem19.Text = dstable.Tables("RECORDS").Rows(18).Item("TableNo").ToString
                btnItem19.Tag = dstable.Tables("RECORDS").Rows(18).Item("ID")

                btnItem19.Enabled = dstable.Tables("RECORDS").Rows(18).Item("Active")
                strTableStatus19 = dstable.Tables("RECORDS").Rows(18).Item("TableStatus").ToString

                If strTableStatus19 = "BUSY" Then
                    btnItem19.Image = picBusy.Image
                ElseIf strTableStatus19 = "READY" Then
                    btnItem19.Image = picReady.Image
                ElseIf strTableStatus19 = "BOOKING" Then
                    btnItem19.Image = picBooking.Image
                Else
                    btnItem19.Image = picElse.Image
                End If

            End If

            ' Row 19 is the twentieth table on the page: SeqNo 20 on page 1 or SeqNo 50 on page 2
            ' when SeqNo has no gaps.
            If dstable.Tables("RECORDS").Rows.Count > 19 Then
                btnItem20.Text = dstable.Tables("RECORDS").Rows(19).Item("TableNo").ToString
                btnItem20.Tag = dstable.Tables("RECORDS").Rows(19).Item("ID")

                btnItem20.Enabled = dstable.Tables("RECORDS").Rows(19).Item("Active")
                strTableStatus20 = dstable.Tables("RECORDS").Rows(19).Item("TableStatus").ToString

                If strTableStatus20 = "BUSY" Then
                    btnItem20.Image = picBusy.Image
                ElseIf strTableStatus20 = "READY" Then
                    btnItem20.Image = picReady.Image
                ElseIf strTableStatus20 = "BOOKING" Then
                    btnItem20.Image = picBooking.Image
                Else
                    btnItem20.Image = picElse.Image
                End If


            End If

            If dstable.Tables("RECORDS").Rows.Count > 20 Then
                btnItem21.Text = dstable.Tables("RECORDS").Rows(20).Item("TableNo").ToString
                btnItem21.Tag = dstable.Tables("RECORDS").Rows(20).Item("ID")

                btnItem21.Enabled = dstable.Tables("RECORDS").Rows(20).Item("Active")
                strTableStatus21 = dstable.Tables("RECORDS").Rows(20).Item("TableStatus").ToString

                If strTableStatus21 = "BUSY" Then
                    btnItem21.Image = picBusy.Image
                ElseIf strTableStatus21 = "READY" Then
                    btnItem21.Image = picReady.Image
                ElseIf strTableStatus21 = "BOOKING" Then
                    btnItem21.Image = picBooking.Image
                Else
                    btnItem21.Image = picElse.Image
                End If


            End If

            If dstable.Tables("RECORDS").Rows.Count > 21 Then
                btnItem22.Text = dstable.Tables("RECORDS").Rows(21).Item("TableNo").ToString
                btnItem22.Tag = dstable.Tables("RECORDS").Rows(21).Item("ID")

                btnItem22.Enabled = dstable.Tables("RECORDS").Rows(21).Item("Active")
                strTableStatus22 = dstable.Tables("RECORDS").Rows(21).Item("TableStatus").ToString

                If strTableStatus22 = "BUSY" Then
                    btnItem22.Image = picBusy.Image
                ElseIf strTableStatus22 = "READY" Then
                    btnItem22.Image = picReady.Image
                ElseIf strTableStatus22 = "BOOKING" Then
                    btnItem22.Image = picBooking.Image
                Else
                    btnItem22.Image = picElse.Image
                End If
            End If

            If dstable.Tables("RECORDS").Rows.Count > 22 Then
                btnItem23.Text = dstable.Tables("RECORDS").Rows(22).Item("TableNo").ToString
                btnItem23.Tag = dstable.Tables("RECORDS").Rows(22).Item("ID")

                btnItem23.Enabled = dstable.Tables("RECORDS").Rows(22).Item("Active")
                strTableStatus23 = dstable.Tables("RECORDS").Rows(22).Item("TableStatus").ToString

                If strTableStatus23 = "BUSY" Then
                    btnItem23.Image = picBusy.Image
                ElseIf strTableStatus23 = "READY" Then
                    btnItem23.Image = picReady.Image
                ElseIf strTableStatus23 = "BOOKING" Then
                    btnItem23.Image = picBooking.Image
                Else
                    btnItem23.Image = picElse.Image
                End If
            End If

            If dstable.Tables("RECORDS").Rows.Count > 23 Then
                btnItem24.Text = dstable.Tables("RECORDS").Rows(23).Item("TableNo").ToString
                btnItem24.Tag = dstable.Tables("RECORDS").Rows(23).Item("ID")

                btnItem24.Enabled = dstable.Tables("RECORDS").Rows(23).Item("Active")
                strTableStatus24 = dstable.Tables("RECORDS").Rows(23).Item("TableStatus").ToString

                If strTableStatus24 = "BUSY" Then
                    btnItem24.Image = picBusy.Image
                ElseIf strTableStatus24 = "READY" Then
                    btnItem24.Image = picReady.Image
                ElseIf strTableStatus24 = "BOOKING" Then
                    btnItem24.Image = picBooking.Image
                Else
                    btnItem24.Image = picElse.Image
                End If
            End If

            If dstable.Tables("RECORDS").Rows.Count > 24 Then
                btnItem25.Text = dstable.Tables("RECORDS").Rows(24).Item("TableNo").ToString
                btnItem25.Tag = dstable.Tables("RECORDS").Rows(24).Item("ID")

                btnItem25.Enabled = dstable.Tables("RECORDS").Rows(24).Item("Active")
                strTableStatus25 = dstable.Tables("RECORDS").Rows(24).Item("TableStatus").ToString

                If strTableStatus25 = "BUSY" Then
                    btnItem25.Image = picBusy.Image
                ElseIf strTableStatus25 = "READY" Then
                    btnItem25.Image = picReady.Image
                ElseIf strTableStatus25 = "BOOKING" Then
                    btnItem25.Image = picBooking.Image
                Else
                    btnItem25.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 25 Then
                btnItem26.Text = dstable.Tables("RECORDS").Rows(25).Item("TableNo").ToString
                btnItem26.Tag = dstable.Tables("RECORDS").Rows(25).Item("ID")

                btnItem26.Enabled = dstable.Tables("RECORDS").Rows(25).Item("Active")
                strTableStatus26 = dstable.Tables("RECORDS").Rows(25).Item("TableStatus").ToString

                If strTableStatus26 = "BUSY" Then
                    btnItem26.Image = picBusy.Image
                ElseIf strTableStatus26 = "READY" Then
                    btnItem26.Image = picReady.Image
                ElseIf strTableStatus26 = "BOOKING" Then
                    btnItem26.Image = picBooking.Image
                Else
                    btnItem26.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 26 Then
                btnItem27.Text = dstable.Tables("RECORDS").Rows(26).Item("TableNo").ToString
                btnItem27.Tag = dstable.Tables("RECORDS").Rows(26).Item("ID")

                btnItem27.Enabled = dstable.Tables("RECORDS").Rows(26).Item("Active")
                strTableStatus27 = dstable.Tables("RECORDS").Rows(26).Item("TableStatus").ToString

                If strTableStatus27 = "BUSY" Then
                    btnItem27.Image = picBusy.Image
                ElseIf strTableStatus27 = "READY" Then
                    btnItem27.Image = picReady.Image
                ElseIf strTableStatus27 = "BOOKING" Then
                    btnItem27.Image = picBooking.Image
                Else
                    btnItem27.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 27 Then
                btnItem28.Text = dstable.Tables("RECORDS").Rows(27).Item("TableNo").ToString
                btnItem28.Tag = dstable.Tables("RECORDS").Rows(27).Item("ID")

                btnItem28.Enabled = dstable.Tables("RECORDS").Rows(27).Item("Active")
                strTableStatus28 = dstable.Tables("RECORDS").Rows(27).Item("TableStatus").ToString

                If strTableStatus28 = "BUSY" Then
                    btnItem28.Image = picBusy.Image
                ElseIf strTableStatus28 = "READY" Then
                    btnItem28.Image = picReady.Image
                ElseIf strTableStatus28 = "BOOKING" Then
                    btnItem28.Image = picBooking.Image
                Else
                    btnItem28.Image = picElse.Image
                End If

            End If

            If dstable.Tables("RECORDS").Rows.Count > 28 Then
                btnItem29.Text = dstable.Tables("RECORDS").Rows(28).Item("TableNo").ToString
                btnItem29.Tag = dstable.Tables("RECORDS").Rows(28).Item("ID")

                btnItem29.Enabled = dstable.Tables("RECORDS").Rows(28).Item("Active")
                strTableStatus29 = dstable.Tables("RECORDS").Rows(28).Item("TableStatus").ToString

                If strTableStatus29 = "BUSY" Then
                    btnItem29.Image = picBusy.Image
                ElseIf strTableStatus29 = "READY" Then
                    btnItem29.Image = picReady.Image
                ElseIf strTableStatus29 = "BOOKING" Then
                    btnItem29.Image = picBooking.Image
                Else
                    btnItem29.Image = picElse.Image
                End If

            End If

            ' Last slot: row index 29 is the thirtieth button. Any rows past the thirtieth in
            ' RECORDS are not drawn.
            If dstable.Tables("RECORDS").Rows.Count > 29 Then
                btnItem30.Text = dstable.Tables("RECORDS").Rows(29).Item("TableNo").ToString
                btnItem30.Tag = dstable.Tables("RECORDS").Rows(29).Item("ID")

                btnItem30.Enabled = dstable.Tables("RECORDS").Rows(29).Item("Active")
                strTableStatus30 = dstable.Tables("RECORDS").Rows(29).Item("TableStatus").ToString

                If strTableStatus30 = "BUSY" Then
                    btnItem30.Image = picBusy.Image
                ElseIf strTableStatus30 = "READY" Then
                    btnItem30.Image = picReady.Image
                ElseIf strTableStatus30 = "BOOKING" Then
                    btnItem30.Image = picBooking.Image
                Else
                    btnItem30.Image = picElse.Image
                End If

            End If

            ' Set only inside the non-empty branch, so the empty-page case keeps the default
            ' return value 0.
            LoadItemByCategory = iTotalPage

        End If

    End Function

    ''' <summary>
    ''' Resets each of the thirty buttons to Tag 0 and empty Text. A Tag of 0 would still parse as
    ''' an integer, so the empty Text is the guard that stops an unused button from looking up table
    ''' 0.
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
    ''' One handler serves all thirty table buttons, and sender tells which one was clicked. BUSY
    ''' tables open FNB in EDIT mode and READY tables in ADD mode, each given the table's row, and
    ''' both redraw page 1 when the dialog closes. Any other status, such as BOOKING, only records
    ''' the selection and shows the table number, leaving the reset to btnRefreshTable.
    ''' </summary>
    Private Sub btnItem01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItem01.Click, _
                                                                                                     btnItem02.Click, _
                                                                                                     btnItem03.Click, _
                                                                                                     btnItem04.Click, _
                                                                                                     btnItem05.Click, _
                                                                                                     btnItem06.Click, _
                                                                                                     btnItem07.Click, _
                                                                                                     btnItem08.Click, _
                                                                                                     btnItem09.Click, _
                                                                                                     btnItem10.Click, _
                                                                                                     btnItem11.Click, _
                                                                                                     btnItem12.Click, _
                                                                                                     btnItem13.Click, _
                                                                                                     btnItem14.Click, _
                                                                                                     btnItem15.Click, _
                                                                                                     btnItem16.Click, _
                                                                                                     btnItem17.Click, _
                                                                                                     btnItem18.Click, _
                                                                                                     btnItem19.Click, _
                                                                                                     btnItem20.Click, _
                                                                                                     btnItem21.Click, _
                                                                                                     btnItem22.Click, _
                                                                                                     btnItem23.Click, _
                                                                                                     btnItem24.Click, _
                                                                                                     btnItem25.Click, _
                                                                                                     btnItem26.Click, _
                                                                                                     btnItem27.Click, _
                                                                                                     btnItem28.Click, _
                                                                                                     btnItem29.Click, _
                                                                                                     btnItem30.Click



        ' TryCast yields the button whose Text and Tag were written by LoadItemByCategory.
        Dim bntSender As DevExpress.XtraEditors.SimpleButton = TryCast(sender, DevExpress.XtraEditors.SimpleButton)
        Dim iTableID As Integer
        Dim strStatus As String

        Dim oTableLayout As DataTable

        ' Buttons emptied by ClearAllButton and never filled on a short page stop here.
        If bntSender.Text = "" Then Exit Sub

        ' A Tag that is not an integer string exits before SelectedTableID and the display change.
        If Integer.TryParse(DirectCast(sender, DevExpress.XtraEditors.SimpleButton).Tag.ToString, iTableID) Then
        Else
            Exit Sub
        End If

        ' This empty table is replaced by the lookup result a few lines below.
        oTableLayout = New DataTable

        ' Recorded before the status check, so a BOOKING or other table can still be reset by
        ' btnRefreshTable.
        SelectedTableID = iTableID

        ' Shows the table number so the user sees which table btnRefreshTable would act on.
        txtSelectedTableNo.Text = bntSender.Text

        ' Reads the table's current row from the database rather than going by the button image,
        ' so the mode follows the stored status even if the grid was drawn earlier.
        oTableLayout = daTableList.GetTableByTableID(iTableID)


        ' Rows(0) assumes the lookup returns at least one row for this ID.
        strStatus = oTableLayout.Rows(0).Item("TableStatus").ToString

        If strStatus = "BUSY" Then

            ' ShowDialog blocks until FNB closes, so the redraw below runs only after the order
            ' form is done.
            Dim frmDetail As New FNB
            ' EDIT is used for a table that is already BUSY; FNB receives the freshly read row as
            ' dtTable.
            frmDetail.Action = "EDIT"
            frmDetail.Category = Category.ToUpper
            frmDetail.dtTable = oTableLayout
            frmDetail.ShowDialog()

            ' Always returns to page 1, even if the table was clicked on a later page.
            LoadItemByCategory(1)

        ElseIf strStatus = "READY" Then

            Dim frmDetail As New FNB
            ' ADD is used for a READY table; other statuses open no form.
            frmDetail.Action = "ADD"
            frmDetail.Category = Category.ToUpper
            frmDetail.dtTable = oTableLayout
            frmDetail.ShowDialog()

            ' After a new order the first page is redrawn, so the button images show whatever
            ' status the table has now. The BUSY path above redraws the same way.
            LoadItemByCategory(1)

        End If


    End Sub

    ''' <summary>
    ''' Closes the form; nothing is saved or reset here.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnRefreshTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshTable.Click

        ' SelectedTableID is 0 until a table with a parsable Tag is clicked, so before that the
        ' button does nothing and shows no message.
        If SelectedTableID > 0 Then

            ' Answering No leaves the table and the selection untouched.
            If MsgBox("Are You Sure Want to Refresh The Table", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Sets the stored status to READY whatever it was before, BUSY and BOOKING included.
            daTableList.UpdateTableStatusByID(SelectedTableID, "READY")

            MsgBox("Table Refresh Successfully", MsgBoxStyle.Information)

            ' Only the display is cleared; SelectedTableID keeps the ID, so the same table stays
            ' targeted.
            txtSelectedTableNo.Text = ""

            ' Redraws page 1 so the button image and both counts reflect the reset.
            LoadItemByCategory(1)

        End If



    End Sub

    Private Sub btnPageNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageNext.Click
        ' lblPageNo holds "page/total", so the next page is shown only while there is one.
        Dim arrPage() As String = lblPageNo.Text.Split("/")
        ' Example: "2/3" passes and loads page 3, while "3/3" stops. With no Status = 1 rows the
        ' label reads "1/0", so 1 >= 0 stops at once.
        If CInt(arrPage(0)) >= CInt(arrPage(1)) Then Exit Sub
        ' The returned page count is not used; the call rewrites lblPageNo with the new page
        ' number.
        LoadItemByCategory(CInt(arrPage(0)) + 1)
    End Sub

End Class
