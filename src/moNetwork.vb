' Copies the saved connection string from settings into gConnectionStr, or opens the SQLServer
' form when no string is stored.
Imports System.Data.SqlClient
Module moNetwork
    Public gCnnPCE As SqlConnection
    Public gConnectionStr As String
    Private con As SqlConnection
    Private constatus As Boolean = False
    Public Sub SetupConnection()
        Dim si As String = Application.StartupPath
        If My.Settings.Conn.ToString = "" Then
            Dim frm As New SQLServer
            ' ShowDialog blocks until the form closes, and this branch leaves gConnectionStr
            ' unassigned.
            frm.ShowDialog()
        Else
            gConnectionStr = My.Settings.Conn
        End If
    End Sub
End Module
