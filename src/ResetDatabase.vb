' Empties a fixed list of SQL Server tables through the shared connection gCnnPCE once the user
' enters the reset password. On load the form only sets its icon. The reset click checks the
' password, opens one transaction on gCnnPCE and runs every statement through a single SqlCommand
' whose text is replaced before each run. The counter columns in Code row 1 go back to zero,
' customer 1 is kept with its balances zeroed, and three check boxes decide whether customers,
' suppliers and items are removed as well. Commit happens only after the last statement, and an
' exception inside the sequence rolls everything back and shows its message.
Imports System.Data.SqlClient

Public Class ResetDatabase

    ''' <summary>
    ''' Sets only the form icon; no data is read before the user presses Reset.
    ''' </summary>
    Private Sub ResetDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--- Load Icon ---
        LoadIcon(Me)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' The password is the ResetPassword setting in the program's config file. ToUpper makes
        ' the check case-insensitive, so any casing of the expected word passes.
        If txtPassword.Text.ToUpper <> My.Settings.ResetPassword.ToUpper Then
            MsgBox("Wrong Password", MsgBoxStyle.Exclamation)
            ' Focus returns to the password box and the sub exits before any transaction is
            ' opened, so a wrong entry leaves the database untouched.
            txtPassword.Focus()
            Exit Sub
        End If

        ' gCnnPCE must already be open, because BeginTransaction is called on it before the Try.
        ' Every command below is bound to this one transaction.
        Dim oTrans As SqlClient.SqlTransaction = gCnnPCE.BeginTransaction()
        ' The command starts with empty text and is reused. Each step sets CommandText before
        ' ExecuteNonQuery, so the same connection and transaction apply throughout.
        Dim oCmd As New SqlClient.SqlCommand("", gCnnPCE, oTrans)
        Dim sSQLCmd As String
        Try

        '--- DELETE ALL RESIDUE TABLES ---
        sSQLCmd = "TRUNCATE TABLE  AddPointRecords"
        ' TRUNCATE also restarts identity numbering, and SQL Server refuses it on a table
        ' referenced by a foreign key. All statements here run in one transaction, so an error
        ' rolls back earlier steps and the success message is never shown.
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE  TTDetailPayment"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()


        ' Zeroes all counter columns in the single Code row with ID 1. If no such row exists, the
        ' UPDATE affects no rows and raises no error.
        sSQLCmd = "UPDATE Code SET TOPUPCode = 0, MasterCode_CashBill = 0, MasterCode_Receive = 0, "
        sSQLCmd &= " MasterCode_Redem = 0, MasterCode_AddPoint = 0, MasterCode_Adjustment = 0, "
        sSQLCmd &= " MasterCode_Invoice = 0, MasterCode_Quotation = 0, MasterCode_SalesOrder = 0, "
        sSQLCmd &= " MasterCode_Service=0,MasterCode_Repair=0,MasterCode_Replace=0,MasterCode_Return=0, "
        sSQLCmd &= " MasterCode_PurchaseReturn=0,MasterCode_ReceiveSerialNo=0,MasterCode_MemberCardNo=0, "
        sSQLCmd &= " MasterCode_Payment=0 WHERE ID = 1"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()


        If chkDeleteAllCustomer.Checked = True Then
            ' The row with ID 1 is excluded from both the Customer and Supplier deletes, so it
            ' survives even when the box is ticked.
            sSQLCmd = "DELETE FROM Customer WHERE ID <> 1"
            oCmd.CommandText = sSQLCmd
            oCmd.ExecuteNonQuery()
        End If

        If chkDeleteSupplier.Checked = True Then
            sSQLCmd = "DELETE FROM Supplier WHERE ID <> 1"
            oCmd.CommandText = sSQLCmd
            oCmd.ExecuteNonQuery()
        End If

        ' Runs whether or not customers were deleted, so the kept customer 1 always ends with
        ' Point and Credit at zero.
        sSQLCmd = "UPDATE Customer SET Point = 0, Credit = 0 WHERE ID = 1"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        If chkDeleteAllItems.Checked = True Then
            ' Items is emptied only when its box is ticked, while ItemsSerialNo below is emptied
            ' every time.
            sSQLCmd = "TRUNCATE TABLE  Items"
            oCmd.CommandText = sSQLCmd
            oCmd.ExecuteNonQuery()
        End If

        sSQLCmd = "TRUNCATE TABLE ItemsSerialNo"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE ServicesRecords"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TablePax"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TopupRecords"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTDetail"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTDetailReceive"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTDetailAdjustment"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTMaster"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTMasterReceive"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTMasterAdjustment"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTMasterRedem"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TableOrder"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE Orders"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        '--- FOR SERVICE
        sSQLCmd = "TRUNCATE TABLE TTMasterRepair"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTMasterReplace"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTMasterReturn"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()


        sSQLCmd = "TRUNCATE TABLE TTDetailRepair"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTDetailReplace"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        sSQLCmd = "TRUNCATE TABLE TTDetailReturn"
        oCmd.CommandText = sSQLCmd
        oCmd.ExecuteNonQuery()

        ' Reached only if every statement succeeded. After this the changes are permanent.
        oTrans.Commit()
        MsgBox("Reset Successfully", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Undoes every step already run in this transaction, including the counter reset and
            ' any deletes.
            oTrans.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
End Class
