' Shows a matrix with one row per LiegID/ObjID pair and one column per Bezugsgröße of the selected
' Bereich. Each cell is filled from the dated assignments that fall into the chosen Von/Bis range,
' and the user can add, edit and delete the assignments of a single clicked cell.
' LoadBezugsgroessenByBereich rebuilds the whole matrix after most changes (Bereich, date range,
' filter, insert, delete, save), and callers then restore the current cell from
' m_selectedRowID/m_SelectedColumnID. Clicking a Bezugsgröße cell stores its LiegID, ObjID and
' Bezug ID in fields, switches the input panel between checkbox and textbox, and loads that cell's
' history into dgBezugDaten. Edits there only enable cmdSave; Speichern writes them back, and
' several handlers ask before leaving unsaved edits.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports TORTERIO
Imports TORTERIO.BLL
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.RKVView.CommonUIControls
Imports TORTERIO.RKVView.CommonUIControls.Tools

''' <summary>
''' Form class; dgMatrix is bound to m_dtMatrixTable.DefaultView and dgBezugDaten to
''' m_dtBezugEingabe, and both tables are replaced rather than updated in place.
''' </summary>
Public Class Bezugsgroessen

    ''' <summary>
    ''' Data source handed to every BezugDBLayer call and to the dialogs opened from the menus;
    ''' SetFilter does nothing while it is Nothing.
    ''' </summary>
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Matrix table with seven fixed columns plus CheckboxState, then a BEZG_&lt;AutoID&gt; value
    ''' column and a TOOLTIP_&lt;AutoID&gt; text column per Bezugsgröße; only the value columns get
    ''' grid columns.
    ''' </summary>
    Private m_dtMatrixTable As DataTable
    ''' <summary>
    ''' Assignment history of the clicked cell; AcceptChanges is called on load, so Speichern finds
    ''' only the rows the user edited since then.
    ''' </summary>
    Private m_dtBezugEingabe As DataTable
    ''' <summary>
    ''' ID of the Bereich chosen in cmbBereich; -1 when the inserted 'Alle Bereiche' entry is
    ''' chosen, 0 until the combo first reports a selection.
    ''' </summary>
    Private m_SelectedBereichID As Integer
    ''' <summary>
    ''' Assignments for the Bereich and the Von/Bis range, searched per matrix cell with
    ''' DataTable.Select while the matrix is built.
    ''' </summary>
    Private m_dtBezugsgroessenZuweisung As DataTable
    ''' <summary>
    ''' Keys of the clicked matrix cell, reset to empty strings when a fixed column or header is
    ''' clicked; btnAddBezugEingabe_Click refuses to insert while LiegID or Bezug ID is empty.
    ''' </summary>
    Private m_MatrixSelectedCellLiegID As String
    Private m_MatrixSelectedCellObjID As String
    Private m_MatrixSelectedCellBezugID As String
    ''' <summary>
    ''' After a Bezugsgröße cell is clicked exactly one of these two is True;
    ''' LoadStrukturddgBezugDaten uses them to pick a checkbox or textbox Eingabe column, and
    ''' Speichern turns empty checkbox values into False.
    ''' </summary>
    Private m_IsCheckBoxCell As Boolean
    Private m_IsTextBoxCell As Boolean
    ''' <summary>
    ''' Last Eingabewert and Anmerkung entered per Bezug ID (not per row), used to prefill the input
    ''' panel when another cell of the same column is clicked.
    ''' </summary>
    Private m_DicAddedValues As Dictionary(Of String, String)
    Private m_DicAddedAnmerkungen As Dictionary(Of String, String)
    ''' <summary>
    ''' Grid position of the last clicked cell, used to tell a new click from a repeated one and to
    ''' reselect the cell after the matrix reloads; the row can be -1 after a header click.
    ''' </summary>
    Private m_SelectedColumnID As Integer
    Private m_selectedRowID As Integer
    ''' <summary>
    ''' While True, dgMatrix_CellFormatting returns at once.
    ''' </summary>
    Private m_BlockCellFormatting As Boolean = False
    Private m_BlockComboChangeEvent As Boolean = False

    ''' <summary>
    ''' Keeps the data source and registers both grids with DataGridViewServiceProvider; the grids
    ''' and combo boxes are filled later in the Load handler.
    ''' </summary>
    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource)
        InitializeComponent()
        m_ds = ds

        DataGridViewServiceProvider.Register(dgMatrix)
        DataGridViewServiceProvider.Register(dgBezugDaten)

    End Sub
    ''' <summary>
    ''' Order matters here: both combo boxes must hold data before the date pickers are set, because
    ''' each Value assignment that changes the date raises ValueChanged, which rebuilds the matrix
    ''' and reads cbBooleanColumns.SelectedItem.
    ''' </summary>
    Public Sub Bezugsgroessen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmdSave.Enabled = False

        LoadStrukturddgBezugDaten()
        LoadBooleanComboBox()

        LoadBereichComboBox()
        LoadBooleanComboBox()
        ' Set date to this year
        dtpMatrixVon.Value = CDate(Date.Now.Year.ToString() + ".01.01")
        dtpMatrixBis.Value = CDate(Date.Now.Year.ToString() + ".12.31")

        ' The input panel stays disabled until a Bezugsgröße cell is clicked in
        ' dgMatrix_CellClick.
        tbEingabewert.Enabled = False
        tbAnmerkung.Enabled = False
        btnAddBezugEingabe.Enabled = False
        dtpGueltigVon.Enabled = False
        chkEingabewert.Visible = False

        ' dgMatrix_CellClick and btnAddBezugEingabe_Click read and write these dictionaries.
        m_DicAddedValues = New Dictionary(Of String, String)
        m_DicAddedAnmerkungen = New Dictionary(Of String, String)
    End Sub
    ''' <summary>
    ''' Rebuilds the matrix for m_SelectedBereichID. Grid columns and matching table columns are
    ''' added first, then one row per LiegID/ObjID pair from GetAlleLiegenschaften, with each cell
    ''' filled from the assignments of the current range, and finally rows are kept or dropped by
    ''' the boolean filter. Replacing DataSource loses the current cell, so callers restore it
    ''' afterwards.
    ''' </summary>
    Private Sub LoadBezugsgroessenByBereich()
        Dim dtBezugsgroessen As DataTable = BezugDBLayer.GetAllBezugsgroessenByBereich(m_ds, m_SelectedBereichID)
        ' Despite its name, this flag means the current row has at least one assignment; it is set
        ' to False for each row and to True on the first match.
        Dim firstDatagridLoad As Boolean = True

        ' A fresh table is built on each call and the grid columns are cleared, so columns from an
        ' earlier Bereich never survive.
        If m_dtMatrixTable IsNot Nothing Then m_dtMatrixTable.Clear()
        m_dtMatrixTable = New DataTable
        dgMatrix.Columns.Clear()
        If dtBezugsgroessen Is Nothing = False Then
            dgMatrix.AutoGenerateColumns = False
            dgMatrix.AllowUserToAddRows = False

            ' Grid columns and table columns are added in pairs with the same names, so with
            ' AutoGenerateColumns off each grid column binds by DataPropertyName; the seven fixed
            ' columns take grid indexes 0 to 6, which dgMatrix_CellClick relies on.
            FMCommon.AddCheckboxColumnToDG(dgMatrix, "colSelectReport", "", "SelectReport", 50, DataGridViewAutoSizeColumnsMode.None, False, True, False)
            m_dtMatrixTable.Columns.Add("SelectReport")

            FMCommon.AddTextboxColumnToDG(dgMatrix, "colLiegID", "LiegID", "LiegID", 100, 250, DataGridViewAutoSizeColumnsMode.AllCells, True, True)
            m_dtMatrixTable.Columns.Add("LiegID")
            FMCommon.AddTextboxColumnToDG(dgMatrix, "colWirtschaftskoerper", "Wirtschaftskoerper", "Wirtschaftskoerper", 100, 300, DataGridViewAutoSizeColumnsMode.None, True, True)
            m_dtMatrixTable.Columns.Add("Wirtschaftskoerper")
            FMCommon.AddTextboxColumnToDG(dgMatrix, "colObjID", "ObjID", "ObjID", 100, 250, DataGridViewAutoSizeColumnsMode.AllCells, True, True)
            m_dtMatrixTable.Columns.Add("ObjID")
            FMCommon.AddTextboxColumnToDG(dgMatrix, "colObjektbezeichnung", "Objektbezeichnung", "Objektbezeichnung", 100, 300, DataGridViewAutoSizeColumnsMode.None, True, True)
            m_dtMatrixTable.Columns.Add("Objektbezeichnung")
            FMCommon.AddTextboxColumnToDG(dgMatrix, "colEigentuemer", "Eigentümer", "Eigentuemer", 100, 100, DataGridViewAutoSizeColumnsMode.None, True, True)
            m_dtMatrixTable.Columns.Add("Eigentuemer")
            FMCommon.AddTextboxColumnToDG(dgMatrix, "colObjekttyp", "Objekttyp", "Objekttyp", 100, 100, DataGridViewAutoSizeColumnsMode.None, True, True)
            m_dtMatrixTable.Columns.Add("Objekttyp")

            ' Table-only column with no grid column, so it does not shift grid indexes.
            m_dtMatrixTable.Columns.Add("CheckboxState")

            For Each drBezugsgroessen As DataRow In dtBezugsgroessen.Rows
                ' Column names carry the Bezugsgröße AutoID: AutoID 12 gives value column BEZG_12,
                ' tooltip column TOOLTIP_12 and grid column colBEZG_12, and other code recovers
                ' the ID by stripping the BEZG_ prefix.
                Dim bezgDatenQuelle As String = "BEZG_" + drBezugsgroessen("AutoID").ToString()
                ' Typ is compared lower-cased, so Text and TEXT both match; a Typ other than text
                ' or boolean gets only a TOOLTIP_ column and no value column.
                If drBezugsgroessen("Typ").ToString().ToLower() = "text" Then
                    FMCommon.AddTextboxColumnToDG(dgMatrix, "col" + bezgDatenQuelle, drBezugsgroessen("Bezugsgroesse").ToString(), bezgDatenQuelle, 250, 100, DataGridViewAutoSizeColumnsMode.None, True, True)
                    m_dtMatrixTable.Columns.Add(bezgDatenQuelle)
                ElseIf drBezugsgroessen("Typ").ToString().ToLower() = "boolean" Then
                    FMCommon.AddCheckboxColumnToDG(dgMatrix, "col" + bezgDatenQuelle, drBezugsgroessen("Bezugsgroesse").ToString(), bezgDatenQuelle, 100, DataGridViewAutoSizeColumnsMode.None, True, True, True)
                    ' Boolean value columns are typed Boolean, so the string false written later
                    ' in this method is stored as False.
                    m_dtMatrixTable.Columns.Add(bezgDatenQuelle, GetType(Boolean))
                End If
                m_dtMatrixTable.Columns.Add("TOOLTIP_" + drBezugsgroessen("AutoID").ToString())
            Next
        End If

        ' Assignments must be loaded before the row loop, which searches them for every cell.
        LoadBezugsgroessenZuweisungen()

        ' Reads cbBooleanColumns.SelectedItem, so the boolean combo must already be bound; the
        ' same filter values were passed to the assignment query.
        Dim dtLiegenschaften As DataTable = BezugDBLayer.GetAlleLiegenschaften(m_ds, m_dtBezugsgroessenZuweisung, chkBolleanFilter.Checked, cbBooleanColumns.SelectedItem("Autoid").ToString)
        For Each drLiegenschaften As DataRow In dtLiegenschaften.Rows
            Dim drNewMatrixRow As DataRow = m_dtMatrixTable.NewRow()

            drNewMatrixRow("LiegID") = drLiegenschaften("LIEGID")
            drNewMatrixRow("OBJID") = drLiegenschaften("OBJID")
            drNewMatrixRow("Wirtschaftskoerper") = drLiegenschaften("Wirtschaftskoerper").ToString
            drNewMatrixRow("Objektbezeichnung") = drLiegenschaften("Objektbezeichnung").ToString
            drNewMatrixRow("Eigentuemer") = drLiegenschaften("Eigentuemer").ToString
            drNewMatrixRow("Objekttyp") = drLiegenschaften("Objekttyp").ToString
            ' Need to add data to datatable to show finally if all are filterd out.
            firstDatagridLoad = False

            ' Without an assignment table the cells stay empty and the row counts as having no
            ' values for the filter below.
            If m_dtBezugsgroessenZuweisung IsNot Nothing Then
                For Each drBezugsgroessen As DataRow In dtBezugsgroessen.Rows
                    Dim BezugsID As Integer = drBezugsgroessen("Autoid")
                    ' Filter for one cell, for example LIEGID = 'L1' and OBJID = '000' and
                    ' BezugsRefID = 12, with the IDs inserted between single quotes as they come.
                    Dim matrixFilter As String = "LIEGID = '" & drLiegenschaften("LIEGID").ToString() & "' and OBJID = '" & drLiegenschaften("OBJID").ToString() & "' and BezugsRefID = " & BezugsID

                    Dim drWert As DataRow() = m_dtBezugsgroessenZuweisung.Select(matrixFilter)
                    If drWert.Count > 0 Then
                        ' Any match marks the row as having values for the 'only values' filter.
                        firstDatagridLoad = True
                        'Set Tooltip
                        'IF drwert> 1 to variieren tooltip with values.
                        If drWert.Count >= 2 Then
                            ' With two or more assignments in range, each one is listed in the
                            ' tooltip (Wert, DatumVon, DatumBis, one per line) and the distinct
                            ' values are collected.
                            Dim tooltipStr As String = ""
                            Dim bezugsgroessenValue As Dictionary(Of String, List(Of String)) = New Dictionary(Of String, List(Of String))()

                            For Each drBezugswert In drWert
                                tooltipStr = tooltipStr + "Wert: " + drBezugswert("Eingabewert").ToString() + " // DatumVon: " + drBezugswert("DateFrom").ToString() + " // DatumBis: " + drBezugswert("DateTo").ToString() + vbCrLf

                                ' Only distinct values are kept: entries True, True, False give
                                ' the list True, False.
                                If Not bezugsgroessenValue.ContainsKey(BezugsID) Then
                                    bezugsgroessenValue.Add(BezugsID, New List(Of String))
                                    bezugsgroessenValue(BezugsID).Add(drBezugswert("Eingabewert").ToString())
                                Else
                                    If Not bezugsgroessenValue(BezugsID).Contains(drBezugswert("Eingabewert").ToString()) Then
                                        bezugsgroessenValue(BezugsID).Add(drBezugswert("Eingabewert").ToString())
                                    End If
                                End If
                            Next

                            drNewMatrixRow("TOOLTIP_" & BezugsID) = tooltipStr

                            ' Two assignments with values A and B give two distinct values, so a
                            ' text cell shows **VARIIERT** and a boolean cell DBNull; two
                            ' assignments that both hold A collapse to one value, and the cell
                            ' simply shows A.
                            If bezugsgroessenValue.Item(BezugsID).Count > 1 Then
                                If drBezugsgroessen("Typ").ToString().ToLower() = "text" Then
                                    drNewMatrixRow("BEZG_" & BezugsID) = "**VARIIERT**"
                                ElseIf drBezugsgroessen("Typ").ToString().ToLower() = "boolean" Then
                                    drNewMatrixRow("BEZG_" & BezugsID) = DBNull.Value
                                End If
                            Else
                                If drBezugsgroessen("Typ").ToString().ToLower() = "text" Then
                                    drNewMatrixRow("BEZG_" & BezugsID) = bezugsgroessenValue.Item(BezugsID).Item(0)
                                ElseIf drBezugsgroessen("Typ").ToString().ToLower() = "boolean" Then
                                    drNewMatrixRow("BEZG_" & BezugsID) = bezugsgroessenValue.Item(BezugsID).Item(0)
                                End If
                            End If
                        Else
                            ' A single assignment shows its ShowValue column as returned by the
                            ' query.
                            drNewMatrixRow("BEZG_" & BezugsID) = drWert(0)("ShowValue")
                        End If

                    Else
                        ' No assignment: text cells are empty, while boolean cells are False with
                        ' tooltip Empty, which dgMatrix_CellFormatting paints gray.
                        If drBezugsgroessen("Typ").ToString().ToLower() = "text" Then
                            drNewMatrixRow("BEZG_" & BezugsID) = ""
                        ElseIf drBezugsgroessen("Typ").ToString().ToLower() = "boolean" Then
                            drNewMatrixRow("BEZG_" & BezugsID) = "false"
                            drNewMatrixRow("TOOLTIP_" & BezugsID) = "Empty"
                        End If
                    End If
                Next
            End If

            ' Showing the filterd datatable
            If chkBolleanFilter.Checked AndAlso rbOnlyValues.Checked AndAlso firstDatagridLoad Then
                ' With the boolean filter off every row is kept. With it on, rbOnlyValues keeps
                ' rows with at least one assignment and rbOnlyWithoutValues keeps rows with none;
                ' if neither is checked while the filter is on, no row is added.
                m_dtMatrixTable.Rows.Add(drNewMatrixRow)
            ElseIf chkBolleanFilter.Checked AndAlso rbOnlyWithoutValues.Checked AndAlso Not firstDatagridLoad Then
                m_dtMatrixTable.Rows.Add(drNewMatrixRow)
            ElseIf Not chkBolleanFilter.Checked Then
                m_dtMatrixTable.Rows.Add(drNewMatrixRow)
            End If
        Next

        ' Marks all added rows unchanged before binding the DefaultView; the grid then edits the
        ' table through that view, including the SelectReport checkboxes read by cmdReport_Click.
        m_dtMatrixTable.AcceptChanges()
        dgMatrix.DataSource = m_dtMatrixTable.DefaultView

    End Sub
    ''' <summary>
    ''' Fills cmbBereich from GetAllBezugsgroessenBereiche with an extra 'Alle Bereiche' entry at
    ''' position 0 whose ID is -1.
    ''' </summary>
    Private Sub LoadBereichComboBox()

        Dim dtBereiche As DataTable = BezugDBLayer.GetAllBezugsgroessenBereiche(m_ds)

        Dim NewRow As DataRow = dtBereiche.NewRow()
        NewRow("Bereich") = "Alle Bereiche"
        NewRow("ID") = "-1"
        dtBereiche.Rows.InsertAt(NewRow, 0)
        ' The count is at least 1 here because of the inserted entry.
        If dtBereiche?.Rows.Count > 0 Then
            cmbBereich.DataSource = dtBereiche
            cmbBereich.DisplayMember = "Bereich"
            cmbBereich.ValueMember = "ID"
        End If


    End Sub
    ''' <summary>
    ''' Rebuilds the columns of dgBezugDaten: an Eingabe column only when m_IsCheckBoxCell or
    ''' m_IsTextBoxCell is set, then Datum von, Datum bis, Anmerkung and a delete column. The grid
    ''' is unbound first because its column set changes between checkbox and textbox cells.
    ''' </summary>
    Private Sub LoadStrukturddgBezugDaten()
        If dgBezugDaten IsNot Nothing Then
            dgBezugDaten.DataSource = Nothing
            dgBezugDaten.Columns.Clear()
        End If


        dgBezugDaten.AutoGenerateColumns = False
        dgBezugDaten.AllowUserToAddRows = False
        dgBezugDaten.AllowUserToOrderColumns = False
        dgBezugDaten.AllowUserToAddRows = False

        If m_IsCheckBoxCell Then
            FMCommon.AddCheckboxColumnToDG(dgBezugDaten, "colEingabe", "Eingabe", "Eingabewert", 100, DataGridViewAutoSizeColumnsMode.None, False, True, False)
        ElseIf m_IsTextBoxCell Then
            FMCommon.AddTextboxColumnToDG(dgBezugDaten, "colEingabe", "Eingabe", "Eingabewert", 100, 250, DataGridViewAutoSizeColumnsMode.None, False, True)
        End If
        FMCommon.AddDatumColumnToDG(dgBezugDaten, "ColFrom", "Datum von", "DateFrom", 100, DataGridViewAutoSizeColumnsMode.None, False, True)
        FMCommon.AddDatumColumnToDG(dgBezugDaten, "ColTo", "Datum bis", "DateTo", 100, DataGridViewAutoSizeColumnsMode.None, False, True)
        FMCommon.AddTextboxColumnToDG(dgBezugDaten, "colAnmerkung", "Anmerkung", "Anmerkung", 100, 250, DataGridViewAutoSizeColumnsMode.Fill, False, True)
        ' dgBezugDaten_CellContentClick treats a click in a column named coldelete (any case) as a
        ' delete request.
        FMCommon.AddDeleteColumnToDG(dgBezugDaten)
    End Sub

    ''' <summary>
    ''' Answering No to the discard question saves first. Either answer then turns cmdSave off and
    ''' reloads the matrix before the Bereich dialog opens, and a truthy dialog result reloads the
    ''' Bereich list and the matrix so that changes from the dialog show.
    ''' </summary>
    Private Sub cmnuEditBereich_Click(sender As Object, e As EventArgs) Handles cmnuEditBereich.Click

        If cmdSave.Enabled Then
            If MsgBox("Möchten Sie die Änderungen verwerfen?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.No Then
                Speichern()
            End If
        End If

        cmdSave.Enabled = False
        LoadBezugsgroessenByBereich()

        Dim edit As EditBereich = New EditBereich(m_ds)
        Dim result = edit.ShowDialog()

        If result Then
            LoadBereichComboBox()
            LoadBezugsgroessenByBereich()
        End If

    End Sub

    Private Sub cmdVerwaltung_Click(sender As Object, e As EventArgs) Handles btnVerwaltung.Click
        ' Opens the administration context menu 10 pixels right of and below the button's top-left
        ' corner.
        cmsVerwaltung.Show(sender, 10, 10)
    End Sub

    ''' <summary>
    ''' Same save-or-discard prompt and reload sequence as cmnuEditBereich_Click, but for the
    ''' Bezugsgrößen dialog.
    ''' </summary>
    Private Sub cmnuBezugsgroessenBearbeiten_Click(sender As Object, e As EventArgs) Handles cmnuBezugsgroessenBearbeiten.Click
        If cmdSave.Enabled Then
            If MsgBox("Möchten Sie die Änderungen verwerfen?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.No Then
                Speichern()
            End If
        End If

        cmdSave.Enabled = False
        LoadBezugsgroessenByBereich()

        Dim editBezgr As EditBezugsgroessen = New EditBezugsgroessen(m_ds)
        Dim result = editBezgr.ShowDialog()

        If result Then
            LoadBereichComboBox()
            LoadBezugsgroessenByBereich()
        End If
    End Sub

    Private Sub cmbBereich_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbBereich.SelectedValueChanged
        Try
            If cmdSave.Enabled Then
                If MsgBox("Möchten Sie die Änderungen verwerfen?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.No Then
                    Speichern()
                End If
            End If

            cmdSave.Enabled = False
            ' SelectedItem is a DataRowView of the combo table, so ID is -1 for the 'Alle
            ' Bereiche' entry.
            m_SelectedBereichID = cmbBereich.SelectedItem("ID")

            ' The boolean columns depend on the Bereich, so that combo is rebuilt before the
            ' matrix reads its selection.
            LoadBooleanComboBox()

            LoadBezugsgroessenByBereich()

        Catch ex As Exception
            LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler beim Laden der Bezugsgrößen zum selektierten Bereich " & ex.Message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' After saving, the matrix is rebuilt and the previously clicked cell is reselected by its
    ''' remembered row and column index.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Speichern()
        LoadBezugsgroessenByBereich()
        dgMatrix.CurrentCell = dgMatrix.Rows(m_selectedRowID).Cells(m_SelectedColumnID)
    End Sub

    ''' <summary>
    ''' With unsaved edits (cmdSave enabled), closing needs confirmation; otherwise the form closes
    ''' at once.
    ''' </summary>
    Private Sub cmdAbbrechen_Click(sender As Object, e As EventArgs) Handles cmdAbbrechen.Click
        If cmdSave.Enabled Then
            If MsgBox("Wollen Sie ohne zu Speichern die Eingabemaske schließen?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                Close()
            End If
        Else
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Replaces m_dtBezugsgroessenZuweisung with the assignments for the Bereich, the Von/Bis
    ''' picker range and the boolean filter settings; LoadBezugsgroessenByBereich calls it before
    ''' building rows.
    ''' </summary>
    Private Sub LoadBezugsgroessenZuweisungen()
        If m_dtBezugsgroessenZuweisung IsNot Nothing Then m_dtBezugsgroessenZuweisung.Clear()
        m_dtBezugsgroessenZuweisung = BezugDBLayer.GetBezugsgroessenZuweisungenbyBereichAndGueltigkeit(m_ds, m_SelectedBereichID, dtpMatrixVon.Value, dtpMatrixBis.Value, chkBolleanFilter.Checked, cbBooleanColumns.SelectedItem("Autoid").ToString)
    End Sub
    Private Sub dgMatrix_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMatrix.CellContentClick
        Try
            If e.RowIndex > -1 AndAlso e.ColumnIndex > -1 Then
                Dim dgvcColumn As DataGridViewColumn = dgMatrix.Columns(e.ColumnIndex)
                Dim drMatrixRow As DataGridViewRow = dgMatrix.Rows(e.RowIndex)
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a matrix click. It first offers to save pending detail edits when a different cell
    ''' is clicked. Then it either loads the clicked Bezugsgröße cell into the input panel and
    ''' detail grid, or, for fixed columns and headers, disables the panel and clears the selection.
    ''' </summary>
    Private Sub dgMatrix_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgMatrix.CellClick
        Try
            ' Set after a save-and-reload so the clicked cell is loaded even if its indexes match
            ' the remembered ones.
            Dim VON_blockiren As Boolean = False

            ' Answering No leaves the detail edits unsaved and still turns cmdSave off.
            If e.RowIndex <> m_selectedRowID OrElse e.ColumnIndex <> m_SelectedColumnID Then
                If cmdSave.Enabled Then
                    If MsgBox("Wollen Sie die Änderungen speichern?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                        Speichern()
                        LoadBezugsgroessenByBereich()
                        dgMatrix.CurrentCell = dgMatrix.Rows(m_selectedRowID).Cells(m_SelectedColumnID)
                        VON_blockiren = True
                    End If
                    cmdSave.Enabled = False
                End If
            End If

            ' Grid columns 0 to 6 are the fixed columns added in LoadBezugsgroessenByBereich, so
            ' index 7 and higher are BEZG_ columns; RowIndex -1 is the header.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 7 Then
                ' A repeated click on the same cell does nothing, so input already typed into the
                ' panel is not overwritten.
                If e.RowIndex <> m_selectedRowID OrElse e.ColumnIndex <> m_SelectedColumnID OrElse VON_blockiren = True Then
                    Dim drMatrixRow As DataRowView = dgMatrix.Rows(e.RowIndex).DataBoundItem
                    Dim dgvcColumn As DataGridViewColumn = dgMatrix.Columns(e.ColumnIndex)

                    Dim dgv_sender = sender.GetType
                    Dim clicked_cell As String = dgMatrix.CurrentCell.ToString


                    ' Recovers the Bezug ID from the column binding, so BEZG_12 gives 12.
                    m_MatrixSelectedCellBezugID = dgvcColumn.DataPropertyName.Replace("BEZG_", "")
                    m_MatrixSelectedCellLiegID = drMatrixRow("liegid").ToString()
                    m_MatrixSelectedCellObjID = drMatrixRow("objid").ToString()

                    ' Remembered so that later reloads can put the current cell back here.
                    m_selectedRowID = e.RowIndex
                    m_SelectedColumnID = e.ColumnIndex


                    'CB's anzeigen zum Zuweisungen von Werten wenn Spalte geklickt wurde
                    tbEingabewert.Enabled = True
                    chkEingabewert.Enabled = True
                    tbAnmerkung.Enabled = True
                    btnAddBezugEingabe.Enabled = True
                    dtpGueltigVon.Enabled = True

                    ' The cell kind is decided from the cell's ToString text, which names its
                    ' class; checkbox cells get the checkbox input, and all other cells get the
                    ' textbox.
                    If dgMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex).ToString.Contains("DataGridViewCheckBoxCell") Then
                        chkEingabewert.Visible = True
                        tbEingabewert.Visible = False
                        m_IsCheckBoxCell = True
                        m_IsTextBoxCell = False

                        ' The stored value is a string such as True or False and is converted to
                        ' Boolean on assignment.
                        If m_DicAddedValues.ContainsKey(m_MatrixSelectedCellBezugID) Then
                            chkEingabewert.Checked = m_DicAddedValues(m_MatrixSelectedCellBezugID)
                        Else
                            chkEingabewert.Checked = False
                        End If
                    Else
                        m_IsCheckBoxCell = False
                        m_IsTextBoxCell = True
                        chkEingabewert.Visible = False
                        tbEingabewert.Visible = True

                        If m_DicAddedValues.ContainsKey(m_MatrixSelectedCellBezugID) Then
                            tbEingabewert.Text = m_DicAddedValues(m_MatrixSelectedCellBezugID)
                        Else
                            tbEingabewert.Text = ""
                        End If

                    End If

                    'Wenn anmerkung selbe wie beim click ist am Value, zeige vorhanden Annmerkungen an
                    If m_DicAddedAnmerkungen.ContainsKey(m_MatrixSelectedCellBezugID) Then
                        ' Anmerkung is prefilled the same way, keyed by Bezug ID only.
                        tbAnmerkung.Text = m_DicAddedAnmerkungen(m_MatrixSelectedCellBezugID)
                    Else
                        tbAnmerkung.Text = ""
                    End If

                    ' Columns must be rebuilt after the cell-kind flags are set and before the
                    ' data is bound.
                    LoadStrukturddgBezugDaten()
                    LoadBezugEingabeDaten()

                End If
            Else
                ' Fixed columns or header: the input panel is disabled and the cell keys are
                ' cleared, so btnAddBezugEingabe_Click would refuse an insert.
                chkEingabewert.Enabled = False
                tbEingabewert.Enabled = False
                tbAnmerkung.Enabled = False
                btnAddBezugEingabe.Enabled = False
                dtpGueltigVon.Enabled = False

                m_MatrixSelectedCellBezugID = ""
                m_MatrixSelectedCellLiegID = ""
                m_MatrixSelectedCellObjID = ""
                ' Unbinds the detail grid and rebuilds its columns from the unchanged cell-kind
                ' flags without loading data, so it shows no rows.
                LoadStrukturddgBezugDaten()

                'selektierte zelle merken 
                m_selectedRowID = e.RowIndex
                ' A row index of -1 stored here makes the date picker handlers skip reselecting a
                ' cell.
                m_SelectedColumnID = e.ColumnIndex

            End If
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Loads all assignments for the remembered Bezug ID, LiegID and ObjID into the detail grid;
    ''' errors are shown through LogHandler instead of propagating.
    ''' </summary>
    Private Sub LoadBezugEingabeDaten()
        Try
            ' The Replace changes nothing when dgMatrix_CellClick already removed the prefix.
            Dim dtBezEingabe As DataTable = BezugDBLayer.GetBezugsgroessenZuweisungenByBezugID(m_ds, m_MatrixSelectedCellBezugID.Replace("BEZG_", ""), m_MatrixSelectedCellLiegID, m_MatrixSelectedCellObjID)

            m_dtBezugEingabe = dtBezEingabe
            ' Resets every row to Unchanged so that Speichern picks up only rows edited afterwards
            ' in dgBezugDaten.
            m_dtBezugEingabe.AcceptChanges()
            dgBezugDaten.DataSource = m_dtBezugEingabe

        Catch ex As Exception
            LogHandler.ShowError(GetType(Bezugsgroessen), "Fehler beim Laden der Bezugsgrößenzuweisungen " & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets tooltip and background for BEZG_ cells: the tooltip list appears only on cells showing
    ''' **VARIIERT** or DBNull, and boolean cells with no assignment are painted light gray.
    ''' </summary>
    Private Sub dgMatrix_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgMatrix.CellFormatting
        If m_BlockCellFormatting Then
            Exit Sub
        End If

        ' The header row has no data.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If (m_BlockCellFormatting) Then
            Exit Sub

        End If

        ' the Dataview loop through all rows and columns. 
        Dim rowView As Integer = e.RowIndex
        Dim colView As Integer = e.ColumnIndex

        If dgMatrix.Columns(colView).DataPropertyName Like "BEZG_*" Then
            Dim cell As DataGridViewCell = dgMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex)

            Dim ToolTip As String
            ' Reads the tooltip from the matching TOOLTIP_ column, so BEZG_12 maps to TOOLTIP_12;
            ' ToTable copies the view's rows in view order, so the grid row index addresses the
            ' same row.
            ToolTip = DirectCast(dgMatrix.DataSource, DataView).ToTable()(e.RowIndex)(dgMatrix.Columns(e.ColumnIndex).DataPropertyName.Replace("BEZG_", "TOOLTIP_")).ToString()

            If dgMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString() = "**VARIIERT**" OrElse IsDBNull(dgMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                cell.ToolTipText = ToolTip
            Else
                cell.ToolTipText = ""
            End If

            ' Only boolean cells without any assignment hold False together with the tooltip
            ' Empty; a single real False assignment has no tooltip and stays white.
            If (dgMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString() = "False") AndAlso (ToolTip = "Empty") Then
                cell.Style.BackColor = Color.FromArgb(237, 237, 237)
            Else
                cell.Style.BackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a dated assignment for the clicked cell. An existing active assignment is first ended
    ''' the day before the new Gültig von date, then the new value is inserted. After that the
    ''' entered values are remembered per Bezug ID and the matrix is reloaded with the cell
    ''' reselected.
    ''' </summary>
    Private Sub btnAddBezugEingabe_Click(sender As Object, e As EventArgs) Handles btnAddBezugEingabe.Click
        Try
            Dim EingabeWert = ""

            Dim dtLastActiveEingabe As DataTable = BezugDBLayer.GetLastActiveBezugEingabe(m_ds, m_MatrixSelectedCellLiegID, m_MatrixSelectedCellObjID, m_MatrixSelectedCellBezugID)
            ' The old assignment is closed only when a value is going to be inserted: in checkbox
            ' mode whatever the value, and in textbox mode only with non-empty text. Only the
            ' first returned row is closed.
            If dtLastActiveEingabe?.Rows.Count > 0 AndAlso (Not tbEingabewert.Visible OrElse tbEingabewert.Text.ToString() <> "") Then
                'Aktulle bezeugsgröße ablaufen lassen 

                Dim drLastActiveEingabe As DataRow = dtLastActiveEingabe(0)
                ' The old assignment ends one day before the new one starts, so a new Gültig von
                ' on the first of a month makes the old DateTo the last day of the previous month
                ' and the two periods do not overlap.
                drLastActiveEingabe("DateTo") = dtpGueltigVon.Value.AddDays(-1)
                BezugDBLayer.UpdateBezugsgroessenZuweisungen(m_ds, drLastActiveEingabe)

            End If

            'auf vorhandene gültigkeit prüfen 
            ' und wenn immer eintrag vorhanden ist, letzten eintrag enddatum auf gültig von - 1 setzen und neuen eintrag speichern
            If tbEingabewert.Visible Then
                ' Textbox mode needs a non-empty value and a selected cell, whereas checkbox mode
                ' stores the value as the string True or False.
                If tbEingabewert.Text.ToString() <> "" AndAlso m_MatrixSelectedCellLiegID <> "" AndAlso m_MatrixSelectedCellBezugID <> "" Then
                    BezugDBLayer.InsertBezungsgroessenZuweisungen(m_ds, m_MatrixSelectedCellLiegID, m_MatrixSelectedCellObjID, m_MatrixSelectedCellBezugID, tbEingabewert.Text.ToString(), tbAnmerkung.Text.ToString(), dtpGueltigVon.Value)
                    LoadBezugEingabeDaten()
                    EingabeWert = tbEingabewert.Text.ToString()
                Else
                    MsgBox("Eingabewert kann bei der Zuweisung nicht leer sein!", MsgBoxStyle.Information)
                End If
            ElseIf chkEingabewert.Visible Then
                If m_MatrixSelectedCellLiegID <> "" AndAlso m_MatrixSelectedCellBezugID <> "" Then
                    BezugDBLayer.InsertBezungsgroessenZuweisungen(m_ds, m_MatrixSelectedCellLiegID, m_MatrixSelectedCellObjID, m_MatrixSelectedCellBezugID, chkEingabewert.Checked.ToString(), tbAnmerkung.Text.ToString(), dtpGueltigVon.Value)
                    LoadBezugEingabeDaten()
                    EingabeWert = chkEingabewert.Checked.ToString()
                Else
                    MsgBox("Eingabewert kann bei der Zuweisung nicht leer sein!", MsgBoxStyle.Information)
                End If
            End If

            ' Remembered even when the insert was refused, in which case EingabeWert is the empty
            ' string.
            If Not m_DicAddedValues.ContainsKey(m_MatrixSelectedCellBezugID) Then
                m_DicAddedValues.Add(m_MatrixSelectedCellBezugID, EingabeWert)
            Else
                m_DicAddedValues(m_MatrixSelectedCellBezugID) = EingabeWert
            End If

            If Not m_DicAddedAnmerkungen.ContainsKey(m_MatrixSelectedCellBezugID) Then
                m_DicAddedAnmerkungen.Add(m_MatrixSelectedCellBezugID, tbAnmerkung.Text)
            Else
                m_DicAddedAnmerkungen(m_MatrixSelectedCellBezugID) = tbAnmerkung.Text
            End If

            ' Reload matrix data and jump to cell
            LoadBezugsgroessenByBereich()
            ' The reload replaces the grid's data source, so the current cell is set again from
            ' the remembered indexes.
            dgMatrix.CurrentCell = dgMatrix.Rows(m_selectedRowID).Cells(m_SelectedColumnID)

        Catch ex As Exception
            LogHandler.ShowError(GetType(Bezugsgroessen), "Fehler bei der Bezugsgrößenzuweisung " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Any edit in the detail grid marks the form as having unsaved changes; the prompts in other
    ''' handlers depend on cmdSave.Enabled.
    ''' </summary>
    Private Sub dgBezugDaten_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBezugDaten.CellValueChanged
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes every Modified row of the clicked cell's detail table back through
    ''' UpdateBezugsgroessenZuweisungen and turns cmdSave off; an error is shown through LogHandler
    ''' and leaves cmdSave enabled.
    ''' </summary>
    Private Sub Speichern()
        Try
            For Each drBezug As DataRow In m_dtBezugEingabe.Rows
                If drBezug.RowState = DataRowState.Modified Then
                    ' A checkbox value cleared to empty is saved as False.
                    If m_IsCheckBoxCell AndAlso drBezug("Eingabewert").ToString() = "" Then
                        drBezug("Eingabewert") = "False"
                    End If
                    BezugDBLayer.UpdateBezugsgroessenZuweisungen(m_ds, drBezug)
                End If
            Next

            MsgBox("Änderungen wurden erfolgreich gespeichert!", MsgBoxStyle.Information)
            cmdSave.Enabled = False

        Catch ex As Exception
            LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler beim Speichern " & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Changing the start of the range rebuilds the matrix; the cell is reselected only when a data
    ''' row and a column other than 0 were last clicked.
    ''' </summary>
    Private Sub dtpMatrixVon_ValueChanged(sender As Object, e As EventArgs) Handles dtpMatrixVon.ValueChanged
        LoadBezugsgroessenByBereich()
        If m_SelectedColumnID > 0 AndAlso m_selectedRowID >= 0 Then
            ' select cell
            dgMatrix.CurrentCell = dgMatrix.Rows(m_selectedRowID).Cells(m_SelectedColumnID)
        End If

    End Sub

    ''' <summary>
    ''' Same reload as dtpMatrixVon_ValueChanged, for the end of the range.
    ''' </summary>
    Private Sub dtpMatrixBis_ValueChanged(sender As Object, e As EventArgs) Handles dtpMatrixBis.ValueChanged
        LoadBezugsgroessenByBereich()
        If m_SelectedColumnID > 0 AndAlso m_selectedRowID >= 0 Then
            ' select cell
            dgMatrix.CurrentCell = dgMatrix.Rows(m_selectedRowID).Cells(m_SelectedColumnID)
        End If

    End Sub

    Private Sub btnPrevYear_Click(sender As Object, e As EventArgs) Handles btnPrevYear.Click
        ' This steps by one calendar year. Each assignment raises ValueChanged, so the
        ' matrix reloads twice.
        dtpMatrixVon.Value = dtpMatrixVon.Value.AddYears(-1)
        dtpMatrixBis.Value = dtpMatrixBis.Value.AddYears(-1)
    End Sub

    ''' <summary>
    ''' Moves the range one year forward; as with btnPrevYear_Click, each assignment triggers its
    ''' own reload.
    ''' </summary>
    Private Sub btnNextYear_Click(sender As Object, e As EventArgs) Handles btnNextYear.Click
        dtpMatrixVon.Value = dtpMatrixVon.Value.AddYears(1)
        dtpMatrixBis.Value = dtpMatrixBis.Value.AddYears(1)
    End Sub

    ''' <summary>
    ''' Resets the range to the current calendar year; an assignment that leaves a date unchanged
    ''' raises no ValueChanged.
    ''' </summary>
    Private Sub btnCurrentYear_Click(sender As Object, e As EventArgs) Handles btnCurrentYear.Click
        dtpMatrixVon.Value = CDate(Date.Now.Year.ToString() + ".01.01")
        dtpMatrixBis.Value = CDate(Date.Now.Year.ToString() + ".12.31")
    End Sub

    ''' <summary>
    ''' Deletes an assignment after confirmation when the delete column is clicked, then reloads the
    ''' matrix and the detail grid and reselects the matrix cell.
    ''' </summary>
    Private Sub dgBezugDaten_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgBezugDaten.CellContentClick
        Try
            If e.RowIndex > -1 AndAlso e.ColumnIndex > -1 Then
                Dim dgvcColumn As DataGridViewColumn = dgBezugDaten.Columns(e.ColumnIndex)

                If dgvcColumn.Name.ToLower() = "coldelete" Then
                    If MsgBox("Wollen Sie die Zuweisung wirklich löschen? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' The Autoid comes from the DataRowView that the clicked grid row is bound
                        ' to.
                        BezugDBLayer.DelteBezugsgroesseZuweisung(m_ds, DirectCast(dgBezugDaten.Rows(e.RowIndex).DataBoundItem, DataRowView)("Autoid"))
                        LoadBezugsgroessenByBereich()
                        LoadBezugEingabeDaten()
                        dgMatrix.CurrentCell = dgMatrix.Rows(m_selectedRowID).Cells(m_SelectedColumnID)
                    End If
                End If
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler bei den Bezugsdaten " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the generic entry editor on table t_doc_schlagwort, listing only non-system rows whose
    ''' Unterscheidung is Bezugsgroesse.
    ''' </summary>
    Private Sub cmnuSchlagwoerterDefinieren_Click(sender As Object, e As EventArgs) Handles cmnuSchlagwoerterDefinieren.Click
        Try
            Dim columnDefinitions As New dtSpalten()
            columnDefinitions.AddNeueSpalte("colSchlagwort", "Schlagwort", "schlagwort", 100, DataGridViewAutoSizeColumnMode.Fill)

            Dim schlagwoerter As New FEintragAdd(m_ds, "Dokumentenschlagwörter bearbeiten", "Schlagwörter", "t_doc_schlagwort", "schlagwort", "autoid", columnDefinitions)
            schlagwoerter.WhereBedingungSQL = "where Unterscheidung='Bezugsgroesse' and (Systemschlagwort = 0 or systemschlagwort is null)"

            'Einfügen der Unterscheidung
            Dim ZusatzFuerInsertStatements As New Generic.Dictionary(Of String, String)
            ' Added to each insert, so new entries get the same Unterscheidung value that the
            ' where clause filters on.
            ZusatzFuerInsertStatements.Add("Unterscheidung", "Bezugsgroesse")


            schlagwoerter.ZusatzFuerInsertStatements = ZusatzFuerInsertStatements
            schlagwoerter.StartPosition = FormStartPosition.CenterParent
            schlagwoerter.ShowDialog()

        Catch ex As Exception
            LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler beim Öffnen der Schlagwörter " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Toggling the boolean filter reloads the matrix; errors go to LogHandler.
    ''' </summary>
    Private Sub chkBolleanFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkBolleanFilter.CheckedChanged
        Try
            SetFilter()
        Catch ex As Exception
            LogHandler.ShowError(GetType(FBezugsgroessenAnzeige), "Fehler beim Setzen des Filters " & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills cbBooleanColumns with the boolean Bezugsgrößen of the current Bereich plus an 'Alle
    ''' BooleanSpalten' entry with Autoid -1 at the top; its Autoid is passed to the assignment and
    ''' row queries.
    ''' </summary>
    Private Sub LoadBooleanComboBox()

        Dim dtBooleanColumns As DataTable = BezugDBLayer.GetAllBooleanColumnsByBereich(m_ds, m_SelectedBereichID)

        Dim newRow As DataRow = dtBooleanColumns.NewRow()
        newRow("Bezugsgroesse") = "Alle BooleanSpalten"
        newRow("Autoid") = "-1"
        dtBooleanColumns.Rows.InsertAt(newRow, 0)

        'Show Combobox
        If dtBooleanColumns IsNot Nothing Then
            cbBooleanColumns.DataSource = dtBooleanColumns
            cbBooleanColumns.DisplayMember = "Bezugsgroesse"
            cbBooleanColumns.ValueMember = "Autoid"
        End If
    End Sub

    Private Sub btnSetFilter_Click(sender As Object, e As EventArgs)
        SetFilter()
    End Sub
    ''' <summary>
    ''' Single entry point for filter changes; it reloads only once the data source is set.
    ''' </summary>
    Private Sub SetFilter()

        If m_ds IsNot Nothing Then
            LoadBezugsgroessenByBereich()
        End If

    End Sub

    ''' <summary>
    ''' The chosen boolean column is read only while the filter is on, so otherwise no reload is
    ''' done.
    ''' </summary>
    Private Sub cbBooleanColumns_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbBooleanColumns.SelectedValueChanged
        If chkBolleanFilter.Checked Then SetFilter()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radio buttons when the choice switches; reloading only for the
    ''' one that became checked gives one reload per switch.
    ''' </summary>
    Private Sub rbOnlyValues_CheckedChanged(sender As Object, e As EventArgs) Handles rbOnlyValues.CheckedChanged
        If rbOnlyValues.Checked = True Then
            SetFilter()
        End If
    End Sub

    Private Sub rbOnlyWithoutValues_CheckedChanged(sender As Object, e As EventArgs) Handles rbOnlyWithoutValues.CheckedChanged
        If rbOnlyWithoutValues.Checked = True Then
            SetFilter()
        End If
    End Sub

    ''' <summary>
    ''' Opens the BEZUG report for the matrix rows ticked in the SelectReport column and passes
    ''' their IDs as two SQL parameters; with nothing ticked, only a message is shown.
    ''' </summary>
    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        Try
            Dim liegenschaftenID() As String = {"000000-000-000"}
            Dim sConnection As String = ""
            Dim bezugLiegID As String = ""
            Dim bezugObjID As String = ""
            Dim SprachCode As String = ""

            Dim reportpath = PlugInLib.PlugInManager.ReportsPath
            Dim report = New TORTERIO.BLL.LROOE.FReports(reportpath, "BEZUG", liegenschaftenID, m_ds.Connection, sConnection, LROOESecurityProvider.CurrentUser.Name, ReportWindowStyle.Browser)
            report.Filter = TORTERIO.BLL.LROOE.FReports.FilterScope.Bezug
            Dim BezugselectedReportCount As Boolean = False

            ' Select works on the table behind the grid, so it also sees ticked rows hidden by a
            ' view filter.
            Dim dtSelecetdEintreagen = m_dtMatrixTable.Select("SelectReport = True")

            If dtSelecetdEintreagen.Length > 0 Then
                BezugselectedReportCount = True
                For Each selectedEintrag In dtSelecetdEintreagen
                    ' Rows with ObjID 000 go to the LiegID list and all others to the LiegID-ObjID
                    ' list, so ticked rows (L1, 000) and (L2, 005) give L1, and L2-005, before
                    ' trimming.
                    If selectedEintrag("objid") = "000" Then
                        bezugLiegID = bezugLiegID + selectedEintrag("liegid").ToString() + ","
                    Else
                        bezugObjID = bezugObjID & selectedEintrag("liegid") & "-" & selectedEintrag("objid") & ","
                    End If
                Next
            End If

            ' Each list is trimmed of its trailing comma and wrapped in one pair of single quotes,
            ' so L1,L3, becomes 'L1,L3'.
            bezugLiegID = "'" + bezugLiegID.TrimEnd(",") + "'"
            bezugObjID = "'" + bezugObjID.TrimEnd(",") + "'"

            ' Parameter for Bezug in sql statement
            If BezugselectedReportCount Then
                report.SQLParameters.Add("@bezugliegid", bezugLiegID)
                report.SQLParameters.Add("@bezugobjid", bezugObjID)

                ' The report raises UpdateReportDataSetEvent, which UpdateReportDataset below
                ' handles.
                AddHandler report.UpdateReportDataSetEvent, AddressOf UpdateReportDataset
                report.StartPosition = FormStartPosition.CenterScreen
                report.Show()
            Else
                MsgBox("Es wurde kein Bezug festgelegt", MsgBoxStyle.Information)
            End If


        Catch ex As Exception
            LogHandler.ShowError(GetType(Bezugsgroessen), "Fehler beim Öffnen des Berichts " & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' For the Managementbericht report, the data is replaced by a copy of itself; other reports
    ''' are left untouched, and any exception here is ignored.
    ''' </summary>
    Private Sub UpdateReportDataset(ByVal sender As Object, ByVal e As UpdateReportDataSetEventArgs)
        Try
            If e.ReportName = "Managementbericht" Then
                Dim baseTable = e.Data.Copy()
                e.UpdatedData = baseTable
                Dim neueSpalten = New Generic.Dictionary(Of String, List(Of String))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgMatrix_FilterStringChanged(sender As Object, e As EventArgs) Handles dgMatrix.FilterStringChanged

    End Sub
End Class
