' Lists the stored report templates from the Reports table alongside their category name, and lets
' the user import a .repx file as a new row, rename a report, delete it, export its stored bytes
' to disk, or mark it as its category's default. On load, every existing report name is cached in
' an array. The handler that runs as the user types a name checks against that cache, and the
' check before saving reads the tip label text that handler sets. Saving runs on a worker thread,
' which returns to the form's thread to show messages, refresh the grid and reload the name cache.
' Rename, delete and export act on the ID held by the label that RefreshGrid binds to the grid's
' table. All queries use the shared connection gCnnPCE, which must already be open for
' ExecuteScalar, ExecuteReader and ExecuteNonQuery to run.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraReports.UI
Imports System.Threading
Public Class ReportManager
#Region "Delaration"

#End Region

#Region "Sub & Function"

#Region "Check READONLY"
    ''' <summary>
    ''' Cache of report names filled by LoadReportName; checkReportNameValid scans only indices 0 to
    ''' ReportCount - 1, so the spare last slot is never read.
    ''' </summary>
    Dim arrReportName() As String
    Dim ReportCount As Integer

    ''' <summary>
    ''' Counts the rows first so the array can be sized before reading the names. ReDim arr(n) gives
    ''' n + 1 slots: with 3 reports the indices are 0 to 3 and the reader fills 0 to 2.
    ''' </summary>
    Private Sub LoadReportName()

        Dim int As Integer = 0
        Dim strSQL As String = "SELECT COUNT(ID) FROM Reports"
        Dim cmdReport As New SqlClient.SqlCommand(strSQL, gCnnPCE)

        ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
        ReportCount = cmdReport.ExecuteScalar



        ReDim arrReportName(ReportCount)
        strSQL = "SELECT ReportName FROM Reports"
        cmdReport.CommandText = strSQL
        Dim dtr As SqlClient.SqlDataReader
        dtr = cmdReport.ExecuteReader
        Do While dtr.Read
            arrReportName(int) = dtr("ReportName").ToString
            int += 1
        Loop
        dtr.Close()
    End Sub

