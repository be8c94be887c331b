''' <summary>
''' Reads and writes rows of the Cars table through the shared connection moNetwork.gCnnPCE, using
''' parameterized SQL. The reads fill a DataSet and return its first table, and the writes return
''' True when at least one row was affected. A delete only sets Status to 0. Every read and the
''' CarNo check filter on Status = 1, so deleted cars vanish from them. Insert, update, delete and
''' the check execute commands directly, so the connection must already be open; Fill opens a closed
''' connection for its own call.
''' </summary>
Public Class clsCars
    Public Function GetAllCar() As DataTable
        Dim QueryCommand As String
        ' The inner join adds each car's customer name as CustomerName and leaves out cars whose
        ' CustomerID matches no Customer row.
        QueryCommand &= " SELECT     dbo.Cars.*, dbo.Customer.Name AS CustomerName"
        QueryCommand &= " FROM         dbo.Cars INNER JOIN"
        QueryCommand &= " dbo.Customer ON dbo.Cars.CustomerID = dbo.Customer.ID"
        QueryCommand &= " WHERE Cars.Status = 1 "
        QueryCommand &= " ORDER BY Cars.CarNo"

        Dim oCommand As New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)
        Dim oAdapter As New SqlClient.SqlDataAdapter(oCommand)
        Dim dtsData As New DataSet
        oAdapter.Fill(dtsData, "RECORDS")

        ' Tables(0) is the table just filled under "RECORDS"; no matches give an empty table
        ' rather than Nothing.
        Return dtsData.Tables(0)
    End Function
    Public Function GetCarByID(ByVal ID As Integer) As DataTable
        Dim QueryCommand As String
        QueryCommand = "SELECT * FROM Cars WHERE Status = 1 AND ID = @ID"

        Dim oCommand As New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)
        oCommand.Parameters.AddWithValue("@ID", ID)
        Dim oAdapter As New SqlClient.SqlDataAdapter(oCommand)
        Dim dtsData As New DataSet
        oAdapter.Fill(dtsData, "RECORDS")

        Return dtsData.Tables(0)
    End Function
    ''' <summary>
    ''' Several rows can come back if more than one active car shares a CarNo, since nothing here
    ''' prevents it.
    ''' </summary>
    Public Function GetCarByCarNo(ByVal CarNo As String) As DataTable
        Dim QueryCommand As String
        QueryCommand = "SELECT * FROM Cars WHERE Status = 1 AND CarNo = @CarNo"

        Dim oCommand As New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)
        oCommand.Parameters.AddWithValue("@CarNo", CarNo)
        Dim oAdapter As New SqlClient.SqlDataAdapter(oCommand)
        Dim dtsData As New DataSet
        oAdapter.Fill(dtsData, "RECORDS")

        Return dtsData.Tables(0)
    End Function
    Public Function INSERT2Cars(ByVal CustomerID As Integer, ByVal CarNo As String, ByVal CarType As String) As Boolean

        Dim QueryCommand As String
        Dim oCommand As New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)

        QueryCommand = "INSERT INTO Cars(CustomerID, CarNo, CarType) VALUES ( @CustomerID, @CarNo, @CarType) "
        ' The command was built before its text was set; this assignment supplies the SQL that
        ' actually runs.
        oCommand.CommandText = QueryCommand
        oCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        oCommand.Parameters.AddWithValue("@CarNo", CarNo)
        oCommand.Parameters.AddWithValue("@CarType", CarType)

        ' ExecuteNonQuery returns the affected row count, and SQL errors surface as exceptions
        ' rather than False.
        If oCommand.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UPDATE2Cars(ByVal ID As Integer, ByVal CustomerID As Integer, ByVal CarNo As String, ByVal CarType As String, ByVal Active As Integer) As Boolean
        Dim QueryCommand As String
        Dim oCommand As New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)

        ' The row is matched by ID alone, so soft-deleted cars can still be updated.
        QueryCommand = "UPDATE Cars SET CustomerID= @CustomerID, CarNo= @CarNo, CarType= @CarType, Active= @Active WHERE ID = @ID"
        oCommand.CommandText = QueryCommand
        oCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        oCommand.Parameters.AddWithValue("@CarNo", CarNo)
        oCommand.Parameters.AddWithValue("@CarType", CarType)
        oCommand.Parameters.AddWithValue("@Active", Active)
        oCommand.Parameters.AddWithValue("@ID", ID)

        If oCommand.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Function DELETE2Cars(ByVal ID As Integer) As Boolean
        Dim oCommand As SqlClient.SqlCommand
        Dim QueryCommand As String
        ' The row stays in the table, so a second call with the same ID still matches it and
        ' returns True.
        QueryCommand = "UPDATE Cars SET Status = 0 WHERE ID = @ID"
        oCommand = New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)
        oCommand.Parameters.AddWithValue("@ID", ID)

        If oCommand.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function CheckCarNoExist(ByVal CarNo As String) As Boolean
        Dim QueryCommand As String
        QueryCommand = "SELECT COUNT(ID) FROM Cars WHERE Status = 1 AND CarNo = @CarNo"

        Dim oCommand As New SqlClient.SqlCommand(QueryCommand, moNetwork.gCnnPCE)
        oCommand.Parameters.AddWithValue("@CarNo", CarNo)

        ' ExecuteScalar returns the count as Object, which late binding compares numerically; a
        ' count of 2 gives True.
        If oCommand.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
