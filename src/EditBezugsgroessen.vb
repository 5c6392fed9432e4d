' Lets the user maintain reference quantities (Bezugsgroessen) per area: pick an area, add entries
' with a type, edit names and types in the grid, assign a function, and delete unused entries.
' Load fills the type table first, builds the grid columns (whose type combo column binds to that
' table), then binds the area combo, whose SelectedValueChanged handler records the area ID and
' reloads the grid. cmdSave.Enabled doubles as the unsaved-changes flag: grid edits set it, saving
' or switching areas clears it, and closing or switching asks first. Every read and write goes
' through BezugDBLayer with the shared data source.
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL.FMCommon
Imports TORTERIO.BLL
Imports TORTERIO.Localization

Public Class EditBezugsgroessen
    ''' <summary>
    ''' Data source handed in by the caller and passed to every BezugDBLayer call.
    ''' </summary>
    Private m_ds As TORTERIODataSource

    ''' <summary>
    ''' Area currently chosen in cmbBereich, used for loading, adding and saving; -1 stands for the
    ''' added "Alle Bereiche" entry.
    ''' </summary>
    Private m_SelectedBereichID As Integer
    ''' <summary>
    ''' Type table kept so LoadStruktur can bind the grid's type combo column to it; it stays
    ''' Nothing if no table came back.
    ''' </summary>
    Private m_dtTyp As DataTable

    Public Sub New(ds As TORTERIODataSource)
        InitializeComponent()
        m_ds = ds
    End Sub

    Public Sub EditBezugsgroessen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Starts clean, with nothing to save yet.
        cmdSave.Enabled = False
        ' Order matters: the type table must exist before LoadStruktur builds colTyp, and the area
        ' combo is bound last so its change handler finds the grid columns ready.
        LoadComboBoxTyp()
        LoadStruktur()
        LoadComboBox()
    End Sub


    Private Sub LoadStruktur()
        ' Columns are defined by hand and bound through their data property names, so the grid
        ' shows only the columns added below.
        Me.dgBezugsgroessen.AutoGenerateColumns = False
        Me.dgBezugsgroessen.AllowUserToAddRows = False
        Me.dgBezugsgroessen.AllowUserToOrderColumns = False

        AddTextboxColumnToDG(Me.dgBezugsgroessen, "colBezugsgroesse", "Bezugsgroesse", "Bezugsgroesse", 100, 250, DataGridViewAutoSizeColumnsMode.Fill, False)
        AddCmbBoxColumnToDG(Me.dgBezugsgroessen, "colTyp", "Typ", "TypID", "100", m_dtTyp, "Typ", "ID", DataGridViewAutoSizeColumnsMode.None)

        AddTextboxColumnToDG(Me.dgBezugsgroessen, "colFunktion", "Funktion", "Funktion", 200, 100, DataGridViewAutoSizeColumnsMode.None, True)
        AddImageColumnToDG(Me.dgBezugsgroessen, "colEditFunktion", My.Resources.i_edit, 25)
        AddDeleteColumnToDG(Me.dgBezugsgroessen)
    End Sub

    Private Sub LoadComboBox()
        Dim dt As DataTable = BezugDBLayer.GetAllBezugsgroessenBereiche(m_ds)


        ' A pseudo entry at index 0 with ID -1 lets the user view all areas; the change handler
        ' disables adding while it is selected.
        Dim dr As DataRow = dt.NewRow()
        dr("Bereich") = "Alle Bereiche"
        dr("ID") = -1
        dt.Rows.InsertAt(dr, 0)

        'Binden der DT an CombBox
        If Not dt Is Nothing Then
            If dt?.Rows.Count > 0 Then
                ' Binding selects the first entry, so the grid is first loaded through
                ' cmbBereich_SelectedValueChanged.
                Me.cmbBereich.DataSource = dt
                Me.cmbBereich.DisplayMember = "Bereich"
                Me.cmbBereich.ValueMember = "ID"
            End If
        End If
    End Sub

    Private Sub LoadComboBoxTyp()

        Dim dt = BezugDBLayer.GetBezugsgroessenTypen(m_ds)
        If Not dt Is Nothing Then
            m_dtTyp = dt
            'Binden der DT an CombBox
            Me.cmbTyp.DataSource = dt
            Me.cmbTyp.DisplayMember = "Typ"
            Me.cmbTyp.ValueMember = "ID"

        End If
    End Sub

    Private Sub LoadDaten()
        ' Replacing the DataSource with a fresh table also discards row states, so after a reload
        ' no row counts as Modified.
        Dim dt As DataTable = BezugDBLayer.GetAllBezugsgroessenByBereich(m_ds, m_SelectedBereichID)

        If Not dt Is Nothing Then
            Me.dgBezugsgroessen.DataSource = dt
        End If
    End Sub


    Private Sub btnAddBezugsgroesse_Click(sender As Object, e As EventArgs) Handles cmdAddBezugsgroesseToBereich.Click
        If tbBezugsgroessen.Text.ToString <> "" Then
            ' Duplicates are checked only within the selected area, so the same name may exist in
            ' other areas.
            Dim checkIfExisits As Boolean = BezugDBLayer.CheckIfBezugsgroesseAlreadyExistsÍnBereich(m_ds, tbBezugsgroessen.Text, m_SelectedBereichID)
            If checkIfExisits = True Then

                MsgBox("Diese Bezugsgröße existiert in diesem Bereich bereits!", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Passes -1 where Speichern passes an existing row's Autoid; the type comes from
            ' cmbTyp, not from the grid.
            BezugDBLayer.InsertUpdateBezugsgroesse(m_ds, tbBezugsgroessen.Text, m_SelectedBereichID, -1, cmbTyp.SelectedItem("ID"))
            tbBezugsgroessen.Clear()
            LoadDaten()
        Else

            MsgBox("Das Feld Bezugsgröße darf nicht leer sein!", MsgBoxStyle.Information)

        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Speichern()
    End Sub

    Private Sub Speichern()
        Try

            ' Only rows whose DataRow is Modified are written, each keyed by its Autoid and saved
            ' under m_SelectedBereichID.
            For Each row As DataGridViewRow In Me.dgBezugsgroessen.Rows
                Dim drv As DataRowView = DirectCast(row.DataBoundItem, DataRowView)
                If Not drv Is Nothing Then
                    If Not drv.Row Is Nothing Then
                        If drv.Row.RowState = DataRowState.Modified Then

                            BezugDBLayer.InsertUpdateBezugsgroesse(m_ds, drv("Bezugsgroesse"), m_SelectedBereichID, drv("Autoid"), CInt(drv("TypID")))
                        End If
                    End If
                End If
            Next
            ' Reloading resets every row to Unchanged; if a write throws, this and the flag reset
            ' are skipped, so the save button stays enabled.
            LoadDaten()
            cmdSave.Enabled = False
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler beim Speichern " & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdAbbrechen_Click(sender As Object, e As EventArgs) Handles cmdAbbrechen.Click
        ' An enabled save button means there are unsaved grid edits.
        If cmdSave.Enabled = True Then
            Dim _exit = MsgBox("Wollen Sie ohne zu Speichern schließen?", vbInformation + vbYesNo)
            If _exit = vbYes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmbBereich_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbBereich.SelectedValueChanged
        Try
            ' Asked before m_SelectedBereichID changes, so Speichern still writes the edits under
            ' the area they were made in.
            If cmdSave.Enabled = True Then
                Dim _speichern = MsgBox("Möchten Sie die Änderungen speichern?", vbYesNo + vbInformation)
                If _speichern = vbYes Then
                    Speichern()
                End If
            End If
            cmdSave.Enabled = False
            m_SelectedBereichID = cmbBereich.SelectedItem("ID")
            ' "Alle Bereiche" has no single area to add an entry to.
            If m_SelectedBereichID = -1 Then
                cmdAddBezugsgroesseToBereich.Enabled = False
            Else
                cmdAddBezugsgroesseToBereich.Enabled = True
            End If
            LoadDaten()

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler beim Laden der Bezugsgrößen zum selektierten Bereich " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgBezugsgroessen_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgBezugsgroessen.CellValueChanged
        ' Any cell edit, including a type change, marks the form as having unsaved changes.
        cmdSave.Enabled = True
    End Sub

    Private Sub dgBezugsgroessen_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgBezugsgroessen.CellContentClick
        Try
            ' Header clicks report index -1 and are ignored.
            If e.RowIndex > -1 AndAlso e.ColumnIndex > -1 Then
                ' The clicked grid row's own data row, whatever order the grid shows.
                Dim row As DataRowView = DirectCast(dgBezugsgroessen.Rows(e.RowIndex).DataBoundItem, DataRowView)
                ' The clicked column's name is compared in lower case.
                If dgBezugsgroessen.Columns(e.ColumnIndex).Name.ToLower = "coldelete" Then
                    Dim _del = MsgBox("Wollen Sie die Daten der Zeile wirklich löschen? ", vbQuestion + vbYesNo)
                    If _del = vbYes Then
                        ' Deleting is refused while assignments point to the entry; otherwise the
                        ' entry is deleted and the grid reloaded.
                        Dim blnWirdVerwendet As Boolean = BezugDBLayer.CheckIfBezugsgroesseHasZuweisungen(m_ds, row("AutoID"))
                        If blnWirdVerwendet = True Then
                            MsgBox("Die Bezugsgröße konnte nicht gelöscht werden da es zu jener Zuweisungen gibt!", MsgBoxStyle.Information)
                        Else
                            BezugDBLayer.DeleteBezugsgroesse(m_ds, row("AutoID"))
                            LoadDaten()
                        End If
                    End If
                ElseIf dgBezugsgroessen.Columns(e.ColumnIndex).Name.ToLower = "coleditfunktion" Then
                    ' The keyword dialog opens with the current function text; only OK writes the
                    ' chosen keyword back to this row and reloads.
                    Dim frmAddFunktion As New FDocAddSchlagwort(m_ds, TORTERIO.BLL.LROOE.enumSchlagwort.Funktion, row("Funktion").ToString, "")

                    If frmAddFunktion.ShowDialog = DialogResult.OK Then
                        Dim EinheitSchlagwort As String = frmAddFunktion.Schlagwort
                        BezugDBLayer.UpdateFunktionZuBezugsgroesse(m_ds, row("AutoID"), EinheitSchlagwort)

                        LoadDaten()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen" & ex.Message, vbExclamation)
        End Try
    End Sub

End Class
