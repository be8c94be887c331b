''' <summary>
''' Reads and adjusts member balances on the Customer table and keeps audit rows for top-ups and
''' point additions. Each balance changer reads the current Point or Credit with ExecuteScalar, adds
''' a delta in .NET and writes the sum back with the same command, so gCnnPCE must be open.
''' Cancelling a top-up or point record reads its row by Code and reverses the stored Amount through
''' Topup or AddPoint. Only after that reversal succeeds is the row flagged. The card-number lookups
''' return the member's ID, the full Customer rows or the category discount.
''' </summary>
Public Class clsMemberFunc
    ''' <summary>
    ''' Adds Point to the stored value, matched by ID, and writes the total back; a negative Point
    ''' subtracts. A current value of 120 plus 30 stores 150.
    ''' </summary>
    Function UpdateMemberPoint(ByVal CustomerID As Integer, ByVal Point As Integer) As Boolean
        Dim sSql As String = "SELECT Point FROM Customer WHERE ID = " & CustomerID
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        ' When no customer matches, the scalar is Nothing, which converts to 0; the update then
        ' touches no row and the method returns False. A NULL Point makes this conversion throw.
        Dim iCurrentPoint As Integer = sqlCmmd.ExecuteScalar
        Dim iNewPoint As Integer = iCurrentPoint + Point
        ' The read and the write are separate statements with no transaction around them.
        sSql = "UPDATE Customer SET Point = @Point WHERE ID = " & CustomerID
        sqlCmmd.CommandText = sSql
        sqlCmmd.Parameters.AddWithValue("@Point", iNewPoint)
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function UpdateMemberCredit(ByVal CustomerID As Integer, ByVal Credit As Double) As Boolean
        Dim sSql As String = "SELECT Credit FROM Customer WHERE ID = " & CustomerID
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        Dim iOldCredit As Double = sqlCmmd.ExecuteScalar
        ' Only the delta is rounded to two places, using Math.Round's default round-half-to-even
        ' rule; the stored credit is added exactly as read. An old credit of 50 plus 12.3456
        ' stores 62.35.
        Dim iNewCredit As Double = iOldCredit + Math.Round(Credit, 2)
        sSql = "UPDATE Customer SET Credit = @Credit WHERE ID = " & CustomerID
        sqlCmmd.CommandText = sSql
        sqlCmmd.Parameters.AddWithValue("@Credit", iNewCredit)
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function GetMemberDiscountRateByMemberCardNo(ByVal CardNo As String) As Double
        ' The join is on category name rather than on an ID. ISNULL turns a NULL Discount into 0
        ' for a member whose category row exists.
        Dim sSql As String = "SELECT ISNULL(dbo.Category_Customer.Discount,0) FROM  dbo.Customer INNER JOIN "
        sSql += "  dbo.Category_Customer ON dbo.Customer.CustomerCategory  =  dbo.Category_Customer.CategoryName "
        sSql += " WHERE Customer.MemberCardNo = @CardNo"

        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCmmd.Parameters.AddWithValue("@CardNo", CardNo)
        ' With no matching card, or no matching category, the scalar is Nothing, which converts to
        ' 0. When several rows match, the first row's value is returned.
        Return sqlCmmd.ExecuteScalar
    End Function

    Function GetMemberDetailByMemberCardNo(ByVal CardNo As String) As DataTable
        Dim sSql As String = "SELECT * FROM Customer WHERE MemberCardNo = @MemberCardNo"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCmmd.Parameters.AddWithValue("@MemberCardNo", CardNo)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmmd)
        Dim dS As New DataSet
        ' The adapter opens gCnnPCE if it is closed and closes it again afterwards. An unknown
        ' card yields an empty table, not Nothing.
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

    Function GetMemberIDByMemberCardNo(ByVal CardNo As String) As Integer
        Dim sSql As String = "SELECT ID FROM Customer WHERE MemberCardNo = @MemberCardNo"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCmmd.Parameters.AddWithValue("@MemberCardNo", CardNo)
        ' An unknown card returns Nothing, which converts to 0.
        Return sqlCmmd.ExecuteScalar
    End Function

    ''' <summary>
    ''' The function has no As clause, so it returns an Object holding the Boolean. Cancelled is
    ''' stored as given, and CancelTopupTransaction later sets it to 1.
    ''' </summary>
    Function INSERT2TopupRecords(ByVal Code As String, _
                                    ByVal MemberCardNo As String, _
                                    ByVal MemberName As String, _
                                    ByVal Amount As Decimal, _
                                    ByVal BeforeTopup As Decimal, _
                                    ByVal AfterTopup As Decimal, _
                                    ByVal TTDate As Date, _
                                    ByVal CreatedBy As String, _
                                    ByVal Cancelled As Integer)
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sSQL = "INSERT INTO TopupRecords(Code, MemberCardNo, MemberName, Amount, BeforeTopup, AfterTopup, TTDate, CreatedBy, Cancelled) VALUES ( @Code, @MemberCardNo, @MemberName, @Amount, @BeforeTopup, @AfterTopup, @TTDate, @CreatedBy, @Cancelled) "
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@Code", Code)
        sqlCmmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        sqlCmmd.Parameters.AddWithValue("@MemberName", MemberName)
        sqlCmmd.Parameters.AddWithValue("@Amount", Amount)
        sqlCmmd.Parameters.AddWithValue("@BeforeTopup", BeforeTopup)
        sqlCmmd.Parameters.AddWithValue("@AfterTopup", AfterTopup)
        sqlCmmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        sqlCmmd.Parameters.AddWithValue("@Cancelled", Cancelled)

        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function GetALLTopupRecords() As DataTable
        Dim sSql As String = "SELECT * FROM TopupRecords ORDER BY TTDate DESC"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

    Function CancelTopupTransaction(ByVal CodeNo As String) As Boolean
        Dim sSql As String = "SELECT * FROM TopupRecords WHERE Code = @Code"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCmmd.Parameters.AddWithValue("@Code", CodeNo)
        Dim dS As New DataSet
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmmd)
        sqlAdp.Fill(dS, "RECORDS")

        ' Rows(0) throws when no record has this Code. When several records share it, only the
        ' first one's card and amount are used, while the later update flags all of them.
        Dim CardNo As String = dS.Tables(0).Rows(0).Item("MemberCardNo").ToString
        ' The stored Amount is negated so that Topup takes the credit back: cancelling a top-up of
        ' 100 on a balance of 250 leaves 150.
        Dim dAmout As Double = -dS.Tables(0).Rows(0).Item("Amount")

        ' The record is flagged cancelled only when Topup succeeds.
        If Not Topup(CardNo, dAmout) Then Return False
        ' sqlCmmd still carries @Code from the read, so the update needs no new parameter. If this
        ' update hits no row, the credit has already been reversed and the method returns False.
        sSql = "UPDATE TopupRecords SET Cancelled = 1 WHERE Code = @Code"
        sqlCmmd.CommandText = sSql
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Function Topup(ByVal MemberCardNo As String, ByVal Credit As Double) As Boolean
        ' Any exception, such as a closed connection or a NULL Credit, is caught and reported as
        ' False instead of being thrown.
        Try
            Dim sSql As String = "SELECT Credit FROM Customer WHERE MemberCardNo = @MemberCardNo"
            Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
            sqlCmmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
            ' An unknown card reads as 0, and the update then matches no row, so the method
            ' returns False.
            Dim iCurrentCredit As Double = sqlCmmd.ExecuteScalar
            Dim iNewCredit As Double = iCurrentCredit + Credit
            sSql = "UPDATE Customer SET Credit = @Credit WHERE MemberCardNo = @MemberCardNo"
            sqlCmmd.CommandText = sSql
            ' @MemberCardNo from the read stays on the command and is reused by the update's WHERE
            ' clause.
            sqlCmmd.Parameters.AddWithValue("@Credit", iNewCredit)
            If sqlCmmd.ExecuteNonQuery > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Follows the same read-add-write steps as Topup but on Point, with a Double delta.
    ''' UpdateMemberPoint, by contrast, keys by ID and takes an Integer.
    ''' </summary>
    Function AddPoint(ByVal MemberCardNo As String, ByVal Point As Double) As Boolean
        Try
            Dim sSql As String = "SELECT Point FROM Customer WHERE MemberCardNo = @MemberCardNo"
            Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
            sqlCmmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
            Dim iCurrentPoint As Double = sqlCmmd.ExecuteScalar
            Dim iNewCredit As Double = iCurrentPoint + Point
            sSql = "UPDATE Customer SET Point = @Point WHERE MemberCardNo = @MemberCardNo"
            sqlCmmd.CommandText = sSql
            sqlCmmd.Parameters.AddWithValue("@Point", iNewCredit)
            If sqlCmmd.ExecuteNonQuery > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Records a point change in AddPointRecords, whose Amount CancelAddPointTransaction later
    ''' negates. No Cancelled value is supplied here, and with no As clause the result is an Object
    ''' holding the Boolean.
    ''' </summary>
    Function INSERT2AddPointRecords(ByVal Code As String, _
                                  ByVal MemberCardNo As String, _
                                  ByVal MemberName As String, _
                                  ByVal Amount As Decimal, _
                                  ByVal BeforeTopup As Decimal, _
                                  ByVal AfterTopup As Decimal, _
                                  ByVal TTDate As Date, _
                                  ByVal CreatedBy As String)
        Dim sSQL As String, sqlCmmd As SqlClient.SqlCommand

        sqlCmmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        sSQL = "INSERT INTO AddPointRecords(Code, MemberCardNo, MemberName, Amount, BeforeTopup, AfterTopup, TTDate, CreatedBy) VALUES ( @Code, @MemberCardNo, @MemberName, @Amount, @BeforeTopup, @AfterTopup, @TTDate, @CreatedBy) "
        sqlCmmd.CommandText = sSQL
        sqlCmmd.Parameters.AddWithValue("@Code", Code)
        sqlCmmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        sqlCmmd.Parameters.AddWithValue("@MemberName", MemberName)
        sqlCmmd.Parameters.AddWithValue("@Amount", Amount)
        sqlCmmd.Parameters.AddWithValue("@BeforeTopup", BeforeTopup)
        sqlCmmd.Parameters.AddWithValue("@AfterTopup", AfterTopup)
        sqlCmmd.Parameters.AddWithValue("@TTDate", TTDate)
        sqlCmmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function GetALLAddPointRecords() As DataTable
        Dim sSql As String = "SELECT * FROM AddPointRecords ORDER BY TTDate DESC"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmmd)
        Dim dS As New DataSet
        sqlAdp.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

    Function CancelAddPointTransaction(ByVal CodeNo As String) As Boolean
        Dim sSql As String = "SELECT * FROM AddPointRecords WHERE Code = @Code"
        Dim sqlCmmd As New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCmmd.Parameters.AddWithValue("@Code", CodeNo)
        Dim dS As New DataSet
        Dim sqlAdp As New SqlClient.SqlDataAdapter(sqlCmmd)
        sqlAdp.Fill(dS, "RECORDS")

        ' Rows(0) throws when the Code is unknown, and no Try surrounds this read.
        Dim CardNo As String = dS.Tables(0).Rows(0).Item("MemberCardNo").ToString
        Dim dPoint As Double = dS.Tables(0).Rows(0).Item("Amount")

        ' AddPoint receives the negated amount, so 40 points added are taken back as -40. The flag
        ' is set only after that call succeeds.
        If Not AddPoint(CardNo, -dPoint) Then Return False
        sSql = "UPDATE AddPointRecords SET Cancelled = 1 WHERE Code = @Code"
        sqlCmmd.CommandText = sSql
        If sqlCmmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
