Public Class FNB_Note
    ''' <summary>
    ''' Closes without copying txtNote, so any typed edits are discarded.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Copies the text to moFNB before closing, so it outlives the form.
        moFNB.FNB_strNotes = txtNote.Text
        Me.Close()
    End Sub
End Class
