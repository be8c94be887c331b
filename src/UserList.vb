' Shows the active users in a grid and lets the operator add, edit, soft-delete, preview a user's
' photo and export the list. Each change opens UserDetail modally or runs SQL on gCnnPCE, then
' reloads the grid through RefreshGrid. Deleting only sets Status to 0, so the row drops out of
' the Status = 1 query on the next reload. Export picks a DevExpress provider from the chosen file
' type and hands it to ExportTo.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient

Public Class UserList


    Private Sub UserList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadIcon(Me)
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        Dim strCmd As String
        ' Only rows with Status = 1 are listed, sorted by UserName, so soft-deleted users never
        ' appear.
        strCmd = "SELECT ID, UserLoginID, UserName, UserLoginPassword, Email, MobileNo, UserLevel, TTDate, Status FROM Users WHERE Status = 1 ORDER BY UserName"
        Dim cmd As New SqlCommand(strCmd, gCnnPCE)
        Dim Da As New SqlDataAdapter(cmd)
        Dim Ds As New DataSet
        Da.Fill(Ds, "RECORDS")
        ' The table is bound by index 0, the single table Fill created, and rebinding resets the
        ' grid's focus each time.
        GridControl1.DataSource = Ds.Tables(0)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmUserDetail As New UserDetail
        frmUserDetail.Action = "ADD"
        frmUserDetail.ShowDialog()
        ' ShowDialog blocks until the detail form closes, so the reload always sees its changes,
        ' whether or not anything was saved.
        RefreshGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim iCurRH As Integer
        Dim iID As Integer

        ' The value ArrayToString returns for the selected rows is used as a row handle, and that
        ' row's ID cell becomes the key passed to the detail form.
        iCurRH = ArrayToString(GridView1.GetSelectedRows)
        iID = GridView1.GetRowCellValue(iCurRH, GridView1.Columns("ID"))

        Dim frmUserDetail As New UserDetail
        frmUserDetail.Action = "EDIT"
        frmUserDetail.ID = iID
        frmUserDetail.ShowDialog()
        RefreshGrid()
        ' The handle is a position in the name-sorted grid, so after a rename the focus lands on
        ' whichever user now sits at that position.
        GridView1.FocusedRowHandle = iCurRH
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strCmd As String
        Dim iCurRH As Integer
        Dim iID As Integer

        If GridView1.RowCount = 0 Then Exit Sub

        If MsgBox("Are You Sure Want to Delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        iCurRH = ArrayToString(GridView1.GetSelectedRows)
        iID = GridView1.GetRowCellValue(iCurRH, GridView1.Columns("ID"))

        ' This is a soft delete: the row stays in Users and only its Status changes.
        strCmd = "UPDATE Users SET Status = 0 WHERE ID = @ID"
        Dim cmd As New SqlCommand(strCmd, gCnnPCE)
        cmd.Parameters.AddWithValue("@ID", iID)
        ' The confirmation and reload happen only when a row was actually updated.
        If cmd.ExecuteNonQuery > 0 Then
            MsgBox("Deleted", MsgBoxStyle.Information)
            RefreshGrid()
        End If
    End Sub

    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim iCurRH As Integer
        Dim iID As Integer

        iCurRH = ArrayToString(GridView1.GetSelectedRows)
        iID = GridView1.GetRowCellValue(iCurRH, GridView1.Columns("ID"))

        Dim objUser As New clsUser
        ' The old image is held so it can be disposed after the control no longer references it.
        Dim oldImage As Image = PictureEdit1.Image
        PictureEdit1.Image = Nothing
        ' A user saved without a photo (the seeded ADMIN) has no stream, and the box stays empty.
        Using ms As System.IO.Stream = objUser.GetUserImage(iID)
            If ms IsNot Nothing Then
                Using img As Image = Image.FromStream(ms)
                    ' The image is copied into a new Bitmap because an image from Image.FromStream
                    ' needs its stream open. The copy outlives both Using blocks.
                    PictureEdit1.Image = New Bitmap(img)
                End Using
            End If
        End Using
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridView1.RowCount = 0 Then Exit Sub

        Dim sfd As New SaveFileDialog
        sfd.Title = "Export To "
        sfd.Filter = "Microsoft Excel|*.xls|HTML Documents|*.html|Text Files|*.txt|XML Document|*.xml"
        If sfd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' FilterIndex is 1-based and follows the filter order: 1 xls, 2 html, 3 txt, 4 xml.
            Select Case sfd.FilterIndex
                Case 1
                    ExportTo(New DevExpress.XtraExport.ExportXlsProvider(sfd.FileName), GridView1)
                Case 2
                    ExportTo(New DevExpress.XtraExport.ExportHtmlProvider(sfd.FileName), GridView1)
                Case 3
                    ExportTo(New DevExpress.XtraExport.ExportTxtProvider(sfd.FileName), GridView1)
                Case 4
                    ExportTo(New DevExpress.XtraExport.ExportXmlProvider(sfd.FileName), GridView1)
            End Select
            MsgBox("Successfully Retrive to " & sfd.FileName & ".", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Any exception from a provider or the export link ends up here as a message, not a
            ' crash.
            MsgBox("Fail To Retrive : " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub ExportTo(ByVal provider As DevExpress.XtraExport.IExportProvider, ByVal grid As GridView)

        Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.CreateExportLink(provider)
        ' The DirectCast throws if the link is not a GridViewExportLink. The caller's Try block
        ' reports that as a failed export.
        DirectCast(link, DevExpress.XtraGrid.Export.GridViewExportLink).ExpandAll = False
        link.ExportTo(True)
    End Sub
End Class
