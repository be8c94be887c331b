''' <summary>
''' Loads customers from a comma-separated file (first line: column names such as Name,
''' MemberCardNo, NRIC, MobileNo, Telephone, Email, Address1, Address2, Address3, Remarks) and adds
''' them to the customer table through clsCustomer.
''' </summary>
Public Class ImportCustomer
    Dim daCustomer As New clsCustomer
    Dim dtImport As New DataTable
    ''' <summary>
    ''' The file's columns are matched to these names by header text, not by position, so the file
    ''' may order them freely; header names not in this list are ignored.
    ''' </summary>
    Dim Fields() As String = {"MemberCardNo", "Name", "NRIC", "MobileNo", "Telephone", "Email", "Address1", "Address2", "Address3", "Remarks"}

    Private Sub ImportCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moPublicFunction.LoadIcon(Me)
        For Each f As String In Fields
            ' Every column is typed as String, so each value, numbers included, is kept as the
            ' text read from the file.
            dtImport.Columns.Add(f, GetType(String))
        Next
        GridControl1.DataSource = dtImport
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "CSV Files|*.csv|Text Files|*.txt"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = dlg.FileName
            ' Choosing a file loads it straight away by reusing the Load handler with the same
            ' arguments.
            btnLoad_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Splits one line on commas; a field in double quotes may hold commas and doubled quotes.
    ''' </summary>
    Private Function SplitLine(ByVal Line As String) As List(Of String)
        Dim result As New List(Of String)
        Dim cur As New System.Text.StringBuilder
        Dim quoted As Boolean = False
        ' For the line a,"b,""c""",d this returns three fields: a, then b,"c" and then d.
        For i As Integer = 0 To Line.Length - 1
            Dim ch As Char = Line(i)
            If quoted Then
                ' Inside quotes, a doubled quote adds one quote character, and i += 1 skips its
                ' partner so it is not read as the closing quote.
                If ch = """"c AndAlso i + 1 < Line.Length AndAlso Line(i + 1) = """"c Then
                    cur.Append(ch) : i += 1
                ElseIf ch = """"c Then
                    quoted = False
                Else
                    cur.Append(ch)
                End If
            ElseIf ch = """"c Then
                ' A quote opens quoting even in the middle of a field, and the quote characters
                ' themselves are never kept.
                quoted = True
            ElseIf ch = ","c Then
                ' Each field is trimmed, which also strips spaces at the ends of a quoted value,
                ' and setting Length to 0 empties the builder for the next field.
                result.Add(cur.ToString.Trim) : cur.Length = 0
            Else
                cur.Append(ch)
            End If
        Next
        ' The last field is added after the loop, so a trailing comma gives a final empty field
        ' and an empty line gives one empty field.
        result.Add(cur.ToString.Trim)
        Return result
    End Function

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If Not IO.File.Exists(txtFileName.Text) Then
            MsgBox("File Not Found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Old rows are cleared first, so loading again replaces the list rather than adding to it.
        dtImport.Rows.Clear()
        Dim lines() As String = IO.File.ReadAllLines(txtFileName.Text)
        ' An empty file leaves the grid empty and the status label as it was.
        If lines.Length = 0 Then Exit Sub
        Dim header As List(Of String) = SplitLine(lines(0))
        For n As Integer = 1 To lines.Length - 1
            If lines(n).Trim = "" Then Continue For
            Dim values As List(Of String) = SplitLine(lines(n))
            Dim row As DataRow = dtImport.NewRow
            ' Only the shorter of header and values is walked. A line with 5 values under a 3-name
            ' header uses the first 3, and a short line leaves the missing columns DBNull.
            For c As Integer = 0 To Math.Min(header.Count, values.Count) - 1
                ' Column names match whatever their letter case.
                For Each f As String In Fields
                    ' If two header columns share a name, the later one's value is kept.
                    If String.Compare(f, header(c), True) = 0 Then row(f) = values(c)
                Next
            Next
            dtImport.Rows.Add(row)
        Next
        ' Rows whose headers all went unmatched still count here, but each is skipped on import
        ' because its Name is empty.
        lblStatus.Text = dtImport.Rows.Count & " Record(s) Loaded"
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If dtImport.Rows.Count = 0 Then
            MsgBox("No Records To Import", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' A 1×1 PNG is encoded once, and the same bytes are passed as the picture for every
        ' customer.
        Dim ms As New IO.MemoryStream
        Using bmp As New Bitmap(1, 1)
            bmp.Save(ms, Imaging.ImageFormat.Png)
        End Using
        Dim Picture As Byte() = ms.ToArray
        Dim Imported, Skipped As Integer
        For Each r As DataRow In dtImport.Rows
            ' A DBNull card number reads as an empty string, so the existence check is skipped for
            ' it.
            Dim CardNo As String = r("MemberCardNo").ToString
            ' A row without a name, or with a card number already in use, is not imported.
            If r("Name").ToString = "" OrElse (CardNo <> "" AndAlso daCustomer.CheckCardNoExist(CardNo)) Then
                Skipped += 1
                Continue For
            End If
            ' The name fills two parameters, and the remaining literal arguments are identical for
            ' every row imported.
            If daCustomer.INSERT2Customer(1, CardNo, r("Name").ToString, r("Name").ToString, moPublicValue.CurrBrandID, r("Address1").ToString, _
                    r("Address2").ToString, r("Address3").ToString, "", New Date(1900, 1, 1), "MALE", r("Telephone").ToString, r("MobileNo").ToString, _
                    r("Email").ToString, Picture, 0, 0, r("Remarks").ToString, "", r("NRIC").ToString, "Default", 0, "") Then
                Imported += 1
            Else
                ' A failed insert counts as skipped rather than stopping the loop.
                Skipped += 1
            End If
        Next
        lblStatus.Text = Imported & " Imported, " & Skipped & " Skipped"
        MsgBox(lblStatus.Text, MsgBoxStyle.Information)
        ' The list is cleared so pressing Import again cannot insert the same rows a second time.
        dtImport.Rows.Clear()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
