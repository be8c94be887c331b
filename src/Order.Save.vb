Partial Public Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the order: a new order (ADD) is inserted under txtCode, an opened one (EDIT) is
    ''' updated by its SONo. A blank birth date is stored as year 2999, which LoadDetail reads back
    ''' as "no birth date".
    ''' </summary>
    Private Sub btnSave2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave2.Click
        ' A failed validation leaves the method before any value is read or any row is written.
        If DxValidationProvider1.Validate = False Then Exit Sub
        ' This default also stays when any of the three boxes is not numeric, for example when
        ' only the year is filled.
        Dim DOB As Date = New Date(2999, 1, 1)
        If IsNumeric(cboYear.Text) And IsNumeric(cboMonth.Text) And IsNumeric(cboDay.Text) Then
            Try
                ' An impossible date such as year 2023, month 2, day 30 makes the Date constructor
                ' throw, and the empty Catch keeps the 2999 default, so the order is saved with no
                ' birth date instead of failing.
                DOB = New Date(CInt(cboYear.Text), CInt(cboMonth.Text), CInt(cboDay.Text))
            Catch ex As Exception
            End Try
        End If
        ' Val never throws: it reads leading digits and stops at the first character it cannot
        ' parse, so "" gives 0, "12.50abc" gives 12.5 and "1,200.50" gives 1, because the comma
        ' ends the number.
        Dim PriceFrame As Decimal = Val(txtPriceFrame.Text)
        Dim PriceLenses As Decimal = Val(txtPriceLense.Text)
        Dim PriceTotal As Decimal = Val(txtPriceTotal.Text)
        Dim PriceDeposit As Decimal = Val(txtPriceDeposit.Text)
        Dim PriceBalance As Decimal = Val(txtPriceBalance.Text)
        Dim PriceContactLenses As Decimal = Val(txtPriceContactLense.Text)
        Dim PriceOther As Decimal = Val(txtPriceOther.Text)
        ' An empty string stands in when no race is picked, because ToString on a Nothing
        ' EditValue would throw.
        Dim Race As String = If(rbRace.EditValue Is Nothing, "", rbRace.EditValue.ToString)

        ' Only the exact text "EDIT" takes the update path; any other Action value, not just
        ' "ADD", inserts a new order.
        If Action = "EDIT" Then
            ' The update is keyed by SONo rather than txtCode and, unlike the insert, is passed no
            ' member card or CustomerID. Arguments are positional, so a new field must go in the
            ' same slot here and in the insert call.
            UPDATE2Orders(SONo, txtName.Text, txtICNo.Text, txtAge.Text, txtAddress1.Text, txtAddress2.Text, txtAddress3.Text, "", "", DOB, _
                txtOccupation.Text, txtTelNo.Text, txtHPNo.Text, txtEmail.Text, Race, _
                txtSPH_L_NEW.Text, txtCYL_L_NEW.Text, txtAX_L_NEW.Text, txtPrism_L_NEW.Text, txtVA_L_NEW.Text, txtADD_L_NEW.Text, _
                txtSPH_R_NEW.Text, txtCYL_R_NEW.Text, txtAX_R_NEW.Text, txtPrism_R_NEW.Text, txtVA_R_NEW.Text, txtADD_R_NEW.Text, _
                txtSPH_L_OLD.Text, txtCYL_L_OLD.Text, txtAX_L_OLD.Text, txtPrism_L_OLD.Text, txtVA_L_OLD.Text, txtADD_L_OLD.Text, _
                txtSPH_R_OLD.Text, txtCYL_R_OLD.Text, txtAX_R_OLD.Text, txtPrism_R_OLD.Text, txtVA_R_OLD.Text, txtADD_R_OLD.Text, _
                txtOrderPower.Text, txtRemark1.Text, ChkInt(chkDistantOnly), ChkInt(chkReadingOnly), ChkInt(chkReservedOnly), ChkInt(chkBoth), _
                cboSupplier.Text, cboOrderDate.DateTime, cboOrderBy.Text, lblItemName1.Text, lblItemName2.Text, txtRemark2.Text, lblItemName3.Text, _
                txtRemark3.Text, txtPD.Text, txtNPD.Text, txtPupillHeight_R.Text, txtPupillHeight_L.Text, txtSegmentHeight_R.Text, txtSegmentHeight_L.Text, _
                txtDecentration_In.Text, txtDecentration_Out.Text, txtOther.Text, ChkInt(chkOwnFrame), ChkInt(chkOwnLense), ChkInt(chkCustomerOwnRisk), _
                PriceFrame, PriceLenses, PriceTotal, PriceDeposit, PriceBalance, cboPrescribeBy.Text, cboAttendedBy.Text, _
                ChkInt(chkFollowOldPower), ChkInt(chkDocPrescription), "", "", Now, PriceContactLenses, _
                txtFrame.Text, txtLense.Text, txtContactLenses.Text, txtRemark4.Text, txtOtherItem.Text, PriceOther, lblItemName4.Text)
        Else
            ' CustomerID is whatever the customer-loading handlers last set on the form. The
            ' insert also takes txtCode as the new order's number.
            INSERT2Orders(txtCode.Text, txtMemberCard.Text, txtName.Text, txtICNo.Text, txtAge.Text, txtAddress1.Text, txtAddress2.Text, txtAddress3.Text, "", "", DOB, _
                txtOccupation.Text, txtTelNo.Text, txtHPNo.Text, txtEmail.Text, Race, _
                txtSPH_L_NEW.Text, txtCYL_L_NEW.Text, txtAX_L_NEW.Text, txtPrism_L_NEW.Text, txtVA_L_NEW.Text, txtADD_L_NEW.Text, _
                txtSPH_R_NEW.Text, txtCYL_R_NEW.Text, txtAX_R_NEW.Text, txtPrism_R_NEW.Text, txtVA_R_NEW.Text, txtADD_R_NEW.Text, _
                txtSPH_L_OLD.Text, txtCYL_L_OLD.Text, txtAX_L_OLD.Text, txtPrism_L_OLD.Text, txtVA_L_OLD.Text, txtADD_L_OLD.Text, _
                txtSPH_R_OLD.Text, txtCYL_R_OLD.Text, txtAX_R_OLD.Text, txtPrism_R_OLD.Text, txtVA_R_OLD.Text, txtADD_R_OLD.Text, _
                txtOrderPower.Text, txtRemark1.Text, ChkInt(chkDistantOnly), ChkInt(chkReadingOnly), ChkInt(chkReservedOnly), ChkInt(chkBoth), _
                cboSupplier.Text, cboOrderDate.DateTime, cboOrderBy.Text, lblItemName1.Text, lblItemName2.Text, txtRemark2.Text, lblItemName3.Text, _
                txtRemark3.Text, txtPD.Text, txtNPD.Text, txtPupillHeight_R.Text, txtPupillHeight_L.Text, txtSegmentHeight_R.Text, txtSegmentHeight_L.Text, _
                txtDecentration_In.Text, txtDecentration_Out.Text, txtOther.Text, ChkInt(chkOwnFrame), ChkInt(chkOwnLense), ChkInt(chkCustomerOwnRisk), _
                PriceFrame, PriceLenses, PriceTotal, PriceDeposit, PriceBalance, cboPrescribeBy.Text, cboAttendedBy.Text, _
                ChkInt(chkFollowOldPower), ChkInt(chkDocPrescription), "", "", Now, CustomerID, PriceContactLenses, _
                txtFrame.Text, txtLense.Text, txtContactLenses.Text, txtRemark4.Text, txtOtherItem.Text, PriceOther, lblItemName4.Text)
            ' This method never changes btnSave2.Enabled, so the switch to EDIT happens only if
            ' the button is already disabled when the insert returns; otherwise Action stays as it
            ' was and the next click inserts again.
            If btnSave2.Enabled = False Then
                ' Saved: later saves of this form update the same order.
                SONo = txtCode.Text
                Action = "EDIT"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns each check box into the 1 or 0 flag that both save calls take, 1 when ticked and 0
    ''' otherwise.
    ''' </summary>
    Private Function ChkInt(ByVal chk As DevExpress.XtraEditors.CheckEdit) As Integer
        Return If(chk.Checked, 1, 0)
    End Function

End Class
