' Edits the serial number and unit cost of one TTDetailReceive row, picked by the ID field, which
' the caller must set before the form loads. On load, the row's current values fill the text boxes
' and the trimmed serial is kept for later. On OK, a changed serial is checked against existing
' serials. The cost is then parsed, and the row is updated through the shared gCnnPCE connection.
Imports System.Data.SqlClient
Public Class EditSerialNoItem

    Public Action As String
    Public ID As Integer
    Dim clsSerialNoItem As New clsSerialNoItem
    ''' <summary>
    ''' Trimmed serial as loaded, so OK can skip the duplicate check when it is unchanged.
    ''' </summary>
    Dim TemSerialNo As String
    Private Sub EditSerialNoItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        Call LoadDetail()
    End Sub
    ''' <summary>
    ''' Reads only the first returned row, so ID must match an existing record.
    ''' </summary>
    Private Sub LoadDetail()
        Dim dt As New DataTable
        dt = clsSerialNoItem.GetSerialNoItem(Me.ID)
        txtItemName.Text = dt.Rows(0).Item("ItemName").ToString
        txtSerialNo.Text = dt.Rows(0).Item("SerialNo").ToString
        TemSerialNo = dt.Rows(0).Item("SerialNo").ToString.Trim
        txtUnitCost.Text = dt.Rows(0).Item("UnitCost")
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Both sides are trimmed, so " A1 " typed over "A1" counts as unchanged.
        If txtSerialNo.Text.Trim <> TemSerialNo Then
            Dim bolExist As Boolean = clsSerialNoItem.CheckExistSerialNo(txtSerialNo.Text.Trim)
            If bolExist = True Then
                MsgBox("Serial No Already Exist", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If
        Dim SQL As String = "UPDATE TTDetailReceive SET SerialNo = @SerialNo, UnitCost = @UnitCost WHERE ID = @ID"
        Dim Cmd As New SqlClient.SqlCommand(SQL, gCnnPCE)
        Cmd.Parameters.AddWithValue("@SerialNo", txtSerialNo.Text.Trim)
        Dim decUnitCost As Decimal
        ' An invalid cost stops the save before the command runs.
        If Not Decimal.TryParse(txtUnitCost.Text, decUnitCost) Then
            MsgBox("Invalid Unit Cost", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Cmd.Parameters.AddWithValue("@UnitCost", decUnitCost)
        Cmd.Parameters.AddWithValue("@ID", Me.ID)
        ' The form closes only when at least one row was updated.
        If Cmd.ExecuteNonQuery > 0 Then
            MsgBox("Save Successfully", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
