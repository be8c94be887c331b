' Lets the user build an item note from typed text plus quick-pick buttons, then passes it to
' moFNB.FNB_strItemNotes. On load, up to fifteen buttons are captioned with category names read
' from the database. Each button click appends its caption to the note. OK writes the note back
' and closes; Cancel closes without touching moFNB, so any earlier note stays as it was.
Imports System.Data.SqlClient
Public Class FNB_ItemNote

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtNote.Text = "" Then
            ' An empty box is stored as the literal text "NULL", not as Nothing or an empty
            ' string.
            moFNB.FNB_strItemNotes = "NULL"
        Else
            moFNB.FNB_strItemNotes = txtNote.Text
        End If

        Me.Close()
    End Sub

    Private Sub FNB_ItemNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim strSQL As String
        Dim ds As DataSet

        ' TOP 15 matches the fifteen buttons, and only rows with both flags set to 1 are read.
        ' There is no ORDER BY, so which name lands on which button follows whatever order the
        ' server returns.
        strSQL = "SELECT TOP 15 * FROM Categoy_ItemDesc WHERE ShowInFnB = 1 AND Status = 1"
        ' Runs on the shared connection moNetwork.gCnnPCE. If that connection is closed, Fill
        ' opens it and closes it again itself.
        cmd = New SqlClient.SqlCommand(strSQL, moNetwork.gCnnPCE)
        da = New SqlClient.SqlDataAdapter(cmd)
        ds = New DataSet
        da.Fill(ds, "RECORDS")

        ' With no rows, every button keeps its designer caption.
        If ds.Tables("RECORDS").Rows.Count = 0 Then
            Exit Sub
        End If

        ' Each check compares a row index with the row count. With 4 rows, only btnDesc01 to
        ' btnDesc04 get names, and btnDesc05 to btnDesc15 keep their existing text.
        If ds.Tables("RECORDS").Rows.Count > 0 Then
            btnDesc01.Text = ds.Tables("RECORDS").Rows(0)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 1 Then
            btnDesc02.Text = ds.Tables("RECORDS").Rows(1)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 2 Then
            btnDesc03.Text = ds.Tables("RECORDS").Rows(2)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 3 Then
            btnDesc04.Text = ds.Tables("RECORDS").Rows(3)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 4 Then
            btnDesc05.Text = ds.Tables("RECORDS").Rows(4)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 5 Then
            btnDesc06.Text = ds.Tables("RECORDS").Rows(5)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 6 Then
            btnDesc07.Text = ds.Tables("RECORDS").Rows(6)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 7 Then
            btnDesc08.Text = ds.Tables("RECORDS").Rows(7)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 8 Then
            btnDesc09.Text = ds.Tables("RECORDS").Rows(8)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 9 Then
            btnDesc10.Text = ds.Tables("RECORDS").Rows(9)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 10 Then
            btnDesc11.Text = ds.Tables("RECORDS").Rows(10)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 11 Then
            btnDesc12.Text = ds.Tables("RECORDS").Rows(11)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 12 Then
            btnDesc13.Text = ds.Tables("RECORDS").Rows(12)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 13 Then
            btnDesc14.Text = ds.Tables("RECORDS").Rows(13)("CategoryName").ToString
        End If
        If ds.Tables("RECORDS").Rows.Count > 14 Then
            btnDesc15.Text = ds.Tables("RECORDS").Rows(14)("CategoryName").ToString
        End If

    End Sub

    ''' <summary>
    ''' A single handler serves all fifteen buttons; sender identifies which button was pressed.
    ''' </summary>
    Private Sub btnDesc01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
btnDesc01.Click, btnDesc02.Click, btnDesc03.Click, btnDesc04.Click, btnDesc05.Click, _
btnDesc06.Click, btnDesc07.Click, btnDesc08.Click, btnDesc09.Click, btnDesc10.Click, _
btnDesc11.Click, btnDesc12.Click, btnDesc13.Click, btnDesc14.Click, btnDesc15.Click

        Dim btnDesc As DevExpress.XtraEditors.SimpleButton
        btnDesc = TryCast(sender, DevExpress.XtraEditors.SimpleButton)
        ' A button with a blank caption adds nothing to the note.
        If btnDesc.Text = "" Then
            Exit Sub
        End If
        ' The first pick sets the text, and later picks are joined with a comma and space. Picking
        ' "A" then "B" gives "A, B".
        If txtNote.Text = "" Then
            txtNote.Text = btnDesc.Text
        Else
            txtNote.Text = txtNote.Text & ", " & btnDesc.Text
        End If

    End Sub

    ''' <summary>
    ''' Clears only the text box. moFNB is unchanged until OK is pressed.
    ''' </summary>
    Private Sub btnCLear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLear.Click
        txtNote.Text = ""
    End Sub
End Class
