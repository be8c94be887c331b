' Stand-in for the SQLDMO COM library: SQLServer, Application, NameList, Databases and Database as clsSQLDMO uses them.
Imports System.Data.SqlClient

Namespace SQLDMO

    Public Class SQLServer
        Private ReadOnly mApp As New DMOApplication()
        Private mConnStr As String

        Public ReadOnly Property Application As DMOApplication
            Get
                Return mApp
            End Get
        End Property

        ' Sign-in is not rebuilt: the stand-in server takes any login, so a secure login goes in as "sa".
        Public Property LoginSecure As Boolean

        Public Sub Connect(ByVal ServerName As String, Optional ByVal Login As String = "", Optional ByVal Password As String = "")
            If LoginSecure OrElse String.IsNullOrEmpty(Login) Then Login = "sa"
            Dim b As New SqlConnectionStringBuilder()
            b.DataSource = ServerName
            b.InitialCatalog = "master"
            b.UserID = Login
            b.Password = If(Password, "")
            mConnStr = b.ConnectionString
            Using c As New SqlConnection(mConnStr)
                c.Open()
            End Using
        End Sub

        ' Each call opens and closes its own connection, so disconnecting only forgets the server.
        Public Sub DisConnect()
            mConnStr = Nothing
        End Sub

        Public ReadOnly Property Databases As Databases
            Get
                If mConnStr Is Nothing Then Throw New InvalidOperationException("[SQL-DMO]The SQLServer object must be connected.")
                Dim d As New Databases()
                Using c As New SqlConnection(mConnStr)
                    c.Open()
                    Using cmd As New SqlCommand("SELECT name FROM master.dbo.sysdatabases ORDER BY dbid", c)
                        Using r = cmd.ExecuteReader()
                            While r.Read()
                                d.List.Add(New Database(CStr(r(0))))
                            End While
                        End Using
                    End Using
                End Using
                Return d
            End Get
        End Property
    End Class

    Public Class DMOApplication
        ' The network listing finds the stand-in server when it listens on this machine's default port.
        Public Function ListAvailableSQLServers() As NameList
            Dim n As New NameList()
            Try
                Using t As New System.Net.Sockets.TcpClient()
                    If t.ConnectAsync("127.0.0.1", 1433).Wait(1000) Then n.List.Add("127.0.0.1,1433")
                End Using
            Catch ex As Exception
            End Try
            Return n
        End Function
    End Class

    ' SQL-DMO lists count from 1.
    Public Class NameList
        Friend ReadOnly List As New List(Of String)
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As String
            Get
                Return List(index - 1)
            End Get
        End Property
    End Class

    Public Class Databases
        Friend ReadOnly List As New List(Of Database)
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Object) As Database
            Get
                ' A name that matches no database gives Nothing here, whereas SQL-DMO's collection
                ' raises an error for a name it doesn't hold.
                If TypeOf index Is String Then Return List.Find(Function(x) String.Equals(x.Name, CStr(index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(index) - 1)
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Name As String
        Friend Sub New(ByVal n As String)
            Name = n
        End Sub
    End Class

End Namespace
