Imports System.Data.SqlClient
''' <summary>
''' Reads and writes Teacher rows on the shared gCnnPCE connection. Removal is a soft delete (Status
''' = 0), and both readers return only rows with Status = 1.
''' </summary>
Public Class clsTeacher

    ''' <summary>
    ''' Returns only the rows with this ID, so the ORDER BY on TName has little to sort. A
    ''' soft-deleted teacher gives an empty DataTable.
    ''' </summary>
    Public Function GetAllTeacherByID(ByVal ID As Integer) As DataTable
        Dim Str As String = "SELECT * FROM Teacher WHERE ID = " & ID & " AND Status = 1 ORDER BY TName"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "Teacher")
        Return Ds.Tables(0)
    End Function

    ''' <summary>
    ''' Lists all teachers not soft-deleted, ordered by TName.
    ''' </summary>
    Public Function GetAllTeacher() As DataTable
        Dim Str As String = "SELECT * FROM Teacher WHERE Status = 1 ORDER BY TName"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "Teacher")
        Return Ds.Tables(0)
    End Function

    Public Function INSERT2Teacher(ByVal TCategory As String, _
                                  ByVal TName As String, _
                                  ByVal TContactNo As String, _
                                  ByVal TAddress As String, _
                                  ByVal TEmail As String, _
                                  ByVal TPicture() As Byte, _
                                  ByVal Commision As Decimal, _
                                  ByVal Remarks As String) As Boolean
        ' AddWithValue maps the Byte() TPicture to varbinary and Commision to decimal. A TPicture
        ' of Nothing leaves that parameter without a value, and the insert then throws. Status is
        ' not written, so visibility in the readers depends on its value after the insert.
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "INSERT INTO Teacher(TCategory, TName, TContactNo, TAddress, TEmail, TPicture, Commision, Remarks  )" & _
              " VALUES ( @TCategory, @TName, @TContactNo, @TAddress, @TEmail, @TPicture, @Commision, @Remarks  ) "
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TCategory", TCategory)
        Cmd.Parameters.AddWithValue("@TName", TName)
        Cmd.Parameters.AddWithValue("@TContactNo", TContactNo)
        Cmd.Parameters.AddWithValue("@TAddress", TAddress)
        Cmd.Parameters.AddWithValue("@TEmail", TEmail)
        Cmd.Parameters.AddWithValue("@TPicture", TPicture)
        Cmd.Parameters.AddWithValue("@Commision", Commision)
        Cmd.Parameters.AddWithValue("@Remarks", Remarks)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function UPDATE2Teacher(ByVal ID As Integer, _
                                   ByVal TCategory As String, _
                                   ByVal TName As String, _
                                   ByVal TContactNo As String, _
                                   ByVal TAddress As String, _
                                   ByVal TEmail As String, _
                                   ByVal TPicture() As Byte, _
                                   ByVal Commision As Decimal, _
                                   ByVal Remarks As String) As Boolean
        ' Every listed column is overwritten, TPicture included, so a caller keeping the current
        ' photo must pass the stored bytes back. ID is appended to the text as digits.
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "UPDATE Teacher SET " & _
              " TCategory= @TCategory, TName= @TName, TContactNo= @TContactNo, TAddress= @TAddress," & _
              "TEmail= @TEmail, TPicture= @TPicture, Commision= @Commision, Remarks= @Remarks" & _
              " WHERE ID = " & ID
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TCategory", TCategory)
        Cmd.Parameters.AddWithValue("@TName", TName)
        Cmd.Parameters.AddWithValue("@TContactNo", TContactNo)
        Cmd.Parameters.AddWithValue("@TAddress", TAddress)
        Cmd.Parameters.AddWithValue("@TEmail", TEmail)
        Cmd.Parameters.AddWithValue("@TPicture", TPicture)
        Cmd.Parameters.AddWithValue("@Commision", Commision)
        Cmd.Parameters.AddWithValue("@Remarks", Remarks)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Soft delete through Status = 0. Returns False when no row has the ID.
    ''' </summary>
    Public Function Delete2Teacher(ByVal ID As Integer) As Boolean
        Dim Str As String
        Str = "UPDATE Teacher SET Status = 0 WHERE ID = " & ID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
