' A settings form that reads the single OptionSetting row with ID 1 into its controls, together
' with several values kept in My.Settings, and writes both back when saved. On load it fills the
' report lookup, then LoadDetail, then the My.Settings values, then the COM port list, and last
' the smart-card reader list, so the saved reader name is already in the box when readers are
' listed. Saving checks three numeric boxes, updates the row, calls
' moOptionSetting.LoadOptionSetting only if a row changed, stores My.Settings and closes. Two
' checkboxes enable other controls, and one of those controls runs a series of column changes to
' numeric(18, 3). All database work runs on the shared connection gCnnPCE, which must already be
' open.
Imports System.Data.SqlClient
Imports System.IO.Ports

Public Class OptionSetting
    Private Sub OptionSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadIcon(Me)
        ' The report list is filled before LoadDetail assigns cboReportID.EditValue from the
        ' stored report ID.
        LoadDataToLookUpEdit("SELECT ID, ReportName FROM Reports ORDER BY ReportName", "ID", "ReportName", "Report", cboReportID)
        Call LoadDetail()
        ' These values come from My.Settings rather than the OptionSetting table, and only
        ' btnSave_Click writes them back.
        chkGartaNia.Checked = My.Settings.moGartaNia
        chkOBBETOR.Checked = My.Settings.moOBBETOR
        ' Setting this raises chkSmartEllevex_CheckedChanged, so the port box is enabled to match
        ' the saved setting.
        chkSmartEllevex.EditValue = My.Settings.moSmartEllevex
        chkTorraNo.EditValue = My.Settings.moTorraNo
        chkPrintAddressZenbetor.EditValue = My.Settings.moZenbetor
        cboSmartCardReader.Text = My.Settings.MyCardReader
        txtItemWidth.Text = My.Settings.ItemWidth
        Call LoadAllComPort()
        Call ReadSmartCard()
    End Sub

    Private Sub ReadSmartCard()
        Dim Readers As Char()(),
        result As Integer
        ' Starts empty, so if the call leaves it unchanged, GetUpperBound(0) is -1 and the listing
        ' loop below runs zero times.
        Readers = New Char(-1)() {}
        Try
            ' Only a result of 0 goes on to list readers; each other result ends the method
            ' quietly and leaves the combo holding just the saved text.
            result = MyKad.GetReaders(Readers)
            If result = &H8010001D Then
                'Smartcard service not running.
                Exit Sub
            End If
            If result = &H8010002E Then
                'No readers
                Exit Sub
            End If
            If result <> 0 Then
                'Error getting readers
                Exit Sub
            End If
            'Lists all available readers to the list.
            For i As Integer = 0 To Readers.GetUpperBound(0)
                ' Each reader name arrives as a Char array and becomes a String for the combo.
                cboSmartCardReader.Properties.Items.Add(New [String](Readers(i)))
            Next
            ' Runs after Load has put the saved reader name in the box; the first reader is
            ' chosen only when no reader was saved.
            If cboSmartCardReader.Text.Trim = "" Then cboSmartCardReader.SelectedIndex = 0
        Catch ex As Exception
            ' Any failure is only shown to the user; because this method runs last in Load, the
            ' form still opens with everything else filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
    End Sub

    Private Sub LoadAllComPort()
        Dim i As Integer
        ' With no serial ports present the array is empty, the loop runs from 0 to -1, and the box
        ' stays empty.
        Dim oPortNames() As String = SerialPort.GetPortNames
        For i = 0 To oPortNames.Length - 1
            cboComPortNo.Properties.Items.Add(oPortNames(i).ToString)
        Next
    End Sub

    Private Sub LoadDetail()
        ' Only row ID 1 is read, so the loop assigns the controls at most once; if that row is
        ' missing, every control keeps its designer value.
        Dim oQuery As String = "SELECT * FROM OptionSetting WHERE ID = 1"
        Dim oCmd As New SqlCommand(oQuery, gCnnPCE)
        Dim oRead As SqlDataReader = oCmd.ExecuteReader

        While oRead.Read
            chkPrintAfrerSave.EditValue = oRead("OS_PrintAfterSave")
            cboReportID.EditValue = oRead("OS_DirectPrintReportID")
            ' ToString turns a NULL date into an empty string; btnSave_Click later stores a blank
            ' day as 0.
            cboDay.EditValue = oRead("OS_DefaultPaymentDate").ToString
            chkHideItemBalance.EditValue = oRead("OS_HideZeroBalanceItem")
            ' A NULL column is replaced by 0 so the checkbox gets a plain unchecked value rather
            ' than DBNull; the same guard is used on the next line.
            chkFollowActualPrice.EditValue = IIf(IsDBNull(oRead("OS_FollowActualReceiveCost")), 0, oRead("OS_FollowActualReceiveCost"))
            chkOnlyReceiveBySerialNo.EditValue = IIf(IsDBNull(oRead("OS_OnlyReceiveBySerialNo")), 0, oRead("OS_OnlyReceiveBySerialNo"))
            rbCommisionType.EditValue = oRead("OS_CommisionType")
            ' A NULL GST or Tax shows as empty text, which btnSave_Click rejects until a number is
            ' typed.
            txtGST.Text = oRead("OS_GST").ToString
            txtTax.Text = oRead("OS_Tax").ToString
        End While
        ' Closing the reader frees the shared connection for the next command run on it.
        oRead.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' IsNumeric("") is False, so an empty box fails this test either way; for example "6" and
        ' "6.5" pass while "abc" fails. The checks run Tax, then GST, then width, and the first
        ' failure stops before anything is saved.
        If txtTax.Text = "" Or IsNumeric(txtTax.Text) = False Then
            MsgBox("Please Key IN Tax", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtGST.Text = "" Or IsNumeric(txtGST.Text) = False Then
            MsgBox("Please Key IN GST", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtItemWidth.Text = "" Or IsNumeric(txtItemWidth.Text) = False Then
            MsgBox("Please Key IN Item Width", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A blank day is written as 0 so the parameter below never receives an empty string.
        If cboDay.Text = "" Then cboDay.Text = 0

        Dim oQuery As String = "UPDATE OptionSetting SET OS_PrintAfterSave = @OS_PrintAfterSave, OS_DirectPrintReportID = @OS_DirectPrintReportID, OS_HideZeroBalanceItem = @OS_HideZeroBalanceItem, OS_FollowActualReceiveCost = @OS_FollowActualReceiveCost, OS_OnlyReceiveBySerialNo = @OS_OnlyReceiveBySerialNo, OS_DefaultPaymentDate = @OS_DefaultPaymentDate, OS_CommisionType = @OS_CommisionType, OS_Tax = @OS_Tax, OS_GST = @OS_GST  WHERE ID = 1"
        Dim oCmd As New SqlCommand(oQuery, gCnnPCE)
        ' Each value is bound as a parameter whose type AddWithValue takes from the control's
        ' current value.
        oCmd.Parameters.AddWithValue("@OS_PrintAfterSave", chkPrintAfrerSave.EditValue)
        oCmd.Parameters.AddWithValue("@OS_DirectPrintReportID", cboReportID.EditValue)
        oCmd.Parameters.AddWithValue("@OS_HideZeroBalanceItem", chkHideItemBalance.EditValue)
        oCmd.Parameters.AddWithValue("@OS_FollowActualReceiveCost", chkFollowActualPrice.EditValue)
        oCmd.Parameters.AddWithValue("@OS_OnlyReceiveBySerialNo", chkOnlyReceiveBySerialNo.EditValue)
        oCmd.Parameters.AddWithValue("@OS_DefaultPaymentDate", cboDay.Text)
        oCmd.Parameters.AddWithValue("@OS_CommisionType", rbCommisionType.EditValue)
        oCmd.Parameters.AddWithValue("@OS_Tax", txtTax.EditValue)
        oCmd.Parameters.AddWithValue("@OS_GST", txtGST.EditValue)

        ' ExecuteNonQuery returns the number of rows changed; if no ID 1 row exists it returns 0,
        ' so neither the message nor the reload happens, yet My.Settings is still saved and the
        ' form still closes.
        If oCmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            moOptionSetting.LoadOptionSetting()
        End If

        ' These lines run whatever the update returned, but an exception from the update skips
        ' them and the form stays open.
        My.Settings.moOBBETOR = chkOBBETOR.EditValue
        My.Settings.moGartaNia = chkGartaNia.EditValue
        My.Settings.moSmartEllevex = chkSmartEllevex.EditValue
        My.Settings.moTorraNo = chkTorraNo.EditValue
        My.Settings.moZenbetor = chkPrintAddressZenbetor.EditValue
        ' Trimming makes a whitespace-only name save as empty, which ReadSmartCard then treats as
        ' no saved reader.
        My.Settings.MyCardReader = cboSmartCardReader.Text.Trim
        ' The width was checked as numeric before the table update above, so CInt can convert it.
        My.Settings.ItemWidth = CInt(txtItemWidth.Text)
        ' Save writes the My.Settings values to storage; without it the changes last only while
        ' the program runs.
        My.Settings.Save()

        Me.Close()
    End Sub

    Private Sub btnCLose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The port box is usable only while Smart Ellevex is checked.
    ''' </summary>
    Private Sub chkSmartEllevex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSmartEllevex.CheckedChanged
        If chkSmartEllevex.Checked = True Then
            cboComPortNo.Enabled = True
        Else
            cboComPortNo.Enabled = False
        End If
    End Sub

    Private Sub chkTorraNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTorraNo.CheckedChanged
        ' Load sets chkTorraNo from My.Settings, which raises this handler, so the update button
        ' follows the saved value when the form opens.
        If chkTorraNo.Checked = True Then
            btnUpdate3Decimal.Enabled = True
        Else
            btnUpdate3Decimal.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reachable only while chkTorraNo is checked; the button starts disabled and
    ''' chkTorraNo_CheckedChanged is the only place that enables it.
    ''' </summary>
    Private Sub btnUpdate3Decimal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate3Decimal.Click
        ' One command object is reused and only its CommandText changes. The statements run with
        ' no transaction and no Catch, so a failure partway leaves the earlier changes applied,
        ' skips the rest, and the exception leaves this handler.
        Dim oCmd As New SqlCommand("", gCnnPCE)
        Dim oQuery As String

        oQuery = "ALTER TABLE Customer ALTER COLUMN Credit numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE Items ALTER COLUMN UnitCost numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE Items ALTER COLUMN UnitPrice numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        ' The default constraint on LastSellingPrice is dropped before that column's type is
        ' altered and added back afterwards, because SQL Server will not alter a column that a
        ' default constraint depends on. If no constraint has this name, this statement throws and
        ' the later columns are not altered.
        oQuery = "ALTER TABLE Items DROP CONSTRAINT DF_Items_LastSellingPrice"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE Items ALTER COLUMN LastSellingPrice numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE Items ADD CONSTRAINT DF_Items_LastSellingPrice DEFAULT 0 FOR LastSellingPrice "
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE Items ALTER COLUMN UnitCost numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        ' The TTDetail money columns are altered to numeric(18, 3), one statement per column.
        oQuery = "ALTER TABLE TTDetail ALTER COLUMN UnitPrice numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetail ALTER COLUMN Discount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetail ALTER COLUMN SubTotal numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetail ALTER COLUMN Commision numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetail ALTER COLUMN Profit numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        ' The TTDetailAdjustment cost and subtotal columns are altered here.
        oQuery = "ALTER TABLE TTDetailAdjustment ALTER COLUMN UnitCost numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetailAdjustment ALTER COLUMN SubTotal numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetailAdjustment ALTER COLUMN UnitCost numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTDetailAdjustment ALTER COLUMN SubTotal numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        ' The TTMaster totals, from used credit down to change amount, are altered here.
        oQuery = "ALTER TABLE TTMaster ALTER COLUMN UsedCreditAmount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTMaster ALTER COLUMN TotalAmount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTMaster ALTER COLUMN DiscountAmount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTMaster ALTER COLUMN NetAmount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTMaster ALTER COLUMN Deposit numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTMaster ALTER COLUMN ReceivedAmount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        oQuery = "ALTER TABLE TTMaster ALTER COLUMN ChangeAmount numeric(18, 3)"
        oCmd.CommandText = oQuery
        oCmd.ExecuteNonQuery()

        ' Reached only when every statement above succeeded, since any failure throws before this
        ' line.
        MsgBox("Update Successfully", vbInformation)

    End Sub

End Class
