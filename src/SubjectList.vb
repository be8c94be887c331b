''' <summary>
''' A form that lists subject records in a grid and lets the user add, edit, save and delete one
''' subject through a panel of detail controls. The grid is filled from clsSubject.GetAllSubject by
''' RefreshGrid, and clicking a row loads that record by its ID into the controls and remembers it
''' in SubjectID. Add and Edit set the Action field and unlock the inputs. Save validates the
''' inputs, then inserts or updates depending on Action, and on success reloads the grid and locks
''' the inputs again. The grid's column layout is kept in the XML file named by Filename: it is
''' restored on load, saved from a menu item and reset by deleting the file.
''' </summary>
Public Class SubjectList
    ''' <summary>
    ''' Layout file path shared by the save, load-default and form-load handlers.
    ''' </summary>
    Private Filename As String = "C:\Program Files\Common Files\SYVARO\TeacherList.xml"
    ''' <summary>
    ''' Set by btnAdd_Click and btnEdit_Click; btnSave_Click inserts only when this is "ADD", and
    ''' any other value takes the update branch.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' ID of the record last shown by LoadDetail; the update in btnSave_Click targets it, and a
    ''' successful insert sets it back to 0.
    ''' </summary>
    Public SubjectID As Integer

    Private Sub mnuSaveLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLayout.Click
        saveLayout(GridControl1, Filename)
    End Sub

    Private Sub mnuLoadDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoadDefault.Click
        ' loadLayout runs only in SubjectList_Load, so removing the file takes effect only when
        ' the form is opened again, which is why the form closes afterwards.
        If MsgBox("Are You Sure Want to Load Default Layout!", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If System.IO.File.Exists(Filename) Then
                System.IO.File.Delete(Filename)
            End If
            MsgBox("Please Reload the Page as Default Layout Loaded", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub GridControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridControl1.MouseDown
        ' The form's context menu is only assigned on a right-click; other buttons leave whatever
        ' menu is already set.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenu = Me.ContextMenu1
        Else

        End If
    End Sub

    Private Sub GridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.Click
        ' With no rows there is no selection to read, so the handler returns early.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' ArrayToString turns the selected row handles into the single value used as the row index
        ' below.
        Dim index As Integer = ArrayToString(GridView1.GetSelectedRows)

        ' The ID column of the selected row identifies the record that LoadDetail fetches.
        Dim ID As Integer = GridView1.GetRowCellValue(index, GridView1.Columns("ID"))

        LoadDetail(ID)
    End Sub

    ''' <summary>
    ''' Fetches one subject by ID and copies its columns into the detail controls; if no row comes
    ''' back, SubjectID and the controls keep their previous values.
    ''' </summary>
    Private Sub LoadDetail(ByVal ID As Integer)
        Dim dt As New DataTable
        Dim oSubject As New clsSubject

        dt = oSubject.GetSubjectByID(ID)

        If dt.Rows.Count > 0 Then

            ' SubjectID changes only when a record was found, so a later update targets the record
            ' on screen.
            SubjectID = ID

            Me.cboCategory.Text = dt.Rows(0).Item("Category").ToString
            Me.txtSubjectName.Text = dt.Rows(0).Item("SubjectName").ToString
            Me.txtGrade.Text = dt.Rows(0).Item("Grade").ToString
            Me.txtCourseCount.Text = dt.Rows(0).Item("CourseCount").ToString
            Me.txtFeePerCourse.Text = dt.Rows(0).Item("FeePerCourse").ToString
            Me.txtFeePerMonth.Text = dt.Rows(0).Item("FeePerMonth").ToString
            Me.txtRemarks.Text = dt.Rows(0).Item("Remarks").ToString
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        ' Data row handles start at 0, so handle 0 shows "1" and handle 4 shows "5"; negative
        ' handles are not data rows and keep their default text.
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString().Trim()
        End If
    End Sub


    ''' <summary>
    ''' Rebinds the grid to a freshly fetched table; it is called on load and after each successful
    ''' save or delete.
    ''' </summary>
    Private Sub RefreshGrid()

        Dim obj As New clsSubject
        Dim dt As New DataTable
        dt = obj.GetAllSubject

        Me.GridControl1.DataSource = dt
    End Sub

    Private Sub SubjectList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadIcon(Me)
        ' Only categories of active subjects (Status = 1) are offered, each listed once and
        ' sorted.
        Call LoadDatoToComboBox("SELECT DISTINCT Category From Subject WHERE Status = 1 ORDER BY Category ", "Category", Me.cboCategory)
        loadLayout(Me.GridControl1, Filename)
        ' Widens the indicator column so the row numbers drawn in CustomDrawRowIndicator fit.
        Me.GridView1.IndicatorWidth = 30
        RefreshGrid()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Only Save stays enabled until a save succeeds, so the chosen Action cannot change
        ' mid-entry.
        Action = "ADD"
        Me.btnAdd.Enabled = False
        Me.btnEdit.Enabled = False
        Me.btnDelete.Enabled = False
        Me.btnSave.Enabled = True

        Me.cboCategory.Properties.ReadOnly = False
        Me.txtSubjectName.Properties.ReadOnly = False
        Me.txtGrade.Properties.ReadOnly = False
        Me.txtCourseCount.Properties.ReadOnly = False
        Me.txtFeePerCourse.Properties.ReadOnly = False
        Me.txtFeePerMonth.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False

        Me.cboCategory.Text = ""
        Me.txtSubjectName.Text = ""
        Me.txtGrade.Text = ""
        Me.txtCourseCount.Text = ""
        Me.txtFeePerCourse.Text = ""
        Me.txtFeePerMonth.Text = ""
        Me.txtRemarks.Text = ""
        Me.cboCategory.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Unlike Add, Edit keeps the values loaded by LoadDetail so they can be changed in place.
        Action = "EDIT"
        Me.btnAdd.Enabled = False
        Me.btnEdit.Enabled = False
        Me.btnDelete.Enabled = False
        Me.btnSave.Enabled = True

        Me.cboCategory.Properties.ReadOnly = False
        Me.txtSubjectName.Properties.ReadOnly = False
        Me.txtGrade.Properties.ReadOnly = False
        Me.txtCourseCount.Properties.ReadOnly = False
        Me.txtFeePerCourse.Properties.ReadOnly = False
        Me.txtFeePerMonth.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Checks only the three numeric fields, in order, stopping at the first failure with its
    ''' message; for example "12a" in fee per course fails IsNumeric and the other two are not
    ''' checked.
    ''' </summary>
    Private Function DataValidate() As Boolean

        If Me.txtFeePerCourse.Text = "" Or Not IsNumeric(Me.txtFeePerCourse.Text) Then
            MsgBox("Please Fill In Fee Per Course", MsgBoxStyle.Exclamation)
            Return False
        End If

        If Me.txtFeePerMonth.Text = "" Or Not IsNumeric(Me.txtFeePerMonth.Text) Then
            MsgBox("Please Fill In Fee Per Month", MsgBoxStyle.Exclamation)
            Return False
        End If

        If Me.txtCourseCount.Text = "" Or Not IsNumeric(Me.txtCourseCount.Text) Then
            MsgBox("Please Fill In Course Count", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True

    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim category As String
        Dim SubjectName As String
        Dim Grade As String
        Dim CourseCount As Integer
        Dim FeePerCourse As Decimal
        Dim FeePerMonth As Decimal
        Dim Remarks As String

        If Not DataValidate() Then
            Exit Sub
        End If

        ' The provider's rules run only after the numeric checks have passed.
        If Not Me.DxValidationProvider1.Validate Then
            Exit Sub
        End If

        category = Me.cboCategory.Text
        SubjectName = Me.txtSubjectName.Text
        Grade = Me.txtGrade.Text
        ' These implicit conversions depend on DataValidate having accepted the text; a numeric
        ' value such as "3.5" in course count is rounded to 4 when assigned to the Integer.
        CourseCount = Me.txtCourseCount.Text
        FeePerCourse = Me.txtFeePerCourse.Text
        FeePerMonth = Me.txtFeePerMonth.Text
        Remarks = Me.txtRemarks.Text

        Dim oSubject As New clsSubject
        Dim blnInsert As Boolean

        If Action = "ADD" Then


            blnInsert = oSubject.INSERT2Subject(category, SubjectName, Grade, CourseCount, FeePerCourse, FeePerMonth, Remarks)

            If blnInsert Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                ' INSERT2Subject returns only a Boolean, so no ID is kept for the new record.
                SubjectID = 0
                RefreshGrid()
                Me.btnAdd.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnSave.Enabled = False

                Me.cboCategory.Properties.ReadOnly = True
                Me.txtSubjectName.Properties.ReadOnly = True
                Me.txtGrade.Properties.ReadOnly = True
                Me.txtCourseCount.Properties.ReadOnly = True
                Me.txtFeePerCourse.Properties.ReadOnly = True
                Me.txtFeePerMonth.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True
            End If
        Else
            ' Any non-"ADD" Action updates the record held in SubjectID.
            blnInsert = oSubject.UPDATE2Subject(Me.SubjectID, category, SubjectName, Grade, CourseCount, FeePerCourse, FeePerMonth, Remarks)
            ' On failure nothing is reset: the inputs stay unlocked and Save stays enabled so the
            ' user can retry.
            If blnInsert Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                RefreshGrid()
                Me.btnAdd.Enabled = True
                Me.btnEdit.Enabled = True
                Me.btnDelete.Enabled = True
                Me.btnSave.Enabled = False

                Me.cboCategory.Properties.ReadOnly = True
                Me.txtSubjectName.Properties.ReadOnly = True
                Me.txtGrade.Properties.ReadOnly = True
                Me.txtCourseCount.Properties.ReadOnly = True
                Me.txtFeePerCourse.Properties.ReadOnly = True
                Me.txtFeePerMonth.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True
            End If
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Me.GridView1.RowCount = 0 Then
            Exit Sub
        End If
        ' Only a No answer cancels; a Yes continues to the delete.
        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The row is found the same way as in GridView1_Click, so the record deleted is the
        ' selected grid row, which may differ from the one shown in the detail controls.
        Dim index As Integer = ArrayToString(GridView1.GetSelectedRows)
        Dim ID As Integer = GridView1.GetRowCellValue(index, GridView1.Columns("ID"))

        Dim oSubject As New clsSubject
        Dim blnDelete As Boolean

        blnDelete = oSubject.Delete2Subject(ID)

        ' After a successful delete the grid is reloaded, but the detail controls and SubjectID
        ' still hold the deleted record's values.
        If blnDelete Then
            MsgBox("Delete Successfully", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub
End Class
