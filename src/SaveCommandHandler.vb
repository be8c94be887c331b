Imports System.Data
Imports System.Data.SqlClient
Imports SYVARO.SharedFunctions
Imports System.Net.Mail
Imports System.IO

Public Class SaveCommandHandler
    Implements DevExpress.XtraReports.UserDesigner.ICommandHandler

    Private panel As DevExpress.XtraReports.UserDesigner.XRDesignPanel
    Private Shared ReadOnly tempReportPath As String = Path.Combine(Path.GetTempPath(), "TempReport.repx")
    Public Sub New(ByVal panel As DevExpress.XtraReports.UserDesigner.XRDesignPanel)
        Me.panel = panel
    End Sub
    Public Overridable Sub HandleCommand(ByVal command As DevExpress.XtraReports.UserDesigner.ReportCommand, ByVal args() As Object, ByRef handled As Boolean) Implements DevExpress.XtraReports.UserDesigner.ICommandHandler.HandleCommand
        If Not CanHandleCommand(command) Then Return
        Save()
        handled = True
    End Sub
    Public Overridable Function CanHandleCommand(ByVal command As DevExpress.XtraReports.UserDesigner.ReportCommand) As Boolean Implements DevExpress.XtraReports.UserDesigner.ICommandHandler.CanHandleCommand
        ' Save and Save As both go to the same database record.
        Return command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveFile OrElse command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveFileAs
    End Function
    Private Sub Save()
        Dim strSQL As String
        strSQL = "UPDATE Reports SET ReportFile = @ReportFile WHERE ID = @ID"
        Dim cmd As SqlCommand = New SqlCommand(strSQL, moNetwork.gCnnPCE)
        panel.Report.SaveLayout(tempReportPath)
        Dim br As BinaryReader = New BinaryReader(New System.IO.FileStream(tempReportPath, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read))
        Dim b As Byte() = br.ReadBytes(CInt(br.BaseStream.Length))
        ' The reader is closed right after reading because its open stream would keep File.Delete from
        ' removing the file.
        br.Close()
        cmd.Parameters.Add("ReportFile", SqlDbType.Image).Value = b
        cmd.Parameters.AddWithValue("@ID", moReport.intReportID)
        ' The message and deleting the temporary file happen only when at
        ' least one row with the current report's ID was updated.
        If cmd.ExecuteNonQuery() > 0 Then
            MsgBox("Report Saved.")
            DeleteTempReport()
            ' The designer is marked as saved only when a row was updated.
            panel.ReportState = DevExpress.XtraReports.UserDesigner.ReportState.Saved
        Else
            MsgBox("Report was not saved.")
        End If
    End Sub
    Private Sub DeleteTempReport()
        Try
            If System.IO.File.Exists(tempReportPath) Then System.IO.File.Delete(tempReportPath)
        Catch ex As Exception
        End Try
    End Sub
End Class
