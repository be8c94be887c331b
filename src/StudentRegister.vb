''' <summary>
''' A student registration form: it collects a student, a fee header and a list of subject lines,
''' then saves them as one master record plus one detail record per line. On load it fills the
''' student, category and teacher lookups; for "EDIT" it reloads a saved master record and its
''' lines, and for "ADD" it shows a new registration code. The category, subject and grade combos
''' filter each other, and btnAddToList and btnDelete edit the in-memory table dtSubject, which is
''' the grid's data source. btnSave writes the master record first and the details only when that
''' succeeds; btnPrint reads the saved data back by txtRegNo. The search and customer dialogs pass
''' their choice back through moStudent.PS_StudentID and moPublicValue.LatestCustomerID.
''' </summary>
Public Class StudentRegister
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
    Dim dtSubject As New DataTable
    Dim daSubject As New clsSubject
    Dim daCode As New clsCode
    Dim daCustomer As New clsCustomer
    Dim daPaymentRecordas As New clsSchoolFeePaymentRecords

    Private Sub StudentRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' btnNewStudent reloads the list with this same filter, so a customer it creates with
        ' category 4 can then be selected.
        LoadDataToLookUpEdit("SELECT * FROM Customer WHERE Status = 1 AND Category = 4 ORDER BY Name", "ID", "Name", "Name", cboStudentName)
        ' Picking a category starts the cascade: cboCategory refills cboSubjectName, and that
        ' refills cboGrade.
        LoadDatoToComboBox("SELECT DISTINCT Category FROM Subject WHERE Status = 1 ORDER BY Category", "Category", cboCategory)
        LoadDataToLookUpEdit("SELECT ID, TName FROM Teacher WHERE Status = 1 ORDER BY TName", "ID", "TName", "Name", cboTeacher)
        ' The value of cboDate is saved as TTDate on the master record and on every subject line.
        cboDate.DateTime = Now
        ' btnAddToList writes ID, SubjectID, Category, SubjectName, Grade, TeacherID, TeacherName,
        ' FeePerMonth, TTDate, DateFrom, DateTo, MonthCount and PaymentDay into this table, so it
        ' must carry those columns.
        dtSubject = daSubject.GetRegisterTTByID(-1)

        ' The year lists run from 2014 to 2100 for both Date From and Date To.
        For i As Integer = 2014 To 2100
            cboDateFromYear.Properties.Items.Add(i)
            cboDateToYear.Properties.Items.Add(i)
        Next

        ' Date From defaults to today, while Date To stays empty, so Total Month is not computed
        ' until all three Date To parts are chosen.
        cboDateFromYear.Text = Now.Year
        cboDateFromMonth.Text = Now.Month
        cboDateFromDay.Text = Now.Day
        cboPaymentDay.Text = moOptionSetting.OS_DefaultPaymentDate

        ' Action is compared case-sensitively, so a value other than "ADD" or "EDIT" makes this
        ' form load empty and makes Save do nothing.
        If Action = "EDIT" Then
            txtRegNo.Text = MasterCode
            LoadDetail(MasterCode)
            btnPrint.Enabled = True
        ElseIf Action = "ADD" Then
            ' This code is only shown; btnSave fetches a new code again before inserting.
            txtRegNo.Text = daCode.GetNewRegCode

        End If

    End Sub
    ''' <summary>
    ''' Expects a master record for MasterCode, since Rows(0) throws when the lookup returns no row.
    ''' </summary>
    Private Sub LoadDetail(ByVal MasterCode As String)

        Dim dt As New DataTable
        dt = daSubject.GetMasterRegisterTT_ByMasterCode(MasterCode)
        ' dtSubject is replaced by the saved lines, so Add and Delete work on them and an EDIT
        ' save reinserts them all.
        dtSubject = daSubject.GetRegisterTTByRegNo(MasterCode)

        txtRegNo.Text = MasterCode
        cboStudentName.EditValue = dt.Rows(0)("StudentID")
        cboDate.EditValue = dt.Rows(0)("TTDate")
        txtRegFee.Text = dt.Rows(0)("RegisterFee").ToString
        txtDeposit.Text = dt.Rows(0)("Deposit").ToString
        txtOtherFee.Text = dt.Rows(0)("OtherFee").ToString
        txtRemarks.Text = dt.Rows(0)("Remarks").ToString

        GridControl1.DataSource = dtSubject


    End Sub

    ''' <summary>
    ''' The search dialog returns the chosen student in moStudent.PS_StudentID, where 0 means
    ''' nothing was picked; it is reset to 0 afterwards so a later search cannot reuse an old pick.
    ''' </summary>
    Private Sub btnMemberCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemberCard.Click
        '-------------- Search Student By Customer Member Card No ------------------'
        Dim mofrmSearchMemberCardNo As New SearchMemberCardNo

        mofrmSearchMemberCardNo.ShowDialog()

        If moStudent.PS_StudentID <> 0 Then
            cboStudentName.EditValue = moStudent.PS_StudentID
            LoadStudentHistory(moStudent.PS_StudentID)
            moStudent.PS_StudentID = 0
        End If

    End Sub

    ''' <summary>
    ''' The new customer form is locked to category 4, which matches the filter of the student list
    ''' reloaded after it closes.
    ''' </summary>
    Private Sub btnNewStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewStudent.Click
        Dim moCustomerDetail As New CustomerDetail
        moCustomerDetail.rbCategory.EditValue = 4
        moCustomerDetail.rbCategory.Enabled = False
        moCustomerDetail.Action = "ADD"
        moCustomerDetail.ShowDialog()
        LoadDataToLookUpEdit("SELECT * FROM Customer WHERE Status = 1 AND  Category = 4 ORDER BY Name", "ID", "Name", "Name", cboStudentName)

        ' A non-zero LatestCustomerID selects the newest customer in the refreshed list.
        If moPublicValue.LatestCustomerID <> 0 Then
            cboStudentName.EditValue = moPublicValue.LatestCustomerID
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        '-------------- Search Student By Customer Name ------------------'
        Dim mofrmSearchCustomer As New SearchCustomer

        mofrmSearchCustomer.ShowDialog()

        If moStudent.PS_StudentID <> 0 Then
            cboStudentName.EditValue = moStudent.PS_StudentID
            LoadStudentHistory(moStudent.PS_StudentID)
            moStudent.PS_StudentID = 0
        End If

    End Sub
    Private Sub LoadStudentHistory(ByVal StudentID As Integer)

    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        If cboCategory.Text <> "" Then
            ' Quotes are doubled before the value goes into the SQL literal, so a category such as
            ' O'Level becomes N'O''Level' and stays one string.
            LoadDatoToComboBox("SELECT DISTINCT SubjectName FROM Subject WHERE Status = 1 AND Category = N'" & Replace(cboCategory.Text, "'", "''") & "' ORDER BY SubjectName", "SubjectName", cboSubjectName)
        End If

    End Sub

    Private Sub cboSubjectName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubjectName.SelectedIndexChanged
        If cboSubjectName.Text <> "" Then
            ' Grades are filtered by both the category and the subject name, because the same
            ' subject name can exist under several categories.
            LoadDatoToComboBox("SELECT DISTINCT Grade FROM Subject WHERE Status = 1 AND Category = N'" & Replace(cboCategory.Text, "'", "''") & "' AND SubjectName = N'" & Replace(cboSubjectName.Text, "'", "''") & "' ORDER BY Grade", "Grade", cboGrade)
        End If

    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure, so only one message is shown per
    ''' click.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToList.Click

        If cboCategory.Text = "" Or cboSubjectName.Text = "" Or cboGrade.Text = "" Then
            MsgBox("Please Select Subject ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cboTeacher.EditValue = Nothing Then
            MsgBox("Please Select Teacher", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtFeePerMonth.Text = "" Or IsNumeric(txtFeePerMonth.Text) = False Then
            MsgBox("Please Select Fee Per Month", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        ' The day lists offer 1 to 31 for every month, so a day past the month's end (31 with
        ' month 4) is refused here rather than thrown by New Date below.
        If cboDateFromYear.Text = "" Or cboDateFromMonth.Text = "" Or cboDateFromDay.Text = "" Or Not IsDate(cboDateFromYear.Text & "-" & cboDateFromMonth.Text & "-" & cboDateFromDay.Text) Then
            MsgBox("Please Select Date From", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Date To is optional: it is only checked when all three parts are filled, and a partly
        ' filled Date To passes here and is then stored as no date.
        If cboDateToYear.Text <> "" And cboDateToMonth.Text <> "" And cboDateToDay.Text <> "" And Not IsDate(cboDateToYear.Text & "-" & cboDateToMonth.Text & "-" & cboDateToDay.Text) Then
            MsgBox("Please Select Date To", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cboPaymentDay.Text = "" Or IsNumeric(cboPaymentDay.Text) = False Then
            MsgBox("Please Fill in Payment Day", MsgBoxStyle.Exclamation)
            cboPaymentDay.Focus()
            Exit Sub
        End If

        ' The new row's index equals the count before Rows.Add, which stays true because btnDelete
        ' calls AcceptChanges and leaves no deleted rows behind.
        Dim i As Integer = dtSubject.Rows.Count
        dtSubject.Rows.Add()
        ' The row ID is the hour, minute and second joined as text, so 14:30:05 gives 14305;
        ' btnDelete matches rows by this value.
        dtSubject.Rows(i)("ID") = Now.Hour & Now.Minute & Now.Second

        ' The subject is resolved to its ID from the three combo texts, the same lookup cboGrade
        ' uses to fill the fee.
        dtSubject.Rows(i)("SubjectID") = daSubject.GetSubjectIDByParam(cboCategory.Text, cboSubjectName.Text, cboGrade.Text)
        dtSubject.Rows(i)("Category") = cboCategory.Text
        dtSubject.Rows(i)("SubjectName") = cboSubjectName.Text
        dtSubject.Rows(i)("Grade") = cboGrade.Text
        dtSubject.Rows(i)("TeacherID") = cboTeacher.EditValue
        dtSubject.Rows(i)("TeacherName") = cboTeacher.Text
        ' The fee and payment day are stored as text and converted to numbers only when btnSave
        ' reads the rows.
        dtSubject.Rows(i)("FeePerMonth") = txtFeePerMonth.Text
        dtSubject.Rows(i)("TTDate") = cboDate.DateTime
        dtSubject.Rows(i)("DateFrom") = New Date(CInt(cboDateFromYear.Text), CInt(cboDateFromMonth.Text), CInt(cboDateFromDay.Text))
        ' To stays empty (NULL) when no To date was picked.
        If cboDateToYear.Text <> "" And cboDateToMonth.Text <> "" And cboDateToDay.Text <> "" Then
            dtSubject.Rows(i)("DateTo") = New Date(CInt(cboDateToYear.Text), CInt(cboDateToMonth.Text), CInt(cboDateToDay.Text))
        End If
        ' Val reads the leading number of the text, so an empty Total Month is stored as 0.
        dtSubject.Rows(i)("MonthCount") = Val(txtMonthCount.Text)
        dtSubject.Rows(i)("PaymentDay") = cboPaymentDay.Text

        GridControl1.DataSource = dtSubject

        ' Date From is kept, so the next line starts from the same date; clearing the grade makes
        ' its change handler exit at once.
        cboCategory.EditValue = Nothing
        cboSubjectName.EditValue = Nothing
        cboTeacher.EditValue = Nothing
        cboGrade.EditValue = Nothing
        cboDateToYear.Text = ""
        cboDateToMonth.Text = ""
        cboDateToDay.Text = ""
        cboPaymentDay.Text = moOptionSetting.OS_DefaultPaymentDate
        txtMonthCount.Text = 0
        txtFeePerMonth.Text = 0

    End Sub

    Private Sub cboGrade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGrade.SelectedIndexChanged
        ' Returns early when btnAddToList clears the grade, so no message or fee lookup happens
        ' then.
        If cboGrade.EditValue = Nothing Then Exit Sub

        If cboCategory.Text = "" Or cboSubjectName.Text = "" Or cboGrade.Text = "" Then
            MsgBox("Please Select Subject ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cboSubjectName.Text = "" Then
            MsgBox("Please Select Subject", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If cboGrade.Text = "" Then
            MsgBox("Please Select Grade", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim SubjectID As Integer
        SubjectID = daSubject.GetSubjectIDByParam(cboCategory.Text, cboSubjectName.Text, cboGrade.Text)

        ' A SubjectID of 0 or less means no matching subject, and the fee is then set to 0.
        If SubjectID > 0 Then
            txtFeePerMonth.Text = daSubject.GetSubjectFeeByID(SubjectID)
        Else
            txtFeePerMonth.Text = 0
        End If


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The student, at least one subject line and the three fee fields must be present before
        ' anything is written.
        If cboStudentName.EditValue = Nothing Then
            MsgBox("Please Select Student", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '20140625 OEM-101
        If dtSubject.Rows.Count = 0 Then
            MsgBox("Please Select Subject To Register", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtRegFee.Text = "" Or IsNumeric(txtRegFee.Text) = False Then
            MsgBox("Please Fill In Reg Fee In Numeric Format", MsgBoxStyle.Exclamation)
            txtRegFee.Focus()
            Exit Sub
        End If

        If txtDeposit.Text = "" Or IsNumeric(txtDeposit.Text) = False Then
            MsgBox("Please Fill In Deposit In Numeric Format", MsgBoxStyle.Exclamation)
            txtDeposit.Focus()
            Exit Sub
        End If

        If txtOtherFee.Text = "" Or IsNumeric(txtOtherFee.Text) = False Then
            MsgBox("Please Fill In Other Fee In Numeric Format", MsgBoxStyle.Exclamation)
            txtOtherFee.Focus()
            Exit Sub
        End If

        Dim StudentID, SubjectID, TeacherID As Integer
        Dim Category, SubjectName, Grade, TeacherName As String
        Dim FeePerMonth, RegFee, Deposit, OtherFee As Decimal
        Dim CommissionSchool As Double
        Dim RegNo As String
        Dim Remarks As String
        Dim TTDate As Date
        Dim DateFrom, DateTo As Date
        '20120903
        Dim PaymentDay As Integer
        Dim MonthCount As Double

        ' The validated texts are converted to Decimal here by implicit conversion.
        StudentID = cboStudentName.EditValue
        RegNo = txtRegNo.Text
        RegFee = txtRegFee.Text
        Deposit = txtDeposit.Text
        OtherFee = txtOtherFee.Text
        Remarks = txtRemarks.Text
        TTDate = cboDate.EditValue

        If Action = "ADD" Then
            ' The code is fetched again rather than read from the text box, and the box is
            ' updated, so Print reads back by the code that was actually saved.
            RegNo = daCode.GetNewRegCode()
            txtRegNo.Text = RegNo

            Dim Result As Boolean
            ' Detail lines are inserted only when the master insert returns True; when it returns
            ' False, no message is shown and the form stays as it is.
            Result = daSubject.INSERT2TTMasterRegister(RegNo, StudentID, RegFee, Deposit, OtherFee, TTDate, Remarks)

            If Result = True Then
                For i As Integer = 0 To dtSubject.Rows.Count - 1

                    StudentID = cboStudentName.EditValue
                    SubjectID = dtSubject.Rows(i)("SubjectID")
                    TeacherID = dtSubject.Rows(i)("TeacherID")
                    Category = dtSubject.Rows(i)("Category").ToString
                    SubjectName = dtSubject.Rows(i)("SubjectName").ToString
                    Grade = dtSubject.Rows(i)("Grade").ToString
                    TeacherName = dtSubject.Rows(i)("TeacherName").ToString
                    FeePerMonth = dtSubject.Rows(i)("FeePerMonth").ToString

                    DateFrom = dtSubject.Rows(i)("DateFrom")
                    ' A missing Date To becomes Nothing, which for a Date variable is its default
                    ' value, 1 January of year 1.
                    DateTo = If(IsDBNull(dtSubject.Rows(i)("DateTo")), Nothing, dtSubject.Rows(i)("DateTo"))
                    MonthCount = Val(dtSubject.Rows(i)("MonthCount").ToString)
                    PaymentDay = dtSubject.Rows(i)("PaymentDay")
                    CommissionSchool = daPaymentRecordas.CalculateTeacherCommision(TeacherID, CDbl(FeePerMonth))

                    daSubject.INSERT2TTDetailRegister(RegNo, StudentID, SubjectID, TeacherID, Category, SubjectName, Grade, TeacherName, FeePerMonth, TTDate, DateFrom, DateTo, MonthCount, PaymentDay)

                Next

                ' The registration counter is advanced only after the master and all detail
                ' inserts have run.
                daCode.UpdateRegCode()

                MsgBox("Successfully Register", MsgBoxStyle.Information)
                btnPrint.Enabled = True
                ' Save is disabled after success, so the same list cannot be inserted a second
                ' time from this form.
                btnSave.Enabled = False
            End If

        ElseIf Action = "EDIT" Then
            Dim Result As Boolean
            ' The master record is updated by the ID the caller set, together with the
            ' registration number shown on the form.
            Result = daSubject.UPDATE2TTMasterRegister(ID, RegNo, StudentID, RegFee, Deposit, OtherFee, TTDate, Remarks)
            If Result = True Then
                ' All saved lines for this registration number are deleted and every row of
                ' dtSubject is inserted again, so lines removed with Delete disappear and kept
                ' lines are not doubled.
                daSubject.Delete2_ALL_TTDetailRegister(RegNo)

                For i As Integer = 0 To dtSubject.Rows.Count - 1
                    StudentID = cboStudentName.EditValue
                    SubjectID = dtSubject.Rows(i)("SubjectID")
                    TeacherID = dtSubject.Rows(i)("TeacherID")
                    Category = dtSubject.Rows(i)("Category").ToString
                    SubjectName = dtSubject.Rows(i)("SubjectName").ToString
                    Grade = dtSubject.Rows(i)("Grade").ToString
                    TeacherName = dtSubject.Rows(i)("TeacherName").ToString
                    FeePerMonth = dtSubject.Rows(i)("FeePerMonth").ToString
                    DateFrom = dtSubject.Rows(i)("DateFrom")
                    DateTo = If(IsDBNull(dtSubject.Rows(i)("DateTo")), Nothing, dtSubject.Rows(i)("DateTo"))
                    MonthCount = Val(dtSubject.Rows(i)("MonthCount").ToString)
                    PaymentDay = dtSubject.Rows(i)("PaymentDay")

                    daSubject.INSERT2TTDetailRegister(RegNo, StudentID, SubjectID, TeacherID, Category, SubjectName, Grade, TeacherName, FeePerMonth, TTDate, DateFrom, DateTo, MonthCount, PaymentDay)
                Next
                MsgBox("Successfully Register", MsgBoxStyle.Information)
                btnPrint.Enabled = True
                btnSave.Enabled = False
            End If

        End If


    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' The selected grid row's ID is matched against dtSubject's ID column, which holds the
        ' stored ID for loaded lines and the time-based value for lines added on this form.
        If GridView1.RowCount < 1 Then Exit Sub
        Dim RowIndex As Integer
        Dim SubjectID As Integer
        RowIndex = ArrayToString(GridView1.GetSelectedRows)
        SubjectID = GridView1.GetRowCellValue(RowIndex, GridView1.Columns("ID"))

        For Each row As DataRow In dtSubject.Rows
            ' Only the first row with a matching ID is deleted; Exit For ends the loop as soon as
            ' that row is marked deleted.
            If row.Item("ID") = SubjectID Then
                row.Delete()
                Exit For
            End If
        Next
        ' AcceptChanges removes the deleted row from Rows, so the save loops do not read a deleted
        ' row (which would throw) and the row index used in btnAddToList stays valid.
        dtSubject.AcceptChanges()
        GridControl1.DataSource = dtSubject

    End Sub

    ''' <summary>
    ''' The report reads customer, register and company data from the database, so lines that have
    ''' not been saved are not printed.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim RegisterForm As New CommonPrint
        Dim ds As New DataSet
        Dim dtCustomer As New DataTable
        Dim dtMasterRegister As New DataTable
        Dim dtDetailRegister As New DataTable
        Dim dtCopmanys As New DataTable
        Dim dtStudentDetailCopy As New DataTable

        Dim daCP As New clsCompanyProfile
        Dim dtCP As New DataTable
        Dim dtStudentDetail As New DataTable
        Dim dtDetailReigster As New DataTable

        dtCP = daCP.GetCompanyProfile
        dtStudentDetail = daSubject.GetMasterRegisterTT_ByMasterCode(txtRegNo.Text)
        dtDetailReigster = daSubject.GetRegisterTTByRegNo(txtRegNo.Text)

        dtCustomer = daCustomer.GetCustomerDetail(cboStudentName.EditValue)

        dtMasterRegister = New DataTable
        dtDetailRegister = New DataTable
        dtCopmanys = New DataTable
        dtStudentDetailCopy = New DataTable

        ' Copies are used because a table that already belongs to a DataSet cannot be added to
        ' another one.
        dtMasterRegister = dtCustomer.Copy
        dtDetailRegister = dtDetailReigster.Copy
        dtCopmanys = dtCP.Copy
        dtStudentDetailCopy = dtStudentDetail.Copy

        ' The tables are added in this order: customer, detail lines, company profile, master
        ' record.
        ds.Tables.Add(dtMasterRegister)
        ds.Tables.Add(dtDetailRegister)
        ds.Tables.Add(dtCopmanys)
        ds.Tables.Add(dtStudentDetailCopy)



        RegisterForm.Text = "Register Form"
        RegisterForm.ReportCategory = ReportCategory.StudentRegister
        RegisterForm.ds = ds
        RegisterForm.ShowDialog()
    End Sub


    ''' <summary>
    ''' One handler serves all six date combos, so any change recomputes Total Month once both dates
    ''' are complete.
    ''' </summary>
    Private Sub cboDateToDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateToDay.SelectedIndexChanged, cboDateToMonth.SelectedIndexChanged, cboDateToYear.SelectedIndexChanged, cboDateFromDay.SelectedIndexChanged, cboDateFromMonth.SelectedIndexChanged, cboDateFromYear.SelectedIndexChanged
        If cboDateFromYear.Text = "" Or cboDateFromMonth.Text = "" Or cboDateFromDay.Text = "" Then
            Exit Sub
        End If

        If cboDateToYear.Text = "" Or cboDateToMonth.Text = "" Or cboDateToDay.Text = "" Then
            Exit Sub
        End If

        ' The day lists offer 1 to 31 for every month, so a day past the month's end, such as 31
        ' with month 2, is no date: Total Month is then left as it is.
        If Not IsDate(cboDateFromYear.Text & "-" & cboDateFromMonth.Text & "-" & cboDateFromDay.Text) Or Not IsDate(cboDateToYear.Text & "-" & cboDateToMonth.Text & "-" & cboDateToDay.Text) Then Exit Sub
        txtMonthCount.Text = CalculateMonth(New Date(CInt(cboDateFromYear.Text), CInt(cboDateFromMonth.Text), CInt(cboDateFromDay.Text)), New Date(CInt(cboDateToYear.Text), CInt(cboDateToMonth.Text), CInt(cboDateToDay.Text)))

    End Sub
    ''' <summary>
    ''' DateDiff with DateInterval.Month counts calendar-month boundaries and ignores the days: 31
    ''' Jan to 1 Feb gives 1, 1 Jan to 31 Jan gives 0, and a Date To before Date From gives a
    ''' negative number, such as -1.
    ''' </summary>
    Private Function CalculateMonth(ByVal DateFrom As Date, ByVal DateTo As Date) As Double
        Dim RetVal As Double
        RetVal = DateDiff(DateInterval.Month, DateFrom, DateTo)
        Return RetVal
    End Function
End Class
