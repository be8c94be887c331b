''' <summary>
''' School fees of a registered student: the subjects of the student's registrations
''' (StudentRegister), and the student's fee records. Add Month records the chosen month's fee of
''' each registered subject (with the teacher's commission); Pay does the same and hands every
''' unpaid record to PaySchoolFeeDetail, which marks them paid.
''' </summary>
Public Class PaySchoolFee
    ''' <summary>
    ''' daSubject supplies the student's registrations, whose rows AddMonth reads for SubjectID,
    ''' RegCode, FeePerMonth and TeacherID. daFee reads and writes the student's fee records.
    ''' </summary>
    Dim daSubject As New clsSubject
    Dim daFee As New clsSchoolFeePaymentRecords

    ''' <summary>
    ''' The student list holds active customers (Status = 1) of category 4. The year list offers the
    ''' previous, current and next year. Both boxes start on the current year and month.
    ''' </summary>
    Private Sub PaySchoolFee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        LoadDataToLookUpEdit("SELECT * FROM Customer WHERE Status = 1 AND  Category = 4 ORDER BY Name", "ID", "Name", "Name", cboStudent)
        For i As Integer = Now.Year - 1 To Now.Year + 1
            cboYear.Properties.Items.Add(i)
        Next
        For i As Integer = 1 To 12
            cboMonth.Properties.Items.Add(i)
        Next
        cboYear.Text = Now.Year
        cboMonth.Text = Now.Month
        lblStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Gives 0 when no student is chosen or the value is not numeric, and callers treat 0 as no
    ''' student.
    ''' </summary>
    Private Function StudentID() As Integer
        If cboStudent.EditValue Is Nothing OrElse Not IsNumeric(cboStudent.EditValue) Then Return 0
        Return CInt(cboStudent.EditValue)
    End Function

    Private Sub cboStudent_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStudent.EditValueChanged
        LoadStudent()
    End Sub

    ''' <summary>
    ''' Both grids are reloaded on every student change, and again after fees are added or paid.
    ''' </summary>
    Private Sub LoadStudent()
        GridControl1.DataSource = daSubject.GetRegisterTTByStudentID(StudentID)
        GridControl2.DataSource = daFee.GetAllSchoolFeePaymentRecordByStudentID(StudentID)
    End Sub

    ''' <summary>
    ''' The shared PS_StudentID is zeroed before the dialog so a leftover value is not taken as a
    ''' pick. Setting cboStudent.EditValue raises EditValueChanged, which loads the grids.
    ''' </summary>
    Private Sub btnSearchStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchStudent.Click
        moStudent.PS_StudentID = 0
        Dim frm As New SearchMemberCardNo
        frm.ShowDialog()
        If moStudent.PS_StudentID <> 0 Then
            cboStudent.EditValue = moStudent.PS_StudentID
            moStudent.PS_StudentID = 0
        End If
    End Sub

    ''' <summary>
    ''' Records the chosen month's fee for each registered subject that has none for that month
    ''' yet, and returns how many were recorded.
    ''' </summary>
    Private Function AddMonth() As Integer
        ' Validation failures return -1, not 0, so callers can tell an error (message already
        ' shown) from a month with nothing new to add.
        If StudentID() = 0 Then
            lblStatus.Text = "Please Select Student !"
            Return -1
        End If
        If Not IsNumeric(cboYear.Text) Or Not IsNumeric(cboMonth.Text) Then
            lblStatus.Text = "Please Select Year And Month !"
            Return -1
        End If
        Dim Year As Integer = CInt(cboYear.Text)
        Dim Month As Integer = CInt(cboMonth.Text)
        Dim dtFee As DataTable = daFee.GetAllSchoolFeePaymentRecordByStudentID(StudentID)
        Dim n As Integer = 0
        For Each reg As DataRow In daSubject.GetRegisterTTByStudentID(StudentID).Rows
            ' A subject already recorded for this year and month is skipped, so repeated Add or
            ' Pay does not duplicate it. dtFee is read once before the loop, so two registrations
            ' with the same SubjectID both get a record in one run.
            If dtFee.Select("SubjectID = " & CInt(reg("SubjectID")) & " AND Year = " & Year & " AND Month = " & Month).Length > 0 Then Continue For
            ' Val gives 0 for empty or non-numeric text, so a missing fee or teacher is recorded
            ' as 0.
            Dim Amount As Decimal = Val(reg("FeePerMonth").ToString)
            Dim TeacherID As Integer = Val(reg("TeacherID").ToString)
            daFee.INSERT2TTSchoolFeePaymentRecords(StudentID, reg("RegCode").ToString, reg("SubjectID"), Amount, Month, Now, "0", 0, _
                                                   TeacherID, daFee.CalculateTeacherCommision(TeacherID, Amount), Year)
            n += 1
        Next
        LoadStudent()
        Return n
    End Function

    ''' <summary>
    ''' When the month is already recorded this shows "0 Fee(s) Added". On -1 the validation message
    ''' stays.
    ''' </summary>
    Private Sub btnAddFee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFee.Click
        Dim n As Integer = AddMonth()
        If n >= 0 Then lblStatus.Text = n & " Fee(s) Added"
    End Sub

    ''' <summary>
    ''' Pay records the chosen month first, then reloads every record.
    ''' </summary>
    Private Sub btnPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPay.Click
        If AddMonth() < 0 Then Exit Sub
        Dim dt As DataTable = daFee.GetAllSchoolFeePaymentRecordByStudentID(StudentID)
        dt.Columns.Add("SelectMe", GetType(Integer))
        Dim n As Integer = 0
        For Each dr As DataRow In dt.Rows
            ' SelectMe is 1 when PaymentStatus reads as 0, including empty text. For example,
            ' statuses 1, 0 and empty give n = 2.
            dr("SelectMe") = If(Val(dr("PaymentStatus").ToString) = 0, 1, 0)
            n += dr("SelectMe")
        Next
        If n = 0 Then
            lblStatus.Text = "No Outstanding Fee !"
            Exit Sub
        End If
        ' The marked table goes to the detail form, and the grids are reloaded after it closes to
        ' show its changes.
        Dim frm As New PaySchoolFeeDetail
        frm.CustomerID = StudentID()
        frm.dsDetail = dt
        frm.ShowDialog()
        LoadStudent()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
