''' <summary>
''' Returns every Orders row for one customer with the newest TTDate first, or an empty table when
''' there are none; the adapter opens gCnnPCE if it is closed.
''' </summary>
Public Class clsOrder

    Function GetAllRecordByCustomerID(ByVal ID As Integer) As DataTable
        Dim sSql As String = "SELECT * FROM Orders WHERE CustomerID = @CustomerID ORDER BY TTDate DESC"
        Dim sqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSql, gCnnPCE)
        sqlCommand.Parameters.AddWithValue("@CustomerID", ID)
        Dim sqlAdpter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sqlCommand)
        Dim dS As DataSet = New DataSet
        sqlAdpter.Fill(dS, "RECORDS")

        Return dS.Tables(0)
    End Function

End Class
