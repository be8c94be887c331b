Imports System.Data.SqlClient
''' <summary>
''' Works on Users rows through the shared gCnnPCE connection: an admin password check, a profile
''' read, insert and update, and an image fetch.
''' </summary>
Public Class clsUser

    ''' <summary>
    ''' Returns True when at least one active ADMIN user has exactly this password. No login ID is
    ''' part of the match, so any active admin's password passes. Whether case matters depends on
    ''' the column's collation.
    ''' </summary>
    Public Function CheckWhetherADMIN_Password(ByVal Password As String) As Boolean
        Dim Str As String
        Str = "SELECT COUNT(ID) FROM Users WHERE UserLoginPassword = @UserLoginPassword AND UserLevel = 'ADMIN' AND Status = 1"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@UserLoginPassword", Password)
        If Cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Has no Status filter, so the row comes back for any user with this ID, including
    ''' soft-deleted ones.
    ''' </summary>
    Public Function GetUserProfile(ByVal ID As Integer) As DataTable
        Dim Str As String = "SELECT * FROM Users WHERE ID = " & ID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "USERS")
        Return Ds.Tables(0)
    End Function

    Public Function INSERT2Users(ByVal UserLoginID As String, _
                        ByVal UserName As String, _
                        ByVal UserLoginPassword As String, _
                        ByVal Email As String, _
                        ByVal MobileNo As String, _
                        ByVal UserLevel As String, _
                        ByVal UserImage() As Byte, _
                        ByVal ICNo As String, _
                        ByVal EPFNo As String, _
                        ByVal IncomeTaxNo As String, _
                        ByVal SoscoNo As String, _
                        ByVal EmployeeID As String, _
                        ByVal BankName As String, _
                        ByVal BankAccountNo As String)
        ' The function has no As clause, so the True/False reaches callers as Object. Status is
        ' not written by this insert.
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        ' VALUES is matched to the column list by position, so adding a column means adding its
        ' parameter at the same place in both lists.
        Str = "INSERT INTO Users(UserLoginID, UserName, UserLoginPassword, Email, MobileNo, UserLevel, UserImage, ICNo, EPFNo, IncomeTaxNo, SoscoNo, EmployeeID, BankName, BankAccountNo)" & _
              " VALUES ( @UserLoginID, @UserName, @UserLoginPassword, @Email, @MobileNo, @UserLevel, @UserImage, @ICNo, @EPFNo, @IncomeTaxNo, @SoscoNo, @EmployeeID, @BankName, @BankAccountNo) "
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@UserLoginID", UserLoginID)
        Cmd.Parameters.AddWithValue("@UserName", UserName)
        Cmd.Parameters.AddWithValue("@UserLoginPassword", UserLoginPassword)
        Cmd.Parameters.AddWithValue("@Email", Email)
        Cmd.Parameters.AddWithValue("@MobileNo", MobileNo)
        Cmd.Parameters.AddWithValue("@UserLevel", UserLevel)
        Cmd.Parameters.AddWithValue("@UserImage", UserImage)

        Cmd.Parameters.AddWithValue("@ICNo", ICNo)
        Cmd.Parameters.AddWithValue("@EPFNo", EPFNo)
        Cmd.Parameters.AddWithValue("@IncomeTaxNo", IncomeTaxNo)
        Cmd.Parameters.AddWithValue("@SoscoNo", SoscoNo)
        Cmd.Parameters.AddWithValue("@EmployeeID", EmployeeID)
        Cmd.Parameters.AddWithValue("@BankName", BankName)
        Cmd.Parameters.AddWithValue("@BankAccountNo", BankAccountNo)


        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function UPDATE2Users(ByVal ID As Integer, _
                                 ByVal UserLoginID As String, _
                                 ByVal UserName As String, _
                                 ByVal UserLoginPassword As String, _
                                 ByVal Email As String, _
                                 ByVal MobileNo As String, _
                                 ByVal UserLevel As String, _
                                 ByVal UserImage() As Byte, _
                                 ByVal ICNo As String, _
                                 ByVal EPFNo As String, _
                                 ByVal IncomeTaxNo As String, _
                                 ByVal SoscoNo As String, _
                                 ByVal EmployeeID As String, _
                                 ByVal BankName As String, _
                                 ByVal BankAccountNo As String)
        ' Every column is replaced, UserLoginPassword and UserImage included. To keep the current
        ' values, the caller passes them back, for example as read through GetUserProfile and
        ' GetUserImage. The function has no As clause, so it returns Object.
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "UPDATE Users SET " & _
              " UserLoginID= @UserLoginID, UserName= @UserName, UserLoginPassword= @UserLoginPassword, Email= @Email," & _
              "MobileNo= @MobileNo, UserLevel= @UserLevel, " & _
              " UserImage= @UserImage, ICNo = @ICNo, EPFNo = @EPFNo, IncomeTaxNo = @IncomeTaxNo, SoscoNo = @SoscoNo, " & _
              " EmployeeID = @EmployeeID, BankName = @BankName, BankAccountNo = @BankAccountNo" & _
              " WHERE ID = " & ID
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@UserLoginID", UserLoginID)
        Cmd.Parameters.AddWithValue("@UserName", UserName)
        Cmd.Parameters.AddWithValue("@UserLoginPassword", UserLoginPassword)
        Cmd.Parameters.AddWithValue("@Email", Email)
        Cmd.Parameters.AddWithValue("@MobileNo", MobileNo)
        Cmd.Parameters.AddWithValue("@UserLevel", UserLevel)
        Cmd.Parameters.AddWithValue("@UserImage", UserImage)

        Cmd.Parameters.AddWithValue("@ICNo", ICNo)
        Cmd.Parameters.AddWithValue("@EPFNo", EPFNo)
        Cmd.Parameters.AddWithValue("@IncomeTaxNo", IncomeTaxNo)
        Cmd.Parameters.AddWithValue("@SoscoNo", SoscoNo)
        Cmd.Parameters.AddWithValue("@EmployeeID", EmployeeID)
        Cmd.Parameters.AddWithValue("@BankName", BankName)
        Cmd.Parameters.AddWithValue("@BankAccountNo", BankAccountNo)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when no row has the ID or when its UserImage is NULL. Otherwise it returns a
    ''' MemoryStream over the stored bytes, positioned at 0.
    ''' </summary>
    Public Function GetUserImage(ByVal ID As Integer) As IO.MemoryStream
        Dim Str As String = "SELECT UserImage FROM Users WHERE ID = " & ID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        ' ExecuteReader needs gCnnPCE already open. The reader is closed before returning because,
        ' without MARS, the connection cannot run another command while a reader is open.
        Dim Da As SqlDataReader = Cmd.ExecuteReader
        Dim byteArray() As Byte
        Dim OutMemoryStream As IO.MemoryStream

        ' Each non-null image read replaces the previous stream, so if several rows matched, the
        ' last one read is returned.
        While Da.Read
            If Not IsDBNull(Da.Item("UserImage")) Then
                byteArray = Da.Item("UserImage")
                ' A MemoryStream built on an existing array wraps those bytes and cannot grow; it
                ' is readable and seekable for image loading.
                OutMemoryStream = New IO.MemoryStream(byteArray)
            End If
        End While
        Da.Close()
        Return OutMemoryStream
    End Function


End Class
