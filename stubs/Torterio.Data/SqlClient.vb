' Stand-in for SQL Server's client types that the code names as SqlClient.*: the connection the data source
' hands out, and the bulk copy, which writes a table's rows into a table of the database on that connection.
Imports System.Data
Imports System.Data.Common

Namespace SqlClient

    Public Class SqlConnection
        Inherits SqlServerStandIn.StandInConnection

        Public Sub New(connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Enum SqlBulkCopyOptions
        [Default]
        TableLock
    End Enum

    ''' <summary>Copies rows as SQL Server does without column mappings: the source's columns go to the
    ''' destination's columns by position, and an identity column takes the next id.</summary>
    Public Class SqlBulkCopy
        Private ReadOnly m_conn As SqlConnection

        ''' <summary>The copy runs in the connection's running transaction, if any.</summary>
        Public Sub New(connection As SqlConnection, copyOptions As SqlBulkCopyOptions, externalTransaction As DbTransaction)
            m_conn = connection
        End Sub

        Public Property DestinationTableName As String

        Public Sub WriteToServer(table As DataTable)
            Dim opened = m_conn.State <> ConnectionState.Open
            If opened Then m_conn.Open()
            Try
                Dim columns As New List(Of String)
                Using cmd = m_conn.CreateCommand()
                    cmd.CommandText = "SELECT column_name, is_identity FROM information_schema.columns WHERE table_schema = current_schema() AND table_name = @t ORDER BY ordinal_position"
                    cmd.Parameters.Add(New Npgsql.NpgsqlParameter("t", DestinationTableName.ToLowerInvariant()))
                    Using r = cmd.ExecuteReader()
                        While r.Read()
                            columns.Add(If(CStr(r(1)) = "YES", Nothing, CStr(r(0))))
                        End While
                    End Using
                End Using
                Dim targets = Enumerable.Range(0, table.Columns.Count).Where(Function(i) columns(i) IsNot Nothing).ToList()
                Using cmd = m_conn.CreateCommand()
                    cmd.CommandText = "INSERT INTO " & DestinationTableName & " (" & String.Join(", ", targets.Select(Function(i) columns(i))) &
                                      ") VALUES (" & String.Join(", ", targets.Select(Function(i) "@p" & i)) & ")"
                    For Each row As DataRow In table.Rows
                        cmd.Parameters.Clear()
                        For Each i In targets
                            cmd.Parameters.Add(New Npgsql.NpgsqlParameter("p" & i, row(i)))
                        Next
                        cmd.ExecuteNonQuery()
                    Next
                End Using
            Finally
                If opened Then m_conn.Close()
            End Try
        End Sub
    End Class

End Namespace
