' A dialog for adding or editing one GST setting, where the caller sets Action ("ADD" or "EDIT"),
' ID and Category before showing it. On load, Category preselects the Purchase or Supply check
' box, and for EDIT the GSTSetting row with that ID fills the fields. Save validates the input and
' passes the field values to clsGST to insert or update, closing the form only when that call
' returns True.
Imports System.Data.SqlClient

Public Class GSTDetail
    Public Action As String
    Public ID As Integer
    Public Category As String

    Private daGST As New clsGST
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub LoadDetail()
        Dim strSql As String
        ' Reads the single GSTSetting row for ID; if no row matches, Rows(0) throws.
        strSql = "SELECT * FROM GSTSetting WHERE  ID = " & ID
        Dim Cmd As New SqlCommand(strSql, gCnnPCE)
        Dim Da As New SqlDataAdapter(Cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        ' Any stored category other than "Purchase" is shown as Supply.
        If Ds.Tables(0).Rows(0).Item("Category") = "Purchase" Then
            chkPurchase.Checked = True
        Else
            chkSupply.Checked = True
        End If
        txtDesc.Text = Ds.Tables(0).Rows(0).Item("Description").ToString
        txtGSTCode.Text = Ds.Tables(0).Rows(0).Item("GSTCode").ToString
        txtRate.Text = Ds.Tables(0).Rows(0).Item("Rate").ToString

    End Sub
    
    Private Sub GSTDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call moPublicFunction.LoadIcon(Me)

        If Category = "Purchase" Then
            chkPurchase.Checked = True
        ElseIf Category = "Supply" Then
            chkSupply.Checked = True
        End If

        ' Runs after the Category preset, so for EDIT the stored row's category replaces it.
        If Action = "EDIT" Then
            Call LoadDetail()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If DxValidationProvider1.Validate = False Then
            Exit Sub
        End If
        Dim strCategory As String
        If chkPurchase.Checked = True Then
            strCategory = "Purchase"
        Else
            strCategory = "Supply"
        End If

        ' RefID is always saved as an empty string.
        Dim strRefID As String = ""
        Dim strGSTCode As String = txtGSTCode.Text
        Dim strDesc As String = txtDesc.Text
        ' CDec throws if the rate text is not numeric.
        Dim decRate As Decimal = CDec(txtRate.Text)

        ' For any other Action value, nothing is saved and the form stays open.
        If Action = "ADD" Then
            If daGST.INSERT2GSTSetting(strCategory, strRefID, strGSTCode, strDesc, decRate) = True Then
                MsgBox("Save Successfully", vbInformation)
                Me.Close()
            End If
        ElseIf Action = "EDIT" Then
            If daGST.UPDATE2GSTSetting(ID, strCategory, strRefID, strGSTCode, strDesc, decRate) = True Then
                MsgBox("Save Successfully", vbInformation)
                Me.Close()
            End If
        End If

    End Sub
End Class
