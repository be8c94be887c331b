' Reads and writes subject records, tuition register headers (TTMasterRegister) and their detail
' lines (TTDetailRegister) through ADO.NET commands on the shared connection gCnnPCE. Each write
' method builds one SQL statement, binds its values as parameters, runs ExecuteNonQuery and
' returns True when at least one row changed. Each read method fills a new DataSet through a
' SqlDataAdapter and returns its only table. A detail line belongs to a header when the line's
' RegCode holds the header's MasterCode, which is how Delete2_ALL_TTDetailRegister and
' GetRegisterTTByRegNo find a header's lines. Subjects and headers are retired by setting Status
' to 0 instead of being deleted, and the subject readers that filter on Status = 1 then stop
' returning them.
Imports System.Data.SqlClient

Public Class clsSubject

#Region "Private Subject Service"

    ''' <summary>
    ''' Overwrites every editable column of one header row, chosen by ID. Status is not in the SET
    ''' list, so editing a cancelled header leaves it cancelled. The ID is written into the SQL text
    ''' as a number, so ID 15 gives "WHERE ID = 15", while all other values go in as parameters.
    ''' </summary>
    Public Function UPDATE2TTMasterRegister(ByVal ID As Integer, ByVal MasterCode As String, ByVal StudentID As Integer, _
    ByVal RegisterFee As Decimal, ByVal Deposit As Decimal, ByVal OtherFee As Decimal, ByVal TTDate As DateTime, _
    ByVal Remarks As String) As Boolean

        Dim BDTsql As SqlClient.SqlCommand
        Dim sqlupd As String


        ' The command is created before the statement exists. The UPDATE reaches the command only
        ' through the CommandText assignment below, so that assignment must stay.
        BDTsql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        sqlupd = "UPDATE TTMasterRegister SET MasterCode= @MasterCode, " & _
                                         "StudentID= @StudentID, " & _
                                         "RegisterFee= @RegisterFee, " & _
                                         "Deposit= @Deposit," & _
                                         "OtherFee= @OtherFee, " & _
                                         "TTDate= @TTDate, " & _
                                         "Remarks= @Remarks" & _
                                         " WHERE ID = " & ID

        BDTsql.CommandText = sqlupd

        BDTsql.Parameters.AddWithValue("@MasterCode", MasterCode)
        BDTsql.Parameters.AddWithValue("@StudentID", StudentID)
        BDTsql.Parameters.AddWithValue("@RegisterFee", RegisterFee)
        BDTsql.Parameters.AddWithValue("@Deposit", Deposit)
        BDTsql.Parameters.AddWithValue("@OtherFee", OtherFee)
        BDTsql.Parameters.AddWithValue("@TTDate", TTDate)
        BDTsql.Parameters.AddWithValue("@Remarks", Remarks)


        ' ExecuteNonQuery needs gCnnPCE to be open already, whereas the adapter-based readers open
        ' it themselves. The count is rows affected: 1 for a matching ID and 0 for an unknown one,
        ' which returns False.
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Adds one header row without supplying ID or Status, so those come from the table's own
    ''' definition. The new ID is not returned, so a caller that needs the row again can look it up
    ''' by MasterCode through GetMasterRegisterTT_ByMasterCode.
    ''' </summary>
    Public Function INSERT2TTMasterRegister(ByVal MasterCode As String, ByVal StudentID As Integer, _
    ByVal RegisterFee As Decimal, ByVal Deposit As Decimal, ByVal OtherFee As Decimal, ByVal TTDate As DateTime, _
    ByVal Remarks As String) As Boolean

        Dim BDTsql As SqlClient.SqlCommand
        Dim sqlupd As String

        BDTsql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        sqlupd = "INSERT INTO TTMasterRegister(" & _
                 "MasterCode, " & _
                 "StudentID, " & _
                 "RegisterFee, " & _
                 "Deposit, " & _
                 "OtherFee, " & _
                 "TTDate, " & _
                 "Remarks) " & _
                 "VALUES ( " & _
                 "@MasterCode, " & _
                 "@StudentID, " & _
                 "@RegisterFee, " & _
                 "@Deposit, " & _
                 "@OtherFee, " & _
                 "@TTDate, " & _
                 "@Remarks) "
        BDTsql.CommandText = sqlupd
        BDTsql.Parameters.AddWithValue("@MasterCode", MasterCode)
        BDTsql.Parameters.AddWithValue("@StudentID", StudentID)
        BDTsql.Parameters.AddWithValue("@RegisterFee", RegisterFee)
        BDTsql.Parameters.AddWithValue("@Deposit", Deposit)
        BDTsql.Parameters.AddWithValue("@OtherFee", OtherFee)
        BDTsql.Parameters.AddWithValue("@TTDate", TTDate)
        BDTsql.Parameters.AddWithValue("@Remarks", Remarks)
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Cancels a header by setting its Status to 0 instead of deleting it. Its detail lines in
    ''' TTDetailRegister are left unchanged. An unknown ID returns False.
    ''' </summary>
    Public Function CancelMasterRegisterTT(ByVal ID As Integer) As Boolean
        Dim sqlupd As String = "UPDATE TTMasterRegister SET Status = 0 WHERE ID = " & ID
        Dim BDTsql As New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Lists headers joined with the customer's name, card number, NRIC, mobile number and email.
    ''' The INNER JOIN drops any header whose StudentID has no matching Customer.ID, so a header for
    ''' StudentID 42 does not appear if there is no customer 42. There is no Status filter, so
    ''' cancelled headers are included.
    ''' </summary>
    Public Function GetAllMasterRegisterTT() As DataTable
        Dim sqlMaster As String = "SELECT     dbo.TTMasterRegister.*, dbo.Customer.Name, dbo.Customer.MemberCardNo, dbo.Customer.NRIC, dbo.Customer.MobileNo, dbo.Customer.Email "
        sqlMaster += " FROM         dbo.TTMasterRegister INNER JOIN "
        sqlMaster += " dbo.Customer ON dbo.TTMasterRegister.StudentID = dbo.Customer.ID"

        Dim BDTsql As New SqlClient.SqlCommand(sqlMaster, gCnnPCE)
        Dim BDTda As New SqlDataAdapter(BDTsql)
        Dim BDTds As New DataSet

        ' Fill opens gCnnPCE if it is closed and closes it again afterwards. Because the DataSet
        ' is new, Tables(0) is the table just filled. When nothing matches, that table is empty,
        ' not missing.
        BDTda.Fill(BDTds, "TTMasterRegister")
        Return BDTds.Tables(0)
    End Function

    ''' <summary>
    ''' Returns the same joined columns as GetAllMasterRegisterTT, restricted to one MasterCode. If
    ''' codes repeat, every matching header comes back, and headers without a customer are still
    ''' dropped by the join.
    ''' </summary>
    Public Function GetMasterRegisterTT_ByMasterCode(ByVal MasterCode As String) As DataTable
        Dim sqlMaster As String = "SELECT     dbo.TTMasterRegister.*, dbo.Customer.Name, dbo.Customer.MemberCardNo, dbo.Customer.NRIC, dbo.Customer.MobileNo, dbo.Customer.Email "
        sqlMaster += " FROM         dbo.TTMasterRegister INNER JOIN "
        sqlMaster += " dbo.Customer ON dbo.TTMasterRegister.StudentID = dbo.Customer.ID "
        sqlMaster += " WHERE MasterCode = @MasterCode "

        Dim BDTsql As New SqlClient.SqlCommand(sqlMaster, gCnnPCE)
        Dim BDTda As New SqlDataAdapter(BDTsql)
        ' The parameter is added after the adapter is built. This works because the adapter holds
        ' this same command object and reads its parameters only when Fill runs.
        BDTsql.Parameters.AddWithValue("@MasterCode", MasterCode)
        Dim BDTds As New DataSet

        BDTda.Fill(BDTds, "TTMasterRegister")
        Return BDTds.Tables(0)
    End Function

    ''' <summary>
    ''' Adds one detail line under the header whose MasterCode is passed as RegCode. SubjectName,
    ''' Grade, TeacherName and FeePerMonth are stored as copies in the line, so a later
    ''' UPDATE2Subject does not change existing lines. MonthCount and PaymentDay are stored as given
    ''' and are not derived from DateFrom and DateTo here.
    ''' </summary>
    Public Function INSERT2TTDetailRegister(ByVal RegCode As String, _
            ByVal StudentID As Integer, _
            ByVal SubjectID As Integer, _
            ByVal TeacherID As Integer, _
            ByVal Category As String, _
            ByVal SubjectName As String, _
            ByVal Grade As String, _
            ByVal TeacherName As String, _
            ByVal FeePerMonth As Decimal, _
            ByVal TTDate As DateTime, _
            ByVal DateFrom As DateTime, _
            ByVal DateTo As DateTime, _
            ByVal MonthCount As Double, _
            ByVal PaymentDay As Integer) As Boolean

        Dim BDTsql As SqlClient.SqlCommand
        Dim sqlupd As String

        BDTsql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        sqlupd = "INSERT INTO TTDetailRegister(" & _
                 "RegCode, " & _
            "StudentID, " & _
            "SubjectID, " & _
            "TeacherID, " & _
            "Category, " & _
            "SubjectName, " & _
            "Grade, " & _
            "TeacherName, " & _
            "FeePerMonth," & _
            "TTDate, " & _
            "DateFrom, " & _
            "DateTo, " & _
            "MonthCount, " & _
            "PaymentDay) " & _
            "VALUES ( " & _
                 "@RegCode, " & _
            "@StudentID, " & _
            "@SubjectID, " & _
            "@TeacherID, " & _
            "@Category, " & _
            "@SubjectName, " & _
            "@Grade, " & _
            "@TeacherName, " & _
            "@FeePerMonth," & _
            "@TTDate, " & _
            "@DateFrom, " & _
            "@DateTo, " & _
            "@MonthCount, " & _
            "@PaymentDay) "
        BDTsql.CommandText = sqlupd
        BDTsql.Parameters.AddWithValue("@RegCode", RegCode)
        BDTsql.Parameters.AddWithValue("@StudentID", StudentID)
        BDTsql.Parameters.AddWithValue("@SubjectID", SubjectID)
        BDTsql.Parameters.AddWithValue("@TeacherID", TeacherID)
        BDTsql.Parameters.AddWithValue("@Category", Category)
        BDTsql.Parameters.AddWithValue("@SubjectName", SubjectName)
        BDTsql.Parameters.AddWithValue("@Grade", Grade)
        BDTsql.Parameters.AddWithValue("@TeacherName", TeacherName)
        BDTsql.Parameters.AddWithValue("@FeePerMonth", FeePerMonth)
        BDTsql.Parameters.AddWithValue("@TTDate", TTDate)
        BDTsql.Parameters.AddWithValue("@DateFrom", DateFrom)
        ' A line with no To date passes Nothing (the minimum date) and stores NULL.
        BDTsql.Parameters.AddWithValue("@DateTo", IIf(DateTo = Nothing, DBNull.Value, DateTo))
        BDTsql.Parameters.AddWithValue("@MonthCount", MonthCount)
        BDTsql.Parameters.AddWithValue("@PaymentDay", PaymentDay)

        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Rewrites the subject, teacher, fee and TTDate fields of one detail line, chosen by ID.
    ''' DateFrom, DateTo, MonthCount and PaymentDay are not in the SET list, so they keep the values
    ''' written at insert.
    ''' </summary>
    Public Function UPDATE2TTDetailRegister(ByVal ID As Integer, _
            ByVal RegCode As String, _
            ByVal StudentID As Integer, _
            ByVal SubjectID As Integer, _
            ByVal TeacherID As Integer, _
            ByVal Category As String, _
            ByVal SubjectName As String, _
            ByVal Grade As String, _
            ByVal TeacherName As String, _
            ByVal FeePerMonth As Decimal, _
            ByVal TTDate As DateTime) As Boolean

        Dim BDTsql As SqlClient.SqlCommand
        Dim sqlupd As String


        BDTsql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        sqlupd = "UPDATE TTDetailRegister SET RegCode= @RegCode, " & _
                                         "StudentID= @StudentID, " & _
                                         "SubjectID= @SubjectID, " & _
                                         "TeacherID= @TeacherID," & _
                                         "Category= @Category, " & _
                                         "SubjectName= @SubjectName, " & _
                                         "Grade= @Grade, " & _
                                         "TeacherName= @TeacherName, " & _
                                         "FeePerMonth= @FeePerMonth," & _
                                         "TTDate= @TTDate" & _
                                         " WHERE ID = " & ID

        BDTsql.CommandText = sqlupd

        BDTsql.Parameters.AddWithValue("@RegCode", RegCode)
        BDTsql.Parameters.AddWithValue("@StudentID", StudentID)
        BDTsql.Parameters.AddWithValue("@SubjectID", SubjectID)
        BDTsql.Parameters.AddWithValue("@TeacherID", TeacherID)
        BDTsql.Parameters.AddWithValue("@Category", Category)
        BDTsql.Parameters.AddWithValue("@SubjectName", SubjectName)
        BDTsql.Parameters.AddWithValue("@Grade", Grade)
        BDTsql.Parameters.AddWithValue("@TeacherName", TeacherName)
        BDTsql.Parameters.AddWithValue("@FeePerMonth", FeePerMonth)
        BDTsql.Parameters.AddWithValue("@TTDate", TTDate)

        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns every detail line of one student across all registers, newest TTDate first. Lines
    ''' that share a TTDate come back in no fixed order.
    ''' </summary>
    Public Function GetRegisterTTByStudentID(ByVal ID As Integer) As DataTable
        Dim sqlReg As String = "SELECT * FROM TTDetailRegister WHERE  StudentID = " & ID & " ORDER BY TTDate DESC"
        Dim salesCmd As New SqlClient.SqlCommand(sqlReg, gCnnPCE)
        Dim salesDa As New SqlDataAdapter(salesCmd)
        Dim salesDs As New DataSet

        salesDa.Fill(salesDs, "TTDetailRegister")
        Return salesDs.Tables(0)
    End Function

    ''' <summary>
    ''' Returns the lines filed under one header by matching RegCode against the header's
    ''' MasterCode. There is no ORDER BY, so row order is whatever the server returns.
    ''' </summary>
    Public Function GetRegisterTTByRegNo(ByVal RegNo As String) As DataTable
        Dim sqlReg As String = "SELECT * FROM TTDetailRegister WHERE  RegCode = @RegCode"
        Dim salesCmd As New SqlClient.SqlCommand(sqlReg, gCnnPCE)
        salesCmd.Parameters.AddWithValue("@RegCode", RegNo)
        Dim salesDa As New SqlDataAdapter(salesCmd)
        Dim salesDs As New DataSet

        salesDa.Fill(salesDs, "TTDetailRegister")
        Return salesDs.Tables(0)
    End Function
    ''' <summary>
    ''' Returns the detail line with this ID as a table. The table is empty when no line has that
    ''' ID, so callers should check Rows.Count before reading Rows(0).
    ''' </summary>
    Public Function GetRegisterTTByID(ByVal ID As Integer) As DataTable
        Dim sqlReg As String = "SELECT * FROM TTDetailRegister WHERE  ID = " & ID
        Dim salesCmd As New SqlClient.SqlCommand(sqlReg, gCnnPCE)
        Dim salesDa As New SqlDataAdapter(salesCmd)
        Dim salesDs As New DataSet

        salesDa.Fill(salesDs, "TTDetailRegister")
        Return salesDs.Tables(0)
    End Function

    ''' <summary>
    ''' Removes one detail line permanently, unlike the Status-based retirement used for headers and
    ''' subjects.
    ''' </summary>
    Public Function Delete2TTDetailRegister(ByVal ID As Integer) As Boolean
        Dim sqlupd As String = "DELETE FROM TTDetailRegister WHERE ID = " & ID
        Dim BDTsql As New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Removes every line whose RegCode equals the given MasterCode. A header with no lines affects
    ''' 0 rows and returns False even though the statement ran, so False here does not by itself
    ''' mean an error.
    ''' </summary>
    Public Function Delete2_ALL_TTDetailRegister(ByVal MasterCode As String) As Boolean
        Dim sqlupd As String = "DELETE FROM TTDetailRegister WHERE RegCode = @RegCode"
        Dim BDTsql As New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        BDTsql.Parameters.AddWithValue("@RegCode", MasterCode)
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Finds a subject ID from its category, name and grade. There is no Status filter, so a
    ''' subject retired by Delete2Subject can still be found.
    ''' </summary>
    Public Function GetSubjectIDByParam(ByVal Category As String, ByVal SubjectName As String, ByVal Grade As String) As Integer
        Dim sqltext As String = "SELECT ID FROM Subject WHERE Category = @Category AND SubjectName = @SubjectName AND Grade = @Grade "

            Dim sqlCmd As New SqlClient.SqlCommand(sqltext, gCnnPCE)

            sqlCmd.Parameters.AddWithValue("@Category", Category)
            sqlCmd.Parameters.AddWithValue("@SubjectName", SubjectName)
            sqlCmd.Parameters.AddWithValue("@Grade", Grade)
            ' ExecuteScalar reads the first column of the first row, so if several subjects share
            ' these three values, the first one returned wins. With no match it returns Nothing,
            ' and CInt turns that into 0.
            Return CInt(sqlCmd.ExecuteScalar)

    End Function

    ''' <summary>
    ''' Lists only active subjects (Status = 1), sorted by SubjectName, so subjects retired by
    ''' Delete2Subject drop out here.
    ''' </summary>
    Public Function GetAllSubject() As DataTable
        Dim sqlpaym As String = "SELECT * FROM Subject WHERE Status = 1 ORDER BY SubjectName"

        Dim paymsql As New SqlClient.SqlCommand(sqlpaym, gCnnPCE)

        Dim paymda As New SqlDataAdapter(paymsql)
        Dim paymds As New DataSet

        paymda.Fill(paymds, "SUBJECT")
        Return paymds.Tables(0)
    End Function

    ''' <summary>
    ''' Returns one active subject's monthly fee as a Double, read from the first row. If no subject
    ''' with Status 1 has this ID, the table is empty and Rows(0) throws. A NULL fee makes CDbl
    ''' throw.
    ''' </summary>
    Public Function GetSubjectFeeByID(ByVal ID As Integer) As Double
        Dim sqlSubject As String

            sqlSubject = "SELECT * FROM Subject WHERE STATUS = 1 AND ID = " & ID
            Dim subSql As New SqlClient.SqlCommand(sqlSubject, gCnnPCE)
            Dim subsda As New SqlDataAdapter(subSql)
            Dim subsds As New DataSet

            subsda.Fill(subsds, "SUBJECT")
            Return CDbl(subsds.Tables(0).Rows(0).Item("FeePerMonth"))
    End Function

    ''' <summary>
    ''' Returns the active subject with this ID as a table. A retired or unknown ID gives an empty
    ''' table.
    ''' </summary>
    Public Function GetSubjectByID(ByVal ID As Integer) As DataTable
        Dim sqlSubject As String

            sqlSubject = "SELECT * FROM Subject WHERE STATUS = 1 AND ID = " & ID & " ORDER BY SubjectName"
            Dim subSql As New SqlClient.SqlCommand(sqlSubject, gCnnPCE)
            Dim subsda As New SqlDataAdapter(subSql)
            Dim subsds As New DataSet

            subsda.Fill(subsds, "SUBJECT")
            Return subsds.Tables(0)
    End Function

    ''' <summary>
    ''' Adds a subject with both a per-course fee and a per-month fee. Status is not set here, so
    ''' whether GetAllSubject shows the new subject depends on the column's default.
    ''' </summary>
    Public Function INSERT2Subject(ByVal Category As String, ByVal SubjectName As String, ByVal Grade As String, ByVal CourseCount As Integer, ByVal FeePerCourse As Decimal, ByVal FeePerMonth As Decimal, ByVal Remarks As String) As Boolean

        Dim BDTsql As SqlClient.SqlCommand
        Dim sqlupd As String

        BDTsql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        sqlupd = "INSERT INTO Subject(" & _
                 "Category, " & _
                 "SubjectName, " & _
                 "Grade, " & _
                 "CourseCount, " & _
                 "FeePerCourse, " & _
                 "FeePerMonth, " & _
                 "Remarks) " & _
                 "VALUES ( " & _
                 "@Category, " & _
                 "@SubjectName, " & _
                 "@Grade, " & _
                 "@CourseCount, " & _
                 "@FeePerCourse, " & _
                 "@FeePerMonth, " & _
                 "@Remarks) "
        BDTsql.CommandText = sqlupd
        BDTsql.Parameters.AddWithValue("@Category", Category)
        BDTsql.Parameters.AddWithValue("@SubjectName", SubjectName)
        BDTsql.Parameters.AddWithValue("@Grade", Grade)
        BDTsql.Parameters.AddWithValue("@CourseCount", CourseCount)
        BDTsql.Parameters.AddWithValue("@FeePerCourse", FeePerCourse)
        BDTsql.Parameters.AddWithValue("@FeePerMonth", FeePerMonth)
        BDTsql.Parameters.AddWithValue("@Remarks", Remarks)
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Overwrites every editable subject column for the given ID but leaves Status alone, so
    ''' editing a retired subject does not restore it. Existing detail lines keep their own copies
    ''' of SubjectName and FeePerMonth.
    ''' </summary>
    Public Function UPDATE2Subject(ByVal ID As Integer, ByVal Category As String, ByVal SubjectName As String, ByVal Grade As String, ByVal CourseCount As Integer, ByVal FeePerCourse As Decimal, ByVal FeePerMonth As Decimal, ByVal Remarks As String) As Boolean

        Dim BDTsql As SqlClient.SqlCommand
        Dim sqlupd As String


        BDTsql = New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        sqlupd = "UPDATE Subject SET Category= @Category, " & _
                                         "SubjectName= @SubjectName, " & _
                                         "Grade= @Grade, " & _
                                         "CourseCount= @CourseCount," & _
                                         "FeePerCourse= @FeePerCourse, " & _
                                         "FeePerMonth= @FeePerMonth, " & _
                                         "Remarks= @Remarks" & _
                                         " WHERE ID = " & ID

        BDTsql.CommandText = sqlupd

        BDTsql.Parameters.AddWithValue("@Category", Category)
        BDTsql.Parameters.AddWithValue("@SubjectName", SubjectName)
        BDTsql.Parameters.AddWithValue("@Grade", Grade)
        BDTsql.Parameters.AddWithValue("@CourseCount", CourseCount)
        BDTsql.Parameters.AddWithValue("@FeePerCourse", FeePerCourse)
        BDTsql.Parameters.AddWithValue("@FeePerMonth", FeePerMonth)
        BDTsql.Parameters.AddWithValue("@Remarks", Remarks)

        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Retires a subject by setting Status to 0 instead of deleting the row, so detail lines that
    ''' carry its SubjectID still point to an existing row. The Status = 1 readers then skip it,
    ''' while GetSubjectIDByParam still returns it.
    ''' </summary>
    Public Function Delete2Subject(ByVal ID As Integer) As Boolean
        Dim sqlupd As String = "UPDATE Subject SET Status = 0 WHERE ID = " & ID
        Dim BDTsql As New SqlClient.SqlCommand(sqlupd, gCnnPCE)
        If BDTsql.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region


End Class