#End Region
    ''' <summary>
    ''' Fills the category lookup with CategoryID as the value and CategoryName as the display text;
    ''' SaveReport later receives that value.
    ''' </summary>
    Private Sub LoadReportCategory()
        Dim strSQL As String = "SELECT * FROM Category_Report ORDER BY CategoryName"
        moPublicFunction.LoadDataToLookUpEdit(strSQL, "CategoryID", "CategoryName", "Report Category", cboReportCategory)
    End Sub

    ''' <summary>
    ''' The names must be cached before the user can type a name, and RefreshGrid(0) shows every
    ''' category.
    ''' </summary>
    Private Sub ReportManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        LoadReportName()
        LoadReportCategory()
        RefreshGrid(0) 'Refresh All Data
    End Sub
    ''' <summary>
    ''' A CategoryID of 0 shows all reports; any other value adds a WHERE on Reports.Category.
    ''' Because of the inner join, a report whose Category has no matching Category_Report row is
    ''' not listed.
    ''' </summary>
    Private Sub RefreshGrid(ByVal CategoryID As Integer)

        Dim strSQL As String
        If CategoryID = 0 Then 'All Record
            strSQL = _
"SELECT Category_Report.CategoryName AS ReportCategoryName, Reports.Remark, Reports.ReportName, Reports.ID, Reports.Category FROM Category_Report INNER JOIN " _
& " Reports ON Category_Report.CategoryID = Reports.Category"
        Else 'Category
            strSQL = _
"SELECT Category_Report.CategoryName AS ReportCategoryName, Reports.Remark, Reports.ReportName, Reports.ID, Reports.Category FROM Category_Report INNER JOIN " _
& " Reports ON Category_Report.CategoryID = Reports.Category" _
& " WHERE Category = " & CategoryID
        End If

        Dim cmdReports As New SqlCommand(strSQL, gCnnPCE)
        Dim adpReports As New SqlDataAdapter(cmdReports)
        Dim dstReports As New DataSet
        adpReports.Fill(dstReports, "Reports")
        GridControl1.DataSource = dstReports.Tables("Reports")

        ' Each refresh builds a new table, so old bindings are cleared first; adding a second Text
        ' binding to the same control throws. Delete, rename and export then read the ID through
        ' lblID.
        lblID.DataBindings.Clear()
        lblID.DataBindings.Add(New Binding("Text", dstReports.Tables("Reports"), "ID", True))
        txtEditReportName.DataBindings.Clear()
        txtEditReportName.DataBindings.Add(New Binding("Text", dstReports.Tables("Reports"), "ReportName", True))
    End Sub

    Private Sub btnImport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.CheckedChanged

        If btnImport.Checked Then
            ' Sets the panel to 114 when import is checked and to 50 when it is not, showing or
            ' hiding the import controls inside it.
            PanelControl1.Size = New Size(720, 114)
        Else
            PanelControl1.Size = New Size(720, 50)
        End If
    End Sub

    ''' <summary>
    ''' If the dialog is cancelled, FileName keeps its previous value, which is empty if no file was
    ''' ever chosen.
    ''' </summary>
    Private Sub cboFileName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboFileName.ButtonClick
        OpenFileDialog1.ShowDialog()
        cboFileName.Text = OpenFileDialog1.FileName

    End Sub

    ''' <summary>
    ''' DataValidate compares lblTip.Text with the literal "Duplicated", so these tip strings must
    ''' stay in step with it.
    ''' </summary>
    Private Sub txtReportName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportName.EditValueChanged
        If txtReportName.Text = "" Then
            picNo.BringToFront()
            lblTip.Text = "Cannot Empty"
            lblTip.ForeColor = Color.Red
            Exit Sub
        End If

        If checkReportNameValid() Then
            picYes.BringToFront()
            lblTip.Text = "OK"
            lblTip.ForeColor = Color.Green
        Else
            picNo.BringToFront()
            lblTip.Text = "Duplicated"
            lblTip.ForeColor = Color.Red


        End If


    End Sub

    ''' <summary>
    ''' Returns False on the first exact match with a cached name. With ReportCount 0 the loop does
    ''' not run and the name counts as valid.
    ''' </summary>
    Private Function checkReportNameValid() As Boolean

        Dim int As Integer
        For int = 0 To ReportCount - 1
            If txtReportName.Text = arrReportName(int) Then
                Return False
            End If
        Next
        Return True


    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' FileInfo.Extension includes the dot and the comparison is exact, so "a.repx" passes but
    ''' "a.REPX" does not.
    ''' </summary>
    Private Function CheckRepxFile(ByVal FileName As String) As Boolean
        Dim FI As New System.IO.FileInfo(FileName)
        If Not FI.Extension = ".repx" Then
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Loads the layout to read its Tag as a category name and looks up that name's ID. An empty
    ''' Tag gives -1; a name with no matching row makes ExecuteScalar return Nothing, which converts
    ''' to 0.
    ''' </summary>
    Private Function GetReportCategoryFromRepx(ByVal FileName As String) As Integer
        Dim ReportCategoryName As String
        Dim xrCurrentReport As New XtraReport
        xrCurrentReport = XtraReport.FromFile(FileName, True)

        ReportCategoryName = xrCurrentReport.Tag
        xrCurrentReport.Dispose()

        If Not ReportCategoryName = "" Then
            Dim strSQL As String = "SELECT CategoryID FROM Category_Report WHERE CategoryName = @CategoryName"
            Dim cmdCheckCategory As New SqlCommand(strSQL, gCnnPCE)
            cmdCheckCategory.Parameters.Add("@CategoryName", SqlDbType.NVarChar).Value = ReportCategoryName
            Return cmdCheckCategory.ExecuteScalar

        Else
            Return -1
        End If


    End Function

    Private Sub cboFileName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFileName.EditValueChanged

    End Sub

    Private Sub lnkFileName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileName.LinkClicked
        OpenFileDialog1.ShowDialog()
        cboFileName.Text = OpenFileDialog1.FileName


    End Sub

    ''' <summary>
    ''' Checks run in order: category, name, then the duplicate tip. The first failure shows a
    ''' message, focuses the offending field and stops the save.
    ''' </summary>
    Private Function DataValidate() As Boolean
        If cboReportCategory.Text = "" Then
            MsgBox("Please Select Report Category", MsgBoxStyle.Exclamation)
            cboReportCategory.Focus()
            Return False
        End If
        If txtReportName.Text = "" Then
            MsgBox("Please Fill In Report Name", MsgBoxStyle.Exclamation)
            txtReportName.Focus()
            Return False
        End If
        If lblTip.Text = "Duplicated" Then
            MsgBox("Report Name Duplicated, Please Fill In Another", MsgBoxStyle.Exclamation)
            txtReportName.Focus()
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Category arrives as the lookup's EditValue and is converted to Integer when passed to
    ''' SaveReport; an empty selection becomes 0, which SaveReport rejects.
    ''' </summary>
    Sub DoWork(ByVal FileName As String, ByVal Category As Object, ByVal ReportName As String)
        If (SaveReport(FileName, Category, ReportName)) Then
            Me.Invoke(New MethodInvoker(Sub() MsgBox("Saved", MsgBoxStyle.Information)))
            ' DoWork runs on the worker thread started in btnSave_Click, so its message boxes are shown
            ' on the form's thread through Invoke, and the grid refresh and the field reset are
            ' posted back to it. Reloading the names there makes the name just saved count as a
            ' duplicate.
            Me.BeginInvoke(New EventHandler(AddressOf OnWorkDone), 0)

        Else
            ' When SaveReport caught an exception, its message has already been shown and this
            ' failure message follows it.
            Me.Invoke(New MethodInvoker(Sub() MsgBox("保存失败", MsgBoxStyle.Information)))

        End If
    End Sub
    ''' <summary>
    ''' Clearing txtReportName also fires its EditValueChanged handler, which shows the "Cannot
    ''' Empty" tip.
    ''' </summary>
    Sub OnWorkDone()
        RefreshGrid(0)
        LoadReportName()
        txtReportName.Text = ""
        cboFileName.Text = ""
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not DataValidate() Then
            Exit Sub
        End If
        ' The file read and the insert run off the form's thread. The result message and the
        ' refresh come from DoWork. The fields are read here, on the form's thread, so the values
        ' saved are the ones just validated.
        Dim FileName As String = cboFileName.Text, Category As Object = cboReportCategory.EditValue, ReportName As String = txtReportName.Text
        Dim td As New System.Threading.Thread(Sub() DoWork(FileName, Category, ReportName))
        td.Start()

    End Sub


    ''' <summary>
    ''' The whole file is read into memory before the category check, so an unreadable path fails
    ''' even when the category is 0. Any exception is caught and its message is shown through
    ''' Invoke, because this runs on the worker thread.
    ''' </summary>
    Private Function SaveReport(ByVal fileName As String, ByVal ReportCategory As Integer, ByVal ReportName As String) As Boolean
        Try
            Dim bin As New BinaryReader(New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.Read))
            ' ReadBytes takes an Integer count, so a file longer than Integer.MaxValue bytes fails
            ' the conversion and ends up in the Catch.
            Dim strRepFile As Byte() = bin.ReadBytes(bin.BaseStream.Length)
            bin.Close()


            If ReportCategory = 0 Then
                Return False
            Else
                Dim strSQL As String = _
                "INSERT INTO Reports ( ReportName, Category, ReportFile, Remark ) " _
                & "VALUES ( @ReportName, @Category, @ReportFile, @Remark )"
                Dim cmdSaveReport As New SqlClient.SqlCommand(strSQL, gCnnPCE)


                cmdSaveReport.Parameters.Add("@ReportName", SqlDbType.NVarChar).Value = ReportName
                cmdSaveReport.Parameters.Add("@Category", SqlDbType.Int).Value = ReportCategory
                cmdSaveReport.Parameters.Add("@ReportFile", SqlDbType.Image).Value = strRepFile

                cmdSaveReport.Parameters.Add("@Remark", SqlDbType.NVarChar).Value = "" 'Remark As "DEFAULT" > Default This Report
                cmdSaveReport.ExecuteNonQuery()
                Return True

            End If

        Catch ex As Exception
            Me.Invoke(New MethodInvoker(Sub() MsgBox(ex.Message)))
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The ID comes from the label bound in RefreshGrid. Success means at least one row was
    ''' deleted, and the grid is then reloaded with all categories.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not MsgBox("Are You Sure Want to Delete Report ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub

        Dim strSQL As String = "DELETE FROM Reports WHERE ID = @ID"
        Dim cmdDel As New SqlClient.SqlCommand(strSQL, gCnnPCE)
        cmdDel.Parameters.Add("@ID", SqlDbType.Int).Value = lblID.Text
        If cmdDel.ExecuteNonQuery > 0 Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid(0) 'Refresh All Data
        Else
            MsgBox("Fail to Delete", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Sets the rename panel to 50 when checked and to 0 when unchecked; btnSaveEdit_Click unchecks
    ''' it after a successful rename.
    ''' </summary>
    Private Sub btnEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.CheckedChanged
        If btnEdit.Checked Then
            PanelControl2.Size = New Size(720, 50)
        Else
            PanelControl2.Size = New Size(720, 0)
        End If
    End Sub

    ''' <summary>
    ''' Writes the bound text box's name to the row whose ID is in lblID; success means at least one
    ''' row was updated.
    ''' </summary>
    Private Sub btnSaveEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveEdit.Click

        Dim strSQL As String = "UPDATE Reports SET ReportName = @ReportName WHERE ID = @ID"
        Dim cmdUpdate As New SqlClient.SqlCommand(strSQL, gCnnPCE)
        cmdUpdate.Parameters.Add("@ReportName", SqlDbType.NVarChar).Value = txtEditReportName.Text
        cmdUpdate.Parameters.Add("@ID", SqlDbType.Int).Value = lblID.Text
        If cmdUpdate.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            btnEdit.Checked = False
            RefreshGrid(0) 'Refresh All Data
        Else
            MsgBox("Fail to Save", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' ExecuteScalar returns the stored ReportFile bytes, or Nothing when no row has that ID. An
    ''' existing target is deleted first so that a shorter report leaves no trailing bytes from the
    ''' old file. FilePut on a Binary-mode file writes the array's bytes.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then

            'New SaveFile
            Dim NewFileName As String = SaveFileDialog1.FileName

            Dim RepFileArr As Byte() 'Reg Repx Arr Byte()
            Dim strSQL As String = "SELECT ReportFile FROM Reports WHERE ID = @ID"
            Dim cmdGetPassword As New SqlClient.SqlCommand(strSQL, gCnnPCE)

            Try
                cmdGetPassword.Parameters.Add("@ID", SqlDbType.Int).Value = lblID.Text
                RepFileArr = cmdGetPassword.ExecuteScalar
                If RepFileArr Is Nothing Then
                    MsgBox("Fail to Extract", MsgBoxStyle.Information)
                Else
                    If File.Exists(NewFileName) Then File.Delete(NewFileName)
                    FileOpen(1, NewFileName, OpenMode.Binary)
                    FilePut(1, RepFileArr)
                    FileClose(1)
                    MsgBox("Extract Successfully" & NewFileName, MsgBoxStyle.Information)
                End If

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try


        End If


    End Sub


    ''' <summary>
    ''' The row handle comes from the selected rows through ArrayToString, and the ID and Category
    ''' are read from that row. Every report in the category has its Remark cleared before the
    ''' chosen one gets 'DEFAULT', so a category keeps one default. For example, with reports 7 and
    ''' 9 in category 3, choosing 9 clears both and then marks 9.
    ''' </summary>
    Private Sub btnSetDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDefault.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim IntCurrentRow As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim CurrentReportID As Integer = GridView1.GetRowCellValue(IntCurrentRow, GridView1.Columns("ID"))
        Dim CurrentReportCategory As Integer = GridView1.GetRowCellValue(IntCurrentRow, GridView1.Columns("Category"))

        Dim strSQL As String = "UPDATE Reports SET Remark = '' WHERE Category =  " & CurrentReportCategory
        Dim cmdClearDefault As New SqlClient.SqlCommand(strSQL, gCnnPCE)
        ' The chosen report belongs to this category, so the clear touches at least one row
        ' whenever that report still exists; otherwise the marking step is skipped.
        If cmdClearDefault.ExecuteNonQuery > 0 Then
            strSQL = "UPDATE Reports SET Remark = 'DEFAULT' WHERE ID = " & CurrentReportID
            cmdClearDefault.CommandText = strSQL
            cmdClearDefault.ExecuteNonQuery()
            RefreshGrid(0) 'Refresh All Data
        End If
    End Sub

#End Region


End Class
