' Reads and writes the redemption catalogue (ItemForRedem) and member redemption transactions
' (TTMasterRedem, read back through TTMasterRedemView) over the shared gCnnPCE connection. Query
' methods fill a new DataSet through a SqlDataAdapter and return its single table. Write methods
' run one ExecuteNonQuery and report whether any row changed. Removal is soft in both tables:
' DeleteItem clears Status and CancelRedem sets Cancelled, and the list queries that filter on
' those columns then leave those rows out.
Imports System.Data.SqlClient

Public Class clsRedem
    Public Function GetRedemptionHistory(ByVal MemberCardNo As String) As DataTable


    End Function

    ''' <summary>
    ''' Looks up by ID without a Status filter, so an item hidden by DeleteItem is still returned
    ''' here; an unknown ID gives a table with zero rows.
    ''' </summary>
    Public Function GetRedemItem(ByVal ID As Integer) As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet
        StrSql = "SELECT * FROM ItemForRedem WHERE ID = " & ID
        cmd = New SqlCommand(StrSql, gCnnPCE)
        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        ' Fill opens gCnnPCE itself if it is closed and restores that state afterwards, so the
        ' query methods do not depend on the connection already being open.
        sda.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function

    Public Function GetALLRedemItem() As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet
        ' Only Status = 1 rows are listed, which is how items removed by DeleteItem drop out of
        ' the catalogue.
        StrSql = "SELECT * FROM ItemForRedem WHERE Status = 1 ORDER BY ItemName"
        cmd = New SqlCommand(StrSql, gCnnPCE)
        ds = New DataSet
        sda = New SqlDataAdapter(cmd)
        sda.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' The row stays and only Status is set to 0. Returns False when no row has this ID. Unlike
    ''' Fill, ExecuteNonQuery needs gCnnPCE to be open already.
    ''' </summary>
    Public Function DeleteItem(ByVal ID As Integer) As Boolean
        Dim cmd As SqlCommand, StrSql As String
        StrSql = "UPDATE ItemForRedem SET Status = 0 WHERE ID = " & ID
        cmd = New SqlCommand(StrSql, gCnnPCE)
        If cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Status is not supplied, so whether a new item appears in GetALLRedemItem depends on that
    ''' column's default in the table.
    ''' </summary>
    Public Function INSERT2ItemForRedem(ByVal ItemName As String, ByVal Point As Integer, ByVal Picture() As Byte) As Boolean
        Dim cmd As SqlCommand, StrSql As String
        cmd = New SqlCommand(StrSql, gCnnPCE)
        StrSql = "INSERT INTO ItemForRedem(ItemName, Point, Picture) VALUES ( @ItemName, @Point, @Picture) "

        cmd.CommandText = StrSql
        cmd.Parameters.AddWithValue("@ItemName", ItemName)
        cmd.Parameters.AddWithValue("@Point", Point)
        cmd.Parameters.AddWithValue("@Picture", Picture)

        If cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function


    Public Function GetRedemRecord(ByVal MemberID As Integer) As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet
        ' Cancelled = 0 hides transactions flagged by CancelRedem, whereas GetALLRedemRecord lists
        ' every row, newest TTDate first.
        StrSql = "SELECT * FROM TTMasterRedemView WHERE Cancelled = 0 AND MemberID = " & MemberID

        cmd = New SqlCommand(StrSql, gCnnPCE)
        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        sda.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function

    Public Function GetALLRedemRecord() As DataTable
        Dim StrSql As String, cmd As SqlCommand, sda As SqlDataAdapter, ds As DataSet
        StrSql = "SELECT * FROM TTMasterRedemView ORDER BY TTDate DESC"

        cmd = New SqlCommand(StrSql, gCnnPCE)
        sda = New SqlDataAdapter(cmd)
        ds = New DataSet
        sda.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function

    Public Function UPDATE2ItemForRedem(ByVal ID As Integer, ByVal ItemName As String, ByVal Point As Integer, ByVal Picture() As Byte) As Boolean
        Dim cmd As SqlCommand, StrSql As String
        cmd = New SqlCommand(StrSql, gCnnPCE)
        ' The integer ID is appended as text, e.g. ID 7 gives WHERE ID = 7, while the other values
        ' are bound by name. Picture is overwritten on every call, so the caller passes the
        ' current image to keep it.
        StrSql = "UPDATE ItemForRedem SET ItemName= @ItemName, Point= @Point, Picture = @Picture WHERE ID = " & ID
        cmd.CommandText = StrSql
        cmd.Parameters.AddWithValue("@ItemName", ItemName)
        cmd.Parameters.AddWithValue("@Point", Point)
        cmd.Parameters.AddWithValue("@Picture", Picture)
        If cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function INSERT2TTMasterRedem(ByVal RedemCode As String, ByVal MemberID As Integer, ByVal ItemID As Integer, ByVal Qty As Integer, ByVal Point As Integer, ByVal TTDate As Date)
        Dim cmd As SqlCommand, StrSql As String
        cmd = New SqlCommand(StrSql, gCnnPCE)
        StrSql = "INSERT INTO TTMasterRedem(RedemCode, MemberID, ItemID, Qty, Point, TTDate) VALUES ( @RedemCode, @MemberID, @ItemID, @Qty, @Point, @TTDate) "

        cmd.CommandText = StrSql
        ' These parameters are added in a different order from the VALUES list; SqlClient matches
        ' them by name, so the order does not matter.
        cmd.Parameters.AddWithValue("@MemberID", MemberID)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Point", Point)
        cmd.Parameters.AddWithValue("@TTDate", TTDate)
        cmd.Parameters.AddWithValue("@RedemCode", RedemCode)
        If cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Flags the transaction as cancelled rather than deleting it, so it still appears in
    ''' GetALLRedemRecord. Returns False when no row has this ID.
    ''' </summary>
    Public Function CancelRedem(ByVal ID As Integer) As Boolean
        Dim cmd As SqlCommand, StrSql As String
        StrSql = "UPDATE TTMasterRedem SET Cancelled = 1 WHERE ID = " & ID
        cmd = New SqlCommand(StrSql, gCnnPCE)
        If cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
