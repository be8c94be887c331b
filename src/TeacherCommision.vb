''' <summary>
''' Shows one teacher's school-fee payment records in a grid, along with the teacher's photo.
''' Picking a teacher loads all of that teacher's records. Clicking a month in lstYear, with a year
''' chosen in cboYear, reloads the grid for just that month using the teacher still selected in
''' cboTeacher. The grid layout is stored in the XML file at Filename: it is loaded when the form
''' opens, saved from the context menu, and reset by deleting the file.
''' </summary>
Public Class TeacherCommision
    'Attributes
    Dim daSchoolFeePaymentRecords As New clsSchoolFeePaymentRecords
    ''' <summary>
    ''' Load, mnuSaveLayout and mnuLoadDefault all use this one path, so the layout they read, write
    ''' and delete is always the same file.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\TeacherCommision.xml"
    'PrivateFunction
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) = True Then
                ' Deleting the saved file is how the default layout comes back; the form then
                ' closes so that reopening it loads without the old file.
                System.IO.File.Delete(Filename)
            Else
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        Else
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu is attached to the form on right-click, so the save and default-layout
            ' items become available from the grid.
            Me.ContextMenu = ContextMenu1
        Else
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        If e.Info.IsRowIndicator = True And e.RowHandle >= 0 Then
            ' Row handles start at zero, so handle 0 is shown as "1"; negative handles, which are
            ' not data rows, keep their normal text.
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        Else
        End If
    End Sub

    Private Sub TeacherCommision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.loadLayout(GridControl1, Filename)
        ' Widens the indicator column so the row numbers drawn above fit.
        GridView1.IndicatorWidth = 30


        Call moPublicFunction.LoadDataToLookUpEdit("SELECT * FROM Teacher WHERE Status = 1 ORDER BY TName", "ID", "TName", "Teacher", cboTeacher)

        ' The range includes both ends, so the list runs from the current year up to and including
        ' 2050.
        For i As Integer = Now.Year To 2050
            cboYear.Properties.Items.Add(i)
        Next
        cboYear.Text = Now.Year

    End Sub

    Private Sub cboTeacher_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeacher.EditValueChanged
        ' An empty teacher selection stops here, before any lookup runs with no ID.
        If cboTeacher.EditValue = Nothing Then
            Exit Sub
        Else

        End If

        Dim dtTeacher As New DataTable
        Dim daTeacher As New clsTeacher

        dtTeacher = daTeacher.GetAllTeacherByID(cboTeacher.EditValue)

        Try
            ' With no teacher row or no picture the error is ignored and the photo box is
            ' cleared.
            Dim img() As Byte = dtTeacher.Rows(0).Item("TPicture")
            Dim ms As New System.IO.MemoryStream(img)
            picTeacher.Image = System.Drawing.Image.FromStream(ms)
        Catch ex As Exception
            picTeacher.Image = Nothing

        End Try
        'Load Grid Control
        Dim dtSchoolFeePayment As New DataTable
        ' This replaces the grid with all of the teacher's records, with no month filter.
        dtSchoolFeePayment = daSchoolFeePaymentRecords.GetAllSchoolFeePaymentRecordByTeacherID(cboTeacher.EditValue)
        GridControl1.DataSource = dtSchoolFeePayment
    End Sub

    Private Sub lstYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstYear.Click

        ' If the list is empty there is no month to pick, so nothing is refreshed.
        If lstYear.ItemCount = 0 Then
            Exit Sub
        Else
        End If

        Dim datefrom As Date
        Dim daDate As New Date

        If cboYear.Text = "" Then
            MsgBox("Please Select Year", MsgBoxStyle.Exclamation)
            cboYear.Focus()
            Exit Sub
        Else
        End If

        'Declare Year 
        datefrom = New Date(cboYear.Text, lstYear.SelectedValue, 1)
        daDate = datefrom.AddMonths(1)
        Dim dateto = daDate.AddDays(-1)


        'Refresh Grid
        Call RefreshByMonth(datefrom, dateto)


    End Sub

    Private Sub RefreshByMonth(ByVal DateFrom As Date, ByVal DateTo As Date)
        Dim da As New clsSales
        Dim dt As New DataTable

        'SubSales Commision for Teacher
        dt = da.GetAllMasteDetail_CashBill_Month(DateFrom, DateTo)
        GridControl1.DataSource = dt
        'School Fee ReCord for Teacher
        Dim dtSchoolFeePayment As New DataTable
        ' The month query relies on cboTeacher.EditValue, so a teacher should be selected before a
        ' month is clicked.
        dtSchoolFeePayment = daSchoolFeePaymentRecords.GetAllSchoolFeePaymentRecordByTeacherIDByMonth(cboTeacher.EditValue, DateFrom, DateTo)
        GridControl1.DataSource = dtSchoolFeePayment

    End Sub
End Class
