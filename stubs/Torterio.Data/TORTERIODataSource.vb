' Stand-in for the vendor framework's data source (TORTERIO.XMLStructure.TORTERIODataSource): one
' database connection, handed out as a SQL Server stand-in (SqlServerStandIn) that runs T-SQL on PostgreSQL.
Imports System.Data
Imports System.Data.Common
Imports System.Diagnostics
Imports System.Linq
Imports Npgsql
Imports SqlServerStandIn

Namespace TORTERIO.XMLStructure

    Public Class TORTERIODataSource

        Private ReadOnly m_conn As StandInConnection
        Private m_tx As DbTransaction
        Private m_txOpened As Boolean

        Public Sub New(name As String, connectionString As String)
            Me.Name = name
            m_conn = New SqlClient.SqlConnection(connectionString)
        End Sub

        Public ReadOnly Property Name As String
        Public Property DataSetName As String

        Public ReadOnly Property Connection As DbConnection
            Get
                Return m_conn
            End Get
        End Property

        ''' <summary>Opens the connection unless it is open; True when it is open afterwards.</summary>
        Public Function OpenConnection() As Boolean
            Try
                m_conn.Open()
            Catch ex As Exception
                Trace.WriteLine("TORTERIODataSource.OpenConnection: " & ex.Message)
            End Try
            Return m_conn.State = ConnectionState.Open
        End Function

        ''' <summary>Closes the connection; does nothing when it is closed or a transaction is running.</summary>
        Public Sub CloseConnection()
            If m_conn.CurrentTransaction Is Nothing AndAlso m_conn.State <> ConnectionState.Closed Then m_conn.Close()
        End Sub

        ''' <summary>The result of a query, or Nothing when it fails (the error goes to Trace).</summary>
        Public Function RunQuery(sql As String, ParamArray parameters() As DbParameter) As DataTable
            Try
                Return Execute(sql, parameters, Function(cmd)
                                                    Dim dt As New DataTable()
                                                    Using da = GetDataAdapter(cmd)
                                                        da.Fill(dt)
                                                    End Using
                                                    Return dt
                                                End Function)
            Catch ex As Exception
                Trace.WriteLine("TORTERIODataSource.RunQuery: " & ex.Message & vbCrLf & sql)
                Return Nothing
            End Try
        End Function

        ''' <summary>Runs a statement and returns the rows it touched; errors are thrown.</summary>
        Public Function ExcecuteNonQuery(sql As String, ParamArray parameters() As DbParameter) As Integer
            Try
                Return Execute(sql, parameters, Function(cmd) cmd.ExecuteNonQuery())
            Catch ex As Exception
                Trace.WriteLine("TORTERIODataSource.ExcecuteNonQuery: " & ex.Message & vbCrLf & sql)
                Throw
            End Try
        End Function

        ''' <summary>The first column of the first row, or Nothing (no row or an error).</summary>
        Public Function GetValue(sql As String) As Object
            Return GetValue(sql, New DbParameter() {})
        End Function

        ''' <summary>The named column of the first row, or Nothing.</summary>
        Public Function GetValue(sql As String, columnName As String) As Object
            Dim dt = RunQuery(sql)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows(0)(columnName)
        End Function

        Public Function GetValue(sql As String, ParamArray parameters() As DbParameter) As Object
            Try
                Return Execute(sql, parameters, Function(cmd) cmd.ExecuteScalar())
            Catch ex As Exception
                Trace.WriteLine("TORTERIODataSource.GetValue: " & ex.Message & vbCrLf & sql)
                Return Nothing
            End Try
        End Function

        ''' <summary>A parameter for commands of this connection; the name may carry '@'.</summary>
        Public Function GetNewParameter(name As String, value As Object) As DbParameter
            Return New NpgsqlParameter(name.Trim().TrimStart("@"c), If(value, DBNull.Value))
        End Function

        ''' <summary>An adapter whose SelectCommand is the command (made a stand-in command when it is none).</summary>
        Public Function GetDataAdapter(cmd As IDbCommand) As DbDataAdapter
            Dim c = TryCast(cmd, StandInCommand)
            If c Is Nothing Then
                c = DirectCast(m_conn.CreateCommand(), StandInCommand)
                If cmd IsNot Nothing Then
                    c.CommandText = cmd.CommandText
                    For Each p As IDataParameter In cmd.Parameters
                        c.Parameters.Add(GetNewParameter(p.ParameterName, p.Value))
                    Next
                End If
            End If
            Return New StandInDataAdapter(c)
        End Function

        Public Sub BeginTransaction()
            If m_tx IsNot Nothing Then Exit Sub
            m_txOpened = m_conn.State <> ConnectionState.Open
            m_tx = m_conn.BeginTransaction()
        End Sub

        Public Sub CommitTransaction()
            EndTransaction(True)
        End Sub

        ''' <summary>Rolls back the running transaction; does nothing when none runs.</summary>
        Public Sub RollbackTransaction()
            EndTransaction(False)
        End Sub

        Private Sub EndTransaction(commit As Boolean)
            If m_tx Is Nothing Then Exit Sub
            Dim tx = m_tx
            m_tx = Nothing
            Try
                If commit Then tx.Commit() Else tx.Rollback()
            Finally
                If m_txOpened Then CloseConnection()
            End Try
        End Sub

        ''' <summary>Calls a stored procedure (schema dbo) with its parameters by name; its first result or Nothing.</summary>
        Public Function ExcecuteProcedureSkalar(procedureName As String, parameters() As DbParameter) As Object
            Dim args = If(parameters, New DbParameter() {}).Select(Function(p)
                                                                      Dim n = p.ParameterName.Trim().TrimStart("@"c)
                                                                      Return n & " => @" & n
                                                                  End Function)
            Dim name = If(procedureName.Contains("."), procedureName, "dbo." & procedureName)
            Try
                Return Execute("CALL " & name & "(" & String.Join(", ", args) & ")", parameters, Function(cmd) cmd.ExecuteScalar())
            Catch ex As Exception
                Trace.WriteLine("TORTERIODataSource.ExcecuteProcedureSkalar: " & ex.Message & vbCrLf & procedureName)
                Return Nothing
            End Try
        End Function

        ''' <summary>Runs work on a command for sql, opening the connection for it when it is closed.</summary>
        Private Function Execute(Of T)(sql As String, parameters() As DbParameter, work As Func(Of DbCommand, T)) As T
            Dim opened = m_conn.State <> ConnectionState.Open
            If opened Then m_conn.Open()
            Dim cmd = m_conn.CreateCommand()
            Try
                cmd.CommandText = sql
                If parameters IsNot Nothing Then cmd.Parameters.AddRange(parameters.Where(Function(p) p IsNot Nothing).ToArray())
                Return work(cmd)
            Finally
                cmd.Parameters.Clear()
                If opened Then CloseConnection()
            End Try
        End Function

    End Class

End Namespace
