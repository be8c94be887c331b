' Looks up and maintains salesperson rows and reads their commission settings, all through the
' shared connection gCnnPCE. Readers fill a fresh DataSet and return its first table, or return a
' single scalar. Writers run parameterised INSERT or UPDATE statements and report True when at
' least one row changed. Removal is a soft delete that sets Status to 0, and GetAllSalesPerson
' drops those rows because it lists only Status = 1. The scalar and write methods call
' ExecuteScalar or ExecuteNonQuery directly, so gCnnPCE must already be open; the DataTable
' readers use Fill, which opens a closed connection itself.
Imports System.Data.SqlClient
Public Class clsSalesPerson
    Public Function GetSalesPersonIDByName(ByVal Name As String) As Integer
        Dim SQL As String = "SELECT * FROM SalesPerson WHERE Name = @Name"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@Name", Name)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "RECORDS")
        ' Returns 0 when no row has that name; with duplicate names, the first row the server
        ' returns wins.
        If ds.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Return ds.Tables(0).Rows(0).Item("ID")
        End If
    End Function
    Public Function GetAllSalesPerson() As DataTable
        Dim SQL As String = "SELECT * FROM SalesPersonView WHERE Status = 1 ORDER BY Name"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function
    Public Function GetSalesPersonDetail(ByVal ID As Integer) As DataTable
        Dim SQL As String = "SELECT * FROM SalesPerson WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function
    Public Function GetSalesPersonCommisionFromManager(ByVal ID As Integer, ByVal Amount As Double) As Double
        Dim SQL As String = "SELECT COUNT(ID) FROM CommisionManager WHERE SalesPersonID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        ' Counts the salesperson's CommisionManager rows first, so a salesperson with no tier rows
        ' gets 0.0 without the tier query running.
        If cmd.ExecuteScalar > 0 Then
            ' Takes the largest Commision among category 1 tiers whose Amount threshold is
            ' strictly below the given amount. For example, with tiers at 1000 and 5000 and an
            ' amount of 5000, only the 1000 tier qualifies. ISNULL turns "no qualifying tier" into
            ' 0.
            SQL = "SELECT ISNULL(MAX(Commision),0) FROM CommisionManager WHERE Category = 1 AND @Amount > Amount AND SalesPersonID = " & ID
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Amount", Amount)
            Return cmd.ExecuteScalar
        Else
            Return 0.0
        End If
    End Function
    Public Function GetSalesPersonPushMoneyFromManager(ByVal ID As Integer, ByVal Amount As Double) As Double
        Dim SQL As String = "SELECT COUNT(ID) FROM CommisionManager WHERE SalesPersonID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        If cmd.ExecuteScalar > 0 Then
            ' Same tier lookup as the commission method, but over category 2 rows.
            SQL = "SELECT ISNULL(MAX(Commision),0) FROM CommisionManager WHERE Category = 2 AND @Amount > Amount AND SalesPersonID = " & ID
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Amount", Amount)
            Return cmd.ExecuteScalar
        Else
            Return 0.0
        End If
    End Function
    Public Function GetSalesPersonCommision(ByVal ID As Integer, Optional ByVal Amount As Double = 0) As Double
        Dim SQL As String = "SELECT Commision FROM SalesPerson WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        ' If no row has this ID, ExecuteScalar yields Nothing, which VB converts to 0 on return as
        ' Double.
        Return cmd.ExecuteScalar
    End Function
    Public Function GetSalesPersonTempCommision(ByVal ID As Integer) As Double
        Dim SQL As String = "SELECT TempCommision FROM SalesPerson WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Return cmd.ExecuteScalar
    End Function
    Public Function INSERT2SalesPerson(ByVal BranchID As Integer, ByVal Name As String, ByVal Commision As Decimal) As Boolean
        Dim SQL As String
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO SalesPerson(BranchID, Name, Commision) VALUES ( @BranchID, @Name, @Commision) "
        cmd.CommandText = SQL

        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Name", Name)
        cmd.Parameters.AddWithValue("@Commision", Commision)
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function INSERT2SalesPerson_ID(ByVal ID As Integer, ByVal BranchID As Integer, ByVal Name As String, ByVal Commision As Decimal) As Boolean
        Dim SQL As String
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO SalesPerson(ID, BranchID, Name, Commision) VALUES ( @ID, @BranchID, @Name, @Commision) "
        cmd.CommandText = SQL

        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Name", Name)
        cmd.Parameters.AddWithValue("@Commision", Commision)
        cmd.Parameters.AddWithValue("@ID", ID)
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function UPDATE2SalesPerson(ByVal ID As Integer, ByVal BranchID As Integer, ByVal Name As String, ByVal Commision As Decimal) As Boolean
        Dim SQL As String
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        SQL = "UPDATE SalesPerson SET BranchID= @BranchID, Name= @Name, Commision= @Commision WHERE ID = @ID"
        cmd.CommandText = SQL

        cmd.Parameters.AddWithValue("@ID", ID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Name", Name)
        cmd.Parameters.AddWithValue("@Commision", Commision)
        ' ExecuteNonQuery reports 0 when no row has the given ID, so the method then returns
        ' False.
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function DELETE2SalesPerson(ByVal ID As Integer) As Boolean
        ' Marks the row inactive instead of removing it, so the row and its ID stay in
        ' SalesPerson. Returns False when no row has that ID.
        Dim SQL As String = "UPDATE SalesPerson SET Status = 0 WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
