' Stand-in for the vendor's list-layout module (TORTERIO.BLL.FMWPFLayer): saves, applies and deletes a
' user's layout of an AdvancedDataGridView (column order, widths, visibility, filter and sort strings)
' per plug-in, list and user in T_ADGV_LISTENANSICHT.
Imports System.Globalization
Imports TORTERIO.ADGV
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMWPFLayer

        ''' <summary>Stores the grid's layout (one line "name TAB displayIndex TAB width TAB visible" per
        ''' column), replacing the user's earlier one for that plug-in and list.</summary>
        Public Sub SaveAdvancedDataGridAnsicht(ds As TORTERIODataSource, dg As AdvancedDataGridView, plugIn As String, liste As String, userId As Integer)
            Dim lines = Displayed(dg).Select(Function(c, i) String.Join(vbTab, c.Name, i.ToString(CultureInfo.InvariantCulture), c.Width.ToString(CultureInfo.InvariantCulture), If(c.Visible, "1", "0"))).
                Where(Function(l) Not l.StartsWith(vbTab))
            DeleteRow(ds, plugIn, liste, userId)
            Exec(ds, "INSERT INTO T_ADGV_LISTENANSICHT (PLUGIN, LISTE, USERID, SPALTEN, FILTERSTRING, SORTSTRING, CHDAT) VALUES (@p, @l, @u, @s, @f, @o, @d)",
                 "@p", plugIn, "@l", liste, "@u", userId.ToString(), "@s", String.Join(vbLf, lines), "@f", dg.FilterString, "@o", dg.SortString, "@d", Date.Now)
        End Sub

        ''' <summary>Applies the user's stored layout to the grid (columns matched by name); nothing when none is stored.</summary>
        Public Sub ApplyListenansicht(ds As TORTERIODataSource, plugIn As String, liste As String, userId As Integer, dg As AdvancedDataGridView)
            If ds Is Nothing OrElse dg Is Nothing Then Exit Sub
            Dim dt = Query(ds, "SELECT SPALTEN, FILTERSTRING, SORTSTRING FROM T_ADGV_LISTENANSICHT WHERE PLUGIN = @p AND LISTE = @l AND USERID = @u",
                           "@p", plugIn, "@l", liste, "@u", userId.ToString())
            If dt.Rows.Count = 0 Then Exit Sub
            Dim saved = Text(dt.Rows(0)("SPALTEN")).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).
                Select(Function(l) l.Split(CChar(vbTab))).Where(Function(p) p.Length = 4 AndAlso dg.Columns.Contains(p(0))).
                OrderBy(Function(p) CInt(p(1))).ToList()
            Dim order = saved.Select(Function(p) dg.Columns(p(0))).ToList()
            order.AddRange(Displayed(dg).Where(Function(c) Not order.Contains(c)))
            ' Sending the columns to the end one after the other leaves them in that order. (Mono takes an
            ' index past the last and sets only the one column's index; .NET moves the others along.)
            For Each c In order
                Try
                    c.DisplayIndex = dg.Columns.Count
                Catch ex As ArgumentOutOfRangeException
                    c.DisplayIndex = dg.Columns.Count - 1
                End Try
            Next
            For Each p In saved
                Dim col = dg.Columns(p(0))
                If col.AutoSizeMode <> DataGridViewAutoSizeColumnMode.Fill Then col.Width = Math.Max(col.MinimumWidth, CInt(p(2)))
                col.Visible = p(3) = "1"
            Next
            Try
                dg.FilterString = Text(dt.Rows(0)("FILTERSTRING"))
                dg.SortString = Text(dt.Rows(0)("SORTSTRING"))
            Catch ex As Exception When TypeOf ex Is EvaluateException OrElse TypeOf ex Is SyntaxErrorException OrElse TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is ArgumentException
                ' A stored filter or sort naming columns the list no longer has is dropped.
                dg.FilterString = ""
                dg.SortString = ""
            End Try
        End Sub

        ''' <summary>Deletes the user's stored layout of that plug-in and list.</summary>
        Public Sub DeleteADGVListenansicht(ds As TORTERIODataSource, plugIn As String, liste As String, userId As Integer, dg As AdvancedDataGridView)
            DeleteRow(ds, plugIn, liste, userId)
        End Sub

        ''' <summary>The columns in the order they are shown.</summary>
        Private Function Displayed(dg As DataGridView) As List(Of DataGridViewColumn)
            Return dg.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.DisplayIndex).ThenBy(Function(c) c.Index).ToList()
        End Function

        Private Sub DeleteRow(ds As TORTERIODataSource, plugIn As String, liste As String, userId As Integer)
            Exec(ds, "DELETE FROM T_ADGV_LISTENANSICHT WHERE PLUGIN = @p AND LISTE = @l AND USERID = @u", "@p", plugIn, "@l", liste, "@u", userId.ToString())
        End Sub

    End Module

End Namespace
