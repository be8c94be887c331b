''' <summary>
''' Lists teachers in a DevExpress grid and edits one record at a time through the detail fields
''' beside it. Clicking a row loads that record through clsTeacher into the fields and stores its ID
''' in TeacherID. Add or Edit sets Action and unlocks the fields. Save validates, turns the picture
''' into bytes, then inserts or updates according to Action before refreshing the grid and locking
''' the fields again. The grid layout lives in the XML file named by Filename: it is restored on
''' load, written from the menu, and deleted to return to the default layout.
''' </summary>
Public Class TeacherList
    ''' <summary>
    ''' Shared by loadLayout on form load, saveLayout from the menu, and the file delete in
    ''' mnuLoadDefault_Click.
    ''' </summary>
    Private Filename As String = "C:\Program Files\Common Files\SYVARO\TeacherList.xml"
    ''' <summary>
    ''' Holds "ADD" or "EDIT", set by the Add and Edit buttons; btnSave_Click inserts only for "ADD"
    ''' and treats any other value, including Nothing, as an update.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Set only in LoadDetail when the lookup returns a row, so an update always targets the record
    ''' most recently loaded from the grid.
    ''' </summary>
    Public TeacherID As Integer
    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)

    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Once the file is gone, the next load has no saved layout to restore. The open form
            ' keeps its current layout, so it closes and asks the user to reopen it.
            If IO.File.Exists(Filename) Then
                IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The menu is attached to the whole form on the first right-click in the grid and
            ' stays attached afterwards.
            Me.ContextMenu = ContextMenu1
        End If
    End Sub

    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        ' An empty grid has no selected row to read an ID from, so the handler returns early.
        If GridView1.RowCount = 0 Then Exit Sub
        ' The value ArrayToString builds from the selected rows is used directly as the row handle
        ' for reading the ID column.
        Dim nSelect As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim nID As Integer = GridView1.GetRowCellValue(nSelect, GridView1.Columns("ID"))
        LoadDetail(nID)

    End Sub

    Private Sub LoadDetail(ByVal ID As Integer)
        Dim ds As New DataTable
        Dim cls As New clsTeacher
        ' When no row comes back, the fields and TeacherID keep their previous values.
        ds = cls.GetAllTeacherByID(ID)
        If ds.Rows.Count > 0 Then
            TeacherID = ID
            txtName.Text = ds.Rows(0)("TName").ToString
            cboCategory.Text = ds.Rows(0)("TCategory").ToString
            txtContactNo.Text = ds.Rows(0)("TContactNo").ToString
            txtCommision.Text = ds.Rows(0)("Commision").ToString
            txtEmail.Text = ds.Rows(0)("TEmail").ToString
            txtRemark.Text = ds.Rows(0)("Remarks").ToString
            txtAddress.Text = ds.Rows(0)("TAddress").ToString
            Try
                ' A DBNull value or bytes that are not a valid image throw here, and the Catch
                ' below clears the picture instead.
                Dim imageBytes As Byte() = CType(ds.Rows(0)("TPicture"), Byte())
                ' The stream stays open because an Image created with FromStream needs its stream
                ' for as long as the image lives.
                Dim stream As New IO.MemoryStream(imageBytes)
                picTeacher.Image = Image.FromStream(stream)
            Catch ex As Exception
                picTeacher.Image = Nothing
            End Try

        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Only data rows, with handle 0 and up, are numbered, and the numbering is one-based:
        ' handle 0 shows as 1 and handle 4 shows as 5.
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString.Trim
        End If

    End Sub

    Private Sub RefreshGrid()
        Dim cls As New clsTeacher
        Dim ds As New DataTable
        ds = cls.GetAllTeacher
        GridControl1.DataSource = ds
    End Sub

    Private Sub TeacherList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set Control Icon to Corporate Logo
        LoadIcon(Me)
        'Set Datasource to combobox Category
        LoadDatoToComboBox("SELECT DISTINCT TCategory From Teacher WHERE Status = 1 ORDER BY TCategory ", "TCategory", cboCategory)

        ' The layout is restored before data is bound. The indicator is widened to 30 so the row
        ' numbers drawn in CustomDrawRowIndicator fit.
        loadLayout(GridControl1, Filename)
        GridView1.IndicatorWidth = 30
        ''Load Data onto Grid
        RefreshGrid()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Add mode clears every field so Save creates a new record. Commission starts at 0 so that
        ' it passes DataValidate.
        Action = "ADD"
        'Enabled
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        'Read Only
        txtAddress.Properties.ReadOnly = False
        txtCommision.Properties.ReadOnly = False
        txtContactNo.Properties.ReadOnly = False
        txtEmail.Properties.ReadOnly = False
        txtName.Properties.ReadOnly = False
        cboCategory.Properties.ReadOnly = False
        txtRemark.Properties.ReadOnly = False
        'Empty
        txtAddress.Text = ""
        txtCommision.Text = 0
        txtContactNo.Text = ""
        txtEmail.Text = ""
        txtName.Text = ""
        cboCategory.Text = ""
        txtRemark.Text = ""
        picTeacher.Image = Nothing
        cboCategory.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Edit keeps the values already loaded and relies on the TeacherID set by the last
        ' LoadDetail.
        Action = "EDIT"
        'Enabled
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnSave.Enabled = True
        'Read Only
        txtAddress.Properties.ReadOnly = False
        txtCommision.Properties.ReadOnly = False
        txtContactNo.Properties.ReadOnly = False
        txtEmail.Properties.ReadOnly = False
        txtName.Properties.ReadOnly = False
        cboCategory.Properties.ReadOnly = False
        txtRemark.Properties.ReadOnly = False

    End Sub
    Private Function DataValidate() As Boolean
        ' This check runs before the DxValidationProvider rules. For example, "12.5" passes, while
        ' "" or "abc" stops the save.
        If txtCommision.Text = "" Or Not IsNumeric(txtCommision.Text) Then
            MsgBox("Please Fill In Commision", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not DataValidate() Then Exit Sub
        If Not DxValidationProvider1.Validate Then Exit Sub
        Dim Category, Name, ContactNo, Address, Email, Remark As String

        Dim Commision As Double
        Dim arrImage As Byte()
        Category = cboCategory.Text
        Name = txtName.Text
        ContactNo = txtContactNo.Text
        Address = txtAddress.Text
        Email = txtEmail.Text
        ' Text is converted to Double here; DataValidate has already ensured it is numeric.
        Commision = txtCommision.Text
        Remark = txtRemark.Text
        Dim MStream As New System.IO.MemoryStream()
        ' When picTeacher holds no image, the bytes are taken from picTeacher2's image instead.
        If Not picTeacher.Image Is Nothing Then
            ' Saving with RawFormat keeps the format the image was loaded in, such as JPEG or PNG.
            picTeacher.Image.Save(MStream, picTeacher.Image.RawFormat)
            arrImage = MStream.ToArray()
        Else
            picTeacher2.Image.Save(MStream, picTeacher2.Image.RawFormat)
            arrImage = MStream.ToArray()
        End If
        Dim cls As New clsTeacher
        ' After a successful save, both branches refresh the grid, lock and clear the fields, and
        ' restore the buttons. On a False result nothing changes, so the user can correct the data
        ' and retry.
        If Action = "ADD" Then
            If cls.INSERT2Teacher(Category, Name, ContactNo, Address, Email, arrImage, Commision, Remark) Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                RefreshGrid()
                txtAddress.Properties.ReadOnly = True
                txtCommision.Properties.ReadOnly = True
                txtContactNo.Properties.ReadOnly = True
                txtEmail.Properties.ReadOnly = True
                txtName.Properties.ReadOnly = True
                cboCategory.Properties.ReadOnly = True
                txtRemark.Properties.ReadOnly = True
                'Empty
                txtAddress.Text = ""
                txtCommision.Text = 0
                txtContactNo.Text = ""
                txtEmail.Text = ""
                txtName.Text = ""
                cboCategory.Text = ""
                txtRemark.Text = ""
                picTeacher.Image = Nothing
                btnAdd.Enabled = True
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnSave.Enabled = False
            End If
        Else
            If cls.UPDATE2Teacher(TeacherID, Category, Name, ContactNo, Address, Email, arrImage, Commision, Remark) Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                RefreshGrid()
                txtAddress.Properties.ReadOnly = True
                txtCommision.Properties.ReadOnly = True
                txtContactNo.Properties.ReadOnly = True
                txtEmail.Properties.ReadOnly = True
                txtName.Properties.ReadOnly = True
                cboCategory.Properties.ReadOnly = True
                txtRemark.Properties.ReadOnly = True
                'Empty
                txtAddress.Text = ""
                txtCommision.Text = 0
                txtContactNo.Text = ""
                txtEmail.Text = ""
                txtName.Text = ""
                cboCategory.Text = ""
                txtRemark.Text = ""
                picTeacher.Image = Nothing
                btnAdd.Enabled = True
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                btnSave.Enabled = False
            End If
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnLoadPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPicture.Click
        Dim fdlg As New OpenFileDialog()
        fdlg.Filter = "JPEG File Interchange Format(*.jpeg;*.jpg)|*.jpeg;*.jpg|Bitmap Files(*.bmp)|*.bmp|" & "Graphic Interchange Format(*.gif)|*.gif|Png Files(*.png)|*.png"
        fdlg.ShowDialog()
        ' Cancelling the dialog leaves FileName empty, so the current picture is kept.
        If fdlg.FileName <> "" Then
            Dim oldImage As Image = picTeacher.Image
            ' Reading the file into memory first means the chosen file is not held open by the
            ' image.
            picTeacher.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fdlg.FileName)))
            ' The old image is disposed only after the new one is assigned, so the box never
            ' displays a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim cls As clsTeacher
        If GridView1.RowCount = 0 Then Exit Sub
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Delete works on the grid's selected row, not on TeacherID, so it can remove a record
        ' other than the one shown in the fields.
        Dim nSelect As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim nID As Integer = GridView1.GetRowCellValue(nSelect, GridView1.Columns("ID"))
        cls = New clsTeacher
        ' On success only the grid is refreshed; the detail fields still show the deleted record's
        ' values.
        If cls.Delete2Teacher(nID) Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If

    End Sub

End Class
