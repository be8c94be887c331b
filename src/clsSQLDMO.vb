Imports SQLDMO

Public Class clsSQLDMO

    ''' <summary>
    ''' Specifies the types of SQL Server Security
    ''' </summary>
    Public Enum SQLServerSecurityType As Integer
        TrustedConnection = 0
        IntegratedSecurity = 1
        SQLServerSecurity = 2
    End Enum


    ''' <summary>
    ''' Gets the list of SQL Servers
    ''' </summary>
    Public Function GetListOfSQLServers(ByRef colSQLServers As Collection) As Boolean

        Try

            Dim ii As Integer
            Dim oSQLServer As SQLDMO.SQLServer
            Dim oSQLServerList As SQLDMO.NameList

            ' No Connect is needed here; this object only gives access to its Application for the
            ' network listing.
            oSQLServer = New SQLDMO.SQLServer

            'Get the list of SQL Servers
            oSQLServerList = oSQLServer.Application.ListAvailableSQLServers

            ' The caller's Collection is replaced, so any earlier entries are discarded.
            colSQLServers = New Collection


            'Add each SQL Server to the Collection
            For ii = 1 To oSQLServerList.Count
                colSQLServers.Add(oSQLServerList.Item(ii).ToString)
            Next

            Return True

        Catch ex As Exception

            ' Callers get a plain Exception whose message holds the full original text, including
            ' its stack trace.
            Throw New Exception(ex.ToString)

        End Try

    End Function


    ''' <summary>
    ''' Gets the List of SQL Server Databases for the specified SQL Server by passing the 
    ''' SQL Server Name, Security Type that will be used to connect to the database server
    ''' and the DBA Login ID and Password - this is used for "SQL Server Security" connect to server.
    ''' </summary>
    Public Function GetListOfSQLServerDatabases(ByRef colSQLServerDatabases As Collection, ByVal sSQLServer As String, _
                                                ByVal enmSecurityType As SQLServerSecurityType, ByVal sLoginID As String, _
                                                ByVal sPassword As String) As Boolean

        Dim oSQLServer As SQLDMO.SQLServer

        Try

            oSQLServer = New SQLDMO.SQLServer

            'Connect to the SQL Server
            If ConnectToSQLServer(oSQLServer, sSQLServer, enmSecurityType, sLoginID, sPassword) Then

                Try
                'Populate Collection with the list of Databases on the SQL Server
                If Me.PopulateCollectionWithListOfDatabases(colSQLServerDatabases, oSQLServer) Then

                    ' If either step returns False, control falls out of the function, which then
                    ' returns False.
                    Return True

                End If
                Finally
                    oSQLServer.DisConnect()
                End Try

            End If

        Catch ex As Exception

            Throw New Exception(ex.ToString)

        End Try

    End Function


    ''' <summary>
    ''' Gets the List of SQL Server Databases for the specified SQL Server by passing the
    ''' SQL Server Name and the Security Type that will be used to connect to the database server
    ''' </summary>
    Public Function GetListOfSQLServerDatabases(ByRef colSQLServerDatabases As Collection, ByVal sSQLServer As String, _
                                                ByVal enmSecurityType As SQLServerSecurityType) As Boolean

        Dim oSQLServer As SQLDMO.SQLServer

        Try

            oSQLServer = New SQLDMO.SQLServer

            'Connect to the SQL Server
            If ConnectToSQLServer(oSQLServer, sSQLServer, enmSecurityType) Then

                Try
                'add the list of Databases on the SQL Server to the Collection
                If Me.PopulateCollectionWithListOfDatabases(colSQLServerDatabases, oSQLServer) Then

                    Return True

                End If
                Finally
                    oSQLServer.DisConnect()
                End Try

            End If

        Catch ex As Exception

            Throw New Exception(ex.ToString)

        End Try

    End Function


    ''' <summary>
    ''' Connects to the SQL Server using the SQL Server Name, Login ID and Password
    ''' </summary>
    Private Function ConnectToSQLServer(ByVal oSQLServer As SQLDMO.SQLServer, ByVal sSQLServer As String, _
                                        ByVal enmSecurityType As SQLServerSecurityType, ByVal sLoginID As String, _
                                        ByVal sPassword As String) As Boolean

        With oSQLServer

            ' This overload never reads enmSecurityType; it always signs in with the given SQL
            ' Server login and password.
            .LoginSecure = False
            .Connect(sSQLServer, sLoginID, sPassword)

        End With

        ' Connect reports failure by throwing, so this returns True whenever it returns at all.
        Return True

    End Function


    ''' <summary>
    ''' Connect to SQL Server based on the specified Security Type
    ''' </summary>
    Private Function ConnectToSQLServer(ByVal oSQLServer As SQLDMO.SQLServer, ByVal sSQLServer As String, _
                                        ByVal enmSecurityType As SQLServerSecurityType) As Boolean

        With oSQLServer

            ' Both Windows-authentication values take the same path: LoginSecure True makes
            ' Connect sign in as the current Windows account, with no login or password.
            Select Case enmSecurityType

                Case SQLServerSecurityType.IntegratedSecurity

                    .LoginSecure = True
                    .Connect(sSQLServer)

                Case SQLServerSecurityType.TrustedConnection

                    .LoginSecure = True
                    .Connect(sSQLServer)

                Case Else

                    Return False

            End Select

        End With

        ' Connect reports failure by throwing, so this returns True whenever a connection was made.
        Return True

    End Function


    ''' <summary>
    ''' Gets the list of Databases on the SQL Server and populates the Collection with the list 
    ''' </summary>
    Private Function PopulateCollectionWithListOfDatabases(ByRef colSQLServerDatabases As Collection, _
                                                           ByVal oSQLServer As SQLDMO.SQLServer) As Boolean

        Dim iLoop As Integer
        Dim oDBrowser As SQLDMO.Databases = oSQLServer.Databases

        ' SQL-DMO collections are 1-based, so the loop runs from 1 to Count inclusive.
        For iLoop = 1 To oSQLServer.Databases.Count

            ' The caller must pass a created Collection; names are appended to whatever it already
            ' holds.
            colSQLServerDatabases.Add(oDBrowser.Item(iLoop).Name)
        Next


        Return True

    End Function

End Class
