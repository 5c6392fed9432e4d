' Stand-in for SQL Server's ADO.NET provider: a DbConnection whose commands take T-SQL, rewrite it
' (TSqlRewriter) and run it on PostgreSQL through Npgsql, with SQL Server's parameter leniency.
Imports System.Data
Imports System.Data.Common
Imports System.Linq
Imports Npgsql
Imports NpgsqlTypes

Namespace SqlServerStandIn

    Public Class StandInConnection
        Inherits DbConnection

        Friend ReadOnly Inner As NpgsqlConnection
        Friend CurrentTransaction As StandInTransaction

        Public Sub New(connectionString As String)
            Dim b As New NpgsqlConnectionStringBuilder(connectionString)
            ' SQL Server reads '15.01.2024' as a date here; PostgreSQL does with DateStyle DMY.
            If Not (If(b.Options, "")).Contains("DateStyle") Then b.Options = (b.Options & " -c DateStyle=ISO,DMY").Trim()
            Inner = New NpgsqlConnection(b.ConnectionString)
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return Inner.ConnectionString
            End Get
            Set(value As String)
                Inner.ConnectionString = value
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return Inner.Database
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Overrides Sub Open()
            ' Opening a connection that is already open does nothing in this stub, unlike
            ' SqlConnection, which throws InvalidOperationException.
            If Inner.State <> ConnectionState.Open Then Inner.Open()
        End Sub

        Public Overrides Sub Close()
            CurrentTransaction = Nothing
            Inner.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Open()
            CurrentTransaction = New StandInTransaction(Me, Inner.BeginTransaction(isolationLevel))
            Return CurrentTransaction
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New StandInCommand(Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class StandInTransaction
        Inherits DbTransaction

        Private ReadOnly m_conn As StandInConnection
        Friend ReadOnly Inner As NpgsqlTransaction
        ''' <summary>Committed or rolled back: the transaction then has no connection, as ADO.NET's do.</summary>
        Private m_completed As Boolean

        Friend Sub New(conn As StandInConnection, inner As NpgsqlTransaction)
            m_conn = conn : Me.Inner = inner
        End Sub

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return If(m_completed, Nothing, m_conn)
            End Get
        End Property

        Public Overrides Sub Commit()
            If m_conn.CurrentTransaction Is Me Then m_conn.CurrentTransaction = Nothing
            Inner.Commit()
            m_completed = True
        End Sub

        Public Overrides Sub Rollback()
            If m_conn.CurrentTransaction Is Me Then m_conn.CurrentTransaction = Nothing
            Inner.Rollback()
            m_completed = True
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If m_conn.CurrentTransaction Is Me Then m_conn.CurrentTransaction = Nothing
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A command holding T-SQL; it is rewritten and its parameters made lenient when it runs.</summary>
    Public Class StandInCommand
        Inherits DbCommand

        Private ReadOnly m_inner As New NpgsqlCommand()
        Private m_conn As StandInConnection
        Private m_tx As DbTransaction
        Private ReadOnly m_emptied As New List(Of NpgsqlParameter)

        Public Sub New(conn As StandInConnection)
            m_conn = conn
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Public Overrides Property CommandTimeout As Integer
            Get
                Return m_inner.CommandTimeout
            End Get
            Set(value As Integer)
                m_inner.CommandTimeout = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return m_conn
            End Get
            Set(value As DbConnection)
                m_conn = DirectCast(value, StandInConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return m_inner.Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return m_tx
            End Get
            Set(value As DbTransaction)
                m_tx = value
            End Set
        End Property

        Public Overrides Sub Cancel()
            m_inner.Cancel()
        End Sub

        ''' <summary>
        ''' Prepare does nothing in this stub, unlike SqlCommand, which prepares the statement on
        ''' the server.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New NpgsqlParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Run(Function() m_inner.ExecuteNonQuery())
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Run(Function() m_inner.ExecuteScalar())
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            ' In this stub a closed connection is opened here and then closed together with the
            ' reader, unlike SqlCommand, which throws InvalidOperationException when its
            ' connection is not open.
            If m_conn.State <> ConnectionState.Open Then
                m_conn.Open()
                behavior = behavior Or CommandBehavior.CloseConnection
            End If
            PrepareInner()
            Try
                Return m_inner.ExecuteReader(behavior)
            Finally
                RestoreEmptyStrings()
            End Try
        End Function

        ''' <summary>Runs on the open connection, opening (and closing again) a closed one.</summary>
        Private Function Run(Of T)(work As Func(Of T)) As T
            ' In this stub a closed connection is opened for the run and closed again after it,
            ' unlike SqlCommand, which throws InvalidOperationException when ExecuteNonQuery or
            ' ExecuteScalar runs on a connection that is not open.
            Dim opened = m_conn.State <> ConnectionState.Open
            If opened Then m_conn.Open()
            Try
                PrepareInner()
                Return work()
            Finally
                RestoreEmptyStrings()
                If opened Then m_conn.Close()
            End Try
        End Function

        Private Sub PrepareInner()
            m_inner.Connection = m_conn.Inner
            ' In this stub the command takes the connection's running transaction and ignores its
            ' own Transaction property, unlike SqlCommand, which throws when the connection has a
            ' pending local transaction that was not assigned to the command.
            m_inner.Transaction = If(m_conn.CurrentTransaction Is Nothing, Nothing, m_conn.CurrentTransaction.Inner)
            m_inner.CommandText = TSqlRewriter.Rewrite(CommandText)
            Dim empties As New List(Of NpgsqlParameter)
            For Each p As NpgsqlParameter In m_inner.Parameters
                p.ParameterName = p.ParameterName.Trim().TrimStart("@"c)
                If p.Value Is Nothing Then p.Value = DBNull.Value
                If TypeOf p.Value Is Char Then p.Value = p.Value.ToString()
                If TypeOf p.Value Is String Then
                    ' PostgreSQL infers the type from where the value is used, as SQL Server converts.
                    p.NpgsqlDbType = NpgsqlDbType.Unknown
                    If CStr(p.Value).Trim() = "" Then empties.Add(p)
                ElseIf p.NpgsqlDbType = NpgsqlDbType.Unknown Then
                    p.ResetDbType()
                End If
            Next
            If empties.Count > 0 Then ConvertEmptyStrings(empties)
        End Sub

        ''' <summary>SQL Server stores '' as 0 in number columns, 1900-01-01 in dates and false in bits;
        ''' the server tells which placeholders such columns take.</summary>
        Private Sub ConvertEmptyStrings(empties As List(Of NpgsqlParameter))
            Dim tx = m_inner.Transaction
            Try
                ' A failed probe must not spoil an open transaction.
                If tx IsNot Nothing Then tx.Save("standin_probe")
                Dim probe As New NpgsqlCommand(m_inner.CommandText, m_inner.Connection, tx)
                NpgsqlCommandBuilder.DeriveParameters(probe)
                If tx IsNot Nothing Then tx.Release("standin_probe")
                For Each d As NpgsqlParameter In probe.Parameters
                    For Each p In empties.Where(Function(e) String.Equals(e.ParameterName, d.ParameterName, StringComparison.OrdinalIgnoreCase))
                        Select Case d.NpgsqlDbType
                            Case NpgsqlDbType.Smallint, NpgsqlDbType.Integer, NpgsqlDbType.Bigint, NpgsqlDbType.Real, NpgsqlDbType.Double, NpgsqlDbType.Numeric
                                SetEmptyValue(p, 0)
                            Case NpgsqlDbType.Timestamp, NpgsqlDbType.Date, NpgsqlDbType.TimestampTz
                                SetEmptyValue(p, New DateTime(1900, 1, 1))
                            Case NpgsqlDbType.Boolean
                                SetEmptyValue(p, False)
                        End Select
                    Next
                Next
            Catch ex As Exception
                ' The statement itself will report what is wrong.
                If tx IsNot Nothing Then tx.Rollback("standin_probe")
            End Try
        End Sub

        Private Sub SetEmptyValue(p As NpgsqlParameter, value As Object)
            p.Value = value
            p.ResetDbType()
            m_emptied.Add(p)
        End Sub

        ''' <summary>The caller's parameters keep their '' after the run.</summary>
        Private Sub RestoreEmptyStrings()
            For Each p In m_emptied
                p.Value = ""
                p.NpgsqlDbType = NpgsqlDbType.Unknown
            Next
            m_emptied.Clear()
        End Sub
    End Class

    ''' <summary>Fills tables through a StandInCommand and gives the columns the names the T-SQL text writes.</summary>
    Public Class StandInDataAdapter
        Inherits DbDataAdapter

        Public Sub New(selectCommand As DbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Protected Overrides Function Fill(dataTables() As DataTable, dataReader As IDataReader, startRecord As Integer, maxRecords As Integer) As Integer
            Dim before = dataTables.Select(Function(t) t.Columns.Count).ToArray()
            Fill = MyBase.Fill(dataTables, dataReader, startRecord, maxRecords)
            For i = 0 To dataTables.Length - 1
                NameColumns(dataTables(i), before(i))
            Next
        End Function

        Protected Overrides Function Fill(dataSet As DataSet, srcTable As String, dataReader As IDataReader, startRecord As Integer, maxRecords As Integer) As Integer
            Dim before = dataSet.Tables.Cast(Of DataTable).ToDictionary(Function(t) t, Function(t) t.Columns.Count)
            Fill = MyBase.Fill(dataSet, srcTable, dataReader, startRecord, maxRecords)
            For Each t As DataTable In dataSet.Tables
                NameColumns(t, If(before.ContainsKey(t), before(t), 0))
            Next
        End Function

        Private Sub NameColumns(table As DataTable, firstNew As Integer)
            If SelectCommand Is Nothing Then Exit Sub
            Dim names = TSqlRewriter.WrittenNames(SelectCommand.CommandText)
            For i = firstNew To table.Columns.Count - 1
                Dim c = table.Columns(i)
                Dim written As String = Nothing
                If names.TryGetValue(c.ColumnName, written) AndAlso written <> c.ColumnName Then
                    ' A rename in case only leaves the table's name index at the old name (Merge then adds the
                    ' column twice), so the column goes through a name of its own first.
                    c.ColumnName = Guid.NewGuid().ToString()
                    c.ColumnName = written
                End If
            Next
        End Sub
    End Class

End Namespace
