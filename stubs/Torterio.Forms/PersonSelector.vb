' Stand-in for the vendor framework's person selector (TORTERIO.BLL.Persons.PersonSelector): a search
' list over the persons table (T_FMS_PERSON) where up to a given number of persons are checked. The
' result is the PNR list as the plug-ins store it ("12;34;") and the persons' names ("Huber; Maier").
' Virtual persons (groups, T_FMS_PERSON_VIRTUELLE*) are listed only when ShowVirtuellePersonen is set.
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL.Persons

    Public Class PersonSelector
        Inherits Form

        Public Enum FormContent
            Personen
            Adressen
            PersonenUndAdressen
        End Enum

        Public Enum FormInitialState
            ''' <summary>All persons listed when the dialog opens.</summary>
            Liste
            ''' <summary>Only the chosen persons listed until the user searches.</summary>
            Suche
        End Enum

        Public Enum ExternalActions
            Keine
            ''' <summary>The last search text is kept (PropertyService) and offered again.</summary>
            SuchvorgangSpeichernMöglich
        End Enum

        Private Const LastSearchKey As String = "PersonSelector.LastSearch"
        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_table As String
        Private ReadOnly m_max As Integer
        Private ReadOnly m_content As FormContent
        Private ReadOnly m_state As FormInitialState
        Private ReadOnly m_actions As ExternalActions
        Private ReadOnly m_chosen As New List(Of String)
        Private m_data As DataTable
        Private ReadOnly txtSearch As New TextBox With {.Dock = DockStyle.Fill, .Name = "txtSearch"}
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dg", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}

        Public Property ShowVirtuellePersonen As Boolean
        Public Property PNRs As String = ""
        Public Property Names As String = ""

        ''' <summary>pnrs: the persons chosen so far ("12;34;"); maxCount: how many may be chosen; searchText: an initial search.</summary>
        Public Sub New(pnrs As String, maxCount As Integer, ds As TORTERIODataSource, content As FormContent,
                       Optional initialState As FormInitialState = FormInitialState.Liste, Optional actions As ExternalActions = ExternalActions.Keine,
                       Optional searchText As String = Nothing)
            Me.New(pnrs, maxCount, ds, "T_FMS_PERSON", content, initialState, actions, searchText)
        End Sub

        ''' <summary>Persons of the given person table.</summary>
        Public Sub New(pnrs As String, maxCount As Integer, ds As TORTERIODataSource, table As String)
            Me.New(pnrs, maxCount, ds, table, FormContent.Personen, FormInitialState.Liste, ExternalActions.Keine, Nothing)
        End Sub

        Private Sub New(pnrs As String, maxCount As Integer, ds As TORTERIODataSource, table As String, content As FormContent,
                        initialState As FormInitialState, actions As ExternalActions, searchText As String)
            m_ds = ds : m_table = table : m_max = Math.Max(1, maxCount) : m_content = content : m_state = initialState : m_actions = actions
            Me.PNRs = If(pnrs, "")
            m_chosen.AddRange(Me.PNRs.Split(";"c).Select(Function(p) p.Trim()).Where(Function(p) p <> ""))
            Text = "Person auswählen (höchstens " & m_max & ")"
            Size = New Size(700, 480)
            StartPosition = FormStartPosition.CenterParent
            txtSearch.Text = If(searchText, If(actions = ExternalActions.SuchvorgangSpeichernMöglich, PropertyService.Get(LastSearchKey, ""), ""))
            Dim pnlSearch As New TableLayoutPanel With {.Dock = DockStyle.Top, .Height = 30, .ColumnCount = 3}
            pnlSearch.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            pnlSearch.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            pnlSearch.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            Dim cmdSearch As New Button With {.Text = "Suchen", .Name = "cmdSearch", .AutoSize = True}
            pnlSearch.Controls.Add(New Label With {.Text = "Name:", .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, 0)
            pnlSearch.Controls.Add(txtSearch, 1, 0)
            pnlSearch.Controls.Add(cmdSearch, 2, 0)
            Dim cmdOK As New Button With {.Text = "OK", .Name = "cmdOK"}
            Dim cmdCancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Name = "cmdCancel"}
            AddHandler cmdSearch.Click, Sub(s, e) Search(False)
            AddHandler cmdOK.Click, Sub(s, e) Confirm()
            AddHandler dg.CellValueChanged, AddressOf CheckChanged
            AddHandler dg.CurrentCellDirtyStateChanged, Sub(s, e) If dg.IsCurrentCellDirty Then dg.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Controls.Add(dg)
            Controls.Add(pnlSearch)
            Controls.Add(ButtonRow(cmdCancel, cmdOK))
            AcceptButton = cmdSearch
            CancelButton = cmdCancel
        End Sub

        Public Function ShowSelector(owner As IWin32Window) As DialogResult
            Return ShowDialog(owner)
        End Function

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Search(m_state = FormInitialState.Suche AndAlso txtSearch.Text = "")
        End Sub

        ''' <summary>Lists the persons matching the search text (name, first name, ident), the chosen ones first; chosenOnly lists just those.</summary>
        Private Sub Search(chosenOnly As Boolean)
            Dim cols = "PNR, RTrim(IDENT) AS Name, VNAM AS Vorname, FNAM AS Nachname" & If(m_content = FormContent.Personen, "", ", DORT AS Dienstort")
            Dim sql = "SELECT " & cols & " FROM " & m_table & " WHERE (IDENT LIKE @s OR VNAM LIKE @s OR FNAM LIKE @s OR PNR = @pnr OR @chosen LIKE '%;' + PNR + ';%')"
            If chosenOnly Then sql &= " AND @chosen LIKE '%;' + PNR + ';%'"
            If Not ShowVirtuellePersonen Then
                sql &= " AND PNR NOT IN (SELECT RefPNR FROM T_FMS_PERSON_VIRTUELLE WHERE RefPNR IS NOT NULL)" &
                       " AND PNR NOT IN (SELECT RefPNR FROM T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE WHERE RefPNR IS NOT NULL)"
            End If
            sql &= " ORDER BY IDENT"
            Dim text = txtSearch.Text.Trim()
            m_data = m_ds.RunQuery(sql, m_ds.GetNewParameter("@s", "%" & text & "%"), m_ds.GetNewParameter("@pnr", text),
                                   m_ds.GetNewParameter("@chosen", ";" & String.Join(";", m_chosen) & ";"))
            If m_data Is Nothing Then Return
            m_data.Columns.Add("Auswahl", GetType(Boolean))
            For Each r As DataRow In m_data.Rows
                r("Auswahl") = m_chosen.Contains(Convert.ToString(r("PNR")))
            Next
            m_data.Columns("Auswahl").SetOrdinal(0)
            ' Sorted once: a view kept sorted would move a row away under the click that checks it.
            m_data.DefaultView.Sort = "Auswahl DESC, Name"
            m_data = m_data.DefaultView.ToTable()
            dg.DataSource = m_data
            For Each c As DataGridViewColumn In dg.Columns
                c.ReadOnly = (c.Name <> "Auswahl")
            Next
            If m_actions = ExternalActions.SuchvorgangSpeichernMöglich Then
                PropertyService.Set(LastSearchKey, text)
                PropertyService.Save()
            End If
        End Sub

        Private Sub CheckChanged(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse dg.Columns(e.ColumnIndex).Name <> "Auswahl" Then Return
            Dim row = DirectCast(dg.Rows(e.RowIndex).DataBoundItem, DataRowView)
            Dim pnr = Convert.ToString(row("PNR"))
            If CBool(row("Auswahl")) Then
                If Not m_chosen.Contains(pnr) Then m_chosen.Add(pnr)
                ' With room for one person only, a new choice replaces the old one.
                If m_chosen.Count > m_max Then
                    Dim dropped = m_chosen(0)
                    m_chosen.RemoveAt(0)
                    For Each r As DataRow In m_data.Rows
                        If Convert.ToString(r("PNR")) = dropped Then r("Auswahl") = False
                    Next
                End If
            Else
                m_chosen.Remove(pnr)
            End If
        End Sub

        Private Sub Confirm()
            dg.EndEdit()
            PNRs = String.Concat(m_chosen.Select(Function(p) p & ";"))
            Dim names As New List(Of String)
            For Each p In m_chosen
                names.Add(Convert.ToString(m_ds.GetValue("SELECT RTrim(IDENT) FROM " & m_table & " WHERE PNR = @pnr", m_ds.GetNewParameter("@pnr", p))))
            Next
            Me.Names = String.Join("; ", names)
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
