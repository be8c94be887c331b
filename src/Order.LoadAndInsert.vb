' This partial form class moves one sales order between the Orders table and the form's editors,
' and it works out the customer's age and the order's price total and balance. LoadDetail reads a
' row by SONo through the shared connection gCnnPCE, fills the controls and sets the CustomerID
' and Transferred fields. INSERT2Orders takes every column value as an argument and writes a new
' row. After a successful write it advances the order code and switches which buttons are enabled.
' CalAgeByICNo and CalculateBalance write their results straight into the date combos and price
' boxes, as well as returning a value or leaving the form unchanged.
Imports DevExpress.XtraEditors
Partial Public Class Order

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns the age in whole years read from the first six characters of ICNo, and fills
    ''' cboYear, cboMonth and cboDay on success. Any failure returns 0 and leaves the combos as they
    ''' were, so a return of 0 does not by itself tell a failed parse from a real age of zero.
    ''' </summary>
    Private Function CalAgeByICNo(ByVal ICNo As String) As Integer
        Try
            ' A Nothing ICNo also ends up returning 0, because reading Length throws inside the
            ' Try and the Catch handles it.
            If ICNo.Length < 6 Then Return 0

            ' The first six characters are read as YYMMDD. A two-digit year that would fall after
            ' the current year is placed in the 1900s, so 85 becomes 1985; otherwise it is placed
            ' in the 2000s. A non-digit, or an impossible month or day (13,
            ' or 31 in a 30-day month), throws here. The catch then returns 0 and the date combos
            ' are left unchanged.
            Dim birthYear As Integer = CType(Mid(ICNo, 1, 2), Integer)
            ' The test is strictly greater than, so a two-digit year equal to the current year's
            ' last two digits stays in the 2000s.
            birthYear = If(2000 + birthYear > Now.Year, 1900 + birthYear, 2000 + birthYear)
            ' Mid is 1-based, so characters 3–4 are the month and 5–6 are the day. A 29 February
            ' date in a non-leap year also throws here.
            Dim dob As Date = New Date(birthYear, CType(Mid(ICNo, 3, 2), Integer), CType(Mid(ICNo, 5, 2), Integer))
            ' The age counts whole years and ticks over on the birthday itself, not at the start
            ' of the birth month.
            Dim Allage As Integer = Now.Year - dob.Year
            ' Example: someone born on 15 March gets Now.Year minus birth year, say 40. On 14
            ' March of that year Now is earlier than dob.AddYears(40), so the age drops to 39.
            ' AddYears moves a 29 February birth to 28 February in non-leap years, so those
            ' birthdays count from that day.
            If Now < dob.AddYears(Allage) Then Allage -= 1
            ' The combos are set only after the age has been worked out, so a parse failure never
            ' leaves them half-filled.
            cboYear.Text = CStr(birthYear)
            ' Month and day are written as the raw two-character text with any leading zero, e.g.
            ' "03". LoadDetail writes them as plain integers, e.g. "3".
            cboMonth.Text = Mid(ICNo, 3, 2)
            cboDay.Text = Mid(ICNo, 5, 2)

            Return Allage
        Catch ex As Exception
            ' Every exception is swallowed here and reaches no caller or log.
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Recomputes the total as frame + lens + contact lens + other, then the balance as total −
    ''' deposit. It does nothing at all unless all six checked boxes hold numbers. Example: frame
    ''' 200, lens 150, contact lens 0, other 50 gives a total of 400; with deposit 100 the balance
    ''' is 300.
    ''' </summary>
    Private Sub CalculateBalance()
        ' IsNumeric("") is already False, so the empty-string test adds no extra case. Or does not
        ' short-circuit, but both sides are safe to evaluate.
        If txtPriceFrame.Text = "" Or Not IsNumeric(txtPriceFrame.Text) Then Exit Sub
        If txtPriceLense.Text = "" Or Not IsNumeric(txtPriceLense.Text) Then Exit Sub
        If txtPriceContactLense.Text = "" Or Not IsNumeric(txtPriceContactLense.Text) Then Exit Sub

        If txtPriceDeposit.Text = "" Or Not IsNumeric(txtPriceDeposit.Text) Then Exit Sub
        If txtPriceTotal.Text = "" Or Not IsNumeric(txtPriceTotal.Text) Then Exit Sub
        If txtPriceOther.Text = "" Or Not IsNumeric(txtPriceOther.Text) Then Exit Sub


        ' The sum is a Double that is turned back into text by implicit conversion. CDbl reads the
        ' boxes with the current culture's number format.
        txtPriceTotal.Text = CDbl(txtPriceFrame.Text) + CDbl(txtPriceLense.Text) + CDbl(txtPriceContactLense.Text) + CDbl(txtPriceOther.Text)
        txtPriceBalance.Text = CDbl(txtPriceTotal.Text) - CDbl(txtPriceDeposit.Text)

    End Sub

    ''' <summary>
    ''' Fills the form from the first Orders row whose SONo matches. When no row matches, Rows(0)
    ''' throws before any control is changed, and the exception goes to the caller.
    ''' </summary>
    Private Sub LoadDetail(ByVal SONo As String)
        Dim DetailQuery As String = "SELECT * FROM Orders WHERE SONo = @SONo"
        ' The shared connection gCnnPCE is used as is. Fill opens it if it is closed and closes it
        ' again afterwards, and leaves an already open connection open.
        Dim sqlDetailCmd As New SqlClient.SqlCommand(DetailQuery, gCnnPCE)
        sqlDetailCmd.Parameters.AddWithValue("@SONo", SONo)
        Dim sqlDetailDA As New SqlClient.SqlDataAdapter(sqlDetailCmd)
        Dim dsDetail As New DataSet
        ' The table is named "RECORDS", but every read below uses Tables(0), which is that same
        ' table.
        sqlDetailDA.Fill(dsDetail, "RECORDS")

        'Load Common Details
        txtCode.Text = dsDetail.Tables(0).Rows(0).Item("SONo").ToString
        txtName.Text = dsDetail.Tables(0).Rows(0).Item("Name").ToString
        txtICNo.Text = dsDetail.Tables(0).Rows(0).Item("ICNo").ToString
        txtAge.Text = dsDetail.Tables(0).Rows(0).Item("Age").ToString
        txtAddress1.Text = dsDetail.Tables(0).Rows(0).Item("Address1").ToString
        txtAddress2.Text = dsDetail.Tables(0).Rows(0).Item("Address2").ToString
        txtAddress3.Text = dsDetail.Tables(0).Rows(0).Item("Address3").ToString
        ' A date of birth with year 2999 is treated as "no date of birth" and blanks the combos.
        ' The column must not be NULL, because CDate cannot convert DBNull and would throw.
        If CDate(dsDetail.Tables(0).Rows(0).Item("DOB")).Year <> 2999 Then

            ' These assignments convert integers to text, so a month or day below 10 appears
            ' without a leading zero.
            cboYear.Text = CDate(dsDetail.Tables(0).Rows(0).Item("DOB")).Year
            cboMonth.Text = CDate(dsDetail.Tables(0).Rows(0).Item("DOB")).Month
            cboDay.Text = CDate(dsDetail.Tables(0).Rows(0).Item("DOB")).Day
        Else
            cboYear.Text = ""
            cboMonth.Text = ""
            cboDay.Text = ""
        End If
        txtTelNo.Text = dsDetail.Tables(0).Rows(0).Item("TelNoHome").ToString
        txtHPNo.Text = dsDetail.Tables(0).Rows(0).Item("HPNo").ToString
        txtOccupation.Text = dsDetail.Tables(0).Rows(0).Item("Occupation").ToString
        txtEmail.Text = dsDetail.Tables(0).Rows(0).Item("Email").ToString
        rbRace.EditValue = dsDetail.Tables(0).Rows(0).Item("Race").ToString
        txtSPH_R_NEW.Text = dsDetail.Tables(0).Rows(0).Item("SPH_R_NEW").ToString
        txtCYL_R_NEW.Text = dsDetail.Tables(0).Rows(0).Item("CYL_R_NEW").ToString
        txtAX_R_NEW.Text = dsDetail.Tables(0).Rows(0).Item("AX_R_NEW").ToString
        txtPrism_R_NEW.Text = dsDetail.Tables(0).Rows(0).Item("PRISM_R_NEW").ToString
        txtVA_R_NEW.Text = dsDetail.Tables(0).Rows(0).Item("VA_R_NEW").ToString
        txtADD_R_NEW.Text = dsDetail.Tables(0).Rows(0).Item("ADD_R_NEW").ToString
        txtSPH_L_NEW.Text = dsDetail.Tables(0).Rows(0).Item("SPH_L_NEW").ToString
        txtCYL_L_NEW.Text = dsDetail.Tables(0).Rows(0).Item("CYL_L_NEW").ToString
        txtAX_L_NEW.Text = dsDetail.Tables(0).Rows(0).Item("AX_L_NEW").ToString
        txtPrism_L_NEW.Text = dsDetail.Tables(0).Rows(0).Item("PRISM_L_NEW").ToString
        txtVA_L_NEW.Text = dsDetail.Tables(0).Rows(0).Item("VA_L_NEW").ToString
        txtADD_L_NEW.Text = dsDetail.Tables(0).Rows(0).Item("ADD_L_NEW").ToString
        txtSPH_R_OLD.Text = dsDetail.Tables(0).Rows(0).Item("SPH_R_OLD").ToString
        txtCYL_R_OLD.Text = dsDetail.Tables(0).Rows(0).Item("CYL_R_OLD").ToString
        txtAX_R_OLD.Text = dsDetail.Tables(0).Rows(0).Item("AX_R_OLD").ToString
        txtPrism_R_OLD.Text = dsDetail.Tables(0).Rows(0).Item("PRISM_R_OLD").ToString
        txtVA_R_OLD.Text = dsDetail.Tables(0).Rows(0).Item("VA_R_OLD").ToString
        txtADD_R_OLD.Text = dsDetail.Tables(0).Rows(0).Item("ADD_R_OLD").ToString
        txtSPH_L_OLD.Text = dsDetail.Tables(0).Rows(0).Item("SPH_L_OLD").ToString
        txtCYL_L_OLD.Text = dsDetail.Tables(0).Rows(0).Item("CYL_L_OLD").ToString
        txtAX_L_OLD.Text = dsDetail.Tables(0).Rows(0).Item("AX_L_OLD").ToString
        txtPrism_L_OLD.Text = dsDetail.Tables(0).Rows(0).Item("PRISM_L_OLD").ToString
        txtVA_L_OLD.Text = dsDetail.Tables(0).Rows(0).Item("VA_L_OLD").ToString
        txtADD_L_OLD.Text = dsDetail.Tables(0).Rows(0).Item("ADD_L_OLD").ToString
        txtOrderPower.Text = dsDetail.Tables(0).Rows(0).Item("OrderPower").ToString
        txtRemark1.Text = dsDetail.Tables(0).Rows(0).Item("Remarks").ToString
        ' The check editors get the raw column values rather than text, so the editors receive
        ' whatever type the columns hold, DBNull included.
        chkDistantOnly.EditValue = dsDetail.Tables(0).Rows(0).Item("DistantOnly")
        chkReadingOnly.EditValue = dsDetail.Tables(0).Rows(0).Item("ReadingOnly")
        chkReservedOnly.EditValue = dsDetail.Tables(0).Rows(0).Item("ReservedOnly")
        chkBoth.EditValue = dsDetail.Tables(0).Rows(0).Item("Both")
        chkOwnFrame.EditValue = dsDetail.Tables(0).Rows(0).Item("OwnFrame")
        chkOwnLense.EditValue = dsDetail.Tables(0).Rows(0).Item("OwnLens")
        chkCustomerOwnRisk.EditValue = dsDetail.Tables(0).Rows(0).Item("CustomerOwnRisk")
        cboSupplier.EditValue = dsDetail.Tables(0).Rows(0).Item("Supplier").ToString
        ' The stored object is converted to a Date on assignment, so a NULL OrderDate would throw
        ' here.
        cboOrderDate.DateTime = dsDetail.Tables(0).Rows(0).Item("OrderDate")
        cboOrderBy.EditValue = dsDetail.Tables(0).Rows(0).Item("OrderBy").ToString
        txtFrame.Text = dsDetail.Tables(0).Rows(0).Item("FRAMECode").ToString
        txtLense.Text = dsDetail.Tables(0).Rows(0).Item("LENSECode").ToString
        txtContactLenses.Text = dsDetail.Tables(0).Rows(0).Item("ContactLensesCode").ToString
        txtOtherItem.Text = dsDetail.Tables(0).Rows(0).Item("OtherCode").ToString

        txtRemark2.Text = dsDetail.Tables(0).Rows(0).Item("Remarks2").ToString
        txtRemark3.Text = dsDetail.Tables(0).Rows(0).Item("Remarks3").ToString
        txtPD.Text = dsDetail.Tables(0).Rows(0).Item("PD").ToString
        txtNPD.Text = dsDetail.Tables(0).Rows(0).Item("NPD").ToString
        txtOther.Text = dsDetail.Tables(0).Rows(0).Item("Other").ToString
        txtPupillHeight_R.Text = dsDetail.Tables(0).Rows(0).Item("PupillHeight_R").ToString
        txtPupillHeight_L.Text = dsDetail.Tables(0).Rows(0).Item("PupillHeight_L").ToString
        txtSegmentHeight_R.Text = dsDetail.Tables(0).Rows(0).Item("SegmentHeight_R").ToString
        txtSegmentHeight_L.Text = dsDetail.Tables(0).Rows(0).Item("SegmentHeight_L").ToString
        txtDecentration_In.Text = dsDetail.Tables(0).Rows(0).Item("Decentration_In").ToString
        txtDecentration_Out.Text = dsDetail.Tables(0).Rows(0).Item("Decentration_Out").ToString
        txtPriceFrame.Text = dsDetail.Tables(0).Rows(0).Item("PriceFrame").ToString
        txtPriceLense.Text = dsDetail.Tables(0).Rows(0).Item("PriceLenses").ToString
        txtPriceContactLense.Text = dsDetail.Tables(0).Rows(0).Item("PriceContactLenses").ToString
        ' The total and balance are shown as stored, not recomputed. CalculateBalance is not
        ' called during a load.
        txtPriceTotal.Text = dsDetail.Tables(0).Rows(0).Item("PriceTotal").ToString
        txtPriceDeposit.Text = dsDetail.Tables(0).Rows(0).Item("PriceDeposit").ToString
        txtPriceBalance.Text = dsDetail.Tables(0).Rows(0).Item("PriceBalance").ToString
        txtPriceOther.Text = dsDetail.Tables(0).Rows(0).Item("PriceOther").ToString
        cboPrescribeBy.Text = dsDetail.Tables(0).Rows(0).Item("PrescribedBy").ToString
        cboAttendedBy.Text = dsDetail.Tables(0).Rows(0).Item("AttendBy").ToString
        chkFollowOldPower.EditValue = dsDetail.Tables(0).Rows(0).Item("FollowOldPower")
        chkDocPrescription.EditValue = dsDetail.Tables(0).Rows(0).Item("DocPrescribed")
        ' CustomerID is a field of the form, not a control. It keeps the customer link from the
        ' loaded row for other code in the class.
        CustomerID = dsDetail.Tables(0).Rows(0).Item("CustomerID")


        txtMemberCard.Text = dsDetail.Tables(0).Rows(0).Item("MemberCardNo").ToString
        lblItemName1.Text = dsDetail.Tables(0).Rows(0).Item("FRAME").ToString
        lblItemName2.Text = dsDetail.Tables(0).Rows(0).Item("LENSE").ToString
        lblItemName3.Text = dsDetail.Tables(0).Rows(0).Item("ContactLenses").ToString
        lblItemName4.Text = dsDetail.Tables(0).Rows(0).Item("OTHERITEM").ToString
        txtRemark4.Text = dsDetail.Tables(0).Rows(0).Item("Remarks4").ToString
        ' The Transferred field is filled from the column spelled Transfered.
        Transferred = dsDetail.Tables(0).Rows(0).Item("Transfered")

    End Sub

    Private Sub INSERT2Orders(ByVal SONo As String, ByVal MemberCardNo As String, ByVal Name As String, ByVal ICNo As String, ByVal Age As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal DOB As Date, ByVal Occupation As String, ByVal TelNoHome As String, ByVal HPNo As String, ByVal Email As String, ByVal Race As String, ByVal SPH_L_NEW As String, ByVal CYL_L_NEW As String, ByVal AX_L_NEW As String, ByVal PRISM_L_NEW As String, ByVal VA_L_NEW As String, ByVal ADD_L_NEW As String, ByVal SPH_R_NEW As String, ByVal CYL_R_NEW As String, ByVal AX_R_NEW As String, ByVal PRISM_R_NEW As String, ByVal VA_R_NEW As String, ByVal ADD_R_NEW As String, ByVal SPH_L_OLD As String, ByVal CYL_L_OLD As String, ByVal AX_L_OLD As String, ByVal PRISM_L_OLD As String, ByVal VA_L_OLD As String, ByVal ADD_L_OLD As String, ByVal SPH_R_OLD As String, ByVal CYL_R_OLD As String, ByVal AX_R_OLD As String, ByVal PRISM_R_OLD As String, ByVal VA_R_OLD As String, ByVal ADD_R_OLD As String, ByVal OrderPower As String, ByVal Remarks As String, ByVal DistantOnly As Integer, ByVal ReadingOnly As Integer, ByVal ReservedOnly As Integer, ByVal Both As Integer, ByVal Supplier As String, ByVal OrderDate As Date, ByVal OrderBy As String, ByVal FRAME As String, ByVal LENSE As String, ByVal Remarks2 As String, ByVal ContactLenses As String, ByVal Remarks3 As String, ByVal PD As String, ByVal NPD As String, ByVal PupillHeight_R As String, ByVal PupillHeight_L As String, ByVal SegmentHeight_R As String, ByVal SegmentHeight_L As String, ByVal Decentration_In As String, ByVal Decentration_Out As String, ByVal Other As String, ByVal OwnFrame As Integer, ByVal OwnLens As Integer, ByVal CustomerOwnRisk As Integer, ByVal PriceFrame As Decimal, ByVal PriceLenses As Decimal, ByVal PriceTotal As Decimal, ByVal PriceDeposit As Decimal, ByVal PriceBalance As Decimal, ByVal PrescribedBy As String, ByVal AttendBy As String, ByVal FollowOldPower As Integer, ByVal DocPrescribed As Integer, ByVal CalledBy As String, ByVal DOC As String, ByVal TTDate As Date, ByVal CustomerID As Integer, ByVal PriceContactLenses As Decimal, ByVal FRAMECode As String, ByVal LENSECode As String, ByVal ContactLensesCode As String, ByVal Remarks4 As String, ByVal OtherCode As String, ByVal PriceOther As Decimal, ByVal OTHERITEM As String)
        Dim sqlcmd As New SqlClient.SqlCommand(Nothing, gCnnPCE)
        Dim InsertQuery As String = "INSERT INTO Orders(SONo, MemberCardNo, Name, ICNo, Age, Address1, Address2, Address3, Address4, PostCode," & _
        "DOB, Occupation, TelNoHome, HPNo, Email, Race, SPH_L_NEW, CYL_L_NEW, AX_L_NEW, PRISM_L_NEW, VA_L_NEW, ADD_L_NEW, SPH_R_NEW, CYL_R_NEW, AX_R_NEW," & _
        "PRISM_R_NEW, VA_R_NEW, ADD_R_NEW, SPH_L_OLD, CYL_L_OLD," & _
        "AX_L_OLD, PRISM_L_OLD, VA_L_OLD, ADD_L_OLD, SPH_R_OLD, CYL_R_OLD, AX_R_OLD, PRISM_R_OLD, VA_R_OLD, ADD_R_OLD," & _
        "OrderPower, Remarks, DistantOnly, ReadingOnly, ReservedOnly, Both, Supplier, OrderDate, OrderBy, FRAME," & _
        "LENSE, Remarks2, ContactLenses, Remarks3, PD, NPD, PupillHeight_R, PupillHeight_L, SegmentHeight_R, SegmentHeight_L," & _
        "Decentration_In, Decentration_Out, Other, OwnFrame, OwnLens, CustomerOwnRisk, PriceFrame, PriceLenses, PriceTotal, PriceDeposit," & _
        "PriceBalance, PrescribedBy, AttendBy, FollowOldPower, DocPrescribed, CalledBy, DOC, TTDate, CustomerID, PriceContactLenses, " & _
        "FRAMECode, LENSECode, ContactLensesCode, Remarks4, OtherCode, PriceOther, OTHERITEM " & _
        ") VALUES ( " & _
        "@SONo, @MemberCardNo, @Name, @ICNo, @Age, @Address1, @Address2, @Address3, @Address4, @PostCode," & _
        "@DOB, @Occupation, @TelNoHome, @HPNo, @Email, @Race, @SPH_L_NEW, @CYL_L_NEW, @AX_L_NEW, @PRISM_L_NEW, @VA_L_NEW, @ADD_L_NEW, @SPH_R_NEW, @CYL_R_NEW, @AX_R_NEW," & _
        "@PRISM_R_NEW, @VA_R_NEW, @ADD_R_NEW, @SPH_L_OLD, @CYL_L_OLD," & _
        "@AX_L_OLD, @PRISM_L_OLD, @VA_L_OLD, @ADD_L_OLD, @SPH_R_OLD, @CYL_R_OLD, @AX_R_OLD, @PRISM_R_OLD, @VA_R_OLD, @ADD_R_OLD," & _
        "@OrderPower, @Remarks, @DistantOnly, @ReadingOnly, @ReservedOnly, @Both, @Supplier, @OrderDate, @OrderBy, @FRAME," & _
        "@LENSE, @Remarks2, @ContactLenses, @Remarks3, @PD, @NPD, @PupillHeight_R, @PupillHeight_L, @SegmentHeight_R, @SegmentHeight_L," & _
        "@Decentration_In, @Decentration_Out, @Other, @OwnFrame, @OwnLens, @CustomerOwnRisk, @PriceFrame, @PriceLenses, @PriceTotal, @PriceDeposit," & _
        "@PriceBalance, @PrescribedBy, @AttendBy, @FollowOldPower, @DocPrescribed, @CalledBy, @DOC, @TTDate, @CustomerID, @PriceContactLenses," & _
        "@FRAMECode, @LENSECode, @ContactLensesCode, @Remarks4, @OtherCode, @PriceOther, @OTHERITEM)"

        sqlcmd.CommandText = InsertQuery
        ' The parameters are added in a different order from the VALUES list. SqlClient binds them
        ' by name, so the order of these calls does not matter.
        sqlcmd.Parameters.AddWithValue("@FRAMECode", FRAMECode)
        sqlcmd.Parameters.AddWithValue("@LENSECode", LENSECode)
        sqlcmd.Parameters.AddWithValue("@ContactLensesCode", ContactLensesCode)
        sqlcmd.Parameters.AddWithValue("@SONo", SONo)
        sqlcmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        sqlcmd.Parameters.AddWithValue("@Name", Name)
        sqlcmd.Parameters.AddWithValue("@ICNo", ICNo)
        ' Age is sent as text even though CalAgeByICNo returns an Integer. AddWithValue infers the
        ' SQL type from the .NET type of each argument.
        sqlcmd.Parameters.AddWithValue("@Age", Age)
        sqlcmd.Parameters.AddWithValue("@Address1", Address1)
        sqlcmd.Parameters.AddWithValue("@Address2", Address2)
        sqlcmd.Parameters.AddWithValue("@Address3", Address3)
        sqlcmd.Parameters.AddWithValue("@Address4", Address4)
        sqlcmd.Parameters.AddWithValue("@PostCode", PostCode)
        ' LoadDetail reads a DOB whose year is 2999 back as "no date of birth".
        sqlcmd.Parameters.AddWithValue("@DOB", DOB)
        sqlcmd.Parameters.AddWithValue("@Occupation", Occupation)
        sqlcmd.Parameters.AddWithValue("@TelNoHome", TelNoHome)
        sqlcmd.Parameters.AddWithValue("@HPNo", HPNo)
        sqlcmd.Parameters.AddWithValue("@Email", Email)
        sqlcmd.Parameters.AddWithValue("@Race", Race)
        sqlcmd.Parameters.AddWithValue("@SPH_L_NEW", SPH_L_NEW)
        sqlcmd.Parameters.AddWithValue("@CYL_L_NEW", CYL_L_NEW)
        sqlcmd.Parameters.AddWithValue("@AX_L_NEW", AX_L_NEW)
        sqlcmd.Parameters.AddWithValue("@PRISM_L_NEW", PRISM_L_NEW)
        sqlcmd.Parameters.AddWithValue("@VA_L_NEW", VA_L_NEW)
        sqlcmd.Parameters.AddWithValue("@ADD_L_NEW", ADD_L_NEW)
        sqlcmd.Parameters.AddWithValue("@SPH_R_NEW", SPH_R_NEW)
        sqlcmd.Parameters.AddWithValue("@CYL_R_NEW", CYL_R_NEW)
        sqlcmd.Parameters.AddWithValue("@AX_R_NEW", AX_R_NEW)
        sqlcmd.Parameters.AddWithValue("@PRISM_R_NEW", PRISM_R_NEW)
        sqlcmd.Parameters.AddWithValue("@VA_R_NEW", VA_R_NEW)
        sqlcmd.Parameters.AddWithValue("@ADD_R_NEW", ADD_R_NEW)
        sqlcmd.Parameters.AddWithValue("@SPH_L_OLD", SPH_L_OLD)
        sqlcmd.Parameters.AddWithValue("@CYL_L_OLD", CYL_L_OLD)
        sqlcmd.Parameters.AddWithValue("@AX_L_OLD", AX_L_OLD)
        sqlcmd.Parameters.AddWithValue("@PRISM_L_OLD", PRISM_L_OLD)
        sqlcmd.Parameters.AddWithValue("@VA_L_OLD", VA_L_OLD)
        sqlcmd.Parameters.AddWithValue("@ADD_L_OLD", ADD_L_OLD)
        sqlcmd.Parameters.AddWithValue("@SPH_R_OLD", SPH_R_OLD)
        sqlcmd.Parameters.AddWithValue("@CYL_R_OLD", CYL_R_OLD)
        sqlcmd.Parameters.AddWithValue("@AX_R_OLD", AX_R_OLD)
        sqlcmd.Parameters.AddWithValue("@PRISM_R_OLD", PRISM_R_OLD)
        sqlcmd.Parameters.AddWithValue("@VA_R_OLD", VA_R_OLD)
        sqlcmd.Parameters.AddWithValue("@ADD_R_OLD", ADD_R_OLD)
        sqlcmd.Parameters.AddWithValue("@OrderPower", OrderPower)
        sqlcmd.Parameters.AddWithValue("@Remarks", Remarks)
        ' The Integer flags are stored as given. LoadDetail later hands the stored values straight
        ' to the check editors.
        sqlcmd.Parameters.AddWithValue("@DistantOnly", DistantOnly)
        sqlcmd.Parameters.AddWithValue("@ReadingOnly", ReadingOnly)
        sqlcmd.Parameters.AddWithValue("@ReservedOnly", ReservedOnly)
        sqlcmd.Parameters.AddWithValue("@Both", Both)
        sqlcmd.Parameters.AddWithValue("@Supplier", Supplier)
        sqlcmd.Parameters.AddWithValue("@OrderDate", OrderDate)
        sqlcmd.Parameters.AddWithValue("@OrderBy", OrderBy)
        sqlcmd.Parameters.AddWithValue("@FRAME", FRAME)
        sqlcmd.Parameters.AddWithValue("@LENSE", LENSE)
        sqlcmd.Parameters.AddWithValue("@OTHERITEM", OTHERITEM)
        sqlcmd.Parameters.AddWithValue("@Remarks2", Remarks2)
        sqlcmd.Parameters.AddWithValue("@ContactLenses", ContactLenses)
        sqlcmd.Parameters.AddWithValue("@Remarks3", Remarks3)
        sqlcmd.Parameters.AddWithValue("@Remarks4", Remarks4)
        sqlcmd.Parameters.AddWithValue("@PD", PD)
        sqlcmd.Parameters.AddWithValue("@NPD", NPD)
        sqlcmd.Parameters.AddWithValue("@PupillHeight_R", PupillHeight_R)
        sqlcmd.Parameters.AddWithValue("@PupillHeight_L", PupillHeight_L)
        sqlcmd.Parameters.AddWithValue("@SegmentHeight_R", SegmentHeight_R)
        sqlcmd.Parameters.AddWithValue("@SegmentHeight_L", SegmentHeight_L)
        sqlcmd.Parameters.AddWithValue("@Decentration_In", Decentration_In)
        sqlcmd.Parameters.AddWithValue("@Decentration_Out", Decentration_Out)
        sqlcmd.Parameters.AddWithValue("@Other", Other)
        sqlcmd.Parameters.AddWithValue("@OwnFrame", OwnFrame)
        sqlcmd.Parameters.AddWithValue("@OwnLens", OwnLens)
        sqlcmd.Parameters.AddWithValue("@CustomerOwnRisk", CustomerOwnRisk)
        ' Prices arrive as Decimal, so AddWithValue sends them as SQL decimal, while
        ' CalculateBalance works with Double on the form side.
        sqlcmd.Parameters.AddWithValue("@PriceFrame", PriceFrame)
        sqlcmd.Parameters.AddWithValue("@PriceLenses", PriceLenses)
        sqlcmd.Parameters.AddWithValue("@PriceContactLenses", PriceContactLenses)
        sqlcmd.Parameters.AddWithValue("@PriceTotal", PriceTotal)
        sqlcmd.Parameters.AddWithValue("@PriceDeposit", PriceDeposit)
        sqlcmd.Parameters.AddWithValue("@PriceBalance", PriceBalance)
        sqlcmd.Parameters.AddWithValue("@PrescribedBy", PrescribedBy)
        sqlcmd.Parameters.AddWithValue("@AttendBy", AttendBy)
        sqlcmd.Parameters.AddWithValue("@FollowOldPower", FollowOldPower)
        sqlcmd.Parameters.AddWithValue("@DocPrescribed", DocPrescribed)
        sqlcmd.Parameters.AddWithValue("@CalledBy", CalledBy)
        sqlcmd.Parameters.AddWithValue("@DOC", DOC)
        sqlcmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlcmd.Parameters.AddWithValue("@CustomerID", CustomerID)
        sqlcmd.Parameters.AddWithValue("@OtherCode", OtherCode)
        sqlcmd.Parameters.AddWithValue("@PriceOther", PriceOther)

        ' ExecuteNonQuery returns the number of rows written. Errors such as a duplicate key or a
        ' closed connection throw past this method, and the success steps are then skipped.
        If sqlcmd.ExecuteNonQuery > 0 Then
            MsgBox("Successfully Save", MsgBoxStyle.Information)
            ' The order code is advanced only after a row has actually been written, so a failed
            ' insert leaves it unchanged.
            daCode.UpdateOrderCode()
            btnPrint.Enabled = True
            btnTransferToCashSales.Enabled = True
            ' Turning off btnSave2 after success stops a second click from inserting the same
            ' order again, while printing and transfer to cash sales become available.
            btnSave2.Enabled = False
        End If
    End Sub

End Class
