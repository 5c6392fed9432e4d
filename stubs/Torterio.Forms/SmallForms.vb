' Stand-ins for small vendor framework forms the plug-ins name unqualified; they live in
' TORTERIO.BLL.LROOE, the namespace every project file imports: the input box (FInput), the table
' entry editor (FEintragAdd with its column list dtSpalten), the keyword picker (FDocAddSchlagwort),
' the generic grid window (GenericDataGridView) and the inventory overview (FInventarUebersicht).
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL.LROOE

    ''' <summary>Asks for one line of text.</summary>
    Public Class FInput
        Inherits Form

        Private ReadOnly txtValue As New TextBox With {.Dock = DockStyle.Top, .Name = "txtValue"}

        Public Sub New(title As String, prompt As String)
            Text = title
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MinimizeBox = False : MaximizeBox = False
            ClientSize = New Size(360, 90)
            Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Name = "cmdOK"}
            Dim cmdCancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Name = "cmdCancel"}
            Controls.Add(txtValue)
            Controls.Add(New Label With {.Text = prompt, .Dock = DockStyle.Top, .Height = 24})
            Controls.Add(ButtonRow(cmdCancel, cmdOK))
            AcceptButton = cmdOK
            CancelButton = cmdCancel
        End Sub

        ''' <summary>The text entered (also the text shown when the dialog opens).</summary>
        Public Property NewValue As String
            Get
                Return txtValue.Text.Trim()
            End Get
            Set(value As String)
                txtValue.Text = value
            End Set
        End Property
    End Class

    ''' <summary>Column definitions of FEintragAdd's grid, one row a column.</summary>
    Public Class dtSpalten
        Inherits DataTable

        Public Sub New()
            Columns.Add("Name", GetType(String))
            Columns.Add("Header", GetType(String))
            Columns.Add("DataProperty", GetType(String))
            Columns.Add("Width", GetType(Integer))
            Columns.Add("AutoSizeMode", GetType(DataGridViewAutoSizeColumnMode))
        End Sub

        Public Sub AddNeueSpalte(name As String, header As String, dataProperty As String, width As Integer, autoSizeMode As DataGridViewAutoSizeColumnMode)
            Rows.Add(name, header, dataProperty, width, autoSizeMode)
        End Sub
    End Class

    ''' <summary>
    ''' Edits the rows of one table (optionally limited by WhereBedingungSQL): change, add and delete
    ''' (Del key) rows, then "Speichern". New rows also get ZusatzFuerInsertStatements (column -> value).
    ''' </summary>
    Public Class FEintragAdd
        Inherits Form

        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_table As String
        Private ReadOnly m_column As String
        Private ReadOnly m_key As String
        Private m_data As DataTable
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dg", .AutoGenerateColumns = False, .AllowUserToAddRows = True, .AllowUserToDeleteRows = True}

        ''' <summary>A WHERE clause (with the word WHERE) for the rows shown.</summary>
        Public Property WhereBedingungSQL As String = ""
        Public Property ZusatzFuerInsertStatements As New Dictionary(Of String, String)

        Public Sub New(ds As TORTERIODataSource, title As String, caption As String, table As String, column As String, keyColumn As String, spalten As dtSpalten)
            m_ds = ds : m_table = table : m_column = column : m_key = keyColumn
            Text = title
            Size = New Size(500, 450)
            For Each s As DataRow In spalten.Rows
                dg.Columns.Add(New DataGridViewTextBoxColumn With {.Name = CStr(s("Name")), .HeaderText = CStr(s("Header")), .DataPropertyName = CStr(s("DataProperty")),
                               .Width = CInt(s("Width")), .AutoSizeMode = CType(s("AutoSizeMode"), DataGridViewAutoSizeColumnMode)})
            Next
            Dim cmdSave As New Button With {.Text = "Speichern", .Name = "cmdSave"}
            Dim cmdClose As New Button With {.Text = "Schließen", .Name = "cmdClose"}
            AddHandler cmdSave.Click, Sub(s, e) Save()
            AddHandler cmdClose.Click, Sub(s, e) Close()
            Controls.Add(dg)
            Controls.Add(New Label With {.Text = caption, .Dock = DockStyle.Top, .Height = 24, .Font = New Font(Font, FontStyle.Bold)})
            Controls.Add(ButtonRow(cmdClose, cmdSave))
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            LoadRows()
        End Sub

        Private Sub LoadRows()
            m_data = m_ds.RunQuery("SELECT * FROM " & m_table & " " & WhereBedingungSQL & " ORDER BY " & m_column)
            dg.DataSource = m_data
        End Sub

        Private Sub Save()
            CommitEdits(dg)
            If m_data Is Nothing Then Return
            ' New rows without a value in the main column are dropped; a value may occur once.
            For Each r In m_data.Rows.Cast(Of DataRow)().Where(Function(x) x.RowState = DataRowState.Added AndAlso Convert.ToString(x(m_column)).Trim() = "").ToList()
                m_data.Rows.Remove(r)
            Next
            Dim values = m_data.Rows.Cast(Of DataRow)().Where(Function(x) x.RowState <> DataRowState.Deleted).Select(Function(x) Convert.ToString(x(m_column)).Trim().ToLowerInvariant()).ToList()
            Dim twice = values.GroupBy(Function(v) v).FirstOrDefault(Function(g) g.Count() > 1)
            If twice IsNot Nothing Then
                MsgBox("Der Eintrag """ & twice.Key & """ ist mehrfach vorhanden.", MsgBoxStyle.Exclamation, Text)
                Return
            End If
            Try
                SaveTable(m_ds, m_table, m_data, m_key, ZusatzFuerInsertStatements.ToDictionary(Function(kv) kv.Key, Function(kv) CObj(kv.Value)))
            Catch ex As Exception
                LogHandler.ShowError(GetType(FEintragAdd), "Fehler beim Speichern", ex)
            End Try
            LoadRows()
        End Sub
    End Class

    ''' <summary>
    ''' Picks a keyword of t_doc_schlagwort of one kind (Unterscheidung = the enum name, or the given
    ''' kind); a keyword typed in that does not exist yet is added. Schlagwort keeps the value it was
    ''' opened with unless the user confirms another one.
    ''' </summary>
    Public Class FDocAddSchlagwort
        Inherits Form

        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_kind As String
        Private ReadOnly lstWords As New ListBox With {.Dock = DockStyle.Fill, .Name = "lstWords"}
        Private ReadOnly txtWord As New TextBox With {.Dock = DockStyle.Top, .Name = "txtWord"}

        Public Property Schlagwort As String

        Public Sub New(ds As TORTERIODataSource, art As enumSchlagwort, schlagwort As String, unterscheidung As String)
            m_ds = ds
            m_kind = If(String.IsNullOrEmpty(unterscheidung), art.ToString(), unterscheidung)
            Me.Schlagwort = schlagwort
            Text = "Schlagwort wählen (" & m_kind & ")"
            Size = New Size(360, 400)
            StartPosition = FormStartPosition.CenterParent
            txtWord.Text = schlagwort
            Dim cmdOK As New Button With {.Text = "OK", .Name = "cmdOK"}
            Dim cmdCancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Name = "cmdCancel"}
            AddHandler cmdOK.Click, Sub(s, e) Confirm()
            AddHandler lstWords.SelectedIndexChanged, Sub(s, e) If lstWords.SelectedItem IsNot Nothing Then txtWord.Text = CStr(lstWords.SelectedItem)
            AddHandler lstWords.DoubleClick, Sub(s, e) Confirm()
            Controls.Add(lstWords)
            Controls.Add(txtWord)
            Controls.Add(ButtonRow(cmdCancel, cmdOK))
            CancelButton = cmdCancel
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Dim dt = m_ds.RunQuery("SELECT Schlagwort FROM t_doc_schlagwort WHERE Unterscheidung = @art ORDER BY Schlagwort", m_ds.GetNewParameter("@art", m_kind))
            If dt IsNot Nothing Then lstWords.Items.AddRange(dt.Rows.Cast(Of DataRow)().Select(Function(r) CObj(Convert.ToString(r(0)))).ToArray())
        End Sub

        Private Sub Confirm()
            Dim word = txtWord.Text.Trim()
            If word <> "" AndAlso Not lstWords.Items.Cast(Of String)().Any(Function(w) String.Equals(w, word, StringComparison.OrdinalIgnoreCase)) Then
                m_ds.ExcecuteNonQuery("INSERT INTO t_doc_schlagwort (Schlagwort, Unterscheidung) VALUES (@wort, @art)", m_ds.GetNewParameter("@wort", word), m_ds.GetNewParameter("@art", m_kind))
            End If
            Schlagwort = word
            DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>
    ''' Shows a table in a grid named "dg"; SaveButton (beside the grid, hidden until the caller shows
    ''' it) calls the caller's handler with itself as sender.
    ''' </summary>
    Public Class GenericDataGridView
        Inherits Form

        Private ReadOnly m_data As DataTable
        Private ReadOnly lblHeader As New Label With {.Dock = DockStyle.Top, .Height = 28, .Name = "lblHeader"}
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dg", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}
        Public ReadOnly Property SaveButton As New Button With {.Text = "Speichern", .Dock = DockStyle.Bottom, .Height = 30, .Visible = False, .Name = "cmdSave"}
        ''' <summary>Help topic the "?" button shows.</summary>
        Public Property HelpTarget As String = ""

        Public Sub New(ds As TORTERIODataSource, data As DataTable, saveHandler As Action(Of Button, EventArgs))
            m_data = data
            Size = New Size(700, 450)
            lblHeader.Font = New Font(Font, FontStyle.Bold)
            Dim cmdHelp As New Button With {.Text = "?", .Dock = DockStyle.Right, .Width = 30, .Name = "cmdHelp"}
            AddHandler cmdHelp.Click, Sub(s, e) ShowHelpTopic()
            lblHeader.Controls.Add(cmdHelp)
            AddHandler SaveButton.Click, Sub(s, e) saveHandler(SaveButton, e)
            AddHandler dg.DataBindingComplete, Sub(s, e) LayoutCheckColumn()
            dg.DataSource = data
            Controls.Add(dg)
            Controls.Add(lblHeader)
            Controls.Add(SaveButton)
        End Sub

        Public Property Header As String
            Get
                Return lblHeader.Text
            End Get
            Set(value As String)
                lblHeader.Text = value
            End Set
        End Property

        ''' <summary>Adds the editable check column "check" in front, every row set to the given value; the other columns are read-only.</summary>
        Public Sub AddCheckboxColumn(value As Boolean)
            If Not m_data.Columns.Contains("check") Then
                m_data.Columns.Add("check", GetType(Boolean)).DefaultValue = value
                m_data.Columns("check").SetOrdinal(0)
            End If
            For Each r As DataRow In m_data.Rows
                r("check") = value
            Next
            LayoutCheckColumn()
        End Sub

        Private Sub LayoutCheckColumn()
            If Not dg.Columns.Contains("check") Then Return
            For Each c As DataGridViewColumn In dg.Columns
                c.ReadOnly = (c.Name <> "check")
            Next
            dg.Columns("check").DisplayIndex = 0
        End Sub

        Private Sub ShowHelpTopic()
            Try
                PlugInManager.ShowHelp(Me, HelpTarget)
            Catch ex As Exception
                LogHandler.ShowError(GetType(GenericDataGridView), "Hilfe kann nicht angezeigt werden", ex)
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Inventory of one object or property (t_liegenschaft_inventarisierung rows whose LIEGID is the
    ''' RKV id or lies below it); with write right rows can be added, changed and deleted.
    ''' </summary>
    Public Class FInventarUebersicht
        Inherits Form

        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_rkvId As String
        Private ReadOnly m_userId As Integer
        Private ReadOnly m_allowWrite As Boolean
        Private m_data As DataTable
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dg"}

        Public Sub New(ds As TORTERIODataSource, rkvId As String, userId As Integer, userName As String, allowWrite As Boolean)
            m_ds = ds : m_rkvId = rkvId : m_userId = userId : m_allowWrite = allowWrite
            Text = "Inventar " & rkvId & " (" & userName & ")"
            Size = New Size(800, 450)
            dg.ReadOnly = Not allowWrite
            dg.AllowUserToAddRows = allowWrite
            dg.AllowUserToDeleteRows = allowWrite
            Dim cmdSave As New Button With {.Text = "Speichern", .Name = "cmdSave", .Enabled = allowWrite}
            Dim cmdClose As New Button With {.Text = "Schließen", .Name = "cmdClose"}
            AddHandler cmdSave.Click, Sub(s, e) Save()
            AddHandler cmdClose.Click, Sub(s, e) Close()
            Controls.Add(dg)
            Controls.Add(ButtonRow(cmdClose, cmdSave))
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            LoadRows()
        End Sub

        Private Sub LoadRows()
            m_data = m_ds.RunQuery("SELECT * FROM T_LIEGENSCHAFT_INVENTARISIERUNG WHERE LIEGID = @rkvid OR LIEGID LIKE @muster ORDER BY LIEGID, ID",
                                   m_ds.GetNewParameter("@rkvid", m_rkvId), m_ds.GetNewParameter("@muster", m_rkvId & "-%"))
            If m_data Is Nothing Then Return
            m_data.Columns("LIEGID").DefaultValue = m_rkvId
            If m_data.Columns.Contains("CRUID") Then m_data.Columns("CRUID").DefaultValue = CStr(m_userId)
            If m_data.Columns.Contains("CRDAT") Then m_data.Columns("CRDAT").DefaultValue = Now
            dg.DataSource = m_data
            dg.Columns("ID").ReadOnly = True
        End Sub

        Private Sub Save()
            CommitEdits(dg)
            If m_data Is Nothing Then Return
            For Each r As DataRow In m_data.Rows
                If r.RowState <> DataRowState.Modified Then Continue For
                If m_data.Columns.Contains("CHUID") Then r("CHUID") = CStr(m_userId)
                If m_data.Columns.Contains("CHDAT") Then r("CHDAT") = Now
            Next
            Try
                SaveTable(m_ds, "T_LIEGENSCHAFT_INVENTARISIERUNG", m_data, "ID")
            Catch ex As Exception
                LogHandler.ShowError(GetType(FInventarUebersicht), "Fehler beim Speichern des Inventars", ex)
            End Try
            LoadRows()
        End Sub
    End Class

End Namespace
