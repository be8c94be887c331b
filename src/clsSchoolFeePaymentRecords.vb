' Records school-fee payments per student, subject and teacher in TTSchoolFeePaymentRecords, reads
' them back joined to the student name and subject details, and changes their payment status. The
' list readers differ only in their filter: by teacher, by teacher and date range, by student, or
' by date range over paid rows only. The paid-rows reader also joins the teacher name. Each list
' is ordered newest TTDate first. Deletion and status changes act on a single record ID.
' CalculateTeacherCommision reads only the Teacher table and derives a teacher's share of an
' amount from that teacher's stored percentage.
Imports System.Data.SqlClient
Public Class clsSchoolFeePaymentRecords
    Public Sub DeletePaymentRecords(ByVal ID As Integer)
        Dim SQL As String = "DELETE FROM TTSchoolFeePaymentRecords WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        ' ExecuteScalar runs the statement and its result is discarded, so the caller learns
        ' nothing about whether a row matched.
        cmd.ExecuteScalar()
    End Sub
    Public Sub CancelPaymentStatus(ByVal ID As Integer)
        ' PaymentStatus 0 and 1 are the only values these methods set.
        ' GetAllSchoolFeePaymentRecordByDate keeps only rows with 1.
        Dim SQL As String = "UPDATE TTSchoolFeePaymentRecords SET PaymentStatus = 0 WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.ExecuteScalar()
    End Sub
    Public Sub UpdatePaymentStatus(ByVal ID As Integer)
        Dim SQL As String = "UPDATE TTSchoolFeePaymentRecords SET PaymentStatus = 1 WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.ExecuteScalar()
    End Sub
    Public Function GetAllSchoolFeePaymentRecordByTeacherID(ByVal TeacherID As Integer) As DataTable
        Dim SQL As String
        ' The INNER JOINs leave out any payment whose StudentID or SubjectID has no matching
        ' Customer or Subject row.
        SQL = "SELECT     dbo.TTSchoolFeePaymentRecords.*, dbo.Customer.Name, dbo.Subject.Category AS SubjectCategory, dbo.Subject.SubjectName, dbo.Subject.Grade "
        SQL = SQL & " FROM         dbo.TTSchoolFeePaymentRecords INNER JOIN "
        SQL = SQL & " dbo.Customer ON dbo.TTSchoolFeePaymentRecords.StudentID = dbo.Customer.ID INNER JOIN "
        SQL = SQL & " dbo.Subject ON dbo.TTSchoolFeePaymentRecords.SubjectID = dbo.Subject.ID "
        SQL = SQL & " WHERE TeacherID = " & TeacherID
        SQL = SQL & " ORDER BY TTDate DESC"

        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "TTSchoolFeePaymentRecords")
        Return ds.Tables(0)
    End Function
    Public Function GetAllSchoolFeePaymentRecordByTeacherIDByMonth(ByVal TeacherID As Integer, ByVal DateFrom As Date, _
                                                        ByVal DateTo As Date) As DataTable
        ' Widens the range to whole days: DateFrom becomes midnight and DateTo becomes 23:59:59 of
        ' its day. For example, day 5 at 14:30 to day 7 at 09:00 covers day 5 00:00:00 through day
        ' 7 23:59:59.
        Dim DF As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DT As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String
        SQL = "SELECT     dbo.TTSchoolFeePaymentRecords.*, dbo.Customer.Name, dbo.Subject.Category AS SubjectCategory, dbo.Subject.SubjectName, dbo.Subject.Grade "
        SQL = SQL & " FROM         dbo.TTSchoolFeePaymentRecords INNER JOIN "
        SQL = SQL & " dbo.Customer ON dbo.TTSchoolFeePaymentRecords.StudentID = dbo.Customer.ID INNER JOIN "
        SQL = SQL & " dbo.Subject ON dbo.TTSchoolFeePaymentRecords.SubjectID = dbo.Subject.ID "
        SQL = SQL & " WHERE TeacherID = " & TeacherID & " AND "
        SQL = SQL & " TTDate >= @DateFrom AND TTDate <= @DateTo "
        SQL = SQL & " ORDER BY TTDate DESC"

        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@DateFrom", DF)
        cmd.Parameters.AddWithValue("@DateTo", DT)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "TTSchoolFeePaymentRecords")
        Return ds.Tables(0)
    End Function
    Public Function GetAllSchoolFeePaymentRecordByDate(ByVal DateFrom As Date, _
                                                      ByVal DateTo As Date) As DataTable
        ' Same whole-day widening as the per-teacher range query.
        Dim DF As Date = New Date(DateFrom.Year, DateFrom.Month, DateFrom.Day, 0, 0, 0)
        Dim DT As Date = New Date(DateTo.Year, DateTo.Month, DateTo.Day, 23, 59, 59)
        Dim SQL As String
        ' Adds a fourth INNER JOIN to Teacher, so payments whose TeacherID has no Teacher row are
        ' left out. Unlike the per-teacher queries, this one spans all teachers and keeps only
        ' PaymentStatus = 1.
        SQL = "SELECT     dbo.TTSchoolFeePaymentRecords.*, dbo.Customer.Name, dbo.Subject.Category AS SubjectCategory, dbo.Subject.SubjectName, dbo.Subject.Grade, dbo.Teacher.TName "
        SQL = SQL & " FROM         dbo.TTSchoolFeePaymentRecords INNER JOIN "
        SQL = SQL & " dbo.Customer ON dbo.TTSchoolFeePaymentRecords.StudentID = dbo.Customer.ID INNER JOIN "
        SQL = SQL & " dbo.Subject ON dbo.TTSchoolFeePaymentRecords.SubjectID = dbo.Subject.ID INNER JOIN "
        SQL = SQL & " dbo.Teacher ON dbo.TTSchoolFeePaymentRecords.TeacherID = dbo.Teacher.ID "
        SQL = SQL & " WHERE PaymentStatus = 1 AND "
        SQL = SQL & " TTDate >= @DateFrom AND TTDate <= @DateTo "
        SQL = SQL & " ORDER BY TTDate DESC"

        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@DateFrom", DF)
        cmd.Parameters.AddWithValue("@DateTo", DT)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "TTSchoolFeePaymentRecords")
        Return ds.Tables(0)
    End Function
    Public Function GetAllSchoolFeePaymentRecordByStudentID(ByVal StudentID As Integer) As DataTable
        Dim SQL As String
        SQL = "SELECT     dbo.TTSchoolFeePaymentRecords.*, dbo.Customer.Name, dbo.Subject.Category AS SubjectCategory, dbo.Subject.SubjectName, dbo.Subject.Grade "
        SQL = SQL & " FROM         dbo.TTSchoolFeePaymentRecords INNER JOIN "
        SQL = SQL & " dbo.Customer ON dbo.TTSchoolFeePaymentRecords.StudentID = dbo.Customer.ID INNER JOIN "
        SQL = SQL & " dbo.Subject ON dbo.TTSchoolFeePaymentRecords.SubjectID = dbo.Subject.ID "
        ' Same joins as the per-teacher list, but filtered on the student instead and with no
        ' status or date condition.
        SQL = SQL & " WHERE StudentID = " & StudentID
        SQL = SQL & " ORDER BY TTDate DESC"

        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "TTSchoolFeePaymentRecords")
        Return ds.Tables(0)
    End Function
    Public Function INSERT2TTSchoolFeePaymentRecords(ByVal StudentID As Integer, ByVal RegNo As String, ByVal SubjectID As Integer, _
                                                         ByVal Amount As Decimal, ByVal Month As Integer, ByVal TTDate As Date, _
                                                         ByVal PaymentStatus As String, ByVal OutStanding As Decimal, ByVal TeacherID As Integer, _
                                                         ByVal Commision As Double, ByVal Year As Integer) As Boolean
        Dim SQL As String
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        ' Month and Year are stored as separate columns next to TTDate. Every column is bound by
        ' name from the matching argument.
        SQL = "INSERT INTO TTSchoolFeePaymentRecords(StudentID, RegNo, SubjectID, Amount, Month, TTDate, PaymentStatus, OutStanding, TeacherID, Commision, Year) VALUES ( @StudentID, @RegNo, @SubjectID, @Amount, @Month, @TTDate, @PaymentStatus, @OutStanding, @TeacherID, @Commision, @Year) "
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@StudentID", StudentID)
        cmd.Parameters.AddWithValue("@RegNo", RegNo)
        cmd.Parameters.AddWithValue("@SubjectID", SubjectID)
        cmd.Parameters.AddWithValue("@Amount", Amount)
        cmd.Parameters.AddWithValue("@Month", Month)
        cmd.Parameters.AddWithValue("@TTDate", TTDate)
        cmd.Parameters.AddWithValue("@PaymentStatus", PaymentStatus)
        cmd.Parameters.AddWithValue("@OutStanding", OutStanding)
        cmd.Parameters.AddWithValue("@TeacherID", TeacherID)
        cmd.Parameters.AddWithValue("@Commision", Commision)
        cmd.Parameters.AddWithValue("@Year", Year)
        ' Returns True when the insert affected a row.
        If cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function CalculateTeacherCommision(ByVal TeacherID As Integer, ByVal Amount As Double) As Double
        ' If no teacher has this ID, ExecuteScalar yields Nothing, which converts to 0, so the
        ' result is 0.
        Dim SQL As String = "SELECT Commision FROM Teacher WHERE ID = " & TeacherID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim c As Double = cmd.ExecuteScalar
        ' Teacher.Commision is treated as a percentage: an Amount of 1250 with Commision 8 gives
        ' 1250 × 0.08 = 100.00. Math.Round defaults to banker's rounding, so an exact half such as
        ' 0.125 rounds to 0.12.
        Return Math.Round(Amount * (c / 100), 2)
    End Function
End Class
