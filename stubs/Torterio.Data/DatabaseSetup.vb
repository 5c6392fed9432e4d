' Stand-in for the SQL Server installation: where the database is (environment variable GARLAREN_DB)
' and how it is (re)built from the schema's .sql files.
Imports System.IO
Imports System.Linq
Imports Npgsql

Namespace SqlServerStandIn

    Public NotInheritable Class DatabaseSetup

        Public Const EnvironmentVariable As String = "GARLAREN_DB"
        Public Const DefaultConnectionString As String = "Host=localhost;Port=5432;Username=postgres;Database=garlaren"

        ''' <summary>GARLAREN_DB, or the local default.</summary>
        Public Shared ReadOnly Property ConnectionString As String
            Get
                Dim cs = Environment.GetEnvironmentVariable(EnvironmentVariable)
                Return If(String.IsNullOrWhiteSpace(cs), DefaultConnectionString, cs)
            End Get
        End Property

        ''' <summary>The connection string with another database name.</summary>
        Public Shared Function ConnectionStringFor(database As String, Optional connectionString As String = Nothing) As String
            Dim b As New NpgsqlConnectionStringBuilder(If(connectionString, DatabaseSetup.ConnectionString))
            b.Database = database
            Return b.ConnectionString
        End Function

        ''' <summary>Whether the connection string's database exists.</summary>
        Public Shared Function DatabaseExists(Optional connectionString As String = Nothing) As Boolean
            Dim name = New NpgsqlConnectionStringBuilder(If(connectionString, DatabaseSetup.ConnectionString)).Database
            Using c = AdminConnection(connectionString)
                Using cmd As New NpgsqlCommand("SELECT count(*) FROM pg_database WHERE datname = @n", c)
                    cmd.Parameters.AddWithValue("n", name)
                    Return CLng(cmd.ExecuteScalar()) > 0
                End Using
            End Using
        End Function

        ''' <summary>Drops the connection string's database if it exists, creates it anew and runs the
        ''' .sql files of schemaFolder in name order.</summary>
        Public Shared Sub CreateDatabase(schemaFolder As String, Optional connectionString As String = Nothing)
            connectionString = If(connectionString, DatabaseSetup.ConnectionString)
            Dim name = New NpgsqlConnectionStringBuilder(connectionString).Database
            NpgsqlConnection.ClearAllPools()
            Using c = AdminConnection(connectionString)
                Using cmd As New NpgsqlCommand("DROP DATABASE IF EXISTS """ & name & """ WITH (FORCE)", c)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "CREATE DATABASE """ & name & """"
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Using c As New NpgsqlConnection(connectionString)
                c.Open()
                For Each f In Directory.GetFiles(schemaFolder, "*.sql").OrderBy(Function(p) Path.GetFileName(p), StringComparer.Ordinal)
                    Using cmd As New NpgsqlCommand(File.ReadAllText(f), c)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            NpgsqlConnection.ClearAllPools()
        End Sub

        ''' <summary>Creates the database from schemaFolder when it does not exist; True when it was created.</summary>
        Public Shared Function EnsureDatabase(schemaFolder As String, Optional connectionString As String = Nothing) As Boolean
            If DatabaseExists(connectionString) Then Return False
            CreateDatabase(schemaFolder, connectionString)
            Return True
        End Function

        ''' <summary>A connection to the server's maintenance database "postgres".</summary>
        Private Shared Function AdminConnection(connectionString As String) As NpgsqlConnection
            Dim c As New NpgsqlConnection(ConnectionStringFor("postgres", connectionString))
            c.Open()
            Return c
        End Function

    End Class

End Namespace
