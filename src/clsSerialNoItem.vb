' Queries serial-numbered stock received into TTDetailReceive and records serial numbers into
' ItemsSerialNo, all through the shared connection gCnnPCE. CheckExistSerialNo tests a serial
' against received detail rows. The readers return rows either from SerialNoItemListView or from a
' direct join of receive headers, receive details and bills. INSERT2ItemsSerialNo writes one
' serial row per call.
Imports System.Data.SqlClient
Public Class clsSerialNoItem
    Public Function CheckExistSerialNo(ByVal SerialNo As String) As Boolean
        Dim SQL As String = "SELECT COUNT(ID) FROM TTDetailReceive WHERE SerialNo = @SerialNo"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        cmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        ' True when at least one received detail row already carries this serial; any count above
        ' zero, duplicates included, gives True.
        If cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetSerialNoItem(ByVal ID As Integer) As DataTable
        Dim SQL As String
        SQL = "SELECT * FROM SerialNoItemListView WHERE ID = " & ID
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMaster As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMaster.Fill(ds, "SerialNoItem")
        Return ds.Tables(0)
    End Function
    Public Function GetAllSerialNoItemByItemID(ByVal ItemID As Integer) As DataTable
        Dim SQL As String
        ' Returns only unsold rows (SoldYesNo = 0) of the item, newest first.
        SQL = "SELECT * FROM SerialNoItemListView WHERE SoldYesNo = 0 AND ItemID = " & ItemID & " ORDER BY TTDate DESC"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function
    Public Function GetAllSerialNoItem() As DataTable
        Dim SQL As String
        ' SQL starts as Nothing, and VB string concatenation treats Nothing as an empty string, so
        ' this first append simply starts the query.
        SQL = SQL & " SELECT     dbo.TTMasterReceive.TTDate, dbo.TTMasterReceive.Cancelled, dbo.TTMasterReceive.SerialType, dbo.TTDetailReceive.ID, dbo.TTDetailReceive.SeqNo, dbo.TTDetailReceive.MasterCode,"
        SQL = SQL & " dbo.TTDetailReceive.ItemID, dbo.TTDetailReceive.ItemCode, dbo.TTDetailReceive.ItemName, dbo.TTDetailReceive.Qty, dbo.TTDetailReceive.Location, dbo.TTDetailReceive.SerialNo,"
        SQL = SQL & " dbo.TTDetailReceive.UnitCost, dbo.TTDetailReceive.SubTotal, dbo.TTDetailReceive.SoldYesNo, dbo.TTDetailReceive.BillNo, dbo.TTDetailReceive.BillDate,"
        SQL = SQL & " dbo.TTDetailReceive.WarrantyExpireDate, dbo.TTMaster.NetAmount"
        SQL = SQL & " FROM         dbo.TTMasterReceive INNER JOIN"
        ' Receive headers join details on ReceiveCode = MasterCode. The LEFT JOIN to TTMaster
        ' through BillNo keeps details with no matching bill; for those rows, NetAmount comes back
        ' as DBNull.
        SQL = SQL & " dbo.TTDetailReceive ON dbo.TTMasterReceive.ReceiveCode = dbo.TTDetailReceive.MasterCode LEFT OUTER JOIN"
        SQL = SQL & " dbo.TTMaster ON dbo.TTDetailReceive.BillNo = dbo.TTMaster.MasterCode"
        ' Keeps only serial-type receipts (SerialType = 1) that are not cancelled and have a
        ' non-empty SerialNo. A null SerialNo also fails the <> test, so it is excluded.
        SQL = SQL & " WHERE     (dbo.TTMasterReceive.SerialType = 1) AND (dbo.TTMasterReceive.Cancelled = 0) AND (dbo.TTDetailReceive.SerialNo <> N'')"
        SQL = SQL & " ORDER BY TTDate DESC"
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        Dim daMASTER As New SqlDataAdapter(cmd)
        Dim ds As New DataSet
        daMASTER.Fill(ds, "RECORDS")
        Return ds.Tables(0)
    End Function
    Public Function INSERT2ItemsSerialNo(ByVal SerialNo As String, ByVal SeqNo As Integer, ByVal ItemID As Integer, ByVal ReceiveCode As String, ByVal ReceiveDate As Date)
        Dim SQL As String
        Dim cmd As New SqlCommand(SQL, gCnnPCE)
        SQL = "INSERT INTO ItemsSerialNo(SerialNo, SeqNo, ItemID, ReceiveCode, ReceiveDate) VALUES ( @SerialNo, @SeqNo, @ItemID, @ReceiveCode, @ReceiveDate) "
        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@SerialNo", SerialNo)
        cmd.Parameters.AddWithValue("@SeqNo", SeqNo)
        cmd.Parameters.AddWithValue("@ItemID", ItemID)
        cmd.Parameters.AddWithValue("@ReceiveCode", ReceiveCode)
        cmd.Parameters.AddWithValue("@ReceiveDate", ReceiveDate)
        ' Returns True when the insert affected a row.
        If cmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
