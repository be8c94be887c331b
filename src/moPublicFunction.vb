' Shared helpers for a WinForms and DevExpress application: null defaulting, cash rounding to
' 0.05, counting cards in a serial range, and many small data-access routines. Most of the
' database helpers run on the module-level connection moNetwork.gCnnPCE, which must already be
' open, and copy their results into moPublicValue fields or DevExpress editors. Each reader on
' that connection is closed before the next command runs on it. LoadCompanyProfile and LoadInitial
' fill moPublicValue, and transaction numbers come from counters kept in the Setting table.
' AttchDataBase and CheckDatabaseExists use their own connections to master, and two routines send
' mail over SMTP.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Windows.Forms
Imports System.Drawing
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraPivotGrid


Imports System.Text.RegularExpressions


Module moPublicFunction
    ''' <summary>
    ''' LoadIcon chooses between this resource manager and PeopleAppsResource below for a form's
    ''' icon.
    ''' </summary>
    Public Myresources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(myResource))
    Public PeopleAppsResource As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PeopleAppsResource))

    ''' <summary>
    ''' WinINet call used by IsConnected; its result is compared with 1 to mean connected, and the
    ''' flags it writes back are ignored.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Integer, _
              ByVal dwReserved As Integer) As Integer
    ''' <summary>
    ''' Set to True when AttchDataBase starts and back to False if the attach fails.
    ''' </summary>
    Dim constatus As Boolean = False
    Dim con As SqlConnection
    ''' <summary>
    ''' UpdateAllAge takes the current year from this lunisolar calendar, not from the Gregorian
    ''' one.
    ''' </summary>
    Private cCalendar As ChineseLunisolarCalendar = New ChineseLunisolarCalendar
    ''' <summary>
    ''' Returns replaceValue for Nothing, for DBNull and for a DateTime left at its default value;
    ''' anything else is returned unchanged. For example, Nz(DBNull.Value, "") gives "".
    ''' </summary>
    Public Function Nz(ByVal value As Object, ByVal replaceValue As Object) As Object
        If value Is Nothing Then
            Return replaceValue
        End If
        If (value.Equals(DBNull.Value)) Then
            Return replaceValue
        End If

        ' A DateTime compared with Nothing is compared with its default value (01/01/0001), so an
        ' unset date counts as empty.
        If (value.GetType.ToString = "System.DateTime" And value = Nothing) Then
            Return replaceValue
        End If
        Return value
    End Function

    ''' <summary>
    ''' Rounds an amount to the nearest 0.05 using its last cent digit and writes the change into
    ''' Adjustment. For example, 12.33 gets +0.02 and becomes 12.35, and 12.37 gets -0.02 and also
    ''' becomes 12.35. Input without a decimal point is returned as it is, with Adjustment set to 0.
    ''' </summary>
    Public Function MalaysiaMoneyConvert(ByVal Amount As String, ByRef Adjustment As String) As String
        If Amount Is Nothing Then
            Return 0
        End If
        If Not Amount.ToString.Contains(".") Then
            Adjustment = 0
            Return Amount
        End If
        ' Forcing two decimals makes the last character the cents digit that the Select Case below
        ' reads.
        Amount = FormatNumber(CDbl(Amount), 2)

        Dim strAmount As String = Amount
        'Round To 0.05
        Dim right As String = Mid(strAmount, strAmount.Length, 1)
        Dim dec As Decimal
        Select Case right
            'Round To 0.05
            Case "1"
                dec = -0.01
            Case "2"
                dec = -0.02
            Case "3"
                dec = +0.02
            Case "4"
                dec = +0.01
            Case "5"
                dec = 0
            Case "6"
                dec = -0.01
            Case "7"
                dec = -0.02
            Case "8"
                dec = +0.02
            Case "9"
                dec = +0.01
            Case "0"
                dec = 0
        End Select
        Adjustment = dec
        ' The string is converted to a number for the addition, and the sum is converted back to a
        ' string, so its format can differ from the two-decimal input.
        Return Amount + dec
    End Function
    ''' <summary>
    ''' Returns the ID of the Category_Card row whose CompanyName matches; when no row matches,
    ''' ExecuteScalar gives Nothing and CInt turns it into 0.
    ''' </summary>
    Public Function GetCardCategoryID(ByVal CardCategory As String) As Integer
        Dim str As String = "SELECT ID FROM Category_Card WHERE CompanyName = @CompanyName"
        Dim cmd As SqlCommand = New SqlCommand(str, moNetwork.gCnnPCE)
        cmd.Parameters.AddWithValue("@CompanyName", CardCategory)
        Return CInt(cmd.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Counts the cards between two serial numbers, using only their digits. Equal serials give 1.
    ''' An empty serial, one shorter than six digits, or any exception (for example digits beyond
    ''' the Long range) gives 0.
    ''' </summary>
    Public Function CalculateQty(ByVal FromNo As String, ByVal ToNo As String, ByVal CardCategory As String) As Double
        Try
            Dim FromNoDig As String
            Dim ToNoDig As String
            FromNoDig = ParseDigits(FromNo).Replace("-", "")
            ToNoDig = ParseDigits(ToNo).Replace("-", "")
            If FromNoDig = ToNoDig Then
                Return 1
            Else
                If FromNoDig = "" Or ToNoDig = "" Then
                    Return 0
                Else
                    If FromNoDig.Length < 6 Then
                        Return 0
                    End If
                    If ToNoDig.Length < 6 Then
                        Return 0
                    End If
                    Dim lngTotalQty As Long
                    ' For these two categories, not every number in the range is a real card, so
                    ' each number is tested one by one.
                    If CardCategory = "CELCOM" Or CardCategory = "MERCHANTRADE" Then
                        Dim FromeNoStart As String = Mid(FromNoDig, Math.Max(1, FromNoDig.Length - 9), 3)
                        Dim ToNoStart As String = Mid(ToNoDig, Math.Max(1, FromNoDig.Length - 9), 3)
                        Dim intCardFrom As Long = FromNoDig
                        Dim intCardTo As Long = ToNoDig
                        Dim TempCardNo As Long
                        Dim Value As Integer
                        Dim Value2 As Integer

                        ' The loop runs once per number in the range, so the time it takes grows
                        ' with the width of the range.
                        For TempCardNo = intCardFrom To intCardTo
                            ' Reads the three digits that end three places before the last digit.
                            ' In 1230100050, these are positions 5 to 7 ("100") and the last three
                            ' digits are "050". Both pass their tests, so this number is counted.
                            Value = Mid(TempCardNo, TempCardNo.ToString.Length - 5, 3)
                            If Value < 501 And Value <> 0 Then
                                Value2 = Mid(TempCardNo, TempCardNo.ToString.Length - 2, 3)
                                If Value2 < 101 And Value2 <> 0 Then
                                    lngTotalQty = lngTotalQty + 1
                                End If
                            End If
                        Next
                        Return Math.Abs(lngTotalQty)
                    End If
                    ' Other categories count the range inclusively: 100001 to 100010 gives 10.
                    lngTotalQty = ToNoDig - FromNoDig + 1
                    Return Math.Abs(lngTotalQty)
                End If
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Keeps only the characters IsNumeric accepts; for example, "SN 00123" gives "00123".
    ''' </summary>
    Public Function ParseDigits(ByVal strRawValue As String) As String
        Dim strReturn As String = ""

        ' In VB a string compared with Nothing is also equal when it is "", so both cases return
        ' "".
        If strRawValue = Nothing Then
            Return strReturn
        End If
        Dim ch As Char
        For Each ch In strRawValue.ToCharArray()
            If IsNumeric(ch) Then strReturn &= ch
        Next

        Return strReturn
    End Function
    ''' <summary>
    ''' Copies row ID 1 of CompanyProfile into the ComPro_ fields; if that row is missing, the
    ''' fields keep their previous values.
    ''' </summary>
    Public Sub LoadCompanyProfile()
        Dim str As String = "SELECT CompanyName, Address1, Address2, Address3, Address4, Telephone, Fax, Email,Website, Remark, ReceiptFooter  FROM CompanyProfile WHERE ID = 1"
        Dim cmd As SqlCommand = New SqlCommand(str, moNetwork.gCnnPCE)
        Dim dtr As SqlDataReader = cmd.ExecuteReader
        While dtr.Read()
            moPublicValue.ComPro_Name = dtr("CompanyName").ToString
            moPublicValue.ComPro_Address1 = dtr("Address1").ToString
            moPublicValue.ComPro_Address2 = dtr("Address2").ToString
            moPublicValue.ComPro_Address3 = dtr("Address3").ToString
            moPublicValue.ComPro_Address4 = dtr("Address4").ToString
            moPublicValue.ComPro_Telephone = dtr("Telephone").ToString
            moPublicValue.ComPro_Fax = dtr("Fax").ToString
            moPublicValue.ComPro_Email = dtr("Email").ToString
            moPublicValue.ComPro_WebSite = dtr("Website").ToString
            moPublicValue.ComPro_Remark = dtr("Remark").ToString
            moPublicValue.ComPro_ReceiptFooter = dtr("ReceiptFooter").ToString
        End While
        ' The reader must be closed here, because other commands on the shared connection can't
        ' run while it is open.
        dtr.Close()
    End Sub
    ''' <summary>
    ''' Loads the document-number prefixes from Code row 1, then the posting-to-account login
    ''' settings, reusing one command for both queries.
    ''' </summary>
    Public Sub LoadInitial()
        Dim str As String = "SELECT * FROM Code WHERE ID = 1"
        Dim cmd As SqlCommand = New SqlCommand(str, moNetwork.gCnnPCE)
        Dim dtr As SqlDataReader = cmd.ExecuteReader
        While dtr.Read()
            moPublicValue.InitialDONo = dtr("InitialDONo").ToString
            moPublicValue.InitialPONo = dtr("InitialPONo").ToString
            moPublicValue.InitialSONo = dtr("InitialSONo").ToString
            moPublicValue.InitialProjectNo = dtr("InitialProjectNo").ToString
            moPublicValue.InitialQuotationNo = dtr("InitialQuotationNo").ToString
            moPublicValue.InitialRECNo = dtr("InitialREC").ToString
            moPublicValue.InitialADJNo = dtr("InitialADJ").ToString
            moPublicValue.InitialISSNo = dtr("InitialISS").ToString
            moPublicValue.InitialREQNo = dtr("InitialREQ").ToString
            moPublicValue.InitialINVNo = dtr("InitialINV").ToString
            moPublicValue.InitialRETNo = dtr("InitialRET").ToString
        End While
        ' Closing the first reader is required before the same command is executed again on the
        ' shared connection.
        dtr.Close()

        str = "SELECT * FROM PostToAccountSetting WHERE ID = 1"
        cmd.CommandText = str
        dtr = cmd.ExecuteReader
        While dtr.Read
            moPublicValue.PostToAcc_LoginID = dtr("LoginID").ToString
            moPublicValue.PostToAcc_LoginPassword = dtr("LoginPassword").ToString
            moPublicValue.PostToAcc_CustomerControlCode = dtr("CustomerControlCode").ToString
        End While
        dtr.Close()

    End Sub
    ''' <summary>
    ''' Recalculates Age for active members from their lunisolar birth year, and skips rows whose
    ''' DOBC_Year is missing or not numeric. When it finishes, it shows an information message.
    ''' </summary>
    Public Sub UpdateAllAge()
        Dim str As String = "SELECT * FROM Members WHERE Status = 1"
        Dim cmd As SqlCommand = New SqlCommand(str, moNetwork.gCnnPCE)
        Dim dts As DataSet = New DataSet
        Dim sdp As SqlDataAdapter = New SqlDataAdapter(cmd)
        ' The rows are loaded into memory first, so the UPDATE statements can run on the same
        ' connection while the loop goes through them.
        sdp.Fill(dts, "Members")
        Dim intRows As Integer = dts.Tables(0).Rows.Count

        Dim intCurrYear As Integer = cCalendar.GetYear(Now.Date)
        Dim intAge As Integer
        Dim intUpdateID As Integer
        Dim strYear As String

        For i As Integer = 0 To intRows - 1
            strYear = Nz(dts.Tables(0).Rows(i)("DOBC_Year"), "").ToString
            If IsNumeric(strYear) Then
                intUpdateID = dts.Tables(0).Rows(i)("ID")

                'Calculate Age
                intAge = intCurrYear - CDbl(strYear) + 1

                str = "UPDATE Members SET Age = " & intAge & " WHERE ID = " & intUpdateID
                cmd.CommandText = str
                cmd.ExecuteNonQuery()
            End If

        Next
        MsgBox("更新完毕", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' FileInfo.Length throws FileNotFoundException when the path does not exist.
    ''' </summary>
    Public Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim fiMyFile As New System.IO.FileInfo(MyFilePath)
        Return fiMyFile.Length
    End Function

    ''' <summary>
    ''' Attaches the IXTAVEL data and log files from the startup folder to the local SQLEXPRESS
    ''' instance, using Windows authentication. Any failure is shown as a message and leaves
    ''' constatus False.
    ''' </summary>
    Public Sub AttchDataBase()
        Try
            constatus = True
            Dim constr As String = ""
            constr = ".\SQLEXPRESS"

            con = New SqlConnection("Data Source=" + constr + ";Initial Catalog=master;Integrated Security=True")
            con.Open()
            Dim str As String
            Dim cmd As New SqlCommand
            Dim currdir As String = System.Windows.Forms.Application.StartupPath()

            ' The database files are attached under the fixed name IXTAVEL from the application's
            ' startup folder, through master on the local SQLEXPRESS instance.
            str = "sp_attach_db @dbname = N'IXTAVEL', " & vbCrLf & "@filename1 = @mdfFile, " & vbCrLf & "@filename2 = @ldfFile"
            cmd.CommandText = str
            cmd.Parameters.AddWithValue("@mdfFile", currdir & "\IXTAVEL.mdf")
            cmd.Parameters.AddWithValue("@ldfFile", currdir & "\IXTAVEL.ldf")
            cmd.Connection = con
            cmd.ExecuteNonQuery()
            con.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            constatus = False
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens its own connection to master on the given server and returns True when sysdatabases
    ''' has a row with that name. A failure to connect is not caught here and passes to the caller.
    ''' </summary>
    Public Function CheckDatabaseExists(ByVal server As String, ByVal database As String) As Boolean
        Dim connectionString As String = "Data Source=" & server & ";Initial Catalog=master;Integrated Security=True;"
        Dim sqlCreateDBQuery As String

        sqlCreateDBQuery = "select * from master.dbo.sysdatabases where name=@name"

        CheckDatabaseExists = False

        Using tmpConn = New SqlConnection(connectionString)
            tmpConn.Open()
            Using tmpCmd = New SqlCommand(sqlCreateDBQuery, tmpConn)
                tmpCmd.Parameters.AddWithValue("@name", database)
                Using tmpDR = tmpCmd.ExecuteReader()
                    CheckDatabaseExists = tmpDR.HasRows
                End Using
            End Using
        End Using

    End Function
    ''' <summary>Restores a grid's layout saved by saveLayout; with no file the designer layout stays.</summary>
    Public Sub loadLayout(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal Filename As String)
        If System.IO.File.Exists(Filename) Then grid.MainView.RestoreLayoutFromXml(Filename)
    End Sub
    ''' <summary>Saves a grid's layout for loadLayout. A write that fails, such as one the program folder
    ''' refuses to a user without rights, is shown as a message.</summary>
    Public Sub saveLayout(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal Filename As String)
        Try
            grid.MainView.SaveLayoutToXml(Filename)
        Catch ex As Exception
            MsgBox("Fail To Save Layout : " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>Takes a form's brand links, lnkBrand01 to lnkBrand08, off it and disposes them.</summary>
    Public Sub RemoveBrandLinks(ByVal frm As Form)
        For i As Integer = 1 To 8
            ' Looking up a control by name checks only the form's direct children, so a link
            ' placed inside a panel is not found and stays.
            Dim lnk As Control = frm.Controls("lnkBrand" & i.ToString("00"))
            If lnk IsNot Nothing Then
                frm.Controls.Remove(lnk)
                lnk.Dispose()
            End If
        Next
    End Sub
    ''' <summary>The SeqNo for a new detail line: one above the highest SeqNo in the table, so a line
    ''' added after a delete does not repeat one. The new row's own empty SeqNo is not counted.</summary>
    Public Function NextSeqNo(ByVal dt As DataTable) As Integer
        ' With SeqNo values 1, 2 and 5 the result is 6; an empty table makes MAX return DBNull,
        ' which gives 1.
        Dim objMaxSeq As Object = dt.Compute("MAX(SeqNo)", "")
        Return If(IsDBNull(objMaxSeq), 0, CInt(objMaxSeq)) + 1
    End Function
    ''' <summary>
    ''' Joins the integers with semicolons: {3, 7} gives "3;7". An empty array gives "", and Nothing
    ''' gives "Empty...".
    ''' </summary>
    Public Function ArrayToString(ByVal arr As Integer()) As String

        Dim strResult As String
        strResult = ""
        If arr Is Nothing Then
            strResult = "Empty..."
        Else
            For Each iCustType As Integer In arr
                strResult += IIf(strResult = "", "", ";") + iCustType.ToString
            Next
            strResult += ""
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' The new balance is worked out here from the balance the caller passes in. For example, 50
    ''' less a credit of 12.5 stores 37.5.
    ''' </summary>
    Public Sub UpdateCreditBalance(ByVal CurrentCredit As Double, ByVal MemberID As Integer, ByVal Credit As Double)
        Dim cmd As New SqlCommand("", moNetwork.gCnnPCE)
        Dim str As String = "UPDATE People SET CreditBalance = @CreditBalance WHERE ID = " & MemberID
        cmd.CommandText = str
        cmd.Parameters.Add("@CreditBalance", SqlDbType.Money).Value = CurrentCredit - Credit
        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Stores the caller's current points plus the points earned. For example, 120 plus 30 stores
    ''' 150.
    ''' </summary>
    Public Sub UpdatePointBalance(ByVal CurrentPoint As Integer, ByVal MemberID As Integer, ByVal GetPoint As Integer)
        Dim cmd As New SqlCommand("", moNetwork.gCnnPCE)
        Dim str As String = "UPDATE People SET PointBalance = @PointBalance WHERE ID = " & MemberID
        cmd.CommandText = str
        cmd.Parameters.Add("@PointBalance", SqlDbType.Int).Value = CurrentPoint + GetPoint
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' One specific OEM string uses the icon from PeopleAppsResource, and every other value uses
    ''' the one from Myresources. "$this.Icon" is the key the forms designer uses for a form's icon.
    ''' </summary>
    Public Sub LoadIcon(ByVal obj As Form)
        Dim OEMStr As String = moPublicValue.CurrOEMStr
        Select Case OEMStr
            Case "900241237869809JKLSJDF1293809SDFLSKDJFL234K3"
                obj.Icon = CType(PeopleAppsResource.GetObject("$this.Icon"), System.Drawing.Icon)
            Case Else
                obj.Icon = CType(Myresources.GetObject("$this.Icon"), System.Drawing.Icon)
        End Select

    End Sub

    ''' <summary>
    ''' Returns DBVersion_int from the first row of Version, converted to a string; if there are no
    ''' rows it returns Nothing.
    ''' </summary>
    Public Function GetDBVersion_int() As String
        Dim str As String = "SELECT DBVersion_int FROM Version"
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Return cmd.ExecuteScalar
    End Function


    Public Function IsConnected() As Boolean
        Dim Description As Integer = 0
        If InternetGetConnectedState(Description, 0) = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function IsValidEmail(ByVal email As String) As Boolean
        Dim r As New Regex("\S+@\S+\.\S+")
        If r.IsMatch(email) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Grid-column version of LoadDataToLookUpEdit. It binds the query result to a repository
    ''' lookup and shows the display column under ColumnName. The value column is added with its
    ''' visible flag set to False.
    ''' </summary>
    Public Sub LoadDataToLookUpEdit_Grid(ByVal str As String, ByVal ValueMember As String, ByVal DisplayMember As String, ByVal ColumnName As String, ByVal cbo As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit)
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Dim sda As New SqlDataAdapter(cmd)
        Dim dts As New DataSet
        Dim columns As LookUpColumnInfoCollection

        With cbo
            ' The old columns and data source are cleared first, so calling this again replaces
            ' the lookup's contents instead of adding to them.
            .Properties.Columns.Clear()
            .Properties.DataSource = Nothing
            sda.Fill(dts, "Category")
            .Properties.DataSource = dts.Tables("Category")
            .Properties.DisplayMember = DisplayMember
            .Properties.ValueMember = ValueMember

            columns = cbo.Properties.Columns
            columns.Add(New LookUpColumnInfo(DisplayMember, ColumnName, 0))
            columns.Add(New LookUpColumnInfo(ValueMember, "CategoryID", 0, FormatType.None, 0, False, HorzAlignment.Center))

        End With
    End Sub

    'Load Data To LookUpEdit, ADD Function, and Sort DisplayMember ASC
    Public Sub LoadDataToLookUpEdit_WithADDFunction(ByVal str As String, ByVal ValueMember As String, ByVal DisplayMember As String, ByVal ColumnName As String, ByVal cbo As DevExpress.XtraEditors.LookUpEdit)
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Dim sda As New SqlDataAdapter(cmd)
        Dim dts As New DataSet
        Dim columns As LookUpColumnInfoCollection

        With cbo
            .Properties.Columns.Clear()
            .Properties.DataSource = Nothing
            sda.Fill(dts, "Category")
            Dim intRows As Integer = dts.Tables(0).Rows.Count
            ' An extra row is added after the count is taken, so intRows is the index of that new
            ' row. Picking it gives the value -7 with the text "<<ADD NEW>>".
            dts.Tables(0).Rows.Add()
            dts.Tables(0).Rows(intRows).Item(ValueMember) = -7
            dts.Tables(0).Rows(intRows).Item(DisplayMember) = "<<ADD NEW>>"
            Dim dvTemp2 = New DataView(dts.Tables(0))
            ' The view is sorted ascending by display text, so where the added row appears depends
            ' on how its text sorts against the other rows.
            dvTemp2.Sort = DisplayMember & " ASC"

            .Properties.DataSource = dvTemp2
            .Properties.DisplayMember = DisplayMember
            .Properties.ValueMember = ValueMember

            columns = cbo.Properties.Columns
            columns.Add(New LookUpColumnInfo(DisplayMember, ColumnName, 0))
            columns.Add(New LookUpColumnInfo(ValueMember, "CategoryID", 0, FormatType.None, 0, False, HorzAlignment.Center))
        End With

    End Sub

    ''' <summary>
    ''' Binds the query result to a LookUpEdit, showing DisplayMember under the caption ColumnName
    ''' and storing ValueMember as the edit value.
    ''' </summary>
    Public Sub LoadDataToLookUpEdit(ByVal str As String, ByVal ValueMember As String, ByVal DisplayMember As String, ByVal ColumnName As String, ByVal cbo As DevExpress.XtraEditors.LookUpEdit)
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Dim sda As New SqlDataAdapter(cmd)
        Dim dts As New DataSet
        Dim columns As LookUpColumnInfoCollection

        With cbo
            .Properties.Columns.Clear()
            .Properties.DataSource = Nothing
            sda.Fill(dts, "Category")
            .Properties.DataSource = dts.Tables("Category")
            .Properties.DisplayMember = DisplayMember
            .Properties.ValueMember = ValueMember

            columns = cbo.Properties.Columns
            columns.Add(New LookUpColumnInfo(DisplayMember, ColumnName, 0))
            columns.Add(New LookUpColumnInfo(ValueMember, "CategoryID", 0, FormatType.None, 0, False, HorzAlignment.Center))

        End With
    End Sub
    ''' <summary>
    ''' Replaces the combo box items with the column's values as strings, in the order the query
    ''' returns them.
    ''' </summary>
    Public Sub LoadDatoToComboBox(ByVal str As String, ByVal Column As String, ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit)

        With cbo
            .Properties.Items.Clear()
            Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
            Dim dtr As SqlDataReader
            dtr = cmd.ExecuteReader
            While dtr.Read
                .Properties.Items.Add(dtr(Column).ToString())
            End While
            dtr.Close()
        End With
    End Sub

    ''' <summary>
    ''' Reads the counter in Setting row 1, adds one, writes it back and returns it: a stored 41
    ''' returns 42 and stores 42.
    ''' </summary>
    Public Function GetNewTransactionNo() As Integer
        Dim str As String = "SELECT CurrTransactionNo FROM Setting WHERE ID = 1"
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Dim intCurr As Integer = cmd.ExecuteScalar + 1
        str = "UPDATE Setting SET CurrTransactionNo = " & intCurr & " WHERE ID = 1"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        Return intCurr
    End Function

    ''' <summary>
    ''' Same as GetNewTransactionNo, but uses the separate counter in Setting row ID 2.
    ''' </summary>
    Public Function GetNewTransactionNo_TuitionFee() As Integer
        Dim str As String = "SELECT CurrTransactionNo FROM Setting WHERE ID = 2"
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Dim intCurr As Integer = cmd.ExecuteScalar + 1
        str = "UPDATE Setting SET CurrTransactionNo = " & intCurr & " WHERE ID = 2"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        Return intCurr
    End Function

    ''' <summary>
    ''' True when at least one People row has this CodeNo.
    ''' </summary>
    Public Function CheckCodeExist(ByVal CodeNo As String) As Boolean
        Dim str As String = "SELECT COUNT(*) FROM People WHERE CodeNo = @CodeNo"
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        cmd.Parameters.Add("@CodeNo", SqlDbType.NVarChar).Value = CodeNo
        If cmd.ExecuteScalar > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the member's ExpireDate is before now. A member with no date first gets
    ''' one three years ahead, so that call returns False. A code with no row gives Nothing, which
    ''' converts to the earliest date, so it returns True.
    ''' </summary>
    Public Function CheckMemberExpire(ByVal Code As String) As Boolean
        Dim str As String = "SELECT ExpireDate FROM People WHERE CodeNo = @CodeNo"
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Dim cmd2 As New SqlCommand("", moNetwork.gCnnPCE)
        cmd.Parameters.Add("@CodeNo", SqlDbType.NVarChar).Value = Code
        If IsDBNull(cmd.ExecuteScalar) Then
            str = "UPDATE People SET ExpireDate = @ExpireDate WHERE CodeNo = @CodeNo"
            cmd2.CommandText = str
            cmd2.Parameters.Add("@ExpireDate", SqlDbType.DateTime).Value = Now.AddYears(3)
            cmd2.Parameters.Add("@CodeNo", SqlDbType.NVarChar).Value = Code
            cmd2.ExecuteNonQuery()
        End If
        ' The query runs again here so that it sees the date written just above.
        Dim ExpireDate As Date = cmd.ExecuteScalar
        If ExpireDate < Now() Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Runs any SQL text on the shared connection and returns the number of rows affected, or -1
    ''' for statements that don't report a count.
    ''' </summary>
    Public Function RunSQLStatement_NonQuery(ByVal str As String) As Integer
        Dim cmd As New SqlCommand(str, moNetwork.gCnnPCE)
        Return cmd.ExecuteNonQuery()
    End Function
    ''' <summary>
    ''' Sends plain text over SMTP on port 587 with SSL enabled. The account ID is both the login
    ''' and the sender address.
    ''' </summary>
    Public Sub SendEmailTo(ByVal AccountID As String, ByVal Password As String, ByVal strContent As String, ByVal SendTo As String, ByVal EmailTitle As String)
        Dim SmtpServer As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient("smtp.gmail.com")
        Dim MailMessageObj As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage

        SmtpServer.Credentials = New System.Net.NetworkCredential(AccountID, Password)
        SmtpServer.EnableSsl = True
        SmtpServer.Port = 587

        MailMessageObj = New System.Net.Mail.MailMessage
        MailMessageObj.From = New System.Net.Mail.MailAddress(AccountID)
        MailMessageObj.To.Add(SendTo)
        MailMessageObj.Subject = EmailTitle
        MailMessageObj.Body = strContent
        SmtpServer.Send(MailMessageObj)
    End Sub

    ''' <summary>
    ''' Sends str as the body of a report to a fixed recipient, logging in with a fixed sender
    ''' account whose password comes from My.Settings.
    ''' </summary>
    Public Sub SendEmailToObvavik(ByVal str As String)
        Dim SmtpServer As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient("smtp.gmail.com")
        Dim MailMessageObj As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage

        SmtpServer.Credentials = New System.Net.NetworkCredential("report.sender@example.com", My.Settings.ReportSenderPassword)
        SmtpServer.EnableSsl = True
        SmtpServer.Port = 587

        MailMessageObj = New System.Net.Mail.MailMessage
        MailMessageObj.From = New System.Net.Mail.MailAddress("report.sender@example.com")
        MailMessageObj.To.Add("owner.inbox@example.com")
        MailMessageObj.Subject = "SyvaRo New User Report"
        MailMessageObj.Body = str
        SmtpServer.Send(MailMessageObj)
    End Sub

End Module
