' Stand-in for SQL Server's T-SQL dialect: turns T-SQL text into PostgreSQL text by general rules
' (no rule names a statement). What the server can do itself (isnull, isnumeric, len, '+' on
' strings, silent conversions ...) is done by the helpers in src/Database/00_helpers.sql.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text

Namespace SqlServerStandIn

    ''' <summary>One token: kind w word, n number, s string, q quoted name, p @name, t #temp, c comment, b blank, o other.</summary>
    Friend Class Tok
        Public Kind As Char
        Public Text As String
        Public Sub New(kind As Char, text As String)
            Me.Kind = kind : Me.Text = text
        End Sub
        Public Function IsWord(ParamArray words() As String) As Boolean
            Return Kind = "w"c AndAlso words.Any(Function(w) String.Equals(w, Text, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function IsSym(s As String) As Boolean
            Return Kind = "o"c AndAlso Text = s
        End Function
    End Class

    Public NotInheritable Class TSqlRewriter

        Private Shared ReadOnly StatementWords As String() = {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "DROP", "CREATE", "WITH", "TRUNCATE"}
        Private Shared ReadOnly ListEndWords As String() = {"FROM", "INTO", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "EXCEPT", "INTERSECT", "LIMIT"}

        ''' <summary>The PostgreSQL text for a T-SQL batch.</summary>
        Public Shared Function Rewrite(sql As String) As String
            Dim toks = MapTokens(Tokenize(sql))
            ConvertToCast(toks)
            ForXmlToStringAgg(toks)
            Dim sb As New StringBuilder()
            For Each stmt In SplitStatements(toks)
                SelectIntoToCreate(stmt)
                TopToLimit(stmt)
                AliasAssignments(stmt)
                If sb.Length > 0 Then sb.Append(";"c)
                For Each t In stmt : sb.Append(t.Text) : Next
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Result column names as the T-SQL text writes them (aliases first), keyed by lower case.</summary>
        Public Shared Function WrittenNames(sql As String) As Dictionary(Of String, String)
            Dim names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim toks = Tokenize(sql).Where(Function(t) t.Kind <> "b"c AndAlso t.Kind <> "c"c).ToList()
            For pass = 0 To 1
                For i = 0 To toks.Count - 1
                    Dim t = toks(i)
                    If t.Kind <> "w"c AndAlso Not (t.Kind = "q"c AndAlso t.Text.StartsWith("[")) Then Continue For
                    If pass = 0 AndAlso Not (i > 0 AndAlso toks(i - 1).IsWord("AS")) Then Continue For
                    Dim name = t.Text.Trim("["c, "]"c)
                    If Not names.ContainsKey(name) Then names(name) = name
                Next
            Next
            Return names
        End Function

        Private Shared Function IsWordChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c
        End Function

        Private Shared Function Tokenize(sql As String) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i = 0, n = sql.Length
            While i < n
                Dim c = sql(i), j = i + 1, kind = "o"c
                If Char.IsWhiteSpace(c) Then
                    While j < n AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                    kind = "b"c
                ElseIf c = "-"c AndAlso j < n AndAlso sql(j) = "-"c Then
                    j = sql.IndexOf(ControlChars.Lf, i) : If j < 0 Then j = n
                    kind = "c"c
                ElseIf c = "/"c AndAlso j < n AndAlso sql(j) = "*"c Then
                    j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal) : j = If(j < 0, n, j + 2)
                    kind = "c"c
                ElseIf c = "'"c Then
                    Do
                        j = sql.IndexOf("'"c, j) : If j < 0 Then j = n : Exit Do
                        j += 1
                        If j < n AndAlso sql(j) = "'"c Then j += 1 Else Exit Do
                    Loop
                    kind = "s"c
                ElseIf c = """"c OrElse c = "["c Then
                    j = sql.IndexOf(If(c = "["c, "]"c, """"c), j) : j = If(j < 0, n, j + 1)
                    kind = "q"c
                ElseIf Char.IsDigit(c) Then
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                    kind = "n"c
                ElseIf IsWordChar(c) OrElse ((c = "@"c OrElse c = "#"c) AndAlso j < n AndAlso (IsWordChar(sql(j)) OrElse sql(j) = "@"c)) Then
                    If c = "@"c AndAlso sql(j) = "@"c Then j += 1
                    While j < n AndAlso IsWordChar(sql(j)) : j += 1 : End While
                    kind = If(c = "@"c, "p"c, If(c = "#"c, "t"c, "w"c))
                ElseIf j < n AndAlso {"<>", "<=", ">=", "!=", "::", "||"}.Contains(sql.Substring(i, 2)) Then
                    j = i + 2
                End If
                r.Add(New Tok(kind, sql.Substring(i, j - i)))
                i = j
            End While
            Return r
        End Function

        ''' <summary>Token-by-token rules: names, temp tables, table variables, types, LIKE, APPLY.</summary>
        Private Shared Function MapTokens(toks As List(Of Tok)) As List(Of Tok)
            Dim tableVars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim r As New List(Of Tok)
            Dim i = 0
            While i < toks.Count
                Dim t = toks(i)
                Dim nx = NextSig(toks, i + 1)
                If t.IsWord("DECLARE") AndAlso nx >= 0 AndAlso toks(nx).Kind = "p"c AndAlso NextSig(toks, nx + 1) >= 0 AndAlso toks(NextSig(toks, nx + 1)).IsWord("TABLE") Then
                    ' DECLARE @t TABLE (...) -> a temp table t
                    Dim name = toks(nx).Text.Substring(1).ToLowerInvariant()
                    tableVars.Add(name)
                    ' Unlike a SQL Server table variable, which lives only for its batch and is
                    ' not undone by a rollback, the table made here is a temp table that lasts for
                    ' the whole session and follows transactions. It is dropped first, so a
                    ' repeated DECLARE of the same name succeeds.
                    r.Add(New Tok("w"c, "DROP TABLE IF EXISTS pg_temp." & name)) : r.Add(New Tok("o"c, ";"))
                    r.Add(New Tok("w"c, "CREATE TEMP TABLE " & name))
                    i = NextSig(toks, nx + 1) + 1 : Continue While
                End If
                Select Case t.Kind
                    Case "w"c
                        If (t.Text = "N" OrElse t.Text = "n") AndAlso i + 1 < toks.Count AndAlso toks(i + 1).Kind = "s"c Then
                            i += 1 : Continue While                        ' N'text' -> 'text'
                        ElseIf t.IsWord("LIKE") Then
                            t = New Tok("w"c, "ILIKE")                    ' case-insensitive like SQL Server
                        ElseIf t.IsWord("APPLY") AndAlso r.Count > 0 AndAlso r(LastSig(r)).IsWord("CROSS") Then
                            t = New Tok("w"c, "JOIN LATERAL")
                        ElseIf t.IsWord("nvarchar", "varchar", "nchar", "ntext", "sysname") Then
                            ' The length is dropped. SQL Server's nvarchar(n) and varchar(n)
                            ' truncate or reject longer values, but these columns and variables
                            ' take any length, and citext compares them without regard to case.
                            t = New Tok("w"c, "citext")                   ' drop a length (n) or (max)
                            If nx >= 0 AndAlso toks(nx).IsSym("(") Then i = MatchParen(toks, nx)
                        ElseIf t.IsWord("datetime", "smalldatetime", "datetime2") Then
                            ' PostgreSQL's timestamp keeps microseconds. SQL Server's datetime
                            ' rounds to steps of about 3 ms, and smalldatetime rounds to the
                            ' minute, so stored times can differ from what SQL Server would keep.
                            t = New Tok("w"c, "timestamp")
                        ElseIf t.Text.Any(Function(ch) AscW(ch) > 127) Then
                            t = New Tok("w"c, t.Text.ToLowerInvariant()) ' PostgreSQL folds ASCII only
                        End If
                    Case "q"c
                        If t.Text.StartsWith("[") Then t = New Tok("q"c, """" & t.Text.Substring(1, t.Text.Length - 2).ToLowerInvariant() & """")
                    Case "t"c
                        t = New Tok("w"c, t.Text.Substring(1).ToLowerInvariant())
                    Case "p"c
                        If tableVars.Contains(t.Text.Substring(1)) Then t = New Tok("w"c, t.Text.Substring(1).ToLowerInvariant())
                End Select
                r.Add(t)
                i += 1
            End While
            Return r
        End Function

        Private Shared Function NextSig(toks As List(Of Tok), i As Integer) As Integer
            While i < toks.Count
                If toks(i).Kind <> "b"c AndAlso toks(i).Kind <> "c"c Then Return i
                i += 1
            End While
            Return -1
        End Function

        Private Shared Function LastSig(toks As List(Of Tok), Optional before As Integer = -1) As Integer
            Dim i = If(before < 0, toks.Count, before) - 1
            While i >= 0 AndAlso (toks(i).Kind = "b"c OrElse toks(i).Kind = "c"c) : i -= 1 : End While
            Return i
        End Function

        Private Shared Function MatchParen(toks As List(Of Tok), open As Integer) As Integer
            Dim depth = 0
            For i = open To toks.Count - 1
                If toks(i).IsSym("(") Then depth += 1
                If toks(i).IsSym(")") Then depth -= 1 : If depth = 0 Then Return i
            Next
            Return toks.Count - 1
        End Function

        ''' <summary>Index of the first token at the same depth as 'from' that is in 'words' or a ',' (when commas),
        ''' or where the depth drops below it; toks.Count at the end.</summary>
        Private Shared Function FindAtDepth(toks As List(Of Tok), from As Integer, words As String(), commas As Boolean) As Integer
            Dim depth = 0
            For i = from To toks.Count - 1
                Dim t = toks(i)
                If t.IsSym("(") Then
                    depth += 1
                ElseIf t.IsSym(")") Then
                    depth -= 1 : If depth < 0 Then Return i
                ElseIf depth = 0 AndAlso (t.IsSym(";") OrElse (commas AndAlso t.IsSym(",")) OrElse (t.Kind = "w"c AndAlso words.Contains(t.Text.ToUpperInvariant()))) Then
                    Return i
                End If
            Next
            Return toks.Count
        End Function

        Private Shared Function Words(text As String) As List(Of Tok)
            Return New List(Of Tok) From {New Tok("w"c, text)}
        End Function

        ''' <summary>CONVERT(type, x[, style]) -> CAST(x AS type).</summary>
        Private Shared Sub ConvertToCast(toks As List(Of Tok))
            Dim i = -1
            While i + 1 < toks.Count
                i += 1
                Dim open = NextSig(toks, i + 1)
                If Not toks(i).IsWord("CONVERT") OrElse open < 0 OrElse Not toks(open).IsSym("(") Then Continue While
                Dim close = MatchParen(toks, open)
                Dim comma = FindAtDepth(toks, open + 1, {}, True)
                Dim style = FindAtDepth(toks, comma + 1, {}, True)
                ' A style argument after a second comma is left out of the CAST. Date and number
                ' formats that a CONVERT style picks in SQL Server are not reproduced;
                ' PostgreSQL's own cast text format applies instead.
                Dim result As New List(Of Tok) From {New Tok("w"c, "CAST"), New Tok("o"c, "(")}
                result.AddRange(toks.GetRange(comma + 1, Math.Min(style, close) - comma - 1))
                result.Add(New Tok("w"c, " AS "))
                result.AddRange(toks.GetRange(open + 1, comma - open - 1))
                result.Add(New Tok("o"c, ")"))
                toks.RemoveRange(i, close - i + 1)
                toks.InsertRange(i, result)
            End While
        End Sub

        ''' <summary>(SELECT [DISTINCT] x AS [text()] FROM ... FOR XML PATH('')) -> (SELECT string_agg([DISTINCT] x, '') FROM ...).</summary>
        Private Shared Sub ForXmlToStringAgg(toks As List(Of Tok))
            Dim i = -1
            While i + 1 < toks.Count
                i += 1
                If Not toks(i).IsWord("FOR") Then Continue While
                Dim x = NextSig(toks, i + 1)
                If x < 0 OrElse Not toks(x).IsWord("XML") Then Continue While
                Dim close = MatchParen(toks, NextSig(toks, NextSig(toks, x + 1) + 1))   ' PATH ( '' )
                ' the SELECT of this subquery: the nearest one before at the same depth
                Dim sel = i, depth = 0
                Do
                    sel -= 1
                    If toks(sel).IsSym(")") Then depth += 1
                    If toks(sel).IsSym("(") Then depth -= 1
                Loop Until sel = 0 OrElse (depth = 0 AndAlso toks(sel).IsWord("SELECT"))
                Dim first = NextSig(toks, sel + 1)
                Dim distinct = toks(first).IsWord("DISTINCT")
                If distinct Then first = NextSig(toks, first + 1)
                Dim fromAt = FindAtDepth(toks, first, {"FROM"}, False)
                Dim exprEnd = LastSig(toks, fromAt)
                If toks(exprEnd).Kind = "q"c AndAlso toks(exprEnd).Text = """text()""" Then
                    exprEnd = LastSig(toks, exprEnd)
                    If toks(exprEnd).IsWord("AS") Then exprEnd = LastSig(toks, exprEnd)
                End If
                ' string_agg joins the raw values. SQL Server's FOR XML PATH('') escapes
                ' characters such as & and < as XML entities, so results with those characters
                ' differ.
                Dim agg = Words(" string_agg(" & If(distinct, "DISTINCT ", ""))
                agg.AddRange(toks.GetRange(first, exprEnd - first + 1))
                agg.Add(New Tok("w"c, ", '') "))
                toks.RemoveRange(i, close - i + 1)
                toks.RemoveRange(sel + 1, fromAt - sel - 1)
                toks.InsertRange(sel + 1, agg)
                i = sel
            End While
        End Sub

        ''' <summary>Splits a batch into statements; T-SQL needs no ';' between them.</summary>
        Private Shared Function SplitStatements(toks As List(Of Tok)) As List(Of List(Of Tok))
            Dim result As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim depth = 0, awaitQuery = False
            For Each t In toks
                If t.IsSym(";") AndAlso depth = 0 Then
                    result.Add(cur) : cur = New List(Of Tok) : Continue For
                End If
                If depth = 0 AndAlso t.Kind = "w"c Then
                    Dim w = t.Text.Split(" "c)(0).ToUpperInvariant()
                    Dim prev = LastSig(cur)
                    If StatementWords.Contains(w) Then
                        Dim startsNew = prev >= 0 AndAlso Not (w = "SELECT" AndAlso (awaitQuery OrElse cur(prev).IsWord("UNION", "ALL", "EXCEPT", "INTERSECT"))) AndAlso Not cur(prev).IsWord("ON")
                        If startsNew Then result.Add(cur) : cur = New List(Of Tok)
                        If startsNew OrElse prev < 0 Then
                            awaitQuery = (w = "INSERT" OrElse w = "WITH")
                        ElseIf w = "SELECT" Then
                            awaitQuery = False
                        End If
                    ElseIf w = "VALUES" Then
                        awaitQuery = False
                    End If
                End If
                If t.IsSym("(") Then depth += 1
                If t.IsSym(")") Then depth -= 1
                cur.Add(t)
            Next
            result.Add(cur)
            Return result.Where(Function(s) NextSig(s, 0) >= 0).ToList()
        End Function

        ''' <summary>SELECT ... INTO #t FROM ... -> CREATE TEMP TABLE t AS SELECT ... FROM ...</summary>
        Private Shared Sub SelectIntoToCreate(stmt As List(Of Tok))
            Dim sel = NextSig(stmt, 0)
            If sel < 0 OrElse Not stmt(sel).IsWord("SELECT") Then Exit Sub
            Dim into = FindAtDepth(stmt, sel + 1, {"INTO", "FROM"}, False)
            If into >= stmt.Count OrElse Not stmt(into).IsWord("INTO") Then Exit Sub
            Dim name = NextSig(stmt, into + 1)
            Dim table = stmt(name).Text
            stmt.RemoveRange(into, name - into + 1)
            ' SQL Server raises an error when the #temp table named by SELECT INTO already exists.
            ' Here any older table of that name is dropped first, so the statement replaces it.
            stmt.InsertRange(sel, Words("DROP TABLE IF EXISTS pg_temp." & table & "; CREATE TEMP TABLE " & table & " AS "))
        End Sub

        ''' <summary>SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n</summary>
        Private Shared Sub TopToLimit(stmt As List(Of Tok))
            Dim i = -1
            While i + 1 < stmt.Count
                i += 1
                If Not stmt(i).IsWord("SELECT") Then Continue While
                Dim top = NextSig(stmt, i + 1)
                If top >= 0 AndAlso stmt(top).IsWord("DISTINCT", "ALL") Then top = NextSig(stmt, top + 1)
                If top < 0 OrElse Not stmt(top).IsWord("TOP") Then Continue While
                Dim num = NextSig(stmt, top + 1), last = num
                If stmt(num).IsSym("(") Then last = MatchParen(stmt, num)
                Dim count = String.Concat(stmt.GetRange(num, last - num + 1).Select(Function(t) t.Text))
                stmt.RemoveRange(top, last - top + 1)
                ' The LIMIT goes before the first ';' or unmatched ')' at the SELECT's depth.
                ' After a UNION it therefore caps the combined rows, whereas SQL Server's TOP caps
                ' only the SELECT it belongs to.
                stmt.InsertRange(FindAtDepth(stmt, i + 1, {}, False), Words(" LIMIT " & count & " "))
            End While
        End Sub

        ''' <summary>SELECT name = expr -> SELECT expr AS name</summary>
        Private Shared Sub AliasAssignments(stmt As List(Of Tok))
            Dim i = -1
            While i + 1 < stmt.Count
                i += 1
                If Not stmt(i).IsWord("SELECT") Then Continue While
                Dim a = i + 1
                Dim f = NextSig(stmt, a)
                If f >= 0 AndAlso stmt(f).IsWord("DISTINCT", "ALL") Then a = f + 1
                Dim items As New List(Of Integer) From {a}
                Dim e = a
                Do
                    e = FindAtDepth(stmt, e, ListEndWords, True)
                    If e >= stmt.Count OrElse Not stmt(e).IsSym(",") Then Exit Do
                    e += 1 : items.Add(e)
                Loop
                items.Add(e + 1)
                For k = items.Count - 2 To 0 Step -1
                    Dim s1 = NextSig(stmt, items(k)), itemEnd = items(k + 1) - 1
                    If s1 < 0 OrElse s1 >= itemEnd Then Continue For
                    Dim s2 = NextSig(stmt, s1 + 1)
                    If (stmt(s1).Kind = "w"c OrElse stmt(s1).Kind = "q"c) AndAlso s2 > 0 AndAlso s2 < itemEnd AndAlso stmt(s2).IsSym("=") Then
                        Dim expr = stmt.GetRange(s2 + 1, itemEnd - s2 - 1)
                        expr.Add(New Tok("w"c, " AS " & stmt(s1).Text & " "))
                        stmt.RemoveRange(s1, itemEnd - s1)
                        stmt.InsertRange(s1, expr)
                    End If
                Next
            End While
        End Sub

    End Class

End Namespace
