' Stand-in for the vendor framework's data source (TORTERIO.XMLStructure.TORTERIODataSource).
' Skeleton: signatures as the project calls them; bodies to be written.
Imports System.Data
Imports System.Data.Common

Namespace TORTERIO.XMLStructure

    Public Class TORTERIODataSource

        Public Sub New(name As String, connectionString As String)
            Throw New NotImplementedException()
        End Sub

        Public ReadOnly Property Name As String
        Public Property DataSetName As String

        Public ReadOnly Property Connection As DbConnection
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        Public Function OpenConnection() As Boolean
            Throw New NotImplementedException()
        End Function

        Public Sub CloseConnection()
            Throw New NotImplementedException()
        End Sub

        Public Function RunQuery(sql As String, ParamArray parameters() As DbParameter) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function ExcecuteNonQuery(sql As String, ParamArray parameters() As DbParameter) As Integer
            Throw New NotImplementedException()
        End Function

        Public Function GetValue(sql As String) As Object
            Throw New NotImplementedException()
        End Function

        Public Function GetValue(sql As String, columnName As String) As Object
            Throw New NotImplementedException()
        End Function

        Public Function GetValue(sql As String, ParamArray parameters() As DbParameter) As Object
            Throw New NotImplementedException()
        End Function

        Public Function GetNewParameter(name As String, value As Object) As DbParameter
            Throw New NotImplementedException()
        End Function

        Public Function GetDataAdapter(cmd As IDbCommand) As DbDataAdapter
            Throw New NotImplementedException()
        End Function

        Public Sub BeginTransaction()
            Throw New NotImplementedException()
        End Sub

        Public Sub CommitTransaction()
            Throw New NotImplementedException()
        End Sub

        Public Sub RollbackTransaction()
            Throw New NotImplementedException()
        End Sub

        Public Function ExcecuteProcedureSkalar(procedureName As String, parameters() As DbParameter) As Object
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
