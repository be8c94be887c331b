''' <summary>
''' A settings form that loads and saves login, password and active flags for three third-party
''' settings rows with IDs 1, 2 and 3, through one shared clsThirdParty instance. On load it fills
''' the matching controls from every row returned by LoadAllSetting. On save it writes all three
''' rows back under the same fixed IDs. Only ID 2 uses the Other01 sender field.
''' </summary>
Public Class Evernote

    Private daThirdParty As New clsThirdParty
    Private Sub Evernote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)

        Dim tblSetting As New DataTable
        Dim lngCounter As Integer
        tblSetting = daThirdParty.LoadAllSetting
        ' Rows whose ID is not 1, 2 or 3 are skipped. If an ID has no row, its controls keep their
        ' designer values. If an ID appears twice, the later row wins.
        For lngCounter = 0 To tblSetting.Rows.Count - 1
            If tblSetting.Rows(lngCounter).Item("ID") = 1 Then
                'Evernote
                txtLoginID_Evernote.Text = tblSetting.Rows(lngCounter).Item("LoginID").ToString
                txtLoginPassword_Evernote.Text = tblSetting.Rows(lngCounter).Item("LoginPassword").ToString
                ' Active is assigned as-is, not through ToString, so the check editor receives the
                ' stored value.
                chkEvernote.EditValue = tblSetting.Rows(lngCounter).Item("Active")
            End If
            If tblSetting.Rows(lngCounter).Item("ID") = 2 Then
                'iSMS
                txtLoginID_iSMS.Text = tblSetting.Rows(lngCounter).Item("LoginID").ToString
                txtLoginPassword_iSMS.Text = tblSetting.Rows(lngCounter).Item("LoginPassword").ToString
                txtOther01_SenderID.Text = tblSetting.Rows(lngCounter).Item("Other01").ToString
                chkiSMS.EditValue = tblSetting.Rows(lngCounter).Item("Active")
            End If
            If tblSetting.Rows(lngCounter).Item("ID") = 3 Then
                'Gmail
                txtLoginID_Gmail.Text = tblSetting.Rows(lngCounter).Item("LoginID").ToString
                txtLoginPassword_Gmail.Text = tblSetting.Rows(lngCounter).Item("LoginPassword").ToString
                chkGmail.EditValue = tblSetting.Rows(lngCounter).Item("Active")
            End If
        Next

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The fixed IDs here must match the ones tested in Evernote_Load. Unused Other fields are sent
    ''' as empty strings.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save Evernote
        daThirdParty.SaveSetting(1, _
                                 txtLoginID_Evernote.Text, txtLoginPassword_Evernote.Text, "", "", chkEvernote.EditValue)

        ' Save iSMS
        daThirdParty.SaveSetting(2, _
                                  txtLoginID_iSMS.Text, txtLoginPassword_iSMS.Text, txtOther01_SenderID.Text, "", chkiSMS.EditValue)

        ' Save Gmail
        daThirdParty.SaveSetting(3, _
                                 txtLoginID_Gmail.Text, txtLoginPassword_Gmail.Text, "", "", chkGmail.EditValue)

        ' The message is shown whenever the three SaveSetting calls return without raising.
        MsgBox("Save Successfully", vbInformation)

        Me.Close()

    End Sub
End Class
