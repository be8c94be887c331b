''' <summary>
''' Adds or edits one car record tied to a customer. The caller sets ID and Action ("ADD" or "EDIT")
''' before showing the form. Load fills the customer and car-type lists, and in EDIT mode copies the
''' stored row into the controls, keeping the loaded car number in TempCarNo. Save and the check
''' button both compare against TempCarNo, so an edited car can keep its own number without failing
''' the duplicate check. Saving goes through clsCars insert or update, and the form closes only when
''' that call returns True.
''' </summary>
Public Class CarProfile
    Public ID As Integer, Action As String
    Private LoadMode As Boolean
    Private daCars As New clsCars
    Private TempCarNo As String
    Private Sub CarProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)

        LoadMode = True
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomerName)
        LoadDatoToComboBox("SELECT DISTINCT CarType FROM Cars WHERE Status = 1", "CarType", cboCarType)
        If Action = "EDIT" Then
            LoadDetail()
        ElseIf Action = "ADD" Then
            ' A new car gets no active value from this form, since INSERT2Cars is not passed one.
            chkActive.Enabled = False

        End If
        LoadMode = False


    End Sub

    Private Sub LoadDetail()
        Dim dt As New DataTable
        dt = daCars.GetCarByID(ID)

        ' With no matching row the controls stay blank and TempCarNo stays Nothing, so in EDIT
        ' mode any typed number counts as changed and gets the duplicate check.
        If dt.Rows.Count = 0 Then
            Exit Sub

        End If

        TempCarNo = dt.Rows(0)("CarNo").ToString
        txtCarNo.Text = dt.Rows(0)("CarNo").ToString
        cboCarType.Text = dt.Rows(0)("CarType").ToString
        cboCustomerName.EditValue = dt.Rows(0)("CustomerID")
        chkActive.EditValue = dt.Rows(0)("Active")

    End Sub

    Private Sub btnAddCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomer.Click
        Dim oCustf As New CustomerDetail
        oCustf.Action = "ADD"
        oCustf.ShowDialog()
        ' The customer list is reloaded after the dialog closes so that a customer just added
        ' there can be picked at once.
        LoadDataToLookUpEdit("SELECT * FROM CustomerListView WHERE Status = 1 ORDER BY Name", "ID", "Name", "Name", cboCustomerName)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboCustomerName.EditValue Is Nothing Then
            MsgBox("Please Select Custoner", MsgBoxStyle.Exclamation)
            cboCustomerName.Focus()
            Exit Sub

        End If
        If txtCarNo.Text = "" Then
            MsgBox("Please Fill In Car No.", MsgBoxStyle.Exclamation)
            txtCarNo.Focus()
            Exit Sub

        End If

        '----------------------------------------------
        Dim CustID As Integer = cboCustomerName.EditValue
        Dim CarNo As String = txtCarNo.Text
        Dim CarType As String = cboCarType.Text
        ' The checkbox value is converted to Integer here, but only the EDIT path passes it on.
        Dim Active As Integer = chkActive.EditValue
        '----------------------------------------------
        If Action = "ADD" Then
            If daCars.CheckCarNoExist(txtCarNo.Text) Then
                MsgBox("Car No. Already Exist", MsgBoxStyle.Exclamation)
                Exit Sub

            End If
            If daCars.INSERT2Cars(CustID, CarNo, CarType) Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Me.Close()

            End If
        ElseIf Action = "EDIT" Then
            ' The duplicate lookup runs only when the number differs from the one loaded, by exact
            ' string comparison: loaded "AB12" and typed "AB12" skip it, while typed "ab12" runs
            ' it.
            If TempCarNo <> txtCarNo.Text Then
                If daCars.CheckCarNoExist(txtCarNo.Text) Then
                    MsgBox("Car No. Already Exist", MsgBoxStyle.Exclamation)
                    Exit Sub

                End If
            End If
            If daCars.UPDATE2Cars(ID, CustID, CarNo, CarType, Active) Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Me.Close()

            End If
        End If
        '----------------------------------------------

    End Sub

    Private Sub btnCheckValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckValid.Click
        ' An empty number returns without changing picValidCarNo, so it keeps whatever it showed
        ' before.
        If txtCarNo.Text = "" Then
            Exit Sub

        End If
        If Action = "ADD" Then
            If Not daCars.CheckCarNoExist(txtCarNo.Text) Then
                picValidCarNo.Visible = True

            Else
                MsgBox("Car No. Already Exist", MsgBoxStyle.Exclamation)
                picValidCarNo.Visible = False

            End If

        ElseIf Action = "EDIT" Then
            If TempCarNo <> txtCarNo.Text Then
                If daCars.CheckCarNoExist(txtCarNo.Text) Then
                    MsgBox("Car No. Already Exist", MsgBoxStyle.Exclamation)
                    picValidCarNo.Visible = False

                    Exit Sub

                Else
                    picValidCarNo.Visible = True

                End If

            Else
                picValidCarNo.Visible = True

            End If
        End If
    End Sub

    Private Sub txtCarNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCarNo.KeyDown
        ' Pressing Enter runs the same validity check, then moves focus to the car type box.
        If e.KeyCode = 13 Then
            btnCheckValid_Click(sender, e)
            cboCarType.Focus()
        End If
    End Sub
End Class
