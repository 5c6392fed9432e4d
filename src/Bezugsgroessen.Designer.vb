<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bezugsgroessen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bezugsgroessen))
        Me.cmbBereich = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panHTrim_Filter = New System.Windows.Forms.Panel()
        Me.btnVerwaltung = New System.Windows.Forms.Button()
        Me.cmsVerwaltung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuEditBereich = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuBezugsgroessenBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuSchlagwoerterDefinieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgMatrix = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGridFilterBox1 = New TORTERIO.DataGridFilterBox()
        Me.lblFilterCount = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgBezugDaten = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbEingabewert = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbAnmerkung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpGueltigVon = New System.Windows.Forms.DateTimePicker()
        Me.btnAddBezugEingabe = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpMatrixVon = New System.Windows.Forms.DateTimePicker()
        Me.dtpMatrixBis = New System.Windows.Forms.DateTimePicker()
        Me.chkEingabewert = New System.Windows.Forms.CheckBox()
        Me.btnPrevYear = New System.Windows.Forms.Button()
        Me.btnNextYear = New System.Windows.Forms.Button()
        Me.btnCurrentYear = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkBolleanFilter = New System.Windows.Forms.CheckBox()
        Me.cbBooleanColumns = New System.Windows.Forms.ComboBox()
        Me.rbOnlyValues = New System.Windows.Forms.RadioButton()
        Me.rbOnlyWithoutValues = New System.Windows.Forms.RadioButton()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdReport = New System.Windows.Forms.Button()
        Me.cmsVerwaltung.SuspendLayout()
        CType(Me.dgMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.dgBezugDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbBereich
        '
        Me.cmbBereich.FormattingEnabled = True
        Me.cmbBereich.Location = New System.Drawing.Point(83, 28)
        Me.cmbBereich.Name = "cmbBereich"
        Me.cmbBereich.Size = New System.Drawing.Size(159, 21)
        Me.cmbBereich.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Bereich"
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.panHTrim_Filter.Location = New System.Drawing.Point(-35, 87)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(1459, 3)
        Me.panHTrim_Filter.TabIndex = 16
        '
        'btnVerwaltung
        '
        Me.btnVerwaltung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVerwaltung.ContextMenuStrip = Me.cmsVerwaltung
        Me.btnVerwaltung.Image = My.Resources.Resources.Verwaltung
        Me.btnVerwaltung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerwaltung.Location = New System.Drawing.Point(1279, 25)
        Me.btnVerwaltung.Name = "btnVerwaltung"
        Me.btnVerwaltung.Size = New System.Drawing.Size(87, 23)
        Me.btnVerwaltung.TabIndex = 17
        Me.btnVerwaltung.Text = "Verwaltung"
        Me.btnVerwaltung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerwaltung.UseVisualStyleBackColor = True
        '
        'cmsVerwaltung
        '
        Me.cmsVerwaltung.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsVerwaltung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuEditBereich, Me.cmnuBezugsgroessenBearbeiten, Me.cmnuSchlagwoerterDefinieren})
        Me.cmsVerwaltung.Name = "Verwaltung"
        Me.cmsVerwaltung.Size = New System.Drawing.Size(206, 70)
        '
        'cmnuEditBereich
        '
        Me.cmnuEditBereich.Name = "cmnuEditBereich"
        Me.cmnuEditBereich.Size = New System.Drawing.Size(205, 22)
        Me.cmnuEditBereich.Text = "Bereich definieren"
        '
        'cmnuBezugsgroessenBearbeiten
        '
        Me.cmnuBezugsgroessenBearbeiten.Name = "cmnuBezugsgroessenBearbeiten"
        Me.cmnuBezugsgroessenBearbeiten.Size = New System.Drawing.Size(205, 22)
        Me.cmnuBezugsgroessenBearbeiten.Text = "Bezugsgrößen definieren"
        '
        'cmnuSchlagwoerterDefinieren
        '
        Me.cmnuSchlagwoerterDefinieren.Name = "cmnuSchlagwoerterDefinieren"
        Me.cmnuSchlagwoerterDefinieren.Size = New System.Drawing.Size(205, 22)
        Me.cmnuSchlagwoerterDefinieren.Text = "Schlagwörter Bearbeiten"
        '
        'dgMatrix
        '
        Me.dgMatrix.AllowUserToAddRows = False
        Me.dgMatrix.AllowUserToDeleteRows = False
        Me.dgMatrix.AllowUserToOrderColumns = True
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgMatrix.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgMatrix.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMatrix.BackgroundColor = System.Drawing.Color.White
        Me.dgMatrix.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMatrix.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgMatrix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMatrix.DefaultCellBehavior = TORTERIO.ADGV.ADGVColumnHeaderCellBehavior.[Default]
        Me.dgMatrix.DefaultDateTimeGrouping = TORTERIO.ADGV.ADGVFilterMenuDateTimeGrouping.GroupingEnabledByDefault
        Me.dgMatrix.EnableHeadersVisualStyles = False
        Me.dgMatrix.Location = New System.Drawing.Point(12, 131)
        Me.dgMatrix.MultiSelect = False
        Me.dgMatrix.Name = "dgMatrix"
        Me.dgMatrix.RowHeadersWidth = 25
        Me.dgMatrix.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgMatrix.Size = New System.Drawing.Size(1353, 351)
        Me.dgMatrix.SortDescription = Nothing
        Me.dgMatrix.TabIndex = 0
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmdSave)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmdAbbrechen)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(1180, 768)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(185, 31)
        Me.FlowLayoutPanel2.TabIndex = 37
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Image = My.Resources.Resources.icon_save
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(3, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 23)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(99, 3)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.cmdAbbrechen.TabIndex = 21
        Me.cmdAbbrechen.Text = "Schließen"
        Me.cmdAbbrechen.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.DataGridFilterBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFilterCount)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(903, 96)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(462, 29)
        Me.FlowLayoutPanel1.TabIndex = 38
        '
        'DataGridFilterBox1
        '
        Me.DataGridFilterBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridFilterBox1.Datagrid = Me.dgMatrix
        Me.DataGridFilterBox1.ExcludeColumns = New String(-1) {}
        Me.DataGridFilterBox1.FilterDelay = 500
        Me.DataGridFilterBox1.FilterLabel = Me.lblFilterCount
        Me.DataGridFilterBox1.FilterPrefix = Nothing
        Me.DataGridFilterBox1.FilterPrefixOr = False
        Me.DataGridFilterBox1.Location = New System.Drawing.Point(261, 5)
        Me.DataGridFilterBox1.ManualFilter = Nothing
        Me.DataGridFilterBox1.ManualFilterOr = False
        Me.DataGridFilterBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridFilterBox1.MinimumSize = New System.Drawing.Size(0, 22)
        Me.DataGridFilterBox1.Name = "DataGridFilterBox1"
        Me.DataGridFilterBox1.SetFiltertext = ""
        Me.DataGridFilterBox1.Size = New System.Drawing.Size(197, 22)
        Me.DataGridFilterBox1.TabIndex = 33
        '
        'lblFilterCount
        '
        Me.lblFilterCount.AutoSize = True
        Me.lblFilterCount.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterCount.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilterCount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFilterCount.Location = New System.Drawing.Point(119, 5)
        Me.lblFilterCount.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblFilterCount.Name = "lblFilterCount"
        Me.lblFilterCount.Size = New System.Drawing.Size(135, 15)
        Me.lblFilterCount.TabIndex = 19
        Me.lblFilterCount.Text = "keine Daten gefunden!"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel1.Location = New System.Drawing.Point(-35, 488)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1459, 3)
        Me.Panel1.TabIndex = 39
        '
        'dgBezugDaten
        '
        Me.dgBezugDaten.AllowUserToAddRows = False
        Me.dgBezugDaten.AllowUserToDeleteRows = False
        Me.dgBezugDaten.AllowUserToOrderColumns = True
        Me.dgBezugDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBezugDaten.BackgroundColor = System.Drawing.Color.White
        Me.dgBezugDaten.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgBezugDaten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBezugDaten.DefaultCellBehavior = TORTERIO.ADGV.ADGVColumnHeaderCellBehavior.[Default]
        Me.dgBezugDaten.DefaultDateTimeGrouping = TORTERIO.ADGV.ADGVFilterMenuDateTimeGrouping.GroupingEnabledByDefault
        Me.dgBezugDaten.EnableHeadersVisualStyles = False
        Me.dgBezugDaten.Location = New System.Drawing.Point(12, 532)
        Me.dgBezugDaten.Name = "dgBezugDaten"
        Me.dgBezugDaten.Size = New System.Drawing.Size(1353, 167)
        Me.dgBezugDaten.SortDescription = CType(resources.GetObject("dgBezugDaten.SortDescription"), System.Collections.Generic.Dictionary(Of String, String))
        Me.dgBezugDaten.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 508)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Eingabewert:"
        '
        'tbEingabewert
        '
        Me.tbEingabewert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbEingabewert.Location = New System.Drawing.Point(83, 505)
        Me.tbEingabewert.Name = "tbEingabewert"
        Me.tbEingabewert.Size = New System.Drawing.Size(182, 20)
        Me.tbEingabewert.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(271, 508)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Anmerkung:"
        '
        'tbAnmerkung
        '
        Me.tbAnmerkung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbAnmerkung.Location = New System.Drawing.Point(341, 505)
        Me.tbAnmerkung.Name = "tbAnmerkung"
        Me.tbAnmerkung.Size = New System.Drawing.Size(188, 20)
        Me.tbAnmerkung.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(535, 508)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Gültig von:"
        '
        'dtpGueltigVon
        '
        Me.dtpGueltigVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigVon.Location = New System.Drawing.Point(608, 505)
        Me.dtpGueltigVon.Name = "dtpGueltigVon"
        Me.dtpGueltigVon.Size = New System.Drawing.Size(94, 20)
        Me.dtpGueltigVon.TabIndex = 191
        '
        'btnAddBezugEingabe
        '
        Me.btnAddBezugEingabe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddBezugEingabe.Image = My.Resources.Resources.add
        Me.btnAddBezugEingabe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddBezugEingabe.Location = New System.Drawing.Point(733, 503)
        Me.btnAddBezugEingabe.Name = "btnAddBezugEingabe"
        Me.btnAddBezugEingabe.Size = New System.Drawing.Size(88, 23)
        Me.btnAddBezugEingabe.TabIndex = 192
        Me.btnAddBezugEingabe.Text = "Hinzufügen"
        Me.btnAddBezugEingabe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddBezugEingabe.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(574, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 193
        Me.Label5.Text = "Bis"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(446, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "Von"
        '
        'dtpMatrixVon
        '
        Me.dtpMatrixVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMatrixVon.Location = New System.Drawing.Point(474, 28)
        Me.dtpMatrixVon.Name = "dtpMatrixVon"
        Me.dtpMatrixVon.Size = New System.Drawing.Size(94, 20)
        Me.dtpMatrixVon.TabIndex = 195
        '
        'dtpMatrixBis
        '
        Me.dtpMatrixBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMatrixBis.Location = New System.Drawing.Point(598, 28)
        Me.dtpMatrixBis.Name = "dtpMatrixBis"
        Me.dtpMatrixBis.Size = New System.Drawing.Size(94, 20)
        Me.dtpMatrixBis.TabIndex = 196
        '
        'chkEingabewert
        '
        Me.chkEingabewert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEingabewert.AutoSize = True
        Me.chkEingabewert.Location = New System.Drawing.Point(87, 508)
        Me.chkEingabewert.Name = "chkEingabewert"
        Me.chkEingabewert.Size = New System.Drawing.Size(15, 14)
        Me.chkEingabewert.TabIndex = 198
        Me.chkEingabewert.UseVisualStyleBackColor = True
        '
        'btnPrevYear
        '
        Me.btnPrevYear.Image = My.Resources.Resources.GoToPrevious
        Me.btnPrevYear.Location = New System.Drawing.Point(703, 26)
        Me.btnPrevYear.Name = "btnPrevYear"
        Me.btnPrevYear.Size = New System.Drawing.Size(31, 23)
        Me.btnPrevYear.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.btnPrevYear, "Vorheriges Jahr")
        Me.btnPrevYear.UseVisualStyleBackColor = True
        '
        'btnNextYear
        '
        Me.btnNextYear.Image = My.Resources.Resources.GoToNextHS
        Me.btnNextYear.Location = New System.Drawing.Point(853, 26)
        Me.btnNextYear.Name = "btnNextYear"
        Me.btnNextYear.Size = New System.Drawing.Size(31, 23)
        Me.btnNextYear.TabIndex = 200
        Me.ToolTip1.SetToolTip(Me.btnNextYear, "Nächstes Jahr")
        Me.btnNextYear.UseVisualStyleBackColor = True
        '
        'btnCurrentYear
        '
        Me.btnCurrentYear.Location = New System.Drawing.Point(740, 26)
        Me.btnCurrentYear.Name = "btnCurrentYear"
        Me.btnCurrentYear.Size = New System.Drawing.Size(107, 23)
        Me.btnCurrentYear.TabIndex = 201
        Me.btnCurrentYear.Text = "Aktuelles Jahr"
        Me.btnCurrentYear.UseVisualStyleBackColor = True
        '
        'chkBolleanFilter
        '
        Me.chkBolleanFilter.AutoSize = True
        Me.chkBolleanFilter.Location = New System.Drawing.Point(453, 58)
        Me.chkBolleanFilter.Name = "chkBolleanFilter"
        Me.chkBolleanFilter.Size = New System.Drawing.Size(48, 17)
        Me.chkBolleanFilter.TabIndex = 202
        Me.chkBolleanFilter.Text = "Filter"
        Me.chkBolleanFilter.UseVisualStyleBackColor = True
        '
        'cbBooleanColumns
        '
        Me.cbBooleanColumns.FormattingEnabled = True
        Me.cbBooleanColumns.Location = New System.Drawing.Point(507, 56)
        Me.cbBooleanColumns.Name = "cbBooleanColumns"
        Me.cbBooleanColumns.Size = New System.Drawing.Size(159, 21)
        Me.cbBooleanColumns.TabIndex = 203
        '
        'rbOnlyValues
        '
        Me.rbOnlyValues.AutoSize = True
        Me.rbOnlyValues.Checked = True
        Me.rbOnlyValues.Location = New System.Drawing.Point(3, 3)
        Me.rbOnlyValues.Name = "rbOnlyValues"
        Me.rbOnlyValues.Size = New System.Drawing.Size(90, 17)
        Me.rbOnlyValues.TabIndex = 204
        Me.rbOnlyValues.TabStop = True
        Me.rbOnlyValues.Text = "Nur mit Werte"
        Me.rbOnlyValues.UseVisualStyleBackColor = True
        '
        'rbOnlyWithoutValues
        '
        Me.rbOnlyWithoutValues.AutoSize = True
        Me.rbOnlyWithoutValues.Location = New System.Drawing.Point(99, 3)
        Me.rbOnlyWithoutValues.Name = "rbOnlyWithoutValues"
        Me.rbOnlyWithoutValues.Size = New System.Drawing.Size(101, 17)
        Me.rbOnlyWithoutValues.TabIndex = 205
        Me.rbOnlyWithoutValues.TabStop = True
        Me.rbOnlyWithoutValues.Text = "Nur ohne Werte"
        Me.rbOnlyWithoutValues.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.rbOnlyValues)
        Me.FlowLayoutPanel3.Controls.Add(Me.rbOnlyWithoutValues)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(672, 55)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(210, 29)
        Me.FlowLayoutPanel3.TabIndex = 206
        '
        'cmdReport
        '
        Me.cmdReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReport.Location = New System.Drawing.Point(1201, 25)
        Me.cmdReport.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(75, 23)
        Me.cmdReport.TabIndex = 207
        Me.cmdReport.Text = "Berichte"
        Me.cmdReport.UseVisualStyleBackColor = True
        '
        'Bezugsgroessen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1389, 811)
        Me.Controls.Add(Me.cmdReport)
        Me.Controls.Add(Me.FlowLayoutPanel3)
        Me.Controls.Add(Me.cbBooleanColumns)
        Me.Controls.Add(Me.chkBolleanFilter)
        Me.Controls.Add(Me.btnCurrentYear)
        Me.Controls.Add(Me.btnNextYear)
        Me.Controls.Add(Me.btnPrevYear)
        Me.Controls.Add(Me.chkEingabewert)
        Me.Controls.Add(Me.dtpMatrixBis)
        Me.Controls.Add(Me.dtpMatrixVon)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnAddBezugEingabe)
        Me.Controls.Add(Me.dtpGueltigVon)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbAnmerkung)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbEingabewert)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgBezugDaten)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.dgMatrix)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.btnVerwaltung)
        Me.Controls.Add(Me.panHTrim_Filter)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbBereich)
        Me.Name = "Bezugsgroessen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bezugsgrößen"
        Me.cmsVerwaltung.ResumeLayout(False)
        CType(Me.dgMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.dgBezugDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbBereich As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents panHTrim_Filter As Panel
    Friend WithEvents btnVerwaltung As Button
    Friend WithEvents cmsVerwaltung As ContextMenuStrip
    Friend WithEvents cmnuEditBereich As ToolStripMenuItem
    Friend WithEvents cmnuBezugsgroessenBearbeiten As ToolStripMenuItem
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdAbbrechen As Button
    Friend WithEvents dgMatrix As TORTERIO.ADGV.AdvancedDataGridView
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents DataGridFilterBox1 As TORTERIO.DataGridFilterBox
    Friend WithEvents lblFilterCount As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents dgBezugDaten As TORTERIO.ADGV.AdvancedDataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents tbEingabewert As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbAnmerkung As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents dtpGueltigVon As DateTimePicker
    Friend WithEvents btnAddBezugEingabe As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents dtpMatrixVon As DateTimePicker
    Friend WithEvents dtpMatrixBis As DateTimePicker
    Friend WithEvents chkEingabewert As CheckBox
    Friend WithEvents btnPrevYear As Button
    Friend WithEvents btnNextYear As Button
    Friend WithEvents btnCurrentYear As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cmnuSchlagwoerterDefinieren As ToolStripMenuItem
    Friend WithEvents chkBolleanFilter As CheckBox
    Friend WithEvents cbBooleanColumns As ComboBox
    Friend WithEvents rbOnlyValues As RadioButton
    Friend WithEvents rbOnlyWithoutValues As RadioButton
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Friend WithEvents cmdReport As Button
End Class
