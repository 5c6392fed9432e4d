' Shared helpers of the framework forms stand-ins (not a vendor type): writes the edits of a grid's
' table back to its database table, and lays out a plain OK/cancel button row.
Imports TORTERIO.BLL
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL.LROOE

    Friend Module FormsDb

        ''' <summary>
        ''' Writes the added, changed and deleted rows of dt to table, keyed by keyColumn (left out of
        ''' inserts, where the database numbers it). extra holds values every insert also gets.
        ''' </summary>
        Friend Sub SaveTable(ds As TORTERIODataSource, table As String, dt As DataTable, keyColumn As String, Optional extra As IDictionary(Of String, Object) = Nothing)
            For Each r As DataRow In dt.Rows
                Select Case r.RowState
                    Case DataRowState.Added
                        Dim m As New InsertUpateManager(ds, table)
                        For Each c As DataColumn In dt.Columns
                            If c.ColumnName.Equals(keyColumn, StringComparison.OrdinalIgnoreCase) OrElse IsDBNull(r(c)) Then Continue For
                            If extra IsNot Nothing AndAlso extra.Keys.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase) Then Continue For
                            m.AddDataParameter(c.ColumnName, r(c))
                        Next
                        If extra IsNot Nothing Then
                            For Each kv In extra
                                m.AddDataParameter(kv.Key, kv.Value)
                            Next
                        End If
                        m.PerformInsert()
                    Case DataRowState.Modified
                        Dim m As New InsertUpateManager(ds, table)
                        Dim changed = 0
                        For Each c As DataColumn In dt.Columns
                            If c.ColumnName.Equals(keyColumn, StringComparison.OrdinalIgnoreCase) Then Continue For
                            If Equals(r(c, DataRowVersion.Original), r(c, DataRowVersion.Current)) Then Continue For
                            m.AddDataParameter(c.ColumnName, r(c))
                            changed += 1
                        Next
                        m.AddWhereParameter(keyColumn, r(keyColumn, DataRowVersion.Original))
                        If changed > 0 Then m.PerformUpdate()
                    Case DataRowState.Deleted
                        ds.ExcecuteNonQuery("DELETE FROM " & table & " WHERE " & keyColumn & " = @key", ds.GetNewParameter("@key", r(keyColumn, DataRowVersion.Original)))
                End Select
            Next
            dt.AcceptChanges()
        End Sub

        ''' <summary>Ends the grid's cell and row edit, so the rows of its table show the user's changes.</summary>
        Friend Sub CommitEdits(dg As DataGridView)
            dg.EndEdit()
            Dim table = If(TryCast(dg.DataSource, DataTable), TryCast(dg.DataSource, DataView)?.Table)
            If table Is Nothing Then Return
            For Each r As DataRow In table.Rows
                If r.RowState <> DataRowState.Deleted Then r.EndEdit()
            Next
        End Sub

        ''' <summary>A bottom row of buttons, right aligned.</summary>
        Friend Function ButtonRow(ParamArray buttons() As Button) As FlowLayoutPanel
            Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
            For Each b In buttons
                b.AutoSize = True
                p.Controls.Add(b)
            Next
            Return p
        End Function

    End Module

End Namespace
