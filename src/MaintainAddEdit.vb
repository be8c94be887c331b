''' <summary>
''' A form for adding or editing one maintenance service ticket. The caller sets Action to "ADD" or
''' "EDIT", and for an edit also sets ID, before showing the form. Load fills the pick lists from
''' active records and then, in edit mode, fills every field from the stored row. Choosing a
''' customer copies that customer's contact details into the form. Save reads all fields, inserts a
''' new ticket under a freshly issued code or updates the row by ID, and then enables Print. Print
''' looks the ticket up by the code shown in txtCode.
''' </summary>
Public Class MaintainAddEdit
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer
    Dim daCode As New clsCode
    Dim daService As New clsService
    ''' <summary>
    ''' Compared only with the exact strings "EDIT" and "ADD". Any other value shows the new-ticket
    ''' placeholder on load and makes Save do nothing.
    ''' </summary>
    Public Action As String
    ''' <summary>
    ''' Row key, read only in edit mode: it loads the record on open and is the update target on
    ''' save.
    ''' </summary>
    Public ID As Integer

    Private Sub MaintainAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        ' The lists are filled before the record is read so that the customer, category and status
        ' values assigned below have items to match.
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
        LoadDatoToComboBox("SELECT * FROM SalesPerson WHERE Status = 1 ORDER BY Name", "Name", cboServiceBy)
        LoadDatoToComboBox("SELECT * FROM Category_Service WHERE Status = 1 ORDER BY CategoryName", "CategoryName", cboServiceCategory)
        LoadDatoToComboBox("SELECT * FROM Category_CaseStatus WHERE Status = 1 ORDER BY CategoryName", "CategoryName", cboCaseStatus)
        ' Only active users with a non-empty email can be picked as recipients.
        LoadDatoToComboBox("SELECT * FROM Users WHERE Status = 1 AND Email <> '' ORDER BY Email", "Email", cboEmail)

        ' Defaults a new ticket to the current date and time; edit mode overwrites it from the
        ' stored row.
        cboServiceDate.DateTime = Now
        If Action = "EDIT" Then
            Dim dt As New DataTable
            ' Rows(0) assumes the ID returns at least one row; an empty result raises an exception
            ' here.
            dt = daService.GETServiceRecordsByID(ID)
            txtCode.Text = dt.Rows(0).Item("ServiceCode").ToString
            ' Setting the customer raises cboCustomer_EditValueChanged, which fills the address
            ' and contact fields from the customer master. The lines below then overwrite them
            ' with the values saved on the ticket. txtEmail is not reassigned, so it keeps the
            ' customer's current email.
            cboCustomer.EditValue = dt.Rows(0).Item("CustomerID")
            txtAddress1.Text = dt.Rows(0).Item("Address1").ToString
            txtAddress2.Text = dt.Rows(0).Item("Address2").ToString
            txtAddress3.Text = dt.Rows(0).Item("Address3").ToString
            txtContactPerson.Text = dt.Rows(0).Item("ContactPerson").ToString
            txtFaxNo.Text = dt.Rows(0).Item("FaxNo").ToString
            txtMobileNo.Text = dt.Rows(0).Item("MobileNo").ToString
            txtServiceCHarge.Text = dt.Rows(0).Item("ServiceCharge").ToString
            txtServiceDesc.Text = dt.Rows(0).Item("ServiceDesc").ToString
            txtServiceHour.Text = dt.Rows(0).Item("ServiceHour").ToString
            txtTelephone.Text = dt.Rows(0).Item("Telephone").ToString
            cboServiceBy.Text = dt.Rows(0).Item("ServiceBy")
            cboServiceCategory.Text = dt.Rows(0).Item("ServiceCategory").ToString
            cboServiceDate.DateTime = dt.Rows(0).Item("ServiceDate")
            ' Both dates stay empty when stored as null. A ticket saved from this form with these
            ' dates empty holds 1 January 2099 instead, so that date shows here when it is
            ' reopened.
            If Not IsDBNull(dt.Rows(0).Item("CloseDate")) Then cboCloseDate.EditValue = dt.Rows(0).Item("CloseDate")
            If Not IsDBNull(dt.Rows(0).Item("ReScheduleDate")) Then cboReScheduleDate.EditValue = dt.Rows(0).Item("ReScheduleDate")
            cboCaseStatus.Text = dt.Rows(0).Item("CaseStatus").ToString
            txtActionDesc.Text = dt.Rows(0).Item("ActionDesc").ToString
            ' Set before the email text because the checkbox handler clears cboEmail when the box
            ' is unticked.
            chkEmail.EditValue = dt.Rows(0).Item("EmailYesNo")
            cboEmail.Text = dt.Rows(0).Item("Email").ToString
            cboAutoRenewal.Text = dt.Rows(0).Item("AutoRenewal").ToString
            ' The record already exists, so it can be printed without saving first.
            btnPrint.Enabled = True
        Else
            ' Placeholder only; on a successful add, Save replaces it with the real code, which
            ' Print then uses for its lookup.
            txtCode.Text = "<<New Service Ticket No.>>"
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Reloads the customer list, for example after customers were changed elsewhere.
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
    End Sub

    Private Sub cboCustomer_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.EditValueChanged
        ' Skips the lookup when no customer is selected, such as when the value is cleared.
        If cboCustomer.EditValue = Nothing Then Exit Sub
        Dim dt As New DataTable
        ' Any manual edits in these contact fields are lost whenever the customer changes. If the
        ' customer has no detail row, the fields keep their old values.
        dt = daCustomer.GetCustomerDetail(cboCustomer.EditValue)
        If dt.Rows.Count > 0 Then
            txtAddress1.Text = dt.Rows(0).Item("Address1").ToString
            txtAddress2.Text = dt.Rows(0).Item("Address2").ToString
            txtAddress3.Text = dt.Rows(0).Item("Address3").ToString
            txtContactPerson.Text = dt.Rows(0).Item("ContactPerson").ToString
            txtTelephone.Text = dt.Rows(0).Item("Telephone").ToString
            txtMobileNo.Text = dt.Rows(0).Item("MobileNo").ToString
            txtFaxNo.Text = dt.Rows(0).Item("FaxNo").ToString
            txtEmail.Text = dt.Rows(0).Item("Email").ToString
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' EditValue is converted to Integer implicitly, so it must hold a customer ID at this
        ' point.
        Dim CustomerID As Integer = cboCustomer.EditValue
        Dim CustomerName As String = cboCustomer.Text
        Dim Address1 As String = txtAddress1.Text
        Dim Address2 As String = txtAddress2.Text
        Dim Address3 As String = txtAddress3.Text
        Dim ContactPerson As String = txtContactPerson.Text
        Dim Telephone As String = txtTelephone.Text
        Dim FaxNo As String = txtFaxNo.Text
        Dim MobileNo As String = txtMobileNo.Text
        Dim ServiceCategory As String = cboServiceCategory.Text
        Dim ServiceDesc As String = txtServiceDesc.Text
        Dim LastUpdateDate As Date = Now
        Dim ServiceDate As Date = cboServiceDate.DateTime
        ' Non-numeric input falls back to 0: "abc" or an empty box gives 0, while "1.5" passes the
        ' check and converts to 1.5.
        Dim ServiceHour As Double = IIf(IsNumeric(txtServiceHour.Text) = False, 0, txtServiceHour.Text)
        ' Same rule as the service hours: text that is not numeric, including an empty box, saves
        ' as a charge of 0.
        Dim ServiceCharge As Decimal = IIf(IsNumeric(txtServiceCHarge.Text) = False, 0, txtServiceCHarge.Text)
        Dim ServiceBy As String = cboServiceBy.Text
        Dim TicketNo As String
        Dim ActionDesc As String = txtActionDesc.Text
        Dim CaseStatus As String = cboCaseStatus.Text
        ' An empty date is stored as 1 January 2099 rather than null, for both the reschedule and
        ' close dates.
        Dim ReScheduleDate As Date = IIf(cboReScheduleDate.EditValue Is Nothing, New Date(2099, 1, 1), cboReScheduleDate.DateTime)
        Dim CloseDate As Date = IIf(cboCloseDate.EditValue Is Nothing, New Date(2099, 1, 1), cboCloseDate.DateTime)
        Dim Email As String = cboEmail.Text
        ' Three separate email values go to the database: the tick state, the chosen user email,
        ' and the customer email shown in txtEmail.
        Dim EmailYesNo As Boolean = chkEmail.Checked
        Dim AutoRenewal As String = cboAutoRenewal.Text
        Dim EmailAddress As String = txtEmail.Text
        If Action = "ADD" Then
            ' The code is fetched and shown before the insert so that Print can find the record by
            ' txtCode. The counter is advanced only after a successful insert, so a failed insert
            ' reuses the same code on the next try.
            TicketNo = daCode.GetNewServiceCode()
            txtCode.Text = TicketNo
            If daService.INSERT2ServicesRecords("MAINTENANCE", _
                                               CustomerID, _
                                               CustomerName, _
                                               Address1, _
                                               Address2, _
                                               Address3, _
                                               ContactPerson, _
                                               Telephone, _
                                               FaxNo, _
                                               MobileNo, _
                                               ServiceCategory, _
                                               ServiceDesc, _
                                               LastUpdateDate, _
                                               ServiceDate, _
                                               ServiceHour, _
                                               ServiceCharge, _
                                               ServiceBy, _
                                               TicketNo, _
                                               CloseDate, _
                                               ReScheduleDate, _
                                               ActionDesc, _
                                               CaseStatus, _
                                               EmailYesNo, _
                                               Email, _
                                               AutoRenewal, _
                                               EmailAddress _
                                               ) = True Then
                MsgBox("Save Successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                daCode.UpdateServiceCode()
                btnPrint.Enabled = True
                ' Disabling Save stops a second click from inserting another ticket with a newly
                ' issued code.
                btnSave.Enabled = False
            End If
        ElseIf Action = "EDIT" Then
            ' No ticket code is passed, so an edit never changes the ticket's code.
            If daService.UPDATE2ServicesRecords(ID, _
                                               CustomerID, _
                                               CustomerName, _
                                               Address1, _
                                               Address2, _
                                               Address3, _
                                               ContactPerson, _
                                               Telephone, _
                                               FaxNo, _
                                               MobileNo, _
                                               ServiceCategory, _
                                               ServiceDesc, _
                                               LastUpdateDate, _
                                               ServiceDate, _
                                               ServiceHour, _
                                               ServiceCharge, _
                                               ServiceBy, _
                                               CloseDate, _
                                               ReScheduleDate, _
                                               ActionDesc, _
                                               CaseStatus, _
                                               EmailYesNo, _
                                               Email, _
                                               AutoRenewal, _
                                               EmailAddress _
                                               ) = True Then
                MsgBox("Save Successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                btnSave.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim re As New CommonPrint
        Dim ds As New DataSet
        Dim dtCompanyProfile As New DataTable
        Dim dtDate As New DataTable
        Dim dt As New DataTable
        Dim dtTemp As New DataTable

        dtCompanyProfile = daCompanyProfile.GetCompanyProfile
        ' Uses the code shown in txtCode, which holds the real ticket code after a successful add
        ' or on any edit.
        dtDate = daService.GETServiceRecordsByCode(txtCode.Text)
        ' Copies are added because a DataTable that already belongs to another DataSet cannot be
        ' added to a new one.
        dtTemp = dtCompanyProfile.Copy
        dt = dtDate.Copy

        ' The report receives the company profile as the first table and the service record as the
        ' second.
        ds.Tables.Add(dtTemp)
        ds.Tables.Add(dt)

        re.Text = "SERVICE FORM"
        re.ReportCategory = ReportCategory.ServiceReportO3
        re.ds = ds
        re.ShowDialog()
    End Sub

    Private Sub btnAddNewServiceCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewServiceCategory.Click
        Dim frm As New Category_Service
        frm.ShowDialog()
        ' Reloads after the dialog closes so a newly added category can be picked straight away.
        LoadDatoToComboBox("SELECT * FROM Category_Service WHERE Status = 1 ORDER BY CategoryName", "CategoryName", cboServiceCategory)
    End Sub

    Private Sub btnNewCaseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCaseStatus.Click
        Dim frm As New Category_CaseStatus
        frm.ShowDialog()
        ' Reloads after the dialog closes so a newly added case status appears in the list.
        LoadDatoToComboBox("SELECT * FROM Category_CaseStatus WHERE Status = 1 ORDER BY CategoryName", "CategoryName", cboCaseStatus)
    End Sub

    Private Sub chkEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmail.CheckedChanged
        If chkEmail.Checked = True Then
            ' Ticking the box makes the recipient list editable.
            cboEmail.Properties.ReadOnly = False
        Else
            ' Unticking locks the list and clears it, so Save does not keep a recipient for a
            ' ticket that sends no email.
            cboEmail.Properties.ReadOnly = True
            cboEmail.EditValue = Nothing
        End If
    End Sub

    Private Sub btnNewCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCustomer.Click
        Dim frmCustomer As New CustomerDetail
        frmCustomer.Action = "ADD"
        frmCustomer.ShowDialog()
        ' Reloads so the new customer appears in the list; the current selection is not changed to
        ' that customer.
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomer)
    End Sub
End Class
