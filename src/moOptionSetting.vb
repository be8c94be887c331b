''' <summary>
''' Loads the program's option values from the OptionSetting row with ID 1, and the Gmail login from
''' the ThirdParty row with ID 3, into public module-level variables that the rest of the program
''' reads. The connection gCnnPCE must already be open when LoadOptionSetting runs. Until it has
''' run, the variables hold their type defaults: False, 0 or Nothing.
''' </summary>
Module moOptionSetting

    Public OS_PrintAfterSave As Boolean
    Public OS_DirectPrintReportID As Integer
    Public OS_HideZeroBalanceItem As Boolean
    Public OS_FollowActualReceivePrice As Boolean
    Public OS_OnlyReceiveBySerialNo As Boolean
    Public OS_MyCardReader As String
    Public OS_DefaultPaymentDate As String
    Public OS_CommisionType As Integer
    Public OS_Tax As Double
    Public OS_Gst As Double
    Public OS_DefultPurchaseTax As Integer
    Public OS_DefaultSupplyTax As Integer
    Public OS_GmailID As String
    Public OS_GmailPassword As String

    Public Sub LoadOptionSetting()
        Dim aQuery As String
        Dim aCommand As SqlClient.SqlCommand
        Dim aReader As SqlClient.SqlDataReader
        aQuery = "SELECT * FROM OptionSetting WHERE ID = 1"
        aCommand = New SqlClient.SqlCommand(aQuery, gCnnPCE)
        aReader = aCommand.ExecuteReader

        ' If no row matches, the loop never runs and every variable keeps its earlier value.
        Do While aReader.Read = True
            OS_DefaultPaymentDate = aReader("OS_DefaultPaymentDate").ToString
            ' An empty or NULL payment date is stored as the string "0".
            OS_DefaultPaymentDate = IIf(OS_DefaultPaymentDate = "", 0, OS_DefaultPaymentDate)
            ' These columns have no DBNull check, so a NULL value here throws a cast exception.
            OS_PrintAfterSave = aReader("OS_PrintAfterSave")
            OS_DirectPrintReportID = aReader("OS_DirectPrintReportID")
            OS_HideZeroBalanceItem = aReader("OS_HideZeroBalanceItem")
            ' A NULL column falls back to 0, which becomes False for the Boolean fields.
            OS_FollowActualReceivePrice = IIf(IsDBNull(aReader("OS_FollowActualReceiveCost")), 0, aReader("OS_FollowActualReceiveCost"))
            OS_OnlyReceiveBySerialNo = IIf(IsDBNull(aReader("OS_OnlyReceiveBySerialNo")), 0, aReader("OS_OnlyReceiveBySerialNo"))
            ' This value comes from the user's local settings rather than the database.
            OS_MyCardReader = My.Settings.MyCardReader.Trim

            OS_CommisionType = aReader("OS_CommisionType")
            OS_Tax = IIf(IsDBNull(aReader("OS_Tax")), 0, aReader("OS_Tax"))
            OS_Gst = IIf(IsDBNull(aReader("OS_Gst")), 0, aReader("OS_Gst"))
            OS_DefultPurchaseTax = IIf(IsDBNull(aReader("OS_DefultPurchaseTax")), 0, aReader("OS_DefultPurchaseTax"))
            OS_DefaultSupplyTax = IIf(IsDBNull(aReader("OS_DefaultSupplyTax")), 0, aReader("OS_DefaultSupplyTax"))
        Loop
        ' The reader must be closed before the same command and connection run the second query.
        aReader.Close()
        aQuery = "SELECT * FROM ThirdParty WHERE ID = 3"
        aCommand.CommandText = aQuery
        aReader = aCommand.ExecuteReader
        Do While aReader.Read = True
            ' A NULL column comes back as an empty string through ToString.
            OS_GmailID = aReader("LoginID").ToString
            OS_GmailPassword = aReader("LoginPassword").ToString
        Loop
        aReader.Close()
    End Sub
End Module
