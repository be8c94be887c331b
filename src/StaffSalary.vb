''' <summary>
''' Keeps one payroll row per active staff member, year and month in the StaffSalary table. The grid
''' lists active users. A grid or month click calls CheckStaffRecordsExist, which seeds twelve empty
''' month rows for the chosen year, and a month click then loads that month's row into the edit
''' boxes. Edits cascade through EditValueChanged handlers: OT hours times rate give the OT amount,
''' earnings sum to gross, deductions sum to a total, and gross minus the total gives net. Save
''' validates the boxes, copies them into the private fields and writes them with an UPDATE on the
''' seeded row. Print and copy-from-last-month read rows through the same user, year and month key.
''' </summary>
Public Class StaffSalary

    'Save Variables 
    'Staff Salary
    Private _Year As Integer
    ''' <summary>
    ''' The underscore fields hold one month's values between the box reads in btnSave_Click and the
    ''' UPDATE call. Only btnSave_Click reads or writes them, and each save assigns every one of
    ''' them again, so no value carries over from an earlier save.
    ''' </summary>
    Private _Month As Integer
    Private _UserID As Integer
    Private _UserName As String
    Private _WorkingDay As String
    Private _WorkingHour As String
    ''' <summary>
    ''' _OTHour and _StaffEPF are Double while the other amounts are Decimal. The matching
    ''' parameters of UPDATE2StaffSalary use the same types, so changing one type means changing the
    ''' other too.
    ''' </summary>
    Private _OTHour As Double
    Private _OTPaidByHour As Decimal
    Private _OTAmount As Decimal
    Private _BasicSalary As Decimal
    Private _StaffEPF As Double
    Private _IncomeTax As Decimal
    Private _StaffEPFAmount As Decimal
    Private _BossEPFAmount As Decimal
    Private _SOCSO As Decimal
    Private _Allowance As Decimal
    Private _AllowanceOther As Decimal
    Private _Bonus As Decimal
    Private _Commision As Decimal
    Private _Claim As Decimal
    Private _OnLeaveDeduce As Decimal
    Private _CashAdvanced As Decimal
    Private _OtherDeduce As Decimal
    Private _GrossIncome As Decimal
    Private _TotalDeduction As Decimal
    Private _NetIncome As Decimal

    ''' <summary>
    ''' The three OT amounts by day type are written only by UPDATE2StaffSalary. INSERT2StaffSalary
    ''' has no columns for them.
    ''' </summary>
    Private _OTWeekDayAmount As Decimal
    Private _OTWeekendAmount As Decimal
    Private _OTPublicHolidayAmount As Decimal

    Private Sub StaffSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        moPublicFunction.LoadIcon(Me)

        ' The loop reuses iYear as its counter and starts from this value, so the list holds every
        ' year from 2013 through 2050 inclusive, 38 entries.
        Dim iYear As Integer = 2013
        For iYear = iYear To 2050
            cboYear.Properties.Items.Add(iYear)
        Next

        LoadStaff()

        ' The year is set after the staff list loads. Until a grid row or a month is clicked, no
        ' rows exist for that year.
        cboYear.Text = Now.Year
    End Sub
    ''' <summary>
    ''' Fills the grid with every Users row whose Status is 1, sorted by UserName. The grid's ID and
    ''' UserName columns come from this query, and every handler below reads those two columns for
    ''' the selected employee.
    ''' </summary>
    Private Sub LoadStaff()
        Dim socmd As SqlClient.SqlCommand
        Dim soda As SqlClient.SqlDataAdapter
        Dim sds As DataSet

        Dim sSql As String

        sSql = "SELECT * FROM Users WHERE Status = 1 ORDER BY UserName"

        socmd = New SqlClient.SqlCommand(sSql, gCnnPCE)

        soda = New SqlClient.SqlDataAdapter(socmd)
        sds = New DataSet
        ' Fill runs the SELECT, and its result becomes Tables(0), named RECORDS, which the next
        ' line binds to the grid.
        soda.Fill(sds, "RECORDS")

        GridControl1.DataSource = sds.Tables(0)
    End Sub

    ''' <summary>
    ''' Clicking an employee only makes sure that employee has rows for the chosen year. It loads no
    ''' figures; those wait for a month click.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.RowCount = 0 Then Exit Sub

        ' ArrayToString turns the selected-row array into the row handle used for the two cell
        ' reads. The same three lines repeat in each handler that needs the current employee.
        Dim iRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim EmployeeID As Integer = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("ID"))
        Dim EmployeeName As String = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("UserName"))

        ' The year check comes after the cell reads, so with an empty year the row is still read
        ' but nothing is written.
        If cboYear.Text = "" Then Exit Sub

        CheckStaffRecordsExist(EmployeeID, EmployeeName, cboYear.Text)

    End Sub
    ''' <summary>
    ''' Seeds a year for one user. If the table holds no row at all for that user and year, it
    ''' inserts twelve rows, months 1 through 12, setting only Year, Month, UserID and UserName and
    ''' leaving every figure NULL. The test is all or nothing, so a year that already has any rows,
    ''' even fewer than twelve, gets none added.
    ''' </summary>
    Private Sub CheckStaffRecordsExist(ByVal EmployeeID As Integer, ByVal EmployeeName As String, ByVal Year As Integer)

        Dim cmd As SqlClient.SqlCommand
        Dim sSql As String = "SELECT COUNT(*) FROM StaffSalary WHERE UserID = @UserID " _
                             & "AND Year = @Year"
        cmd = New SqlClient.SqlCommand(sSql, gCnnPCE)

        With cmd
            .Parameters.AddWithValue("@UserID", EmployeeID)
            .Parameters.AddWithValue("@Year", Year)
        End With

        ' ExecuteScalar returns the count as an Object, and the comparison with 0 converts it at
        ' run time. With, say, 12 rows already present, the whole insert block is skipped.
        If cmd.ExecuteScalar = 0 Then
            ' The same command object is reused for the inserts; only its text and parameters
            ' change, and it keeps the same connection.
            sSql = "INSERT INTO StaffSalary (Year, Month, UserID, UserName) VALUES (@Year, @Month, @UserID, @UserName)"
            cmd.CommandText = sSql

            For i As Integer = 1 To 12
                With cmd
                    ' Clearing first is needed because the command still holds the two COUNT
                    ' parameters, and each loop pass would otherwise add the same names again.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Year", Year)
                    .Parameters.AddWithValue("@Month", i)
                    .Parameters.AddWithValue("@UserID", EmployeeID)
                    .Parameters.AddWithValue("@UserName", EmployeeName)
                End With

                cmd.ExecuteNonQuery()
            Next
        End If

    End Sub

    ''' <summary>
    ''' A month click needs both an employee row and a year. It seeds that year as a grid click does
    ''' (the year may have changed since) and loads that month's saved figures into the boxes.
    ''' </summary>
    Private Sub lstMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMonth.Click
        ' Both checks run before any cell is read, so a month click with no year does nothing.
        If GridView1.RowCount = 0 Then Exit Sub
        If cboYear.Text = "" Then Exit Sub

        Dim iRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim EmployeeID As Integer = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("ID"))
        Dim EmployeeName As String = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("UserName"))

        CheckStaffRecordsExist(EmployeeID, EmployeeName, cboYear.Text)
        ' SelectedValue is passed as the month, so the list's values must be the month numbers 1
        ' to 12 that match the seeded rows.
        LoadStaffSalaryRecords(EmployeeID, cboYear.Text, lstMonth.SelectedValue)

    End Sub

    ''' <summary>
    ''' Reads the single row for one user, year and month and copies each stored column into its
    ''' edit box, the name included. The stored gross, deduction and net are written last, after all
    ''' the inputs. So those stored totals are what stay in the boxes, even if change handlers
    ''' recomputed the totals while the inputs were being filled.
    ''' </summary>
    Private Sub LoadStaffSalaryRecords(ByVal MemberID As Integer, ByVal Year As Integer, ByVal Month As Integer)
        Dim socmd As SqlClient.SqlCommand
        Dim soda As SqlClient.SqlDataAdapter
        Dim sds As DataSet

        Dim sSql As String

        sSql = "SELECT * FROM StaffSalary WHERE UserID = @UserID AND Year = @Year AND Month = @Month"

        socmd = New SqlClient.SqlCommand(sSql, gCnnPCE)

        With socmd
            .Parameters.AddWithValue("@UserID", MemberID)
            .Parameters.AddWithValue("@Year", Year)
            .Parameters.AddWithValue("@Month", Month)
        End With

        soda = New SqlClient.SqlDataAdapter(socmd)
        sds = New DataSet
        soda.Fill(sds, "RECORDS")

        ' Rows(0) needs a matching row to exist. The row only exists once CheckStaffRecordsExist
        ' has seeded that user and year (a grid or month click does). A NULL column turns into an
        ' empty string here, which the calculations skip and DataValidate rejects at save.
        txtEmployee.Text = sds.Tables(0).Rows(0).Item("UserName").ToString
        cboWorkingDay.Text = sds.Tables(0).Rows(0).Item("WorkingDay").ToString
        txtWorkingHour.Text = sds.Tables(0).Rows(0).Item("WorkingHour").ToString
        txtBasicSalary.Text = sds.Tables(0).Rows(0).Item("BasicSalary").ToString
        txtOTHour.Text = sds.Tables(0).Rows(0).Item("OTHour").ToString
        txtOTPaidRate.Text = sds.Tables(0).Rows(0).Item("OTPaidByHour").ToString
        txtOTAmount.Text = sds.Tables(0).Rows(0).Item("OTAmount").ToString
        txtAmtPHOT.Text = sds.Tables(0).Rows(0).Item("OTPublicHolidayAmount").ToString
        txtAmtWeekdayOT.Text = sds.Tables(0).Rows(0).Item("OTWeekDayAmount").ToString
        txtAmtWeekendOT.Text = sds.Tables(0).Rows(0).Item("OTWeekendAmount").ToString
        txtAllowance.Text = sds.Tables(0).Rows(0).Item("Allowance").ToString
        txtOtherAllowance.Text = sds.Tables(0).Rows(0).Item("AllowanceOther").ToString
        txtCommission.Text = sds.Tables(0).Rows(0).Item("Commision").ToString
        txtClaim.Text = sds.Tables(0).Rows(0).Item("Claim").ToString
        txtBonus.Text = sds.Tables(0).Rows(0).Item("Bonus").ToString
        txtKWSP.Text = sds.Tables(0).Rows(0).Item("StaffEPF").ToString
        txtSOCSO.Text = sds.Tables(0).Rows(0).Item("SOCSO").ToString
        txtCashAdvance.Text = sds.Tables(0).Rows(0).Item("CashAdvanced").ToString
        txtIncomeTax.Text = sds.Tables(0).Rows(0).Item("IncomeTax").ToString
        txtOther.Text = sds.Tables(0).Rows(0).Item("OtherDeduce").ToString
        txtGrossIncome.Text = sds.Tables(0).Rows(0).Item("GrossIncome").ToString
        txtTotalDeduction.Text = sds.Tables(0).Rows(0).Item("TotalDeduction").ToString
        txtNetIncome.Text = sds.Tables(0).Rows(0).Item("NetIncome").ToString

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks, in a fixed order, that a month is selected and that each of the 20 amount boxes
    ''' holds text IsNumeric accepts. The first failure shows a message, focuses that box and
    ''' returns False, so only one problem is reported per save attempt. WorkingDay and WorkingHour
    ''' are not checked and are saved as text.
    ''' </summary>
    Private Function DataValidate() As Boolean

        If lstMonth.SelectedIndex = -1 Then
            MsgBox("Please Select Month", MsgBoxStyle.Exclamation)
            lstMonth.Focus()
            Return False
        End If

        ' These checks protect the implicit text-to-number conversions in btnSave_Click, which
        ' would throw on text such as "abc" or on an empty box.
        If IsNumeric(txtOTHour.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtOTHour.Focus()
            Return False
        End If

        If IsNumeric(txtOTPaidRate.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtOTPaidRate.Focus()
            Return False
        End If

        If IsNumeric(txtOTAmount.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtOTAmount.Focus()
            Return False
        End If

        If IsNumeric(txtAmtWeekdayOT.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtAmtWeekdayOT.Focus()
            Return False
        End If

        If IsNumeric(txtAmtWeekendOT.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtAmtWeekendOT.Focus()
            Return False
        End If

        If IsNumeric(txtAmtPHOT.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtAmtPHOT.Focus()
            Return False
        End If

        If IsNumeric(txtBasicSalary.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtBasicSalary.Focus()
            Return False
        End If

        If IsNumeric(txtKWSP.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtKWSP.Focus()
            Return False
        End If

        If IsNumeric(txtIncomeTax.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtIncomeTax.Focus()
            Return False
        End If

        If IsNumeric(txtSOCSO.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtSOCSO.Focus()
            Return False
        End If

        If IsNumeric(txtAllowance.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtAllowance.Focus()
            Return False
        End If

        If IsNumeric(txtOtherAllowance.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtOtherAllowance.Focus()
            Return False
        End If

        If IsNumeric(txtBonus.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtBonus.Focus()
            Return False
        End If

        If IsNumeric(txtCommission.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtCommission.Focus()
            Return False
        End If

        If IsNumeric(txtClaim.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtClaim.Focus()
            Return False
        End If

        If IsNumeric(txtCashAdvance.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtCashAdvance.Focus()
            Return False
        End If

        If IsNumeric(txtOther.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtOther.Focus()
            Return False
        End If

        If IsNumeric(txtGrossIncome.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtGrossIncome.Focus()
            Return False
        End If

        If IsNumeric(txtTotalDeduction.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtTotalDeduction.Focus()
            Return False
        End If

        ' Gross, deduction and net are validated and saved exactly as they appear in the boxes.
        ' Save does not recompute them from the inputs.
        If IsNumeric(txtNetIncome.Text) = False Then
            MsgBox("Please Fill In Numeric", MsgBoxStyle.Exclamation)
            txtNetIncome.Focus()
            Return False
        End If


        Return True
    End Function
    ''' <summary>
    ''' Validation runs before the grid check and the field copies, because each assignment from a
    ''' box to a numeric field converts the text and would throw on non-numeric input.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If DataValidate() = False Then Exit Sub

        If GridView1.RowCount = 0 Then Exit Sub

        Dim iRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim EmployeeID As Integer = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("ID"))
        Dim EmployeeName As String = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("UserName"))

        ' The year text and the month value are converted to Integer here. DataValidate checks
        ' that a month is selected, but the year text must also hold a number or this line throws.
        _Year = cboYear.Text
        _Month = lstMonth.SelectedValue
        _UserID = EmployeeID
        _UserName = EmployeeName

        _WorkingDay = cboWorkingDay.Text
        _WorkingHour = txtWorkingHour.Text
        _OTHour = txtOTHour.Text
        _OTPaidByHour = txtOTPaidRate.Text
        _OTAmount = txtOTAmount.Text
        _BasicSalary = txtBasicSalary.Text
        _StaffEPF = txtKWSP.Text
        _IncomeTax = txtIncomeTax.Text
        _SOCSO = txtSOCSO.Text
        _Allowance = txtAllowance.Text
        _AllowanceOther = txtOtherAllowance.Text
        _Bonus = txtBonus.Text
        _Commision = txtCommission.Text
        _Claim = txtClaim.Text
        ' The on-leave deduction is always saved as 0. No box feeds it, and
        ' CalculateTotalDeduction does not include it.
        _OnLeaveDeduce = 0D
        _CashAdvanced = txtCashAdvance.Text
        _OtherDeduce = txtOther.Text
        _GrossIncome = txtGrossIncome.Text
        _TotalDeduction = txtTotalDeduction.Text
        _NetIncome = txtNetIncome.Text

        _OTWeekDayAmount = txtAmtWeekdayOT.Text
        _OTWeekendAmount = txtAmtWeekendOT.Text
        _OTPublicHolidayAmount = txtAmtPHOT.Text

        ' The month saved is whatever lstMonth selects at the moment of saving, not necessarily
        ' the month that was loaded. Its year is seeded first, as it may have changed since.
        CheckStaffRecordsExist(_UserID, _UserName, _Year)
        ' All 27 values are passed by position, so their order must match the parameter list of
        ' UPDATE2StaffSalary exactly; swapping two Decimal arguments would still compile and save
        ' them into the wrong columns.
        Call UPDATE2StaffSalary(_Year, _Month, _UserID, _UserName, _WorkingDay, _WorkingHour, _OTHour, _OTPaidByHour, _OTAmount, _BasicSalary, _StaffEPF, _IncomeTax, _SOCSO, _Allowance, _AllowanceOther, _Bonus, _Commision, _Claim, _OnLeaveDeduce, _CashAdvanced, _OtherDeduce, _GrossIncome, _TotalDeduction, _NetIncome, _OTWeekDayAmount, _OTWeekendAmount, _OTPublicHolidayAmount)
        ' The message shows once the UPDATE returns without throwing. The number of rows changed
        ' is not checked.
        MsgBox("Save Successfully", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Inserts a full row of 24 values for one user, year and month. Unlike UPDATE2StaffSalary, it
    ''' sets UserName and leaves out the three OT day-type amounts.
    ''' </summary>
    Private Sub INSERT2StaffSalary(ByVal Year As Integer, ByVal Month As Integer, ByVal UserID As Integer, ByVal UserName As String, ByVal WorkingDay As String, ByVal WorkingHour As String, ByVal OTHour As Double, ByVal OTPaidByHour As Decimal, ByVal OTAmount As Decimal, ByVal BasicSalary As Decimal, ByVal StaffEPF As Double, ByVal IncomeTax As Decimal, ByVal SOCSO As Decimal, ByVal Allowance As Decimal, ByVal AllowanceOther As Decimal, ByVal Bonus As Decimal, ByVal Commision As Decimal, ByVal Claim As Decimal, ByVal OnLeaveDeduce As Decimal, ByVal CashAdvanced As Decimal, ByVal OtherDeduce As Decimal, ByVal GrossIncome As Decimal, ByVal TotalDeduction As Decimal, ByVal NetIncome As Decimal)
        Dim cmd As SqlClient.SqlCommand
        Dim sSql As String

        ' The command is built before the SQL string exists, so CommandText is set from the
        ' finished string further down.
        cmd = New SqlClient.SqlCommand(sSql, gCnnPCE)
        sSql = "INSERT INTO StaffSalary(Year, Month, UserID, UserName, WorkingDay, WorkingHour, OTHour, OTPaidByHour, OTAmount," _
             & "BasicSalary, StaffEPF, IncomeTax, SOCSO, Allowance, AllowanceOther, Bonus, Commision, Claim, OnLeaveDeduce, CashAdvanced, OtherDeduce, GrossIncome," _
             & "TotalDeduction, NetIncome) " _
             & "VALUES ( @Year, @Month, @UserID, @UserName, @WorkingDay, @WorkingHour, @OTHour, @OTPaidByHour, @OTAmount," _
             & "@BasicSalary, @StaffEPF, @IncomeTax, @SOCSO, @Allowance, @AllowanceOther, @Bonus, @Commision, @Claim, @OnLeaveDeduce, @CashAdvanced, @OtherDeduce, @GrossIncome," _
             & "@TotalDeduction, @NetIncome) "

        cmd.CommandText = sSql

        With cmd
            .Parameters.AddWithValue("@Year", Year)
            .Parameters.AddWithValue("@Month", Month)
            .Parameters.AddWithValue("@UserID", UserID)
            .Parameters.AddWithValue("@UserName", UserName)
            .Parameters.AddWithValue("@WorkingDay", WorkingDay)
            .Parameters.AddWithValue("@WorkingHour", WorkingHour)
            .Parameters.AddWithValue("@OTHour", OTHour)
            .Parameters.AddWithValue("@OTPaidByHour", OTPaidByHour)
            .Parameters.AddWithValue("@OTAmount", OTAmount)
            .Parameters.AddWithValue("@BasicSalary", BasicSalary)
            .Parameters.AddWithValue("@StaffEPF", StaffEPF)
            .Parameters.AddWithValue("@IncomeTax", IncomeTax)
            .Parameters.AddWithValue("@SOCSO", SOCSO)
            .Parameters.AddWithValue("@Allowance", Allowance)
            .Parameters.AddWithValue("@AllowanceOther", AllowanceOther)
            .Parameters.AddWithValue("@Bonus", Bonus)
            .Parameters.AddWithValue("@Commision", Commision)
            .Parameters.AddWithValue("@Claim", Claim)
            .Parameters.AddWithValue("@OnLeaveDeduce", OnLeaveDeduce)
            .Parameters.AddWithValue("@CashAdvanced", CashAdvanced)
            .Parameters.AddWithValue("@OtherDeduce", OtherDeduce)
            .Parameters.AddWithValue("@GrossIncome", GrossIncome)
            .Parameters.AddWithValue("@TotalDeduction", TotalDeduction)
            .Parameters.AddWithValue("@NetIncome", NetIncome)

        End With


        cmd.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Overwrites every figure column of the one row that matches user, year and month. The stored
    ''' UserName is not in the SET list, so it keeps the value written when the row was seeded.
    ''' </summary>
    Private Sub UPDATE2StaffSalary(ByVal Year As Integer, ByVal Month As Integer, ByVal UserID As Integer, ByVal UserName As String, ByVal WorkingDay As String, ByVal WorkingHour As String, ByVal OTHour As Double, ByVal OTPaidByHour As Decimal, ByVal OTAmount As Decimal, ByVal BasicSalary As Decimal, ByVal StaffEPF As Double, ByVal IncomeTax As Decimal, ByVal SOCSO As Decimal, ByVal Allowance As Decimal, ByVal AllowanceOther As Decimal, ByVal Bonus As Decimal, ByVal Commision As Decimal, ByVal Claim As Decimal, ByVal OnLeaveDeduce As Decimal, ByVal CashAdvanced As Decimal, ByVal OtherDeduce As Decimal, ByVal GrossIncome As Decimal, ByVal TotalDeduction As Decimal, ByVal NetIncome As Decimal, ByVal OTWeekDayAmount As Decimal, ByVal OTWeekendAmount As Decimal, ByVal OTPublicHolidayAmount As Decimal)

        Dim cmd As SqlClient.SqlCommand
        Dim sSql As String

        ' As in the insert, CommandText is set from the finished string after it is built.
        cmd = New SqlClient.SqlCommand(sSql, gCnnPCE)
        sSql = "UPDATE StaffSalary SET WorkingDay= @WorkingDay, WorkingHour= @WorkingHour, OTHour= @OTHour, OTPaidByHour= @OTPaidByHour, OTAmount= @OTAmount," _
             & "BasicSalary= @BasicSalary, StaffEPF= @StaffEPF, IncomeTax= @IncomeTax, SOCSO= @SOCSO, Allowance= @Allowance, AllowanceOther= @AllowanceOther, Bonus= @Bonus, Commision= @Commision," _
             & "Claim= @Claim, OnLeaveDeduce= @OnLeaveDeduce, CashAdvanced= @CashAdvanced, OtherDeduce= @OtherDeduce, GrossIncome= @GrossIncome," _
             & "TotalDeduction= @TotalDeduction, NetIncome= @NetIncome, OTWeekDayAmount = @OTWeekDayAmount, OTWeekendAmount = @OTWeekendAmount, OTPublicHolidayAmount = @OTPublicHolidayAmount " _
             & "WHERE UserID= @UserID AND Year= @Year AND Month= @Month"

        cmd.CommandText = sSql

        With cmd
            ' SqlClient matches parameters by name, so the order of these adds need not follow the
            ' order in the SQL text.
            .Parameters.AddWithValue("@Year", Year)
            .Parameters.AddWithValue("@Month", Month)
            .Parameters.AddWithValue("@UserID", UserID)
            .Parameters.AddWithValue("@UserName", UserName)
            .Parameters.AddWithValue("@WorkingDay", WorkingDay)
            .Parameters.AddWithValue("@WorkingHour", WorkingHour)
            .Parameters.AddWithValue("@OTHour", OTHour)
            .Parameters.AddWithValue("@OTPaidByHour", OTPaidByHour)
            .Parameters.AddWithValue("@OTAmount", OTAmount)
            .Parameters.AddWithValue("@BasicSalary", BasicSalary)
            .Parameters.AddWithValue("@StaffEPF", StaffEPF)
            .Parameters.AddWithValue("@IncomeTax", IncomeTax)
            .Parameters.AddWithValue("@SOCSO", SOCSO)
            .Parameters.AddWithValue("@Allowance", Allowance)
            .Parameters.AddWithValue("@AllowanceOther", AllowanceOther)
            .Parameters.AddWithValue("@Bonus", Bonus)
            .Parameters.AddWithValue("@Commision", Commision)
            .Parameters.AddWithValue("@Claim", Claim)
            .Parameters.AddWithValue("@OnLeaveDeduce", OnLeaveDeduce)
            .Parameters.AddWithValue("@CashAdvanced", CashAdvanced)
            .Parameters.AddWithValue("@OtherDeduce", OtherDeduce)
            .Parameters.AddWithValue("@GrossIncome", GrossIncome)
            .Parameters.AddWithValue("@TotalDeduction", TotalDeduction)
            .Parameters.AddWithValue("@NetIncome", NetIncome)
            .Parameters.AddWithValue("@OTWeekDayAmount", OTWeekDayAmount)
            .Parameters.AddWithValue("@OTWeekendAmount", OTWeekendAmount)
            .Parameters.AddWithValue("@OTPublicHolidayAmount", OTPublicHolidayAmount)
        End With


        ' The UPDATE only changes an existing row keyed by user, year and month, so btnSave_Click
        ' seeds the year before calling this.
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Fills the boxes with the previous month's saved figures for the selected employee, without
    ''' saving anything. A later Save writes them to whichever month the list selects at that
    ''' moment, which is the current month unless the selection changes.
    ''' </summary>
    Private Sub btnCopyFromLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyFromLastMonth.Click
        If GridView1.RowCount = 0 Then Exit Sub
        If lstMonth.SelectedIndex = -1 Then
            MsgBox("Please Select Month", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim iRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim EmployeeID As Integer = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("ID"))
        Dim EmployeeName As String = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("UserName"))

        ' Month arithmetic goes through DateTime so January rolls back to December of the year
        ' before, e.g. 2014-01-01 AddMonths(-1) gives Year 2013, Month 12.
        Dim firstOfMonth As New DateTime(CInt(cboYear.Text), CInt(lstMonth.SelectedValue), 1)
        Dim mdate As DateTime
        mdate = firstOfMonth.AddMonths(-1)

        Dim sSql As String
        Dim cmd As SqlClient.SqlCommand

        ' The count protects LoadStaffSalaryRecords, which needs a matching row to exist for the
        ' previous month.
        sSql = "SELECT COUNT(*) FROM StaffSalary WHERE UserID = @UserID " _
                             & "AND Year = @Year AND Month = @Month"
        cmd = New SqlClient.SqlCommand(sSql, gCnnPCE)

        With cmd
            .Parameters.AddWithValue("@UserID", EmployeeID)
            .Parameters.AddWithValue("@Year", mdate.Year)
            .Parameters.AddWithValue("@Month", mdate.Month)
        End With

        ' A previous month that was seeded but never saved still counts as a row here, so its NULL
        ' figures load as empty boxes.
        If cmd.ExecuteScalar = 0 Then
            MsgBox("No Last Record", MsgBoxStyle.Exclamation)
        Else
            sSql = "SELECT * FROM StaffSalary WHERE UserID = @UserID AND Year = @Year AND Month = @Month"

            With cmd
                .Parameters.Clear()
                .Parameters.AddWithValue("@UserID", EmployeeID)
                .Parameters.AddWithValue("@Year", mdate.Year)
                .Parameters.AddWithValue("@Month", mdate.Month)
            End With

            ' The year and month passed are those of mdate. For example, a January 2014 selection
            ' loads 2013 and 12, and the boxes then show that month's stored totals.
            LoadStaffSalaryRecords(EmployeeID, mdate.Year, mdate.Month)
        End If

    End Sub

    ''' <summary>
    ''' Builds a dataset for the payroll report and opens the common print dialog with it. The
    ''' dataset holds the RECORDS table with the selected month's salary row, plus copies of the
    ''' company profile and the employee's profile.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A selected employee, a year and a month are preconditions here; CInt on an empty year or
        ' month value throws.
        Dim iRowHandle As Integer = ArrayToString(GridView1.GetSelectedRows)

        Dim EmployeeID As Integer = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("ID"))
        Dim EmployeeName As String = GridView1.GetRowCellValue(iRowHandle, GridView1.Columns.Item("UserName"))


        Dim ds As New DataSet
        Dim dtCompanyProfile As New DataTable
        Dim dtUserProfile As New DataTable

        Dim objCompanyProfile As New clsCompanyProfile
        dtCompanyProfile = objCompanyProfile.GetCompanyProfile
        Dim dtC As New DataTable
        ' Copy gives a table that no DataSet owns, which lets it be added to ds below. A DataTable
        ' can belong to only one DataSet at a time.
        dtC = dtCompanyProfile.Copy

        Dim objUserProfile As New clsUser
        dtUserProfile = objUserProfile.GetUserProfile(EmployeeID)
        Dim dtU As New DataTable
        dtU = dtUserProfile.Copy

        ' The returned DataSet already holds the RECORDS table, which has zero rows if that month
        ' was never seeded for this year. The two profile copies are added after it.
        ds = LoadStaffSalaryRecordsToDataset(EmployeeID, CInt(cboYear.Text), CInt(lstMonth.SelectedValue))
        ds.Tables.Add(dtC)
        ds.Tables.Add(dtU)

        Dim oCP As New CommonPrint
        ' The category and dataset are set before ShowDialog, which opens the dialog modally and
        ' returns when it closes.
        oCP.ReportCategory = ReportCategory.Payroll
        oCP.ds = ds
        oCP.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs the same user, year and month query as LoadStaffSalaryRecords but returns the filled
    ''' DataSet instead of reading Rows(0). An empty result is returned as a table with no rows.
    ''' </summary>
    Private Function LoadStaffSalaryRecordsToDataset(ByVal MemberID As Integer, ByVal Year As Integer, ByVal Month As Integer) As DataSet
        Dim socmd As SqlClient.SqlCommand
        Dim soda As SqlClient.SqlDataAdapter
        Dim sds As DataSet

        Dim sSql As String

        sSql = "SELECT * FROM StaffSalary WHERE UserID = @UserID AND Year = @Year AND Month = @Month"

        socmd = New SqlClient.SqlCommand(sSql, gCnnPCE)

        With socmd
            .Parameters.AddWithValue("@UserID", MemberID)
            .Parameters.AddWithValue("@Year", Year)
            .Parameters.AddWithValue("@Month", Month)
        End With

        soda = New SqlClient.SqlDataAdapter(socmd)
        sds = New DataSet
        soda.Fill(sds, "RECORDS")

        Return sds
    End Function

    ''' <summary>
    ''' Hours and rate both recompute the OT amount. The change handler on txtOTAmount then carries
    ''' the new amount into gross.
    ''' </summary>
    Private Sub txtOTHour_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOTHour.EditValueChanged
        Call CalculateOTAmount()
    End Sub

    Private Sub txtOTPaidRate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOTPaidRate.EditValueChanged
        Call CalculateOTAmount()
    End Sub

    ''' <summary>
    ''' Multiplies hours by rate as Doubles, e.g. 10 hours at 15.5 gives 155, and writes the product
    ''' to txtOTAmount. It does nothing until both boxes hold numbers, so the old amount stays while
    ''' either box is blank or only partly typed.
    ''' </summary>
    Private Sub CalculateOTAmount()
        If txtOTHour.Text = "" Or IsNumeric(txtOTHour.Text) = False Then Exit Sub
        If txtOTPaidRate.Text = "" Or IsNumeric(txtOTPaidRate.Text) = False Then Exit Sub

        ' Assigning the Double to Text converts it to a string in the current culture's number
        ' format.
        txtOTAmount.Text = CDbl(txtOTHour.Text) * CDbl(txtOTPaidRate.Text)

    End Sub
    ''' <summary>
    ''' Sums all ten earning boxes. For example, basic 2000, OT 155, allowance 100 and everything
    ''' else 0 give a gross of 2255. A blank or non-numeric box in any of the ten stops it before
    ''' the sum, so gross keeps its old value until every earning box holds a number.
    ''' </summary>
    Private Sub CalCulateToTalEarning()
        If txtBasicSalary.Text = "" Or IsNumeric(txtBasicSalary.Text) = False Then
            Exit Sub
        End If
        If txtOTAmount.Text = "" Or IsNumeric(txtOTAmount.Text) = False Then
            Exit Sub
        End If
        If txtAllowance.Text = "" Or IsNumeric(txtAllowance.Text) = False Then
            Exit Sub
        End If
        If txtOtherAllowance.Text = "" Or IsNumeric(txtOtherAllowance.Text) = False Then
            Exit Sub
        End If
        If txtCommission.Text = "" Or IsNumeric(txtCommission.Text) = False Then
            Exit Sub
        End If
        If txtClaim.Text = "" Or IsNumeric(txtClaim.Text) = False Then
            Exit Sub
        End If
        If txtBonus.Text = "" Or IsNumeric(txtBonus.Text) = False Then
            Exit Sub
        End If
        If txtAmtWeekdayOT.Text = "" Or IsNumeric(txtAmtWeekdayOT.Text) = False Then
            Exit Sub
        End If
        If txtAmtWeekendOT.Text = "" Or IsNumeric(txtAmtWeekendOT.Text) = False Then
            Exit Sub
        End If
        If txtAmtPHOT.Text = "" Or IsNumeric(txtAmtPHOT.Text) = False Then
            Exit Sub
        End If
        ' The OT amount and the three day-type OT amounts are all added, so an amount entered in
        ' more than one of these boxes is counted once for each box.
        txtGrossIncome.Text = CDbl(txtBasicSalary.Text) + CDbl(txtOTAmount.Text) + CDbl(txtAllowance.Text) + CDbl(txtOtherAllowance.Text) + CDbl(txtCommission.Text) + CDbl(txtClaim.Text) + CDbl(txtBonus.Text) + CDbl(txtAmtWeekdayOT.Text) + CDbl(txtAmtWeekendOT.Text) + CDbl(txtAmtPHOT.Text)
    End Sub
    ''' <summary>
    ''' Sums the five deduction boxes. For example, KWSP 220, SOCSO 10, cash advance 0, tax 50 and
    ''' other 0 give 280. As with gross, it waits until all five boxes hold numbers.
    ''' </summary>
    Private Sub CalculateTotalDeduction()
        If txtKWSP.Text = "" Or IsNumeric(txtKWSP.Text) = False Then
            Exit Sub
        End If
        If txtSOCSO.Text = "" Or IsNumeric(txtSOCSO.Text) = False Then
            Exit Sub
        End If
        If txtCashAdvance.Text = "" Or IsNumeric(txtCashAdvance.Text) = False Then
            Exit Sub
        End If
        If txtIncomeTax.Text = "" Or IsNumeric(txtIncomeTax.Text) = False Then
            Exit Sub
        End If
        If txtOther.Text = "" Or IsNumeric(txtOther.Text) = False Then
            Exit Sub
        End If

        txtTotalDeduction.Text = CDbl(txtKWSP.Text) + CDbl(txtSOCSO.Text) + CDbl(txtCashAdvance.Text) + CDbl(txtIncomeTax.Text) + CDbl(txtOther.Text)
    End Sub
    ''' <summary>
    ''' Net is gross minus total deduction, e.g. 2255 - 280 = 1975. It runs whenever either total
    ''' changes, including when the other calculations write those totals.
    ''' </summary>
    Private Sub CalCulateNetIncome()
        If txtGrossIncome.Text = "" Or IsNumeric(txtGrossIncome.Text) = False Then
            Exit Sub
        End If
        If txtTotalDeduction.Text = "" Or IsNumeric(txtTotalDeduction.Text) = False Then
            Exit Sub
        End If

        txtNetIncome.Text = CDbl(txtGrossIncome.Text) - CDbl(txtTotalDeduction.Text)
    End Sub
    ''' <summary>
    ''' Each earning box's change recomputes gross, and the change handler on the gross box then
    ''' recomputes net.
    ''' </summary>
    Private Sub txtBasicSalary_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBasicSalary.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    ''' <summary>
    ''' One handler serves the OT amount and the three OT day-type boxes, since all four feed gross
    ''' the same way.
    ''' </summary>
    Private Sub txtOTAmount_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOTAmount.EditValueChanged, txtAmtWeekdayOT.EditValueChanged, txtAmtWeekendOT.EditValueChanged, txtAmtPHOT.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    Private Sub txtCommission_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommission.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    Private Sub txtAllowance_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAllowance.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    Private Sub txtOtherAllowance_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherAllowance.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    Private Sub txtClaim_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClaim.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    Private Sub txtBonus_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBonus.EditValueChanged
        Call CalCulateToTalEarning()
    End Sub

    ''' <summary>
    ''' Each deduction box's change recomputes the total deduction, which in turn updates net
    ''' through that box's handler.
    ''' </summary>
    Private Sub txtKWSP_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKWSP.EditValueChanged
        Call CalculateTotalDeduction()
    End Sub

    Private Sub txtSOCSO_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSOCSO.EditValueChanged
        Call CalculateTotalDeduction()
    End Sub

    Private Sub txtCashAdvance_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCashAdvance.EditValueChanged
        Call CalculateTotalDeduction()
    End Sub

    Private Sub txtIncomeTax_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeTax.EditValueChanged
        Call CalculateTotalDeduction()
    End Sub

    Private Sub txtOther_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOther.EditValueChanged
        Call CalculateTotalDeduction()
    End Sub

    ''' <summary>
    ''' Gross and deduction both feed net, so typing directly into either total also updates net.
    ''' </summary>
    Private Sub txtGrossIncome_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossIncome.EditValueChanged
        Call CalCulateNetIncome()
    End Sub

    Private Sub txtTotalDeduction_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.EditValueChanged
        Call CalCulateNetIncome()
    End Sub
End Class
