Imports System.Data.SqlClient
''' <summary>
''' Each method builds one SQL statement against TableList, TablePax or TableOrder and runs it on
''' the shared gCnnPCE connection. The Fill-based readers let SqlDataAdapter open and close that
''' connection if it is closed. The ExecuteNonQuery and ExecuteScalar calls need the connection
''' already open.
''' </summary>
Public Class clsTable

    ''' <summary>
    ''' Only rows with Status = 1 are read, so a table removed by DeleteTable gives an empty
    ''' DataTable rather than Nothing. ID is an Integer and is appended to the text as digits, e.g.
    ''' 12 gives "... AND ID = 12".
    ''' </summary>
    Public Function GetTableByTableID(ByVal ID As Integer) As DataTable
        Dim Str As String = "SELECT * FROM TableList" & _
                            " WHERE Status = 1 AND ID = " & ID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "TableList")
        Return Ds.Tables(0)
    End Function


    ''' <summary>
    ''' Filters on both Status = 1 and Active = 1, so an inactive table is left out even when its
    ''' TableStatus matches. The match is against the text written by UpdateTableStatus,
    ''' UpdateTableStatusByID or CancelTable, e.g. 'READY'.
    ''' </summary>
    Public Function GetTableByTableStatus(ByVal Status As String) As DataTable
        Dim Str As String = "SELECT * FROM TableList" & _
                            " WHERE Status = 1 AND Active = 1 AND TableStatus = @TableStatus"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@TableStatus", Status)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "TableList")
        Return Ds.Tables(0)
    End Function


    ''' <summary>
    ''' Writes SeqNo for the row with this ID whatever its Status. Nothing is returned, so an ID
    ''' with no row changes nothing and raises no error.
    ''' </summary>
    Public Sub UpdateTableSeqNo(ByVal ID As Integer, ByVal SeqNo As Integer)
        Dim Str As String
        Str = "UPDATE TableList SET SeqNo = " & SeqNo & _
              " WHERE ID = " & ID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Matches on TableNo rather than ID, so every TableList row with that number, soft-deleted
    ''' ones included, gets the new CurrentPax and TableStatus.
    ''' </summary>
    Public Sub UpdateTableStatus(ByVal TableNo As String, ByVal TableStatus As String, ByVal PaxCount As Integer)
        Dim Str As String
        Str = "UPDATE TableList SET CurrentPax = @CurrentPax, TableStatus = @TableStatus" & _
              " WHERE TableNo = @TableNo"

        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@TableStatus", TableStatus)
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.Parameters.AddWithValue("@CurrentPax", PaxCount)
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same status change as UpdateTableStatus, but keyed on ID and leaving CurrentPax as it was.
    ''' </summary>
    Public Sub UpdateTableStatusByID(ByVal TableID As Integer, ByVal TableStatus As String)
        Dim Str As String
        Str = "UPDATE TableList SET TableStatus = @TableStatus" & _
              " WHERE ID = " & TableID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@TableStatus", TableStatus)
        Cmd.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Clears a table in two steps on one command: first every TablePax row for the table is
    ''' deleted, then its TableList row is reset to CurrentPax 0 and 'READY'.
    ''' </summary>
    Public Function CancelTable(ByVal TableNo As String) As Boolean
        Dim Str As String
        Str = "DELETE FROM TablePax WHERE TableNo = @TableNo"

        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.ExecuteNonQuery()

        Str = "UPDATE TableList SET CurrentPax = 0, TableStatus = 'READY' WHERE TableNo = @TableNo"
        ' Cmd is reused, so the @TableNo parameter added above still binds to the new text. Each
        ' statement takes effect on its own. The Boolean reflects only this update: True means a
        ' TableList row matched, even if there were no pax rows to delete.
        Cmd.CommandText = Str

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Counts every TablePax row with this card number, checked out or not. CheckOut only sets
    ''' CheckOutTime, so a card keeps counting until CancelTable or DeletePax removes its row. Any
    ''' count above zero gives True.
    ''' </summary>
    Public Function ValidateExistMemberCardNo(ByVal MemberCardNo As String) As Boolean
        Dim Str As String
        Str = "SELECT COUNT(*) FROM TablePax WHERE MemberCardNo = @MemberCardNo"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)

        If Cmd.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Function GetAllPaxByTableNo(ByVal TableNo As String) As DataTable
        Dim Str As String = "SELECT * FROM TablePax WHERE TableNo = @TableNo"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        ' The parameter is added after the adapter is built. This still works because the adapter
        ' holds this same Cmd and reads its parameters only when Fill runs.
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        Return Ds.Tables(0)
    End Function

    ''' <summary>
    ''' Lists every table not soft-deleted, active or inactive, sorted on the stored TableNo. If
    ''' that column holds text, '10' sorts before '2'.
    ''' </summary>
    Public Function GetAllTable() As DataTable
        Dim Str As String = "SELECT * FROM TableList WHERE Status = 1 ORDER BY TableNo"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        Return Ds.Tables(0)
    End Function

    ''' <summary>
    ''' Reads the same rows as GetTableByTableID, but binds ID as a parameter instead of appending
    ''' it to the text.
    ''' </summary>
    Public Function GetTableInfo(ByVal ID As Integer) As DataTable
        Dim Str As String = "SELECT * FROM TableList WHERE Status = 1 AND ID = @ID"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@ID", ID)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        Return Ds.Tables(0)
    End Function


    ''' <summary>
    ''' Status is not written here, so whether the new row passes the Status = 1 filters depends on
    ''' the value the column holds after the insert.
    ''' </summary>
    Public Function INSERT2TableList(ByVal TableNo As String, _
                                      ByVal MaxPax As Integer, _
                                      ByVal TableDesc As String, _
                                      ByVal Active As Integer) As Boolean
        Dim Str As String
        ' Cmd starts with no command text because Str is still unassigned. CommandText is set once
        ' the string is built.
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "INSERT INTO TableList(TableNo, MaxPax, TableDesc, Active)" & _
              " VALUES ( @TableNo, @MaxPax, @TableDesc, @Active) "
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.Parameters.AddWithValue("@MaxPax", MaxPax)
        Cmd.Parameters.AddWithValue("@TableDesc", TableDesc)
        Cmd.Parameters.AddWithValue("@Active", Active)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' ID is appended as digits while the other fields are parameters. Status is not in the WHERE,
    ''' so a soft-deleted row is updated too. False means no row had that ID.
    ''' </summary>
    Public Function UPDATE2TableList(ByVal ID As Integer, _
                                     ByVal TableNo As String, _
                                     ByVal MaxPax As Integer, _
                                     ByVal TableDesc As String, _
                                      ByVal Active As Integer) As Boolean
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "UPDATE TableList SET " & _
              " TableNo= @TableNo, MaxPax= @MaxPax, TableDesc= @TableDesc, Active = @Active" & _
              " WHERE ID = " & ID
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.Parameters.AddWithValue("@MaxPax", MaxPax)
        Cmd.Parameters.AddWithValue("@TableDesc", TableDesc)
        Cmd.Parameters.AddWithValue("@Active", Active)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Soft delete: setting Status = 0 hides the row from every query here that filters on Status =
    ''' 1. UpdateTableStatus, UpdateTableSeqNo and UPDATE2TableList do not filter, so they still
    ''' change it.
    ''' </summary>
    Public Function DeleteTable(ByVal ID As Integer) As Boolean
        Dim Str As String
        Str = "UPDATE TableList SET Status = 0 WHERE ID = " & ID
        Dim Cmd As New SqlCommand(Str, gCnnPCE)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '------------------------------------- START HERE FOR TABLE PAX ------------------------------------------

    Public Function INSERT2TablePax(ByVal TableNo As String, _
                                    ByVal MemberCardNo As String, _
                                    ByVal MemberName As String, _
                                    ByVal CheckInTime As Date, _
                                    ByVal TTDate As Date) As Boolean
        ' Adds one pax row. It neither calls ValidateExistMemberCardNo nor changes
        ' TableList.CurrentPax, so a caller that needs those does them separately, e.g. through
        ' UpdateTableStatus.
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "INSERT INTO TablePax(TableNo, MemberCardNo, MemberName, CheckInTime, TTDate)" & _
              " VALUES ( @TableNo, @MemberCardNo, @MemberName, @CheckInTime, @TTDate) "
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        Cmd.Parameters.AddWithValue("@MemberName", MemberName)
        Cmd.Parameters.AddWithValue("@CheckInTime", CheckInTime)
        Cmd.Parameters.AddWithValue("@TTDate", TTDate)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Stamps CheckOutTime on every TablePax row with this card number, at any table, and keeps the
    ''' rows. False only when no row has the card.
    ''' </summary>
    Public Function CheckOut(ByVal MemberCardNo As String, ByVal CheckOutTime As Date) As Boolean
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "UPDATE TablePax SET " & _
              " CheckOutTime= @CheckOutTime" & _
              " WHERE MemberCardNo = @MemberCardNo"
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@MemberCardNo", MemberCardNo)
        Cmd.Parameters.AddWithValue("@CheckOutTime", CheckOutTime)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Stamps the same time on every pax row at one table, including rows that were already checked
    ''' out.
    ''' </summary>
    Public Function CheckOut_ALL(ByVal TableNo As String, ByVal CheckOutTime As Date) As Boolean
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "UPDATE TablePax SET " & _
              " CheckOutTime= @CheckOutTime" & _
              " WHERE TableNo = @TableNo"
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.Parameters.AddWithValue("@CheckOutTime", CheckOutTime)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Removes one pax row by its ID. Unlike CancelTable, it leaves TableList.CurrentPax unchanged.
    ''' </summary>
    Public Function DeletePax(ByVal ID As Integer) As Boolean
        Dim Str As String
        Str = "DELETE FROM TablePax WHERE ID = " & ID

        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '------------------------------------- START HERE FOR TABLE ORDER ------------------------------------------

    Public Function INSERT2TableOrder(ByVal TableNo As String, _
                                      ByVal ItemID As Integer, _
                                      ByVal ItemCode As String, _
                                      ByVal ItemName As String, _
                                      ByVal CategoryID As Integer, _
                                      ByVal CategoryName As String, _
                                      ByVal ItemQty As Integer, _
                                      ByVal UnitPrice As Decimal, _
                                      ByVal SubTotal As Decimal, _
                                      ByVal TTDate As Date, _
                                      ByVal CreatedBy As String)
        ' The function has no As clause, so callers receive the True/False as Object. SubTotal is
        ' stored as passed and is not recomputed from ItemQty and UnitPrice: for 3 items at 4.50
        ' the caller must send 13.50.
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "INSERT INTO TableOrder(TableNo, ItemID, ItemCode, ItemName, ItemCategoryID, ItemCategoryName, ItemQty, UnitPrice, SubTotal, TTDate, CreatedBy)" & _
              " VALUES ( @TableNo, @ItemID, @ItemCode, @ItemName, @ItemCategoryID, @ItemCategoryName, @ItemQty, @UnitPrice, @SubTotal, @TTDate, @CreatedBy) "
        Cmd.CommandText = Str

        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Cmd.Parameters.AddWithValue("@ItemID", ItemID)
        Cmd.Parameters.AddWithValue("@ItemCode", ItemCode)
        Cmd.Parameters.AddWithValue("@ItemName", ItemName)
        Cmd.Parameters.AddWithValue("@ItemCategoryID", CategoryID)
        Cmd.Parameters.AddWithValue("@ItemCategoryName", CategoryName)
        Cmd.Parameters.AddWithValue("@ItemQty", ItemQty)
        Cmd.Parameters.AddWithValue("@UnitPrice", UnitPrice)
        Cmd.Parameters.AddWithValue("@SubTotal", SubTotal)
        Cmd.Parameters.AddWithValue("@TTDate", TTDate)
        Cmd.Parameters.AddWithValue("@CreatedBy", CreatedBy)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function Delete2TableOrder(ByVal ID As Integer) As Boolean
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        ' Removes a single order line chosen by its ID, which is appended to the text as digits.
        Str = "DELETE FROM TableOrder" & _
              " WHERE ID = " & ID
        Cmd.CommandText = Str

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes every order line of a table. A table with no orders gives 0 rows affected and
    ''' returns False, so False here does not mean the call failed.
    ''' </summary>
    Public Function Delete2TableOrderByTableNo(ByVal TableNo As String) As Boolean
        Dim Str As String
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Str = "DELETE FROM TableOrder" & _
              " WHERE TableNo = @TableNo"
        Cmd.CommandText = Str
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)

        If Cmd.ExecuteNonQuery > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' No ORDER BY is used, so the lines come back in whatever order the server returns them.
    ''' </summary>
    Public Function GetOrderByTableNo(ByVal TableNo As String) As DataTable
        Dim Str As String = "SELECT * FROM TableOrder" & _
                            " WHERE TableNo = @TableNo"
        Dim Cmd As New SqlCommand(Str, gCnnPCE)
        Cmd.Parameters.AddWithValue("@TableNo", TableNo)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        Return Ds.Tables(0)
    End Function
End Class
