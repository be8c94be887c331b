' Part of the Order form that stores a sales order and its billing record, works out per-item
' commission and profit, and handles the form's keys, item lookups, loading and printing. Every
' SQL statement runs on the shared connection gCnnPCE through a SqlCommand that is never opened or
' closed here, so that connection must already be open when any of these methods run. The write
' methods take every column as a separate argument and bind each one to a named parameter.
' Order_Load picks ADD or EDIT from Action, and the barcode handlers fill the item name labels and
' price boxes.
Imports System.Data.SqlClient
Partial Public Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Overwrites every editable column of the Orders row whose SONo matches, using values the
    ''' caller has already read from the form. Numeric and text values are bound as typed
    ''' parameters, so prices keep their Decimal type and flags keep their Integer 0/1 values. The
    ''' TTDate argument does not appear in the statement. A matching row gets a confirmation box; no
    ''' matching SONo gives no message and no error.
    ''' </summary>
    Private Sub UPDATE2Orders(ByVal SONo As String, ByVal Name As String, ByVal ICNo As String, ByVal Age As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal PostCode As String, ByVal DOB As Date, ByVal Occupation As String, ByVal TelNoHome As String, ByVal HPNo As String, ByVal Email As String, ByVal Race As String, ByVal SPH_L_NEW As String, ByVal CYL_L_NEW As String, ByVal AX_L_NEW As String, ByVal PRISM_L_NEW As String, ByVal VA_L_NEW As String, ByVal ADD_L_NEW As String, ByVal SPH_R_NEW As String, ByVal CYL_R_NEW As String, ByVal AX_R_NEW As String, ByVal PRISM_R_NEW As String, ByVal VA_R_NEW As String, ByVal ADD_R_NEW As String, ByVal SPH_L_OLD As String, ByVal CYL_L_OLD As String, ByVal AX_L_OLD As String, ByVal PRISM_L_OLD As String, ByVal VA_L_OLD As String, ByVal ADD_L_OLD As String, ByVal SPH_R_OLD As String, ByVal CYL_R_OLD As String, ByVal AX_R_OLD As String, ByVal PRISM_R_OLD As String, ByVal VA_R_OLD As String, ByVal ADD_R_OLD As String, ByVal OrderPower As String, ByVal Remarks As String, ByVal DistantOnly As Integer, ByVal ReadingOnly As Integer, ByVal ReservedOnly As Integer, ByVal Both As Integer, ByVal Supplier As String, ByVal OrderDate As String, ByVal OrderBy As String, ByVal FRAME As String, ByVal LENSE As String, ByVal Remarks2 As String, ByVal ContactLenses As String, ByVal Remarks3 As String, ByVal PD As String, ByVal NPD As String, ByVal PupillHeight_R As String, ByVal PupillHeight_L As String, ByVal SegmentHeight_R As String, ByVal SegmentHeight_L As String, ByVal Decentration_In As String, ByVal Decentration_Out As String, ByVal Other As String, ByVal OwnFrame As Integer, ByVal OwnLens As Integer, ByVal CustomerOwnRisk As Integer, ByVal PriceFrame As Decimal, ByVal PriceLenses As Decimal, ByVal PriceTotal As Decimal, ByVal PriceDeposit As Decimal, ByVal PriceBalance As Decimal, ByVal PrescribedBy As String, ByVal AttendBy As String, ByVal FollowOldPower As Integer, ByVal DocPrescribed As Integer, ByVal CalledBy As String, ByVal DOC As String, ByVal TTDate As Date, ByVal PriceContactLenses As Decimal, ByVal FRAMECode As String, ByVal LENSECode As String, ByVal ContactLensesCode As String, ByVal Remarks4 As String, ByVal OtherCode As String, ByVal PriceOther As Double, ByVal OTHERITEM As String)
        Dim sqlcmd As New SqlCommand
        Dim strSQL As String
        ' The command is bound to gCnnPCE here while strSQL is still unset. The real statement is
        ' assigned to CommandText further down, before any parameter is added or the command runs.
        sqlcmd = New SqlCommand(strSQL, gCnnPCE)
        ' SONo is only used in the WHERE clause, so it picks the row and is never changed. Each
        ' @name in this text needs a matching AddWithValue call below, or SQL Server rejects the
        ' statement for an undeclared or missing parameter.
        strSQL = "UPDATE Orders SET Name= @Name, ICNo= @ICNo, Age= @Age," & _
         "Address1= @Address1, Address2= @Address2, Address3= @Address3, Address4= @Address4, PostCode= @PostCode," & _
         "DOB= @DOB, Occupation= @Occupation, TelNoHome= @TelNoHome, HPNo= @HPNo, Email= @Email," & _
         "Race= @Race, SPH_L_NEW= @SPH_L_NEW, CYL_L_NEW= @CYL_L_NEW, AX_L_NEW= @AX_L_NEW, PRISM_L_NEW= @PRISM_L_NEW," & _
         "VA_L_NEW= @VA_L_NEW, ADD_L_NEW= @ADD_L_NEW, SPH_R_NEW= @SPH_R_NEW, CYL_R_NEW= @CYL_R_NEW, AX_R_NEW= @AX_R_NEW," & _
         "PRISM_R_NEW= @PRISM_R_NEW, VA_R_NEW= @VA_R_NEW, ADD_R_NEW= @ADD_R_NEW, SPH_L_OLD= @SPH_L_OLD, CYL_L_OLD= @CYL_L_OLD," & _
         "AX_L_OLD= @AX_L_OLD, PRISM_L_OLD= @PRISM_L_OLD, VA_L_OLD= @VA_L_OLD, ADD_L_OLD= @ADD_L_OLD, SPH_R_OLD= @SPH_R_OLD," & _
         "CYL_R_OLD= @CYL_R_OLD, AX_R_OLD= @AX_R_OLD, PRISM_R_OLD= @PRISM_R_OLD, VA_R_OLD= @VA_R_OLD, ADD_R_OLD= @ADD_R_OLD," & _
         "OrderPower= @OrderPower, Remarks= @Remarks, DistantOnly= @DistantOnly, ReadingOnly= @ReadingOnly, ReservedOnly= @ReservedOnly," & _
         "Both= @Both, Supplier= @Supplier, OrderDate= @OrderDate, OrderBy= @OrderBy, FRAME= @FRAME," & _
         "LENSE= @LENSE, Remarks2= @Remarks2, ContactLenses= @ContactLenses, Remarks3= @Remarks3, PD= @PD, NPD= @NPD, PupillHeight_R= @PupillHeight_R, PupillHeight_L= @PupillHeight_L, SegmentHeight_R= @SegmentHeight_R, SegmentHeight_L= @SegmentHeight_L, Decentration_In= @Decentration_In, Decentration_Out= @Decentration_Out, Other= @Other, OwnFrame= @OwnFrame, OwnLens= @OwnLens, CustomerOwnRisk= @CustomerOwnRisk, PriceFrame= @PriceFrame, PriceLenses= @PriceLenses, PriceTotal= @PriceTotal, PriceDeposit= @PriceDeposit, PriceBalance= @PriceBalance, PrescribedBy= @PrescribedBy, AttendBy= @AttendBy, FollowOldPower= @FollowOldPower, DocPrescribed= @DocPrescribed, CalledBy= @CalledBy, DOC= @DOC, PriceContactLenses = @PriceContactLenses, FRAMECode = @FRAMECode, LENSECode = @LENSECode, ContactLensesCode = @ContactLensesCode, Remarks4 = @Remarks4, OtherCode = @OtherCode, PriceOther = @PriceOther, OTHERITEM = @OTHERITEM WHERE SONo= @SONo"

        sqlcmd.CommandText = strSQL

        ' SqlClient binds parameters by name, not by position. That is why these three codes,
        ' OTHERITEM and Remarks4 can be added out of step with the order of the SET list.
        sqlcmd.Parameters.AddWithValue("@FRAMECode", FRAMECode)
        sqlcmd.Parameters.AddWithValue("@LENSECode", LENSECode)
        sqlcmd.Parameters.AddWithValue("@ContactLensesCode", ContactLensesCode)

        ' The key that chooses the row. An SONo with no Orders row makes ExecuteNonQuery return 0
        ' and skips the message.
        sqlcmd.Parameters.AddWithValue("@SONo", SONo)
        sqlcmd.Parameters.AddWithValue("@Name", Name)
        sqlcmd.Parameters.AddWithValue("@ICNo", ICNo)
        sqlcmd.Parameters.AddWithValue("@Age", Age)
        sqlcmd.Parameters.AddWithValue("@Address1", Address1)
        sqlcmd.Parameters.AddWithValue("@Address2", Address2)
        sqlcmd.Parameters.AddWithValue("@Address3", Address3)
        sqlcmd.Parameters.AddWithValue("@Address4", Address4)
        sqlcmd.Parameters.AddWithValue("@PostCode", PostCode)
        ' DOB is a Date, so AddWithValue sends it as a date value rather than text. OrderDate
        ' below is passed as a String and is left for the server to convert.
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
        ' DistantOnly, ReadingOnly, ReservedOnly and Both arrive as Integers, so they are stored
        ' as numbers, not as booleans.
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
        sqlcmd.Parameters.AddWithValue("@OtherCode", OtherCode)
        ' PriceOther is a Double, unlike the other prices, which are Decimal. AddWithValue
        ' therefore sends it as a floating-point parameter.
        sqlcmd.Parameters.AddWithValue("@PriceOther", PriceOther)


        ' ExecuteNonQuery returns the number of rows changed, so the message appears once at least
        ' one Orders row carried this SONo.
        If sqlcmd.ExecuteNonQuery > 0 Then
            MsgBox("Successfully Save", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Adds one MasterTransaction row from the given billing values, with no duplicate check on
    ''' TTNo or OrderNo. A database error such as a constraint violation is not caught here and
    ''' reaches the caller.
    ''' </summary>
    Private Sub INSERT2MasterTransaction(ByVal BillName As String, ByVal TTNo As String, ByVal MemberID As Integer, ByVal TotalAMount As Decimal, ByVal DiscountAmount As Decimal, ByVal UsedCredit As Decimal, ByVal ActualAmount As Decimal, ByVal Remark As String, ByVal TTDate As Date, ByVal ServiceBy As Integer, ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, ByVal DebtAmount As Decimal, ByVal TermInvoiceYesNo As Integer, ByVal TermDay As Integer, ByVal TermStr As String, ByVal QuotationYesNo As Integer, ByVal PaymentType As String, ByVal CheaqueNo As String, ByVal Deposit As Decimal, ByVal OfficeUse As Integer, ByVal Courier As Integer, ByVal WayBillNo As String, ByVal OrderNo As String)
        Dim sqlCmd As New SqlCommand
        Dim strSQL As String
        ' As in the other write methods, the command is created before its text exists and gets
        ' the INSERT text through CommandText below.
        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        ' The column list and the VALUES list must stay in the same order. Unlike parameter names,
        ' the position of each column decides which value it receives.
        strSQL = "INSERT INTO MasterTransaction(BillName, TTNo, MemberID, TotalAMount, DiscountAmount, UsedCredit, ActualAmount, " & _
                "Remark, TTDate, ServiceBy, ReceivedAmount, ChangeAmount, DebtAmount, TermInvoiceYesNo, TermDay, TermStr, " & _
                "QuotationYesNo, PaymentType, CheaqueNo, Deposit, OfficeUse, CourierCategory, WaybillNumber, OrderNo ) VALUES ( @BillName, @TTNo, @MemberID, @TotalAMount, @DiscountAmount, @UsedCredit, @ActualAmount, @Remark,@TTDate, @ServiceBy, @ReceivedAmount, @ChangeAmount, @DebtAmount,  @TermInvoiceYesNo, @TermDay, @TermStr, @QuotationYesNo, @PaymentType, @CheaqueNo, @Deposit, @OfficeUse, @CourierCategory, @WaybillNumber, @OrderNo ) "

        sqlCmd.CommandText = strSQL
        sqlCmd.Parameters.AddWithValue("@BillName", BillName)
        sqlCmd.Parameters.AddWithValue("@TTNo", TTNo)
        sqlCmd.Parameters.AddWithValue("@MemberID", MemberID)
        sqlCmd.Parameters.AddWithValue("@TotalAMount", TotalAMount)
        sqlCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        sqlCmd.Parameters.AddWithValue("@UsedCredit", UsedCredit)
        sqlCmd.Parameters.AddWithValue("@ActualAmount", ActualAmount)
        sqlCmd.Parameters.AddWithValue("@Remark", Remark)
        sqlCmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmd.Parameters.AddWithValue("@ServiceBy", ServiceBy)
        sqlCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        sqlCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        sqlCmd.Parameters.AddWithValue("@DebtAmount", DebtAmount)
        sqlCmd.Parameters.AddWithValue("@TermInvoiceYesNo", TermInvoiceYesNo)
        sqlCmd.Parameters.AddWithValue("@TermDay", TermDay)
        sqlCmd.Parameters.AddWithValue("@TermStr", TermStr)
        sqlCmd.Parameters.AddWithValue("@QuotationYesNo", QuotationYesNo)
        sqlCmd.Parameters.AddWithValue("@PaymentType", PaymentType)
        sqlCmd.Parameters.AddWithValue("@CheaqueNo", CheaqueNo)
        sqlCmd.Parameters.AddWithValue("@Deposit", Deposit)
        sqlCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        ' The Courier argument fills the CourierCategory column and WayBillNo fills WaybillNumber,
        ' so the argument names differ from the column names.
        sqlCmd.Parameters.AddWithValue("@CourierCategory", Courier)
        sqlCmd.Parameters.AddWithValue("@WaybillNumber", WayBillNo)
        sqlCmd.Parameters.AddWithValue("@OrderNo", OrderNo)
        ' The row count is not checked. A successful insert shows no message, unlike
        ' UPDATE2Orders.
        sqlCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Rewrites the MasterTransaction row, or rows, found by TTNo. The arguments come in a
    ''' different order from INSERT2MasterTransaction: ReceivedAmount and ChangeAmount come after
    ''' TermStr, and BillMasterID sits after ServiceBy. Callers that pass arguments by position must
    ''' follow this signature. BillMasterID does not appear in the statement.
    ''' </summary>
    Private Sub UPDATE2MasterTransaction(ByVal BillName As String, ByVal TTNo As String, ByVal MemberID As Integer, ByVal TotalAMount As Decimal, ByVal DiscountAmount As Decimal, ByVal UsedCredit As Decimal, ByVal ActualAmount As Decimal, ByVal Remark As String, ByVal TTDate As Date, ByVal ServiceBy As Integer, ByVal BillMasterID As Integer, ByVal DebtAmount As Decimal, ByVal TermInvoiceYesNo As Integer, ByVal TermDay As Integer, ByVal TermStr As String, ByVal ReceivedAmount As Decimal, ByVal ChangeAmount As Decimal, ByVal QuotationYesNo As Integer, ByVal PaymentType As String, ByVal CheaqueNo As String, ByVal Deposit As Decimal, ByVal OfficeUse As Integer, ByVal Courier As Integer, ByVal WayBillNo As String, ByVal OrderNo As String)
        Dim sqlCmd As New SqlCommand
        Dim strSQL As String
        sqlCmd = New SqlCommand(strSQL, gCnnPCE)
        ' TTNo is both matched in the WHERE clause and set to the same value, so it cannot be
        ' changed through this method. Every row sharing that TTNo receives the same values.
        strSQL = "UPDATE MasterTransaction SET TTNo= @TTNo, BillName= @BillName, MemberID= @MemberID, TotalAMount= @TotalAMount," & _
        "DiscountAmount= @DiscountAmount, UsedCredit= @UsedCredit, ActualAmount= @ActualAmount, Remark= @Remark, TTDate= @TTDate," & _
        "ServiceBy= @ServiceBy, DebtAmount = @DebtAmount,  TermInvoiceYesNo = @TermInvoiceYesNo, TermDay = @TermDay, TermStr = @TermStr, " & _
        "ReceivedAmount = @ReceivedAmount, ChangeAmount = @ChangeAmount, QuotationYesNo = @QuotationYesNo,  " & _
        "PaymentType = @PaymentType, CheaqueNo = @CheaqueNo, Deposit = @Deposit, OfficeUse = @OfficeUse, CourierCategory = @CourierCategory, WaybillNumber = @WaybillNumber, OrderNo = @OrderNo WHERE TTNo = @TTNo"

        sqlCmd.CommandText = strSQL
        sqlCmd.Parameters.AddWithValue("@BillName", BillName)
        sqlCmd.Parameters.AddWithValue("@TTNo", TTNo)
        sqlCmd.Parameters.AddWithValue("@MemberID", MemberID)
        sqlCmd.Parameters.AddWithValue("@TotalAMount", TotalAMount)
        sqlCmd.Parameters.AddWithValue("@DiscountAmount", DiscountAmount)
        sqlCmd.Parameters.AddWithValue("@UsedCredit", UsedCredit)
        sqlCmd.Parameters.AddWithValue("@ActualAmount", ActualAmount)
        sqlCmd.Parameters.AddWithValue("@Remark", Remark)
        sqlCmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmd.Parameters.AddWithValue("@ServiceBy", ServiceBy)
        sqlCmd.Parameters.AddWithValue("@DebtAmount", DebtAmount)
        sqlCmd.Parameters.AddWithValue("@TermInvoiceYesNo", TermInvoiceYesNo)
        sqlCmd.Parameters.AddWithValue("@TermDay", TermDay)
        sqlCmd.Parameters.AddWithValue("@TermStr", TermStr)
        sqlCmd.Parameters.AddWithValue("@ReceivedAmount", ReceivedAmount)
        sqlCmd.Parameters.AddWithValue("@ChangeAmount", ChangeAmount)
        sqlCmd.Parameters.AddWithValue("@QuotationYesNo", QuotationYesNo)
        sqlCmd.Parameters.AddWithValue("@PaymentType", PaymentType)
        sqlCmd.Parameters.AddWithValue("@CheaqueNo", CheaqueNo)
        sqlCmd.Parameters.AddWithValue("@Deposit", Deposit)
        sqlCmd.Parameters.AddWithValue("@OfficeUse", OfficeUse)
        ' As in the insert, Courier and WayBillNo feed CourierCategory and WaybillNumber.
        sqlCmd.Parameters.AddWithValue("@CourierCategory", Courier)
        sqlCmd.Parameters.AddWithValue("@WaybillNumber", WayBillNo)
        sqlCmd.Parameters.AddWithValue("@OrderNo", OrderNo)

        ' The result is not checked, so a TTNo with no row leaves the table unchanged and the
        ' caller is not told.
        sqlCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stores the price just charged as the item's LastSellingPrice.
    ''' </summary>
    Private Sub UpdateLastSellingPrice(ByVal ItemID As Integer, ByVal SellingPrice As Double)
        Dim sqlCommand As SqlCommand
        Dim strSQL As String
        ' ItemID is an Integer, so it is appended to the text as plain digits. The price goes in
        ' as a parameter and keeps its Double value.
        strSQL = "UPDATE Items SET LastSellingPrice = @LastSellingPrice WHERE ID = " & ItemID
        sqlCommand = New SqlCommand(strSQL, gCnnPCE)
        sqlCommand.Parameters.AddWithValue("@LastSellingPrice", SellingPrice)
        sqlCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Returns the commission for one sold line, using the item's CommisionBased setting to pick
    ''' the rule. A setting of 1 means a percentage taken from the user's Users.Commision value and
    ''' applied to SubTotal. A setting of 2 means a fixed amount from Items.Commision for each unit.
    ''' Any other setting leaves the function result at its default of 0.
    ''' </summary>
    Private Function GetCommision(ByVal ItemID As Integer, ByVal Qty As Integer, ByVal UserID As Integer, ByVal SubTotal As Decimal) As Decimal
        Dim sqlCommand As SqlCommand
        Dim CommissionPercent As Double
        Dim strSQL As String
        strSQL = "SELECT CommisionBased FROM Items WHERE ID = " & ItemID
        sqlCommand = New SqlCommand(strSQL, gCnnPCE)
        ' ExecuteScalar returns the first column of the first row. When no Items row matches, it
        ' returns Nothing, which VB converts to 0, so the function falls through to the zero
        ' result.
        Dim Commision As Integer = sqlCommand.ExecuteScalar
        If Commision = 1 Then
            ' The same command object is reused with new text for the second query, so it stays on
            ' gCnnPCE.
            strSQL = "SELECT Commision FROM Users WHERE ID = " & UserID
            sqlCommand.CommandText = strSQL
            CommissionPercent = sqlCommand.ExecuteScalar
            ' Percentage rule. For example, a user Commision of 5 and a SubTotal of 200 gives 5 /
            ' 100 * 200 = 10. The Double result is converted to the Decimal return type.
            GetCommision = CommissionPercent / 100 * SubTotal
        ElseIf Commision = 2 Then
            strSQL = "SELECT Commision FROM Items WHERE ID = " & ItemID
            sqlCommand.CommandText = strSQL
            CommissionPercent = sqlCommand.ExecuteScalar
            ' Per-unit rule. For example, an item Commision of 3 and a Qty of 4 gives 12, whatever
            ' the SubTotal.
            GetCommision = CommissionPercent * Qty
        Else
        End If
    End Function

    ''' <summary>
    ''' Works out the line profit as revenue minus cost minus the discount and commission the caller
    ''' supplies. Commision is usually the value GetCommision returned for the same line. For
    ''' example, a price of 50, Qty 2, UnitCost 30, Discount 5 and Commision 3 gives 100 - 60 - 5 -
    ''' 3 = 32.
    ''' </summary>
    Private Function GetProfit(ByVal ItemID As Integer, ByVal Qty As Integer, ByVal SellingPrice As Double, ByVal Discount As Double, ByVal Commision As Double) As Double
        Dim sqlCommand As SqlCommand
        Dim strSQL As String
        strSQL = "SELECT UnitCost FROM Items WHERE ID = " & ItemID
        sqlCommand = New SqlCommand(strSQL, gCnnPCE)
        ' An item with no Items row makes ExecuteScalar return Nothing, which becomes a UnitCost
        ' of 0. The whole selling amount then counts as profit.
        Dim UnitCost As Double = sqlCommand.ExecuteScalar
        Return (SellingPrice * Qty) - (UnitCost * Qty) - Discount - Commision
    End Function
    Private Function GetPointFromItem(ByVal ItemID As Integer, ByVal Qty As Integer, ByVal SubTotal As Decimal) As Integer

    End Function
    ''' <summary>
    ''' Function keys move the cursor straight to an input. F2 goes to the frame, F3 to the lens, F4
    ''' to the contact lens, F5 to the other-item barcode box and F6 to the member card number. Any
    ''' other key is ignored here.
    ''' </summary>
    Private Sub Order_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                txtFrame.Focus()
            Case Keys.F3
                txtLense.Focus()
            Case Keys.F4
                txtContactLenses.Focus()
            Case Keys.F5
                txtOtherItem.Focus()
            Case Keys.F6
                txtMemberCardNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Fills the supplier, salesperson, lens and category lists first, so they are ready before any
    ''' existing order is shown. It then splits on Action. ADD starts a new order with a fresh code,
    ''' today's date and an empty detail table. EDIT fills the form from SONo and enables printing
    ''' and transfer.
    ''' </summary>
    Private Sub Order_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        txtName.Focus()
        LoadDatoToComboBox("SELECT * FROM Supplier ORDER BY Name", "Name", cboSupplier)
        LoadDatoToComboBox("SELECT * FROM SalesPerson ORDER BY Name", "Name", cboAttendedBy)
        ' Only active items whose category name starts with LENSE are offered. The lookup shows
        ' ItemCode and keeps ID as its value.
        LoadDataToLookUpEdit("SELECT * FROM ItemView WHERE Status = 1 AND CategoryName LIKE 'LENSE%' ORDER BY ItemName", "ID", "ItemCode", "LENSE", cboLense)
        LoadDataToLookUpEdit("SELECT * FROM Category_Item WHERE Status = 1 ORDER BY CategoryName", "ID", "CategoryName", "Category", cboCategory)
        If Action = "ADD" Then
            ' A new order takes the next code from daCode. btnPrint stays in whatever state the
            ' designer set, because only the EDIT branch enables it.
            txtCode.Text = daCode.GetNewOrderCode
            cboOrderDate.DateTime = Now
            ' A key of -1 is passed to get the detail table's columns for a new order. The ID
            ' column is then set to number added rows from 1.
            dtDetail = daSales.GetTTDetail_Order(-1)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1


        ElseIf Action = "EDIT" Then
            ' LoadMode is True only while LoadDetail runs, so any code that checks it during that
            ' call sees the form as loading.
            LoadMode = True
            LoadDetail(SONo)
            LoadMode = False
            btnPrint.Enabled = True
            btnTransferToCashSales.Enabled = True

            ' Detail rows are loaded after the header fields. Their ID column is set to
            ' auto-number with a seed of 1 so that rows added in the grid get an ID without the
            ' user typing one.
            dtDetail = daSales.GetTTDetail_Order(SONo)
            dtDetail.Columns("ID").AutoIncrement = True
            dtDetail.Columns("ID").AutoIncrementSeed = 1

            ' Copy makes a separate table with the same rows as loaded. Later edits in the
            ' grid-bound dtDetail do not change this snapshot.
            dtTempDetail = dtDetail.Copy

            ' In EDIT mode the grid is bound to dtDetail, so edits in the grid change that table
            ' directly.
            GridControl1.DataSource = dtDetail

        End If
    End Sub

    ''' <summary>
    ''' On Enter, fills the age from the IC number. A number of five characters or fewer, or one
    ''' that is not fully numeric, leaves the age box as it is. For example, "12345" is rejected for
    ''' length.
    ''' </summary>
    Private Sub txtICNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtICNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtICNo.Text.Length > 5 And IsNumeric(txtICNo.Text) = True Then
                txtAge.Text = CalAgeByICNo(txtICNo.Text)
            End If
        End If
    End Sub

    Private Sub txtHPNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHPNo.KeyDown

    End Sub

    ''' <summary>
    ''' Enter in the last new-left field moves to the first old-right field instead of the next
    ''' control in tab order.
    ''' </summary>
    Private Sub txtADD_L_NEW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtADD_L_NEW.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSPH_R_OLD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the frame, deposit, lens and total price editors, so a change in any of
    ''' them recalculates the balance. The contact-lens price box is not in this list.
    ''' </summary>
    Private Sub txtPriceFrame_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPriceFrame.EditValueChanged, txtPriceDeposit.EditValueChanged, txtPriceLense.EditValueChanged, txtPriceTotal.EditValueChanged
        CalculateBalance()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On Enter, looks up the typed barcode and shows the first matching item's name and unit price
    ''' for the frame. A blank box does nothing, and a barcode that is not found shows a warning and
    ''' keeps the earlier name and price.
    ''' </summary>
    Private Sub txtFrame_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFrame.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtFrame.Text = "" Then
                Exit Sub
            End If
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemByBarcode(txtFrame.Text)
            If dtItem.Rows.Count = 0 Then
                MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Else
                lblItemName1.Text = dtItem.Rows(0).Item("ItemName").ToString
                ' Setting the price text fires txtPriceFrame's EditValueChanged, so the balance is
                ' recalculated right away.
                txtPriceFrame.Text = dtItem.Rows(0).Item("UnitPrice").ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for the frame, but for the lens fields. On success, focus returns to the lens
    ''' box so another code can be scanned at once.
    ''' </summary>
    Private Sub txtLense_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLense.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtLense.Text = "" Then
                Exit Sub
            End If
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemByBarcode(txtLense.Text)
            If dtItem.Rows.Count = 0 Then
                MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Else
                lblItemName2.Text = dtItem.Rows(0).Item("ItemName").ToString
                ' The lens price box is also one of the editors that trigger CalculateBalance.
                txtPriceLense.Text = dtItem.Rows(0).Item("UnitPrice").ToString
                txtLense.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same barcode lookup for contact lenses, filling the third name label and the contact-lens
    ''' price box and then putting focus back in the barcode box.
    ''' </summary>
    Private Sub txtContactLenses_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContactLenses.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtContactLenses.Text = "" Then
                Exit Sub
            End If
            Dim dtItem As New DataTable
            dtItem = daItem.GetItemByBarcode(txtContactLenses.Text)
            If dtItem.Rows.Count = 0 Then
                MsgBox("No Item Found", MsgBoxStyle.Exclamation)
            Else
                lblItemName3.Text = dtItem.Rows(0).Item("ItemName").ToString
                txtPriceContactLense.Text = dtItem.Rows(0).Item("UnitPrice").ToString
                txtContactLenses.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataSet from the order header, the company profile and the customer record, then
    ''' opens the shared print form as a sales order report. Reading the header by txtCode.Text
    ''' means the order must already be saved under that code before printing. In ADD mode the
    ''' button only becomes enabled outside this file.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim p As New CommonPrint
        Dim ds As New DataSet
        Dim dtMasterTTInvoice, dtMasterCompanyProfile, dtMasterCustomerProfile As New DataTable
        Dim dtMasterTTInvoiceClone, dtMasterCompanyProfileClone As DataTable
        Dim dtDetailTTInvoiceClone, dtMasterCustomerProfileClone As DataTable
        Dim daCompanyProfile As New clsCompanyProfile

        dtMasterCompanyProfile = daCompanyProfile.GetCompanyProfile
        ' CustomerID is a field set elsewhere on the form. It chooses which customer's details go
        ' onto the printout.
        dtMasterCustomerProfile = daCustomer.GetCustomerDetail(CustomerID)
        dtMasterTTInvoice = daSalesOrder.GetMasterDetail(txtCode.Text)

        dtMasterTTInvoiceClone = New DataTable
        dtMasterCompanyProfileClone = New DataTable
        dtDetailTTInvoiceClone = New DataTable
        dtMasterCustomerProfileClone = New DataTable
        ' Copies are added instead of the returned tables, because a DataTable can belong to only
        ' one DataSet. The copies also keep the data-access results out of this DataSet.
        dtMasterTTInvoiceClone = dtMasterTTInvoice.Copy
        dtMasterCompanyProfileClone = dtMasterCompanyProfile.Copy
        dtMasterCustomerProfileClone = dtMasterCustomerProfile.Copy

        ' The tables go in as header, company profile and customer profile, so the report sees
        ' them in that order and under their own table names.
        ds.Tables.Add(dtMasterTTInvoiceClone)
        ds.Tables.Add(dtMasterCompanyProfileClone)
        ds.Tables.Add(dtMasterCustomerProfileClone)


        p.Text = "SALES ORDER"
        p.ReportCategory = ReportCategory.SalesOrder
        p.ds = ds
        ' The print form opens as a modal dialog, so this form waits until it is closed.
        p.ShowDialog()
    End Sub
End Class
