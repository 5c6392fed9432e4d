' Stand-ins for vendor framework forms in TORTERIO.BLL: the reference quantities of one property or
' object (FBezugsgroessenAnzeige), the order of the document categories and keywords
' (FObjektsortierung) and the multi-selection of objects or properties
' (ucMultiObjektLiegenschaftSelector with its view model).
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    ''' <summary>Read-only list of the reference quantities entered for a property (all its objects) or one object.</summary>
    Public Class FBezugsgroessenAnzeige
        Inherits Form

        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_liegId As String
        Private ReadOnly m_objId As String
        Private ReadOnly m_policy As LROOESecurityPolicy
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dg", .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}

        Public Sub New(ds As TORTERIODataSource, liegId As String, policy As LROOESecurityPolicy, modul As EnumModulname, objId As String, pluginManager As PlugInManager)
            m_ds = ds : m_liegId = liegId : m_objId = If(objId, "") : m_policy = policy
            Text = "Bezugsgrößen - " & If(m_objId = "", "Liegenschaft " & liegId, "Objekt " & liegId & "-" & m_objId)
            Size = New Size(900, 450)
            Dim cmdClose As New Button With {.Text = "Schließen", .Name = "cmdClose"}
            AddHandler cmdClose.Click, Sub(s, e) Close()
            Controls.Add(dg)
            Controls.Add(ButtonRow(cmdClose))
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            If m_policy IsNot Nothing AndAlso Not m_policy.AllowRead Then
                Controls.Add(New Label With {.Text = "Keine Berechtigung für die Bezugsgrößen.", .Dock = DockStyle.Top})
                Return
            End If
            dg.DataSource = m_ds.RunQuery(
                "SELECT b.Bereich, g.Bezugsgroesse, t.Typ, e.OBJID AS Objekt, e.Eingabewert AS Wert, e.Anmerkung, e.DateFrom AS GueltigVon, e.DateTo AS GueltigBis" &
                " FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE e" &
                " INNER JOIN T_LIEGENSCHAFT_BEZUGSGROESSEN g ON e.BezugsRefID = g.Autoid" &
                " LEFT JOIN T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH b ON g.BerID = b.ID" &
                " LEFT JOIN T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP t ON g.TypID = t.ID" &
                " WHERE e.LIEGID = @liegid AND (@alle = 1 OR e.OBJID = @objid)" &
                " ORDER BY b.Bereich, g.Bezugsgroesse, e.OBJID, e.DateFrom DESC",
                m_ds.GetNewParameter("@liegid", m_liegId), m_ds.GetNewParameter("@alle", If(m_objId = "", 1, 0)), m_ds.GetNewParameter("@objid", m_objId))
        End Sub
    End Class

    ''' <summary>Order of the document categories (T_DOC_CAT) and of their keywords (T_DOC_WORDTOCAT), edited in the Sortierung column.</summary>
    Public Class FObjektsortierung
        Inherits Form

        Private ReadOnly m_ds As TORTERIODataSource
        Private m_cats As DataTable
        Private m_words As DataTable
        Private ReadOnly dgCat As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dgCat", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
        Private ReadOnly dgWord As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dgWord", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}

        Public Sub New(ds As TORTERIODataSource)
            m_ds = ds
            Text = "Dokumente sortieren"
            Size = New Size(700, 500)
            Dim split As New SplitContainer With {.Dock = DockStyle.Fill, .Orientation = Orientation.Horizontal}
            split.Panel1.Controls.Add(dgCat)
            split.Panel2.Controls.Add(dgWord)
            Dim cmdSave As New Button With {.Text = "Speichern", .Name = "cmdSave"}
            Dim cmdClose As New Button With {.Text = "Schließen", .Name = "cmdClose"}
            AddHandler cmdSave.Click, Sub(s, e) Save()
            AddHandler cmdClose.Click, Sub(s, e) Close()
            AddHandler dgCat.SelectionChanged, Sub(s, e) ShowWords()
            For Each dg In {dgCat, dgWord}
                AddHandler dg.DataBindingComplete, Sub(s, a)
                                                        For Each c As DataGridViewColumn In DirectCast(s, DataGridView).Columns
                                                            c.ReadOnly = Not c.Name.Equals("Sortierung", StringComparison.OrdinalIgnoreCase)
                                                        Next
                                                    End Sub
            Next
            Controls.Add(split)
            Controls.Add(New Label With {.Text = "Kategorien und Schlagwörter: Reihenfolge in der Spalte Sortierung", .Dock = DockStyle.Top})
            Controls.Add(ButtonRow(cmdClose, cmdSave))
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            m_cats = m_ds.RunQuery("SELECT CategoryId, Category, Sortierung FROM T_DOC_CAT ORDER BY Sortierung, CategoryId")
            m_words = m_ds.RunQuery("SELECT CategoryId, WID, Word, Sortierung FROM T_DOC_WORDTOCAT ORDER BY CategoryId, Sortierung, WID")
            dgCat.DataSource = m_cats
            ShowWords()
        End Sub

        Private Sub ShowWords()
            If m_words Is Nothing OrElse dgCat.CurrentRow Is Nothing OrElse dgCat.CurrentRow.DataBoundItem Is Nothing Then Return
            Dim cat = DirectCast(dgCat.CurrentRow.DataBoundItem, DataRowView)("CategoryId")
            dgWord.DataSource = New DataView(m_words, "CategoryId = " & Convert.ToInt32(cat), "Sortierung, WID", DataViewRowState.CurrentRows)
        End Sub

        Private Sub Save()
            CommitEdits(dgCat) : CommitEdits(dgWord)
            For Each r In m_cats.Rows.Cast(Of DataRow)().Where(Function(x) x.RowState = DataRowState.Modified)
                m_ds.ExcecuteNonQuery("UPDATE T_DOC_CAT SET Sortierung = @sort WHERE CategoryId = @cat", m_ds.GetNewParameter("@sort", r("Sortierung")), m_ds.GetNewParameter("@cat", r("CategoryId")))
            Next
            For Each r In m_words.Rows.Cast(Of DataRow)().Where(Function(x) x.RowState = DataRowState.Modified)
                m_ds.ExcecuteNonQuery("UPDATE T_DOC_WORDTOCAT SET Sortierung = @sort WHERE CategoryId = @cat AND WID = @wid",
                                      m_ds.GetNewParameter("@sort", r("Sortierung")), m_ds.GetNewParameter("@cat", r("CategoryId")), m_ds.GetNewParameter("@wid", r("WID")))
            Next
            m_cats.AcceptChanges()
            m_words.AcceptChanges()
        End Sub
    End Class

    ''' <summary>Check list of the objects (T_OBJEKT, ids "liegid-objid") or properties (T_LIEGENSCHAFT, ids "liegid").</summary>
    Public Class ucMultiObjektLiegenschaftSelector
        Inherits UserControl

        Public Enum RKVIDType
            Objekt
            Liegenschaft
        End Enum

        Private m_data As DataTable
        Private ReadOnly txtFilter As New TextBox With {.Dock = DockStyle.Top, .Name = "txtFilter"}
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dg", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}

        Public Sub New()
            Controls.Add(dg)
            Controls.Add(txtFilter)
            Controls.Add(New Label With {.Text = "Suche:", .Dock = DockStyle.Top, .Height = 18})
            AddHandler txtFilter.TextChanged, Sub(s, e) ApplyFilter()
            AddHandler dg.DataBindingComplete, Sub(s, e)
                                                   For Each c As DataGridViewColumn In dg.Columns
                                                       c.ReadOnly = (c.Name <> "check")
                                                   Next
                                               End Sub
        End Sub

        ''' <summary>Lists the objects or properties of the data source, none checked.</summary>
        Public Sub LoadData(ds As TORTERIODataSource, type As RKVIDType)
            If type = RKVIDType.Objekt Then
                m_data = ds.RunQuery("SELECT o.LIEGID + '-' + o.OBJID AS RKVID, l.WIRTSCHAFTSKOERPER, o.BEZ, o.STRASSE, o.HAUSNR FROM T_OBJEKT o" &
                                     " LEFT JOIN T_LIEGENSCHAFT l ON l.LIEGID = o.LIEGID ORDER BY o.LIEGID, o.OBJID")
            Else
                m_data = ds.RunQuery("SELECT LIEGID AS RKVID, WIRTSCHAFTSKOERPER, STRASSE, HAUSNR, ORT FROM T_LIEGENSCHAFT ORDER BY LIEGID")
            End If
            m_data.Columns.Add("check", GetType(Boolean)).DefaultValue = False
            For Each r As DataRow In m_data.Rows
                r("check") = False
            Next
            dg.DataSource = m_data
        End Sub

        Private Sub ApplyFilter()
            If m_data Is Nothing Then Return
            Dim f = txtFilter.Text.Replace("'", "''").Replace("[", "").Replace("]", "").Replace("*", "").Replace("%", "")
            m_data.DefaultView.RowFilter = If(f = "", "", String.Join(" OR ", m_data.Columns.Cast(Of DataColumn)().Where(Function(c) c.DataType Is GetType(String)).
                                                                       Select(Function(c) "[" & c.ColumnName & "] LIKE '%" & f & "%'")))
        End Sub

        ''' <summary>The ids of the checked rows.</summary>
        Public ReadOnly Property SelectedRKVIDs As List(Of String)
            Get
                CommitEdits(dg)
                If m_data Is Nothing Then Return New List(Of String)
                Return m_data.Rows.Cast(Of DataRow)().Where(Function(r) r("check") IsNot DBNull.Value AndAlso CBool(r("check"))).Select(Function(r) Convert.ToString(r("RKVID"))).ToList()
            End Get
        End Property
    End Class

    ''' <summary>Opens the selector in a dialog on the active project's data source and keeps the chosen ids.</summary>
    Public Class ucMultiObjektLiegenschaftSelectorViewModel
        Public Property RKVType As ucMultiObjektLiegenschaftSelector.RKVIDType = ucMultiObjektLiegenschaftSelector.RKVIDType.Objekt
        ''' <summary>The ids chosen in the last dialog (empty when it was cancelled).</summary>
        Public ReadOnly Property SelectedRKVIDs As New List(Of String)

        Public Sub OpenSelectionDialog()
            SelectedRKVIDs.Clear()
            Using f As New Form With {.Text = If(RKVType = ucMultiObjektLiegenschaftSelector.RKVIDType.Objekt, "Objekte auswählen", "Liegenschaften auswählen"),
                                      .Size = New Size(700, 500), .StartPosition = FormStartPosition.CenterParent}
                Dim sel As New ucMultiObjektLiegenschaftSelector With {.Dock = DockStyle.Fill, .Name = "selector"}
                Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Name = "cmdOK"}
                Dim cmdCancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Name = "cmdCancel"}
                f.Controls.Add(sel)
                f.Controls.Add(ButtonRow(cmdCancel, cmdOK))
                f.CancelButton = cmdCancel
                sel.LoadData(XMLProject.ActiveProject.DefaultDataSource, RKVType)
                If f.ShowDialog() = DialogResult.OK Then SelectedRKVIDs.AddRange(sel.SelectedRKVIDs)
            End Using
        End Sub
    End Class

End Namespace
