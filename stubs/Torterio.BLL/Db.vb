' Stand-in helper (internal) for the vendor's business-logic modules: runs T-SQL with named values as
' parameters through the data source, and reads the 'KEY:value' attribute texts of drawing items.
Imports System.Data.Common
Imports System.Globalization
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Friend Module Db

        ''' <summary>Parameters from pairs: name, value, name, value ...</summary>
        Function Params(ds As TORTERIODataSource, pairs() As Object) As DbParameter()
            Dim ps As New List(Of DbParameter)
            For i = 0 To pairs.Length - 2 Step 2
                ps.Add(ds.GetNewParameter(CStr(pairs(i)), If(pairs(i + 1), DBNull.Value)))
            Next
            Return ps.ToArray()
        End Function

        ''' <summary>The result rows; an empty table when the query fails (the data source traces the error).</summary>
        Function Query(ds As TORTERIODataSource, sql As String, ParamArray pairs() As Object) As DataTable
            Return If(ds.RunQuery(sql, Params(ds, pairs)), New DataTable())
        End Function

        Function Exec(ds As TORTERIODataSource, sql As String, ParamArray pairs() As Object) As Integer
            Return ds.ExcecuteNonQuery(sql, Params(ds, pairs))
        End Function

        ''' <summary>The first value of the first row, Nothing for none or NULL.</summary>
        Function Scalar(ds As TORTERIODataSource, sql As String, ParamArray pairs() As Object) As Object
            Dim v = ds.GetValue(sql, Params(ds, pairs))
            Return If(v Is DBNull.Value, Nothing, v)
        End Function

        ''' <summary>"@p0, @p1 ..." for the values, whose parameters are added to pairs.</summary>
        Function InList(prefix As String, values As IEnumerable(Of String), pairs As List(Of Object)) As String
            Dim names As New List(Of String)
            For Each v In values
                names.Add("@" & prefix & names.Count)
                pairs.Add(names.Last()) : pairs.Add(v)
            Next
            Return If(names.Count = 0, "NULL", String.Join(", ", names))
        End Function

        ''' <summary>The ids of a list like "a,b" or "'a','b'".</summary>
        Function SplitIds(ids As String) As List(Of String)
            Return (If(ids, "")).Split(","c).Select(Function(s) s.Trim().Trim("'"c).Trim()).Where(Function(s) s <> "").ToList()
        End Function

        Function Text(v As Object) As String
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            Return v.ToString()
        End Function

        ''' <summary>The value after "KEY:" up to the next line end (a literal "\n" or a real one), or "".</summary>
        Function AttValue(attributes As Object, key As String) As String
            Dim s = Text(attributes)
            Dim i = s.IndexOf(key, StringComparison.OrdinalIgnoreCase)
            If i < 0 Then Return ""
            s = s.Substring(i + key.Length)
            For Each stopper In {"\n", vbCr, vbLf}
                Dim j = s.IndexOf(stopper, StringComparison.Ordinal)
                If j >= 0 Then s = s.Substring(0, j)
            Next
            Return s.Trim()
        End Function

        ''' <summary>The number at the start of a text ("12,5 m²" gives 12.5); 0 when there is none.</summary>
        Function Num(v As Object) As Double
            If TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
            Dim s = Text(v).Trim().Replace(" ", "")
            Dim n = 0
            While n < s.Length AndAlso (Char.IsDigit(s(n)) OrElse s(n) = "."c OrElse s(n) = ","c OrElse (n = 0 AndAlso s(n) = "-"c))
                n += 1
            End While
            s = s.Substring(0, n)
            ' "1.234,5" and "1,234.5": the last separator is the decimal one.
            Dim lastSep = Math.Max(s.LastIndexOf("."c), s.LastIndexOf(","c))
            If lastSep >= 0 Then s = s.Substring(0, lastSep).Replace(".", "").Replace(",", "") & "." & s.Substring(lastSep + 1)
            Dim d As Double
            Return If(Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d), d, 0)
        End Function

    End Module

End Namespace
