' Form for adding or editing one sales person's name and commission. Before showing it, the caller
' sets Action to "ADD" or "EDIT" and, for editing, the ID. Load fills the boxes only when editing;
' Save validates them, then inserts or updates through clsSalesPerson under the current branch and
' closes on success.
Imports System.Data.SqlClient
Public Class SalesPersonDetail

    ''' <summary>
    ''' Compared case-sensitively; any other value makes Save do nothing after validation.
    ''' </summary>
    Public Action As String
    Public ID As Integer

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SalesPersonDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        moPublicFunction.LoadIcon(Me)
        If Action = "EDIT" Then
            LoadDetail()
        End If
    End Sub

    Private Sub LoadDetail()
        'Load Into textbox name and commision 
        Dim oSalesPerson As clsSalesPerson = New clsSalesPerson
        Dim dt As DataTable = New DataTable()
        dt = oSalesPerson.GetSalesPersonDetail(ID)
        ' Reads only the first row, so an empty result throws here.
        Me.txtCommision.Text = dt.Rows(0)("Commision").ToString()
        Me.txtName.Text = dt.Rows(0)("Name").ToString()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Me.txtName.Text = "" Then
            MsgBox("Please Fill In Name", MsgBoxStyle.Exclamation)
            Me.txtName.Focus()
            Exit Sub
        End If
        ' Any text IsNumeric accepts passes, including negatives such as "-5", and CDec below
        ' converts it.
        If Me.txtCommision.Text = "" Or Not IsNumeric(Me.txtCommision.Text) Then
            MsgBox("Please Fill In Numeric Format", MsgBoxStyle.Exclamation)
            Me.txtCommision.Focus()
            Exit Sub
        End If
        Dim oSalesPerson As clsSalesPerson = New clsSalesPerson
        Dim BranchID As Integer = moPublicValue.CurrBrandID
        Dim Name As String = Me.txtName.Text
        Dim Commision As Decimal = CDec(Me.txtCommision.Text)
        If Action = "ADD" Then
            ' On a False result the form stays open so the user can retry.
            If oSalesPerson.INSERT2SalesPerson(BranchID, Name, Commision) Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Me.Close()
            End If
        ElseIf Action = "EDIT" Then
            If oSalesPerson.UPDATE2SalesPerson(ID, BranchID, Name, Commision) Then
                MsgBox("Save Successfully", MsgBoxStyle.Information)
                Me.Close()
            End If
        End If

    End Sub
End Class
