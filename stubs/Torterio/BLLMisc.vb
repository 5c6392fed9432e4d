' Stand-ins for small vendor BLL types: the insert/update helper, enums, object keys of the current
' selection, follow-up dates (PM), documents, and the DataTable extension the project calls.
Imports System.Data.Common
Imports System.Runtime.CompilerServices
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Enum EnumArt
        Staat
        bundesLand
        bezirk
        gemeinde
        kg
        Grundbuch
    End Enum

    Public Enum EnumModulname
        LIEG
        LROOELIEGENSCHAFT
        OBJEKT
    End Enum

    ''' <summary>Builds and runs an INSERT or UPDATE of one table from named values, as parameters.</summary>
    Public Class InsertUpateManager
        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_table As String
        Private ReadOnly m_data As New List(Of KeyValuePair(Of String, Object))
        Private ReadOnly m_where As New List(Of KeyValuePair(Of String, Object))

        Public Sub New(ds As TORTERIODataSource, table As String)
            m_ds = ds : m_table = table
        End Sub

        Public Sub AddDataParameter(column As String, value As Object)
            m_data.Add(New KeyValuePair(Of String, Object)(column.Trim(), value))
        End Sub

        Public Sub AddWhereParameter(column As String, value As Object)
            m_where.Add(New KeyValuePair(Of String, Object)(column.Trim(), value))
        End Sub

        Public Function PerformInsert() As Integer
            Dim ps As New List(Of DbParameter)
            Dim names = m_data.Select(Function(kv, i) AddParam(ps, "d" & i, kv.Value)).ToList()
            Dim sql = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", m_table, String.Join(", ", m_data.Select(Function(kv) kv.Key)), String.Join(", ", names))
            Return m_ds.ExcecuteNonQuery(sql, ps.ToArray())
        End Function

        Public Function PerformUpdate() As Integer
            Dim ps As New List(Of DbParameter)
            Dim sets = m_data.Select(Function(kv, i) kv.Key & " = " & AddParam(ps, "d" & i, kv.Value))
            Dim wheres = m_where.Select(Function(kv, i) If(kv.Value Is Nothing OrElse kv.Value Is DBNull.Value, kv.Key & " IS NULL", kv.Key & " = " & AddParam(ps, "w" & i, kv.Value)))
            Dim sql = String.Format("UPDATE {0} SET {1}", m_table, String.Join(", ", sets))
            If m_where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", wheres)
            Return m_ds.ExcecuteNonQuery(sql, ps.ToArray())
        End Function

        Private Function AddParam(ps As List(Of DbParameter), name As String, value As Object) As String
            ps.Add(m_ds.GetNewParameter("@" & name, value))
            Return "@" & name
        End Function
    End Class

    Public Module DataTableExtensions
        ''' <summary>The row at the index, or Nothing when the table has fewer rows.</summary>
        <Extension>
        Public Function ElementAtOrDefault(table As DataTable, index As Integer) As DataRow
            If table Is Nothing OrElse index < 0 OrElse index >= table.Rows.Count Then Return Nothing
            Return table.Rows(index)
        End Function
    End Module

End Namespace

Namespace TORTERIO.BLL.Common

    ''' <summary>Object keys (RKV ids) of the elements selected in the current drawing.</summary>
    Public Class ObjectKeyProvider
        Private Shared Function Selected() As IEnumerable(Of TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase)
            Dim doc = XMLDocument.XMLDoc.CurrentXMLDoc
            If doc Is Nothing OrElse doc.GraphDoc Is Nothing Then Return {}
            Return doc.GraphDoc.SelectedObjects.OfType(Of TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase)().Where(Function(g) g.RKVId <> "")
        End Function

        ''' <summary>The floor ids (first three parts of the RKV id) of the selected rooms, comma separated.</summary>
        Public Shared Function GetFloorIds_FromROOMs_SQLIn() As String
            Return String.Join(",", Selected().Select(Function(g) String.Join("-", g.RKVId.Split("-"c).Take(3))).Distinct())
        End Function

        ''' <summary>The RKV ids of the selection as a quoted SQL IN list.</summary>
        Public Shared Function GetRKVIds_FromCurrentSel_SQLIn(kind As String) As String
            Return String.Join(",", Selected().Select(Function(g) "'" & g.RKVId.Replace("'", "''") & "'"))
        End Function
    End Class

End Namespace
