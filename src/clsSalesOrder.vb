' Reads order rows through the shared connection gCnnPCE and returns the first table of a freshly
' filled DataSet. GetMasterDetail matches one order number. GetCustomerLatestSpec returns at most
' one row: the customer's order with the highest ID.
Imports System.Data.SqlClient
Public Class clsSalesOrder
    Public Function GetMasterDetail(ByVal MasterCode As String) As DataTable
        Dim SQL As String = "SELECT * FROM Orders WHERE SONo = @SONo"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@SONo", MasterCode)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "MASTER")
        Return ds.Tables(0)
    End Function
    Public Function GetCustomerLatestSpec(ByVal CustomerID As Integer) As DataTable
        Dim SQL As String = "SELECT TOP 1 * FROM Orders WHERE CustomerID = " & CustomerID & " ORDER BY ID DESC"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function
End Class
