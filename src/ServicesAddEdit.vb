''' <summary>
''' A Windows form for creating or editing one service ticket. The caller sets Action to "ADD" or
''' "EDIT" and, for an edit, sets ID before showing the form. Load fills the pickers from active
''' rows and, on EDIT, copies the stored record into the controls. Choosing a customer copies that
''' customer's contact details into the text fields. Save inserts the ticket with a newly issued
''' code or updates it by ID, then can email a summary using the stored Gmail settings. Print looks
''' the record up by the code in txtCode, so it only makes sense after the ticket has a real code.
''' </summary>
Public Class ServicesAddEdit

    Private daCompanyProfile As New clsCompanyProfile
    Private daCustomer As New clsCustomer
    Private daCode As New clsCode
    Private daService As New clsService

    ''' <summary>
    ''' Compared exactly with "ADD" and "EDIT". Any other value makes Load take the new-ticket
    ''' branch, and Save then neither inserts nor updates, so it returns with no message.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Used only in EDIT mode, as the key for both the read in Load and UPDATE2ServicesRecords.
    ''' </summary>
    Public ID As Integer

    Private Sub ServicesAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadIcon(Me)

        'populate value
        Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", Me.cboCustomer)
        ' These pickers are bound by display column, so the ticket stores the chosen text and not
        ' a key.
        Call LoadDatoToComboBox("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "Name", Me.cboServiceBy)
        Call LoadDatoToComboBox("SELECT * FROM Category_Service WHERE Status = 1 ORDER BY CategoryName", "CategoryName", Me.cboServiceCategory)
        Call LoadDatoToComboBox("SELECT * FROM Category_CaseStatus WHERE Status = 1 ORDER BY CategoryName", "CategoryName", Me.cboCaseStatus)
        Call LoadDatoToComboBox("SELECT * FROM Users WHERE Status = 1 AND Email <> '' ORDER BY Email", "Email", Me.cboEmail)
        ' This defaults the date for new tickets; EDIT overwrites it from the record.
        Me.cboServiceDate.DateTime = Now

        If Action = "EDIT" Then
            Dim rs As New DataTable

            ' The code below reads Rows(0) without checking the row count, so ID must match an
            ' existing record.
            rs = daService.GETServiceRecordsByID(ID)

            Me.txtCode.Text = rs.Rows(0)("ServiceCode").ToString
            ' Setting EditValue raises cboCustomer_EditValueChanged, which fills the address
            ' fields from the customer's current details. The lines after it then overwrite those
            ' fields with the ticket's stored values. txtEmail is not set from the ticket, so it
            ' keeps the customer's current email.
            Me.cboCustomer.EditValue = rs.Rows(0)("CustomerID")
            Me.txtAddress1.Text = rs.Rows(0)("Address1").ToString
            Me.txtAddress2.Text = rs.Rows(0)("Address2").ToString
            Me.txtAddress3.Text = rs.Rows(0)("Address3").ToString
            Me.txtContactPerson.Text = rs.Rows(0)("ContactPerson").ToString
            Me.txtFaxNo.Text = rs.Rows(0)("FaxNo").ToString
            Me.txtMobileNo.Text = rs.Rows(0)("MobileNo").ToString
            Me.txtServiceCHarge.Text = rs.Rows(0)("ServiceCharge").ToString
            Me.txtServiceDesc.Text = rs.Rows(0)("ServiceDesc").ToString
            Me.txtServiceHour.Text = rs.Rows(0)("ServiceHour").ToString
            Me.txtTelephone.Text = rs.Rows(0)("Telephone").ToString
            Me.cboServiceBy.Text = rs.Rows(0)("ServiceBy")
            Me.cboServiceCategory.Text = rs.Rows(0)("ServiceCategory").ToString
            Me.cboServiceDate.DateTime = rs.Rows(0)("ServiceDate")

            ' The date picker is only set when the column holds a value. Otherwise it stays empty,
            ' and Save turns an empty picker into a fixed date.
            If IsDBNull(rs.Rows(0)("CloseDate")) = False Then
                Me.cboCloseDate.EditValue = rs.Rows(0)("CloseDate")
            End If

            If IsDBNull(rs.Rows(0)("ReScheduleDate")) = False Then
                Me.cboReScheduleDate.EditValue = rs.Rows(0)("ReScheduleDate")
            End If

            Me.cboCaseStatus.Text = rs.Rows(0)("CaseStatus").ToString
            Me.txtActionDesc.Text = rs.Rows(0)("ActionDesc").ToString

            ' Setting the checkbox raises chkEmail_CheckedChanged, which clears cboEmail when the
            ' box is unchecked. The address is therefore loaded on the next line, after that
            ' handler has run.
            Me.chkEmail.EditValue = rs.Rows(0)("EmailYesNo")
            Me.cboEmail.Text = rs.Rows(0)("Email").ToString
            Me.cboAutoRenewal.Text = rs.Rows(0)("AutoRenewal").ToString

            ' Print is enabled only once a stored ticket exists: here for an edit, or after a
            ' successful insert in Save.
            Me.btnPrint.Enabled = True
        Else
            ' A placeholder only. Save replaces it with the real code, and Print looks records up
            ' by this text.
            Me.txtCode.Text = "<<New Service Ticket No.>>"
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", Me.cboCustomer)
    End Sub

    Private Sub cboCustomer_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.EditValueChanged
        ' This skips the lookup when the customer is cleared, for example when the list is
        ' reloaded.
        If Me.cboCustomer.EditValue = Nothing Then Exit Sub

        Dim rs As New DataTable
        ' EditValue is the lookup's key column, which is ID in the LoadDataToLookUpEdit calls.
        rs = daCustomer.GetCustomerDetail(Me.cboCustomer.EditValue)

        ' If no customer row comes back, the fields keep whatever they already held.
        If rs.Rows.Count > 0 Then
            Me.txtAddress1.Text = rs.Rows(0)("Address1").ToString
            Me.txtAddress2.Text = rs.Rows(0)("Address2").ToString
            Me.txtAddress3.Text = rs.Rows(0)("Address3").ToString
            Me.txtContactPerson.Text = rs.Rows(0)("ContactPerson").ToString
            Me.txtTelephone.Text = rs.Rows(0)("Telephone").ToString
            Me.txtMobileNo.Text = rs.Rows(0)("MobileNo").ToString
            Me.txtFaxNo.Text = rs.Rows(0)("FaxNo").ToString
            Me.txtEmail.Text = rs.Rows(0)("Email").ToString
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save stops here if any rule on the validation provider fails.
        If DxValidationProvider1.Validate = False Then Exit Sub

        Dim _CustomerID As Integer, _ServiceHour As Double
        Dim _CustomerName, _Address1, _Address2, _Address3, _Email, _AutoRenewal As String
        Dim _ContactPerson, _Telephone, _FaxNo, _MobileNo As String
        Dim _ServiceCategory, _ServiceDesc As String
        Dim _ServiceCharge As Decimal
        Dim _ServiceDate, _EntryDate, _CloseDate, _ReScheduleDate As Date
        Dim _ServiceBy, _ServiceCode As String
        Dim _CaseStatus, _ActionDesc, _ServiceEmail As String
        Dim _SendEmail, _Saved As Boolean
        Dim BodyMsg As String

        ' The lookup's key value becomes the customer ID; its display text is saved separately as
        ' the name.
        _CustomerID = Me.cboCustomer.EditValue
        _CustomerName = Me.cboCustomer.Text
        _Address1 = Me.txtAddress1.Text
        _Address2 = Me.txtAddress2.Text
        _Address3 = Me.txtAddress3.Text
        _ContactPerson = Me.txtContactPerson.Text
        _Telephone = Me.txtTelephone.Text
        _FaxNo = Me.txtFaxNo.Text
        _MobileNo = Me.txtMobileNo.Text
        _ServiceCategory = Me.cboServiceCategory.Text
        _ServiceDesc = Me.txtServiceDesc.Text
        _EntryDate = Now
        _ServiceDate = Me.cboServiceDate.DateTime
        ' Like the charge, non-numeric or blank hour text is saved as 0.
        _ServiceHour = IIf(IsNumeric(Me.txtServiceHour.Text) = False, 0, Me.txtServiceHour.Text)
        ' IIf picks the text or 0 as an Object, and the assignment converts it. For example,
        ' "12.50" becomes 12.5 and "" becomes 0.
        _ServiceCharge = IIf(IsNumeric(Me.txtServiceCHarge.Text) = False, 0, Me.txtServiceCHarge.Text)
        _ServiceBy = Me.cboServiceBy.Text
        _ActionDesc = Me.txtActionDesc.Text
        _CaseStatus = Me.cboCaseStatus.Text
        ' When a picker is empty, the fixed date #1/1/2099# is saved in its place. Otherwise the
        ' picked DateTime is saved.
        _CloseDate = IIf(Me.cboCloseDate.EditValue Is Nothing, #1/1/2099#, Me.cboCloseDate.DateTime)
        _ReScheduleDate = IIf(Me.cboReScheduleDate.EditValue Is Nothing, #1/1/2099#, Me.cboReScheduleDate.DateTime)


        _ServiceEmail = Me.cboEmail.Text ' ServiceEmail
        _SendEmail = Me.chkEmail.Checked

        _AutoRenewal = Me.cboAutoRenewal.Text
        _Email = Me.txtEmail.Text

        If Action = "ADD" Then
            ' The new code is shown in txtCode before the insert runs. UpdateServiceCode is called
            ' only if INSERT2ServicesRecords reports success.
            _ServiceCode = daCode.GetNewServiceCode()
            Me.txtCode.Text = _ServiceCode
            If daService.INSERT2ServicesRecords("SERVICE", _CustomerID, _
                                               _CustomerName, _
                                               _Address1, _Address2, _Address3, _
                                               _ContactPerson, _Telephone, _FaxNo, _MobileNo, _
                                               _ServiceCategory, _ServiceDesc, _EntryDate, _
                                               _ServiceDate, _ServiceHour, _ServiceCharge, _
                                               _ServiceBy, _ServiceCode, _CloseDate, _ReScheduleDate, _
                                               _ActionDesc, _CaseStatus, _SendEmail, _ServiceEmail, _
                                               _AutoRenewal, _Email) Then
                daCode.UpdateServiceCode()
                _Saved = True
                Me.btnPrint.Enabled = True
                ' Save is disabled after a successful insert because Action stays "ADD", and a
                ' second click would insert another ticket.
                Me.btnSave.Enabled = False
            End If

        ElseIf Action = "EDIT" Then
            ' No service code is passed here, so an edit keeps the ticket's existing code.
            If daService.UPDATE2ServicesRecords(ID, _CustomerID, _
                                               _CustomerName, _
                                               _Address1, _Address2, _Address3, _
                                               _ContactPerson, _Telephone, _FaxNo, _MobileNo, _
                                               _ServiceCategory, _ServiceDesc, _EntryDate, _
                                               _ServiceDate, _ServiceHour, _ServiceCharge, _
                                               _ServiceBy, _CloseDate, _ReScheduleDate, _
                                               _ActionDesc, _CaseStatus, _SendEmail, _ServiceEmail, _
                              _AutoRenewal, _Email) Then
                _Saved = True
                Me.btnSave.Enabled = False
            End If
        End If


        ' If neither branch saved, Save returns without an email or a message.
        If _Saved = False Then Exit Sub

        ' The email is sent only when the box is ticked, a recipient is present and both Gmail
        ' settings are non-empty. If any of these fails, it is skipped silently and the success
        ' message still shows.
        If chkEmail.Checked = True Then
            If Me.cboEmail.Text <> "" Then
                If moOptionSetting.OS_GmailID <> "" And moOptionSetting.OS_GmailPassword <> "" Then
                    ' The body is built from the current control text, not from the saved
                    ' variables. The ticket number therefore comes from txtCode, which holds the
                    ' new code after an insert.
                    BodyMsg = "Doc No. : " & txtCode.Text & vbCrLf
                    BodyMsg = BodyMsg & "Customer Name : " & cboCustomer.Text & vbCrLf
                    BodyMsg = BodyMsg & "Address : " & txtAddress1.Text & ", " & txtAddress2.Text & ", " & txtAddress3.Text & vbCrLf
                    BodyMsg = BodyMsg & "Contact Person : " & txtContactPerson.Text & vbCrLf
                    BodyMsg = BodyMsg & "Office No. : " & txtTelephone.Text & vbCrLf
                    BodyMsg = BodyMsg & "Mobile No. : " & txtMobileNo.Text & vbCrLf
                    BodyMsg = BodyMsg & "Email : " & txtEmail.Text & vbCrLf
                    BodyMsg = BodyMsg & "Service Category : " & cboServiceCategory.Text & vbCrLf
                    BodyMsg = BodyMsg & "Service Info : " & txtServiceDesc.Text & vbCrLf
                    BodyMsg = BodyMsg & "Date : " & cboServiceDate.DateTime & vbCrLf
                    ' The arguments are passed in this order: sender account, password, body text,
                    ' recipient from cboEmail, and the subject "Service Order".
                    SendEmailTo(moOptionSetting.OS_GmailID, moOptionSetting.OS_GmailPassword, BodyMsg, Me.cboEmail.Text, "Service Order")
                End If
            End If
        End If

        MsgBox("Save Successfully", MsgBoxStyle.Information)

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim formDataPrinting As New CommonPrint
        Dim rds As New DataSet
        Dim rs, rs_2 As New DataTable
        Dim rs1, rs2 As DataTable


        rs = daCompanyProfile.GetCompanyProfile
        ' The ticket is found by the code shown in txtCode, not by ID.
        rs_2 = daService.GETServiceRecordsByCode(txtCode.Text)

        rs1 = New DataTable
        rs2 = New DataTable
        ' A DataTable can belong to only one DataSet, so copies are added. This avoids an error if
        ' the returned tables already belong to another set.
        rs1 = rs.Copy
        rs2 = rs_2.Copy

        ' Adding order fixes the table indexes: the company profile is table 0 and the service
        ' record is table 1.
        rds.Tables.Add(rs1)
        rds.Tables.Add(rs2)

        formDataPrinting.Text = "SERVICE FORM"
        formDataPrinting.ReportCategory = ReportCategory.ServiceReportO3
        formDataPrinting.ds = rds
        formDataPrinting.ShowDialog()

    End Sub

    Private Sub btnAddNewServiceCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewServiceCategory.Click
        Dim NewScreen As New Category_Service
        NewScreen.ShowDialog()

        ' The list is reloaded after the dialog closes, so categories added there appear at once.
        Call LoadDatoToComboBox("SELECT * FROM Category_Service WHERE Status = 1 ORDER BY CategoryName", "CategoryName", Me.cboServiceCategory)
    End Sub

    Private Sub btnNewCaseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCaseStatus.Click
        Dim NewScreen As New Category_CaseStatus
        NewScreen.ShowDialog()

        ' The list is reloaded after the dialog closes, so statuses added there can be chosen.
        Call LoadDatoToComboBox("SELECT * FROM Category_CaseStatus WHERE Status = 1 ORDER BY CategoryName", "CategoryName", Me.cboCaseStatus)
    End Sub

    Private Sub chkEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmail.CheckedChanged
        If chkEmail.Checked = True Then
            cboEmail.Properties.ReadOnly = False
        Else
            ' Unticking locks the recipient field and clears it, so Save's email step is skipped
            ' as well.
            cboEmail.Properties.ReadOnly = True
            cboEmail.EditValue = Nothing
        End If
    End Sub

    Private Sub btnNewCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCustomer.Click
        Dim NewScreen As New CustomerDetail
        NewScreen.Action = "ADD"
        NewScreen.ShowDialog()

        ' The list is reloaded so a customer created in the dialog can be picked right away.
        Call LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", Me.cboCustomer)
    End Sub

    Private Sub cboEmail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmail.SelectedIndexChanged
        If Me.cboEmail.EditValue <> Nothing Then
            ' Picking an address ticks the box, which raises chkEmail_CheckedChanged and unlocks
            ' the field.
            chkEmail.Checked = True
        End If
    End Sub

    Private Sub cboServiceBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboServiceBy.SelectedIndexChanged
        If Me.cboServiceBy.Text <> "" Then
            ' The recipient is filled from the Users row whose UserName equals the chosen service
            ' person's name.
            Me.cboEmail.Text = GetUserEmailByName(Me.cboServiceBy.Text)
        End If
    End Sub

    Private Function GetUserEmailByName(ByVal UserName As String) As String
        Dim sSQL As String
        Dim mCmd As SqlClient.SqlCommand

        ' The name is passed as a parameter, and only active users (Status = 1) match.
        sSQL = "SELECT Email FROM Users WHERE UserName = @UserName AND Status = 1"
        ' This uses the shared connection gCnnPCE. It must already be open, because ExecuteScalar
        ' does not open it.
        mCmd = New SqlClient.SqlCommand(sSQL, gCnnPCE)
        mCmd.Parameters.AddWithValue("@UserName", UserName)
        ' ExecuteScalar returns the first column of the first row, or Nothing when no user
        ' matches.
        GetUserEmailByName = mCmd.ExecuteScalar
    End Function

End Class
