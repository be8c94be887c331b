' Lists customers in a DevExpress grid and runs the actions around it: add, edit, delete, export,
' two import paths and label printing. Every change of data goes through clsCustomer or a modal
' dialog, and RefreshGrid then rebinds the whole table. The grid layout is kept in an XML file at
' a fixed path, restored on Load, saved from the menu and removed to go back to the default.
' Printing runs DoWork on a worker thread that copies the grid's rows through Invoke, moves a
' progress bar and opens CommonPrint on the form's thread.
Imports System.Drawing
Imports System.Data.SqlClient
Public Class CustomerList

    ''' <summary>
    ''' Layout file shared by the save, load and default-layout handlers, so all three act on the
    ''' same path.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\CustomerList.xml"

#Region "Menu"
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub
    ''' <summary>
    ''' Deleting the file and closing the form are both needed: the open grid keeps its current
    ''' layout until the form is closed, and the stored layout is gone when it is next opened.
    ''' </summary>
    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) Then System.IO.File.Delete(Filename)
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The menu is assigned on the first right-click and stays assigned afterwards, because nothing
    ''' clears Me.ContextMenu.
    ''' </summary>
    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.ContextMenu = Me.ContextMenu1
        Else

        End If
    End Sub

#End Region

    ''' <summary>
    ''' The saved layout is applied before the data is bound. The indicator width of 30 makes room
    ''' for the row numbers drawn by GridView1_CustomDrawRowIndicator.
    ''' </summary>
    Private Sub CustomerList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        loadLayout(GridControl1, Filename)
        Me.GridView1.IndicatorWidth = 30
        If My.Settings.moZenbetor Then
            Me.btnPrintAddress.Visible = True
        Else
            Me.btnPrintAddress.Visible = False
        End If
        RefreshGrid()
        LoadDataToLookUpEdit_Grid("SELECT * FROM Teacher WHERE Status = 1 ORDER BY TName", "ID", "TName", "Name", cboTeacher)
        If My.Settings.moOOS Then
            ' Only these two levels lose buttons. Any other level, or any setup where moOOS is
            ' off, keeps every button enabled.
            Select Case moPublicValue.CurrUserLevel
                Case "FIRST LEVEL (OOS)".ToUpper
                    Me.btnEdit.Enabled = False
                    Me.btnEdit.Enabled = False
                    Me.btnDelete.Enabled = False

                    Me.btnExport.Enabled = False
                    Me.btnImport.Enabled = False
                Case "SECOND LEVEL (OOS)".ToUpper
                    Me.btnDelete.Enabled = False
                    Me.btnExport.Enabled = False
            End Select
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Row handles start at 0 and the numbers shown start at 1, so handle 0 shows "1" and
        ' handle 9 shows "10". Negative handles, used by rows that are not data rows, are skipped
        ' and keep their default text.
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim()
    End Sub

    ''' <summary>
    ''' Builds a new clsCustomer and binds a new table on every call, so edits from dialogs and
    ''' deletes appear only once this runs again.
    ''' </summary>
    Private Sub RefreshGrid()
        Dim loModule As New clsCustomer
        Dim loDt As New DataTable
        loDt = loModule.GetAllCustomer
        Me.GridControl1.DataSource = loDt

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim loForm As New CustomerDetail
        loForm.Action = "ADD"
        loForm.ShowDialog()
        RefreshGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' ArrayToString turns the selected row handles into a string, and CInt then reads that
        ' string as one row handle. The handle is used only to read that row's ID.
        If Me.GridView1.RowCount = 0 Then Exit Sub
        Dim Row = CInt(ArrayToString((GridView1.GetSelectedRows())))
        Dim Id As Integer = CInt(GridView1.GetRowCellValue(Row, GridView1.Columns("ID")))

        Dim loForm As New CustomerDetail
        loForm.Action = "EDIT"
        loForm.ID = Id
        loForm.ShowDialog()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Double-click takes the same path as the Edit button, including its check for an empty grid.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        btnEdit_Click(sender, e)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Me.GridView1.RowCount = 0 Then Exit Sub
        Dim Row = CInt(ArrayToString((GridView1.GetSelectedRows())))
        Dim Id As Integer = CInt(GridView1.GetRowCellValue(Row, GridView1.Columns("ID")))
        ' The ID is read before asking, and answering No leaves without any change.
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim loModule As New clsCustomer
        ' The grid is refreshed only when DeleteCustomer returns True. On False there is no
        ' message.
        If loModule.DeleteCustomer(Id) = True Then
            MsgBox("Successfully Delete", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub


    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If Me.GridView1.RowCount = 0 Then Exit Sub
        Dim loDialog As New SaveFileDialog
        loDialog.Title = "Export To "

        ' FilterIndex starts at 1 and follows this order: 1 xls, 2 html, 3 txt, 4 xml.
        loDialog.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If loDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try

                Select Case loDialog.FilterIndex
                    Case 1
                        ExportTo(New DevExpress.XtraExport.ExportXlsProvider(loDialog.FileName), GridView1)
                    Case 2
                        ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(loDialog.FileName), GridView1)
                    Case 3
                        ExportTo(New DevExpress.XtraExport.ExportTxtProvider(loDialog.FileName), GridView1)
                    Case 4
                        ExportTo(New DevExpress.XtraExport.ExportXmlProvider(loDialog.FileName), GridView1)
                End Select
                ' This success message appears after any export that does not throw. An exception
                ' skips it and shows its message instead.
                MsgBox("Successfully Retrive to " & loDialog.FileName & ".", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
            End Try

        End If
    End Sub


    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' ExpandAll is turned off on the GridViewExportLink, so the export does not expand every
        ' group first.
        CType(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub


    ''' <summary>
    ''' Copies every row of another local SQL Express database's customer table into this program's
    ''' customers through INSERT2Customer. The Using block closes that connection after the last
    ''' insert.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim loCustomer As New clsCustomer
        Using cnnBELVAVEX As New SqlConnection
        cnnBELVAVEX.ConnectionString = "workstation id= .\sqlexpress ;packet size=4096;integrated security=SSPI;data source= .\sqlexpress ;persist security info=False;initial catalog=BELVAVEX"
        cnnBELVAVEX.Open()
        Dim cmd As SqlCommand
        cmd = New SqlCommand("", gCnnPCE)
        Dim mySqlCommand As New SqlCommand("", cnnBELVAVEX)
        Dim myDataAdapter As New SqlDataAdapter(mySqlCommand)
        Dim myDataSet As New DataSet

        Dim Sql = "SELECT * FROM customer"
        mySqlCommand.CommandText = Sql

        myDataAdapter.SelectCommand = mySqlCommand
        myDataAdapter.Fill(myDataSet, "People")

        Dim memoryStream As New System.IO.MemoryStream
        ' Needs an image in PictureEdit1. It is saved once in its own format, and the same bytes
        ' become Pic1 for every imported customer.
        Me.PictureEdit1.Image.Save(memoryStream, Me.PictureEdit1.Image.RawFormat)

        Dim byteArray As Byte() = memoryStream.ToArray()

        For RowIndex As Integer = 0 To myDataSet.Tables("People").Rows.Count - 1
            ' Columns with no source value get fixed values: category 2, the current brand, a
            ' birth date of 12 Dec 2100, and zero points and credit.
            Dim Category As Integer = 2
            Dim CustomerCode As String = myDataSet.Tables("People").Rows(RowIndex)("custcode").ToString.Trim()
            Dim CustomerName As String = myDataSet.Tables("People").Rows(RowIndex)("name").ToString.Trim()
            Dim CardNo As String = ""
            Dim BrandID As Integer = moPublicValue.CurrBrandID
            Dim CarBrand As String = ""
            Dim CarModel As String = ""
            Dim CarPlateNo As String = ""
            Dim CarRemarks As String = ""
            Dim BirthDate As New Date(2100, 12, 12)
            Dim CardStatus As String = 1
            Dim CardRemark As String = ""
            Dim PhoneNo As String = myDataSet.Tables("People").Rows(RowIndex)("phone1").ToString.Trim()
            Dim Email As String = myDataSet.Tables("People").Rows(RowIndex)("email").ToString.Trim
            Dim Pic1 As Byte() = byteArray
            Dim Point As Integer = 0
            Dim Credit As Integer = 0
            ' Joins the three remark columns with line breaks. For example, "A", "B" and "" give
            ' "A", a break, "B", a break.
            Dim Remark As String = myDataSet.Tables("People").Rows(RowIndex)("mremark1").ToString.Trim & vbCrLf & myDataSet.Tables("People").Rows(RowIndex)("mremark2").ToString.Trim & vbCrLf & myDataSet.Tables("People").Rows(RowIndex)("mremark3").ToString.Trim
            Dim EncryptData As String = ""
            ' Only hyphens are removed, so "12-34-56" becomes "123456".
            Dim NRIC As String = myDataSet.Tables("People").Rows(RowIndex)("attn").ToString.Replace("-", "")

            loCustomer.INSERT2Customer(Category, CustomerCode, CustomerName, CardNo, BrandID, CarBrand, CarModel, CarPlateNo, CarRemarks, BirthDate, CardStatus, CardRemark, PhoneNo, Email, Pic1, Point, Credit, Remark, EncryptData, NRIC, "", 0, "")
        Next
        End Using

    End Sub

    ''' <summary>
    ''' Second import path: the ImportCustomer dialog does the work, and the grid is reloaded once
    ''' it closes.
    ''' </summary>
    Private Sub btnImport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport2.Click
        Dim loFrom As New ImportCustomer
        loFrom.ShowDialog()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Runs on the thread started by btnPrintAddress_Click. It fills a DataSet with
    ''' CustomerListView's columns from the grid's rows, then shows it in the print form.
    ''' </summary>
    Public Sub DoWork()
        Dim loDS As New DataSet
        Dim sqlcomm As SqlCommand
        Dim sqldata As SqlDataAdapter
        ' ID = -1 is meant to match no row, so the query returns only the view's columns. Rows(I)
        ' then addresses the row just added, because the table starts empty.
        Dim Str As String = "SELECT * FROM CustomerListView WHERE ID = -1"
        sqlcomm = New SqlCommand(Str, gCnnPCE)
        sqldata = New SqlDataAdapter(sqlcomm)
        sqldata.Fill(loDS, "RECORDS")

        ' RowCount counts only rows left after the find panel and auto filter, so only those rows
        ' are printed, in grid order. The grid belongs to the form's thread, so its count and each
        ' row are read there, through Invoke.
        Dim RowCount, I As Integer
        Me.Invoke(New MethodInvoker(Sub() RowCount = Me.GridView1.RowCount))
        For I = 0 To RowCount - 1
            ' Adding the row and filling its twelve columns happen in one Invoke call, so each
            ' grid row is read in a single trip to the form's thread.
            Me.Invoke(New MethodInvoker(Sub()
                loDS.Tables(0).Rows.Add()
                loDS.Tables(0).Rows(I)("Category") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Category"))
                loDS.Tables(0).Rows(I)("CustomerCategory") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("CustomerCategory"))
                loDS.Tables(0).Rows(I)("MemberCardNo") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("MemberCardNo"))
                loDS.Tables(0).Rows(I)("Name") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Name"))
                loDS.Tables(0).Rows(I)("ContactPerson") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("ContactPerson"))
                loDS.Tables(0).Rows(I)("BranchName") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("BranchName"))
                loDS.Tables(0).Rows(I)("Telephone") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Telephone"))
                loDS.Tables(0).Rows(I)("MobileNo") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("MobileNo"))

                loDS.Tables(0).Rows(I)("Email") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Email"))
                loDS.Tables(0).Rows(I)("Address1") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Address1"))
                loDS.Tables(0).Rows(I)("Address2") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Address2"))
                loDS.Tables(0).Rows(I)("Address3") = Me.GridView1.GetRowCellValue(I, Me.GridView1.Columns("Address3"))
            End Sub))
            ' Adds 50 ms per row, so 40 rows take at least 2 seconds before the print form opens.
            System.Threading.Thread.Sleep(50)
            ' For an EventHandler, Control.BeginInvoke passes a single argument as sender, so ShowProgress
            ' reads the new bar position from sender. I + 1 reaches the bar's Maximum, set to
            ' RowCount, on the last row.
            Me.BeginInvoke(New EventHandler(AddressOf ShowProgress), I + 1)
        Next
        ' The print form is made on the form's thread too, as WinForms controls must be.
        Dim Frm As CommonPrint = Me.Invoke(New Func(Of CommonPrint)(Function() New CommonPrint))
        ' CustomerLabel chooses the report that CommonPrint builds from ds.
        Frm.ReportCategory = ReportCategory.CustomerLabel
        Frm.ds = loDS
        ' ShowDialog runs on the form's thread, and Invoke waits for it, so the worker stays here
        ' until the print form closes.
        Me.Invoke(New MethodInvoker(Sub() Frm.ShowDialog()))

        ' Posted only after the print form closes. OnWorkDone ignores the 0 it is given.
        Me.BeginInvoke(New EventHandler(AddressOf OnWorkDone), 0)
    End Sub

    ''' <summary>
    ''' sender is the row count posted by DoWork, so CInt gives the new bar position.
    ''' </summary>
    Sub ShowProgress(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ProgressBarControl1.Position = CInt(sender)
    End Sub
    Sub OnWorkDone(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Resets the bar to 0 but leaves it visible.
        Me.ProgressBarControl1.Position = 0
    End Sub

    ''' <summary>
    ''' The guard stops a print job with no rows. Otherwise the bar is shown and DoWork is started
    ''' on a new thread, which keeps the form responsive while rows are copied.
    ''' </summary>
    Private Sub btnPrintAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAddress.Click
        If Me.GridView1.RowCount = 0 Then
            MsgBox("No Records To Print", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ProgressBarControl1.Visible = True
        ' The maximum matches the number of positions DoWork posts. For example, 40 rows fill the bar
        ' at position 40.
        ProgressBarControl1.Properties.Maximum = Me.GridView1.RowCount
        Dim t As Threading.Thread
        t = New Threading.Thread(AddressOf DoWork)
        t.Start()
    End Sub
End Class
