Partial Class FEditLDB
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditLDB))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tabLDB = New System.Windows.Forms.TabControl
        Me.tpBundesland = New System.Windows.Forms.TabPage
        Me.tbStaatsbez = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdStaatAdd = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbStaatsKz = New System.Windows.Forms.ComboBox
        Me.tbBundeslandNr = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.cmdAbschliessen = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.dgBundesland = New TORTERIO.TORTERIO_DataGridView
        Me.colBundesDelete2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.tbBundesland = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tpBezirk = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbStaatBez = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdSaveBez = New System.Windows.Forms.Button
        Me.cmdCloseBez = New System.Windows.Forms.Button
        Me.dgBezirk = New TORTERIO.TORTERIO_DataGridView
        Me.colBezDelete = New System.Windows.Forms.DataGridViewImageColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbBezirknr = New System.Windows.Forms.TextBox
        Me.tbBezirkname = New System.Windows.Forms.TextBox
        Me.cmdAddBezirk = New System.Windows.Forms.Button
        Me.cmbBundesland = New System.Windows.Forms.ComboBox
        Me.tpGemeinde = New System.Windows.Forms.TabPage
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbStaatGem = New System.Windows.Forms.ComboBox
        Me.cmdAddGem = New System.Windows.Forms.Button
        Me.tbGemNr = New System.Windows.Forms.TextBox
        Me.tbGemName = New System.Windows.Forms.TextBox
        Me.cmbBezirkGem = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdSaveGem = New System.Windows.Forms.Button
        Me.cmdCloseGem = New System.Windows.Forms.Button
        Me.dgGem = New TORTERIO.TORTERIO_DataGridView
        Me.colGemDelete = New System.Windows.Forms.DataGridViewImageColumn
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbGemName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbBundeslandGem = New System.Windows.Forms.ComboBox
        Me.tpKG = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Button3 = New System.Windows.Forms.Button
        Me.cmdSaveKG = New System.Windows.Forms.Button
        Me.cmdCloseKG = New System.Windows.Forms.Button
        Me.tbKatnr = New System.Windows.Forms.TextBox
        Me.tbKatname = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmdRefresh = New System.Windows.Forms.Button
        Me.cmdAddKG = New System.Windows.Forms.Button
        Me.dgKG = New TORTERIO.TORTERIO_DataGridView
        Me.colKGDelete = New System.Windows.Forms.DataGridViewImageColumn
        Me.cmsEditKG = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsBearbeitenKG = New System.Windows.Forms.ToolStripMenuItem
        Me.tpGB = New System.Windows.Forms.TabPage
        Me.cmbKgnr = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmdSaveGB = New System.Windows.Forms.Button
        Me.cmdCloseGB = New System.Windows.Forms.Button
        Me.tbgbnr = New System.Windows.Forms.TextBox
        Me.tbGbbez = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdAddGB = New System.Windows.Forms.Button
        Me.dgGB = New TORTERIO.TORTERIO_DataGridView
        Me.colGBDelete = New System.Windows.Forms.DataGridViewImageColumn
        Me.cmsEditGB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditGB = New System.Windows.Forms.ToolStripMenuItem
        Me.tbGRST = New System.Windows.Forms.TabPage
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.DataGridFilterBox1 = New TORTERIO.DataGridFilterBox
        Me.dgGRST = New TORTERIO.TORTERIO_DataGridView
        Me.colGS_Delete = New System.Windows.Forms.DataGridViewImageColumn
        Me.cmsEditGST = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditGST = New System.Windows.Forms.ToolStripMenuItem
        Me.lbAnzahl = New System.Windows.Forms.Label
        Me.lblFilterCount = New System.Windows.Forms.Label
        Me.cmdRefreshGS = New System.Windows.Forms.Button
        Me.splGRST = New System.Windows.Forms.SplitContainer
        Me.dgGRSTBen = New TORTERIO.TORTERIO_DataGridView
        Me.cmdGRSTAdd = New System.Windows.Forms.Button
        Me.colBundesDelete = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.cmdCloseWindow = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBundNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBundesland = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBezNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBezName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colgemnr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGEM_Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAnmerkungGem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_BLD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_BEZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_GEM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_KGNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_KGBEZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_KGANM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_GB = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colKG_FILL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UcSelectLDB1 = New ucSelectLDB
        Me.colGB_GBNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGB_BEZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAnmerkung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_BDL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_KGNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_KGBEZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_GSTNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_EZNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_ADR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGS_Anmerkung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGSAB_ABSCHNR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGSAB_BENART = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGSAB_NUTZUNG = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGSAB_FLAECHE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGSAB_G = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGSAB_VERMESSUNG = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ucSelectLDB_GS = New ucSelectLDB
        Me.tabLDB.SuspendLayout()
        Me.tpBundesland.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgBundesland, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBezirk.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgBezirk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpGemeinde.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dgGem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpKG.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.dgKG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsEditKG.SuspendLayout()
        Me.tpGB.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.dgGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsEditGB.SuspendLayout()
        Me.tbGRST.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.dgGRST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsEditGST.SuspendLayout()
        Me.splGRST.Panel1.SuspendLayout()
        Me.splGRST.Panel2.SuspendLayout()
        Me.splGRST.SuspendLayout()
        CType(Me.dgGRSTBen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabLDB
        '
        Me.tabLDB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabLDB.Controls.Add(Me.tpBundesland)
        Me.tabLDB.Controls.Add(Me.tpBezirk)
        Me.tabLDB.Controls.Add(Me.tpGemeinde)
        Me.tabLDB.Controls.Add(Me.tpKG)
        Me.tabLDB.Controls.Add(Me.tpGB)
        Me.tabLDB.Controls.Add(Me.tbGRST)
        Me.tabLDB.Location = New System.Drawing.Point(12, 12)
        Me.tabLDB.Name = "tabLDB"
        Me.tabLDB.SelectedIndex = 0
        Me.tabLDB.Size = New System.Drawing.Size(742, 502)
        Me.tabLDB.TabIndex = 0
        '
        'tpBundesland
        '
        Me.tpBundesland.Controls.Add(Me.tbStaatsbez)
        Me.tpBundesland.Controls.Add(Me.Label16)
        Me.tpBundesland.Controls.Add(Me.cmdStaatAdd)
        Me.tpBundesland.Controls.Add(Me.Label13)
        Me.tpBundesland.Controls.Add(Me.cmbStaatsKz)
        Me.tpBundesland.Controls.Add(Me.tbBundeslandNr)
        Me.tpBundesland.Controls.Add(Me.TableLayoutPanel2)
        Me.tpBundesland.Controls.Add(Me.dgBundesland)
        Me.tpBundesland.Controls.Add(Me.cmdAdd)
        Me.tpBundesland.Controls.Add(Me.tbBundesland)
        Me.tpBundesland.Controls.Add(Me.Label5)
        Me.tpBundesland.Controls.Add(Me.Label1)
        Me.tpBundesland.Location = New System.Drawing.Point(4, 22)
        Me.tpBundesland.Name = "tpBundesland"
        Me.tpBundesland.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBundesland.Size = New System.Drawing.Size(734, 476)
        Me.tpBundesland.TabIndex = 3
        Me.tpBundesland.Text = "Bundesländer"
        Me.tpBundesland.UseVisualStyleBackColor = True
        '
        'tbStaatsbez
        '
        Me.tbStaatsbez.Location = New System.Drawing.Point(107, 8)
        Me.tbStaatsbez.Name = "tbStaatsbez"
        Me.tbStaatsbez.Size = New System.Drawing.Size(216, 20)
        Me.tbStaatsbez.TabIndex = 148
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 13)
        Me.Label16.TabIndex = 146
        Me.Label16.Text = "Staatsbezeichnung"
        '
        'cmdStaatAdd
        '
        Me.cmdStaatAdd.Location = New System.Drawing.Point(617, 6)
        Me.cmdStaatAdd.Name = "cmdStaatAdd"
        Me.cmdStaatAdd.Size = New System.Drawing.Size(108, 23)
        Me.cmdStaatAdd.TabIndex = 145
        Me.cmdStaatAdd.Text = "Staat hinzufügen"
        Me.cmdStaatAdd.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(1, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 144
        Me.Label13.Text = "Staat"
        '
        'cmbStaatsKz
        '
        Me.cmbStaatsKz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaatsKz.FormattingEnabled = True
        Me.cmbStaatsKz.Location = New System.Drawing.Point(39, 34)
        Me.cmbStaatsKz.Name = "cmbStaatsKz"
        Me.cmbStaatsKz.Size = New System.Drawing.Size(239, 21)
        Me.cmbStaatsKz.TabIndex = 143
        '
        'tbBundeslandNr
        '
        Me.tbBundeslandNr.Location = New System.Drawing.Point(670, 33)
        Me.tbBundeslandNr.MaxLength = 5
        Me.tbBundeslandNr.Name = "tbBundeslandNr"
        Me.tbBundeslandNr.Size = New System.Drawing.Size(55, 20)
        Me.tbBundeslandNr.TabIndex = 142
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 239.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdAbschliessen, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdSave, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdClose, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(317, 443)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(411, 29)
        Me.TableLayoutPanel2.TabIndex = 141
        '
        'cmdAbschliessen
        '
        Me.cmdAbschliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAbschliessen.Location = New System.Drawing.Point(154, 3)
        Me.cmdAbschliessen.Name = "cmdAbschliessen"
        Me.cmdAbschliessen.Size = New System.Drawing.Size(82, 23)
        Me.cmdAbschliessen.TabIndex = 15
        Me.cmdAbschliessen.Text = "Abschließen"
        Me.cmdAbschliessen.UseVisualStyleBackColor = True
        Me.cmdAbschliessen.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(242, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(81, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(333, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Abbrechen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'dgBundesland
        '
        Me.dgBundesland.AllowUserToAddRows = False
        Me.dgBundesland.AllowUserToDeleteRows = False
        Me.dgBundesland.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgBundesland.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgBundesland.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBundesland.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBundesland.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgBundesland.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBundesland.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBundesDelete2, Me.colBundNr, Me.colBundesland})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgBundesland.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgBundesland.EnableHeadersVisualStyles = False
        Me.dgBundesland.Location = New System.Drawing.Point(6, 88)
        Me.dgBundesland.MultiSelect = False
        Me.dgBundesland.Name = "dgBundesland"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBundesland.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgBundesland.RowHeadersWidth = 22
        Me.dgBundesland.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBundesland.Size = New System.Drawing.Size(722, 349)
        Me.dgBundesland.TabIndex = 3
        '
        'colBundesDelete2
        '
        Me.colBundesDelete2.HeaderText = ""
        Me.colBundesDelete2.Image = CType(resources.GetObject("colBundesDelete2.Image"), System.Drawing.Image)
        Me.colBundesDelete2.Name = "colBundesDelete2"
        Me.colBundesDelete2.Width = 25
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(566, 59)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(160, 23)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Bundesland hinzufügen"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'tbBundesland
        '
        Me.tbBundesland.Location = New System.Drawing.Point(353, 34)
        Me.tbBundesland.MaxLength = 35
        Me.tbBundesland.Name = "tbBundesland"
        Me.tbBundesland.Size = New System.Drawing.Size(229, 20)
        Me.tbBundesland.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(588, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Bundeslandnr."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(284, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bundesland"
        '
        'tpBezirk
        '
        Me.tpBezirk.Controls.Add(Me.Label14)
        Me.tpBezirk.Controls.Add(Me.cmbStaatBez)
        Me.tpBezirk.Controls.Add(Me.TableLayoutPanel1)
        Me.tpBezirk.Controls.Add(Me.dgBezirk)
        Me.tpBezirk.Controls.Add(Me.Label4)
        Me.tpBezirk.Controls.Add(Me.Label3)
        Me.tpBezirk.Controls.Add(Me.Label2)
        Me.tpBezirk.Controls.Add(Me.tbBezirknr)
        Me.tpBezirk.Controls.Add(Me.tbBezirkname)
        Me.tpBezirk.Controls.Add(Me.cmdAddBezirk)
        Me.tpBezirk.Controls.Add(Me.cmbBundesland)
        Me.tpBezirk.Location = New System.Drawing.Point(4, 22)
        Me.tpBezirk.Name = "tpBezirk"
        Me.tpBezirk.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBezirk.Size = New System.Drawing.Size(734, 476)
        Me.tpBezirk.TabIndex = 4
        Me.tpBezirk.Text = "Bezirke"
        Me.tpBezirk.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 146
        Me.Label14.Text = "Staat"
        '
        'cmbStaatBez
        '
        Me.cmbStaatBez.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaatBez.FormattingEnabled = True
        Me.cmbStaatBez.Location = New System.Drawing.Point(55, 6)
        Me.cmbStaatBez.Name = "cmbStaatBez"
        Me.cmbStaatBez.Size = New System.Drawing.Size(239, 21)
        Me.cmbStaatBez.TabIndex = 145
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 239.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSaveBez, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdCloseBez, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(317, 442)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(411, 29)
        Me.TableLayoutPanel1.TabIndex = 142
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(154, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Abschließen"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cmdSaveBez
        '
        Me.cmdSaveBez.Enabled = False
        Me.cmdSaveBez.Image = CType(resources.GetObject("cmdSaveBez.Image"), System.Drawing.Image)
        Me.cmdSaveBez.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveBez.Location = New System.Drawing.Point(242, 3)
        Me.cmdSaveBez.Name = "cmdSaveBez"
        Me.cmdSaveBez.Size = New System.Drawing.Size(81, 23)
        Me.cmdSaveBez.TabIndex = 0
        Me.cmdSaveBez.Text = "Speichern"
        Me.cmdSaveBez.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSaveBez.UseVisualStyleBackColor = True
        '
        'cmdCloseBez
        '
        Me.cmdCloseBez.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseBez.Location = New System.Drawing.Point(333, 3)
        Me.cmdCloseBez.Name = "cmdCloseBez"
        Me.cmdCloseBez.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseBez.TabIndex = 1
        Me.cmdCloseBez.Text = "Abbrechen"
        Me.cmdCloseBez.UseVisualStyleBackColor = True
        '
        'dgBezirk
        '
        Me.dgBezirk.AllowUserToAddRows = False
        Me.dgBezirk.AllowUserToDeleteRows = False
        Me.dgBezirk.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgBezirk.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.dgBezirk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBezirk.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBezirk.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dgBezirk.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBezirk.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBezDelete, Me.colBezNr, Me.colBezName})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgBezirk.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgBezirk.EnableHeadersVisualStyles = False
        Me.dgBezirk.Location = New System.Drawing.Point(6, 61)
        Me.dgBezirk.MultiSelect = False
        Me.dgBezirk.Name = "dgBezirk"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBezirk.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgBezirk.RowHeadersWidth = 22
        Me.dgBezirk.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBezirk.Size = New System.Drawing.Size(722, 375)
        Me.dgBezirk.TabIndex = 5
        '
        'colBezDelete
        '
        Me.colBezDelete.HeaderText = ""
        Me.colBezDelete.Image = CType(resources.GetObject("colBezDelete.Image"), System.Drawing.Image)
        Me.colBezDelete.Name = "colBezDelete"
        Me.colBezDelete.Width = 25
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(300, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Bezirknr"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bezirksname"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(363, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Bundesland"
        '
        'tbBezirknr
        '
        Me.tbBezirknr.Location = New System.Drawing.Point(351, 34)
        Me.tbBezirknr.MaxLength = 3
        Me.tbBezirknr.Name = "tbBezirknr"
        Me.tbBezirknr.Size = New System.Drawing.Size(56, 20)
        Me.tbBezirknr.TabIndex = 2
        '
        'tbBezirkname
        '
        Me.tbBezirkname.Location = New System.Drawing.Point(99, 34)
        Me.tbBezirkname.MaxLength = 35
        Me.tbBezirkname.Name = "tbBezirkname"
        Me.tbBezirkname.Size = New System.Drawing.Size(195, 20)
        Me.tbBezirkname.TabIndex = 1
        '
        'cmdAddBezirk
        '
        Me.cmdAddBezirk.Location = New System.Drawing.Point(600, 31)
        Me.cmdAddBezirk.Name = "cmdAddBezirk"
        Me.cmdAddBezirk.Size = New System.Drawing.Size(128, 23)
        Me.cmdAddBezirk.TabIndex = 3
        Me.cmdAddBezirk.Text = "Bezirk hinzufügen"
        Me.cmdAddBezirk.UseVisualStyleBackColor = True
        '
        'cmbBundesland
        '
        Me.cmbBundesland.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBundesland.FormattingEnabled = True
        Me.cmbBundesland.Location = New System.Drawing.Point(455, 6)
        Me.cmbBundesland.Name = "cmbBundesland"
        Me.cmbBundesland.Size = New System.Drawing.Size(273, 21)
        Me.cmbBundesland.TabIndex = 0
        '
        'tpGemeinde
        '
        Me.tpGemeinde.Controls.Add(Me.Label15)
        Me.tpGemeinde.Controls.Add(Me.cmbStaatGem)
        Me.tpGemeinde.Controls.Add(Me.cmdAddGem)
        Me.tpGemeinde.Controls.Add(Me.tbGemNr)
        Me.tpGemeinde.Controls.Add(Me.tbGemName)
        Me.tpGemeinde.Controls.Add(Me.cmbBezirkGem)
        Me.tpGemeinde.Controls.Add(Me.TableLayoutPanel3)
        Me.tpGemeinde.Controls.Add(Me.dgGem)
        Me.tpGemeinde.Controls.Add(Me.Label8)
        Me.tpGemeinde.Controls.Add(Me.lbGemName)
        Me.tpGemeinde.Controls.Add(Me.Label6)
        Me.tpGemeinde.Controls.Add(Me.Label7)
        Me.tpGemeinde.Controls.Add(Me.cmbBundeslandGem)
        Me.tpGemeinde.Location = New System.Drawing.Point(4, 22)
        Me.tpGemeinde.Name = "tpGemeinde"
        Me.tpGemeinde.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGemeinde.Size = New System.Drawing.Size(734, 476)
        Me.tpGemeinde.TabIndex = 5
        Me.tpGemeinde.Text = "Gemeinden"
        Me.tpGemeinde.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 152
        Me.Label15.Text = "Staat"
        '
        'cmbStaatGem
        '
        Me.cmbStaatGem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaatGem.FormattingEnabled = True
        Me.cmbStaatGem.Location = New System.Drawing.Point(100, 4)
        Me.cmbStaatGem.Name = "cmbStaatGem"
        Me.cmbStaatGem.Size = New System.Drawing.Size(273, 21)
        Me.cmbStaatGem.TabIndex = 151
        '
        'cmdAddGem
        '
        Me.cmdAddGem.Location = New System.Drawing.Point(594, 83)
        Me.cmdAddGem.Name = "cmdAddGem"
        Me.cmdAddGem.Size = New System.Drawing.Size(132, 23)
        Me.cmdAddGem.TabIndex = 4
        Me.cmdAddGem.Text = "Gemeinde hinzufügen"
        Me.cmdAddGem.UseVisualStyleBackColor = True
        '
        'tbGemNr
        '
        Me.tbGemNr.Location = New System.Drawing.Point(451, 85)
        Me.tbGemNr.MaxLength = 3
        Me.tbGemNr.Name = "tbGemNr"
        Me.tbGemNr.Size = New System.Drawing.Size(38, 20)
        Me.tbGemNr.TabIndex = 3
        '
        'tbGemName
        '
        Me.tbGemName.Location = New System.Drawing.Point(100, 85)
        Me.tbGemName.MaxLength = 35
        Me.tbGemName.Name = "tbGemName"
        Me.tbGemName.Size = New System.Drawing.Size(273, 20)
        Me.tbGemName.TabIndex = 2
        '
        'cmbBezirkGem
        '
        Me.cmbBezirkGem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBezirkGem.FormattingEnabled = True
        Me.cmbBezirkGem.Location = New System.Drawing.Point(100, 58)
        Me.cmbBezirkGem.Name = "cmbBezirkGem"
        Me.cmbBezirkGem.Size = New System.Drawing.Size(273, 21)
        Me.cmbBezirkGem.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 239.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdSaveGem, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmdCloseGem, 2, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(317, 442)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(411, 29)
        Me.TableLayoutPanel3.TabIndex = 150
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(154, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 23)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "Abschließen"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'cmdSaveGem
        '
        Me.cmdSaveGem.Enabled = False
        Me.cmdSaveGem.Image = CType(resources.GetObject("cmdSaveGem.Image"), System.Drawing.Image)
        Me.cmdSaveGem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveGem.Location = New System.Drawing.Point(242, 3)
        Me.cmdSaveGem.Name = "cmdSaveGem"
        Me.cmdSaveGem.Size = New System.Drawing.Size(81, 23)
        Me.cmdSaveGem.TabIndex = 0
        Me.cmdSaveGem.Text = "Speichern"
        Me.cmdSaveGem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSaveGem.UseVisualStyleBackColor = True
        '
        'cmdCloseGem
        '
        Me.cmdCloseGem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseGem.Location = New System.Drawing.Point(333, 3)
        Me.cmdCloseGem.Name = "cmdCloseGem"
        Me.cmdCloseGem.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseGem.TabIndex = 1
        Me.cmdCloseGem.Text = "Abbrechen"
        Me.cmdCloseGem.UseVisualStyleBackColor = True
        '
        'dgGem
        '
        Me.dgGem.AllowUserToAddRows = False
        Me.dgGem.AllowUserToDeleteRows = False
        Me.dgGem.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgGem.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgGem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgGem.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgGem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGemDelete, Me.colgemnr, Me.colGEM_Name, Me.colAnmerkungGem})
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGem.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgGem.EnableHeadersVisualStyles = False
        Me.dgGem.Location = New System.Drawing.Point(6, 109)
        Me.dgGem.MultiSelect = False
        Me.dgGem.Name = "dgGem"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGem.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dgGem.RowHeadersWidth = 22
        Me.dgGem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGem.Size = New System.Drawing.Size(722, 327)
        Me.dgGem.TabIndex = 149
        '
        'colGemDelete
        '
        Me.colGemDelete.HeaderText = ""
        Me.colGemDelete.Image = CType(resources.GetObject("colGemDelete.Image"), System.Drawing.Image)
        Me.colGemDelete.Name = "colGemDelete"
        Me.colGemDelete.Width = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(379, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 148
        Me.Label8.Text = "Gemeindenr."
        '
        'lbGemName
        '
        Me.lbGemName.AutoSize = True
        Me.lbGemName.Location = New System.Drawing.Point(7, 88)
        Me.lbGemName.Name = "lbGemName"
        Me.lbGemName.Size = New System.Drawing.Size(81, 13)
        Me.lbGemName.TabIndex = 148
        Me.lbGemName.Text = "Gemeindename"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 148
        Me.Label6.Text = "Bezirksname"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 146
        Me.Label7.Text = "Bundesland"
        '
        'cmbBundeslandGem
        '
        Me.cmbBundeslandGem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBundeslandGem.FormattingEnabled = True
        Me.cmbBundeslandGem.Location = New System.Drawing.Point(100, 31)
        Me.cmbBundeslandGem.Name = "cmbBundeslandGem"
        Me.cmbBundeslandGem.Size = New System.Drawing.Size(273, 21)
        Me.cmbBundeslandGem.TabIndex = 0
        '
        'tpKG
        '
        Me.tpKG.Controls.Add(Me.TableLayoutPanel4)
        Me.tpKG.Controls.Add(Me.tbKatnr)
        Me.tpKG.Controls.Add(Me.tbKatname)
        Me.tpKG.Controls.Add(Me.Label9)
        Me.tpKG.Controls.Add(Me.Label10)
        Me.tpKG.Controls.Add(Me.cmdRefresh)
        Me.tpKG.Controls.Add(Me.cmdAddKG)
        Me.tpKG.Controls.Add(Me.dgKG)
        Me.tpKG.Controls.Add(Me.UcSelectLDB1)
        Me.tpKG.Location = New System.Drawing.Point(4, 22)
        Me.tpKG.Name = "tpKG"
        Me.tpKG.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKG.Size = New System.Drawing.Size(734, 476)
        Me.tpKG.TabIndex = 0
        Me.tpKG.Text = "Katastralgemeinden"
        Me.tpKG.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 239.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Button3, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.cmdSaveKG, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.cmdCloseKG, 2, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(317, 443)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(411, 29)
        Me.TableLayoutPanel4.TabIndex = 153
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(154, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 23)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "Abschließen"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'cmdSaveKG
        '
        Me.cmdSaveKG.Enabled = False
        Me.cmdSaveKG.Image = CType(resources.GetObject("cmdSaveKG.Image"), System.Drawing.Image)
        Me.cmdSaveKG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveKG.Location = New System.Drawing.Point(242, 3)
        Me.cmdSaveKG.Name = "cmdSaveKG"
        Me.cmdSaveKG.Size = New System.Drawing.Size(81, 23)
        Me.cmdSaveKG.TabIndex = 0
        Me.cmdSaveKG.Text = "Speichern"
        Me.cmdSaveKG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSaveKG.UseVisualStyleBackColor = True
        '
        'cmdCloseKG
        '
        Me.cmdCloseKG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseKG.Location = New System.Drawing.Point(333, 3)
        Me.cmdCloseKG.Name = "cmdCloseKG"
        Me.cmdCloseKG.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseKG.TabIndex = 1
        Me.cmdCloseKG.Text = "Abbrechen"
        Me.cmdCloseKG.UseVisualStyleBackColor = True
        '
        'tbKatnr
        '
        Me.tbKatnr.Location = New System.Drawing.Point(503, 116)
        Me.tbKatnr.MaxLength = 5
        Me.tbKatnr.Name = "tbKatnr"
        Me.tbKatnr.Size = New System.Drawing.Size(38, 20)
        Me.tbKatnr.TabIndex = 150
        '
        'tbKatname
        '
        Me.tbKatname.Location = New System.Drawing.Point(155, 116)
        Me.tbKatname.MaxLength = 250
        Me.tbKatname.Name = "tbKatname"
        Me.tbKatname.Size = New System.Drawing.Size(269, 20)
        Me.tbKatname.TabIndex = 149
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(430, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 152
        Me.Label9.Text = "Katastralnr."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 13)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "Name der Katastralgemeinde"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.Location = New System.Drawing.Point(310, 60)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(35, 23)
        Me.cmdRefresh.TabIndex = 3
        Me.cmdRefresh.UseVisualStyleBackColor = True
        Me.cmdRefresh.Visible = False
        '
        'cmdAddKG
        '
        Me.cmdAddKG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddKG.Location = New System.Drawing.Point(634, 114)
        Me.cmdAddKG.Name = "cmdAddKG"
        Me.cmdAddKG.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddKG.TabIndex = 1
        Me.cmdAddKG.Text = "Hinzufügen..."
        Me.cmdAddKG.UseVisualStyleBackColor = True
        '
        'dgKG
        '
        Me.dgKG.AllowUserToAddRows = False
        Me.dgKG.AllowUserToDeleteRows = False
        Me.dgKG.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgKG.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgKG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgKG.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgKG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgKG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgKG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colKGDelete, Me.colKG_BLD, Me.colKG_BEZ, Me.colKG_GEM, Me.colKG_KGNR, Me.colKG_KGBEZ, Me.colKG_KGANM, Me.colKG_GB, Me.colKG_FILL})
        Me.dgKG.ContextMenuStrip = Me.cmsEditKG
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgKG.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgKG.EnableHeadersVisualStyles = False
        Me.dgKG.Location = New System.Drawing.Point(6, 146)
        Me.dgKG.MultiSelect = False
        Me.dgKG.Name = "dgKG"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgKG.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgKG.RowHeadersWidth = 22
        Me.dgKG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgKG.Size = New System.Drawing.Size(722, 295)
        Me.dgKG.TabIndex = 0
        '
        'colKGDelete
        '
        Me.colKGDelete.HeaderText = ""
        Me.colKGDelete.Image = CType(resources.GetObject("colKGDelete.Image"), System.Drawing.Image)
        Me.colKGDelete.Name = "colKGDelete"
        Me.colKGDelete.ReadOnly = True
        Me.colKGDelete.Width = 25
        '
        'cmsEditKG
        '
        Me.cmsEditKG.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsBearbeitenKG})
        Me.cmsEditKG.Name = "cmsEdit"
        Me.cmsEditKG.Size = New System.Drawing.Size(131, 26)
        '
        'cmsBearbeitenKG
        '
        Me.cmsBearbeitenKG.Name = "cmsBearbeitenKG"
        Me.cmsBearbeitenKG.Size = New System.Drawing.Size(130, 22)
        Me.cmsBearbeitenKG.Text = "Bearbeiten"
        '
        'tpGB
        '
        Me.tpGB.Controls.Add(Me.cmbKgnr)
        Me.tpGB.Controls.Add(Me.TableLayoutPanel5)
        Me.tpGB.Controls.Add(Me.tbgbnr)
        Me.tpGB.Controls.Add(Me.tbGbbez)
        Me.tpGB.Controls.Add(Me.Label17)
        Me.tpGB.Controls.Add(Me.Label11)
        Me.tpGB.Controls.Add(Me.Label12)
        Me.tpGB.Controls.Add(Me.cmdAddGB)
        Me.tpGB.Controls.Add(Me.dgGB)
        Me.tpGB.Location = New System.Drawing.Point(4, 22)
        Me.tpGB.Name = "tpGB"
        Me.tpGB.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGB.Size = New System.Drawing.Size(734, 476)
        Me.tpGB.TabIndex = 1
        Me.tpGB.Text = "Grundbücher"
        Me.tpGB.UseVisualStyleBackColor = True
        '
        'cmbKgnr
        '
        Me.cmbKgnr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKgnr.FormattingEnabled = True
        Me.cmbKgnr.Location = New System.Drawing.Point(519, 8)
        Me.cmbKgnr.Name = "cmbKgnr"
        Me.cmbKgnr.Size = New System.Drawing.Size(109, 21)
        Me.cmbKgnr.TabIndex = 158
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 239.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 87.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Button4, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cmdSaveGB, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cmdCloseGB, 2, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(317, 446)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(411, 29)
        Me.TableLayoutPanel5.TabIndex = 157
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(154, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(82, 23)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Abschließen"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'cmdSaveGB
        '
        Me.cmdSaveGB.Enabled = False
        Me.cmdSaveGB.Image = CType(resources.GetObject("cmdSaveGB.Image"), System.Drawing.Image)
        Me.cmdSaveGB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveGB.Location = New System.Drawing.Point(242, 3)
        Me.cmdSaveGB.Name = "cmdSaveGB"
        Me.cmdSaveGB.Size = New System.Drawing.Size(81, 23)
        Me.cmdSaveGB.TabIndex = 0
        Me.cmdSaveGB.Text = "Speichern"
        Me.cmdSaveGB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSaveGB.UseVisualStyleBackColor = True
        '
        'cmdCloseGB
        '
        Me.cmdCloseGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseGB.Location = New System.Drawing.Point(333, 3)
        Me.cmdCloseGB.Name = "cmdCloseGB"
        Me.cmdCloseGB.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseGB.TabIndex = 1
        Me.cmdCloseGB.Text = "Abbrechen"
        Me.cmdCloseGB.UseVisualStyleBackColor = True
        '
        'tbgbnr
        '
        Me.tbgbnr.Location = New System.Drawing.Point(436, 8)
        Me.tbgbnr.MaxLength = 5
        Me.tbgbnr.Name = "tbgbnr"
        Me.tbgbnr.Size = New System.Drawing.Size(44, 20)
        Me.tbgbnr.TabIndex = 154
        '
        'tbGbbez
        '
        Me.tbGbbez.Location = New System.Drawing.Point(133, 8)
        Me.tbGbbez.MaxLength = 255
        Me.tbGbbez.Name = "tbGbbez"
        Me.tbGbbez.Size = New System.Drawing.Size(219, 20)
        Me.tbGbbez.TabIndex = 153
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(486, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 13)
        Me.Label17.TabIndex = 156
        Me.Label17.Text = "Kgnr."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(358, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Grundbuchnr."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(121, 13)
        Me.Label12.TabIndex = 155
        Me.Label12.Text = "Grundbuchbezeichnung"
        '
        'cmdAddGB
        '
        Me.cmdAddGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddGB.Location = New System.Drawing.Point(634, 8)
        Me.cmdAddGB.Name = "cmdAddGB"
        Me.cmdAddGB.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddGB.TabIndex = 3
        Me.cmdAddGB.Text = "Hinzufügen..."
        Me.cmdAddGB.UseVisualStyleBackColor = True
        '
        'dgGB
        '
        Me.dgGB.AllowUserToAddRows = False
        Me.dgGB.AllowUserToDeleteRows = False
        Me.dgGB.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgGB.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.dgGB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgGB.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGB.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dgGB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGB.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGBDelete, Me.colGB_GBNR, Me.colGB_BEZ, Me.colAnmerkung})
        Me.dgGB.ContextMenuStrip = Me.cmsEditGB
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGB.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgGB.EnableHeadersVisualStyles = False
        Me.dgGB.Location = New System.Drawing.Point(6, 35)
        Me.dgGB.MultiSelect = False
        Me.dgGB.Name = "dgGB"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGB.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgGB.RowHeadersWidth = 22
        Me.dgGB.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGB.Size = New System.Drawing.Size(722, 408)
        Me.dgGB.TabIndex = 2
        '
        'colGBDelete
        '
        Me.colGBDelete.HeaderText = ""
        Me.colGBDelete.Image = CType(resources.GetObject("colGBDelete.Image"), System.Drawing.Image)
        Me.colGBDelete.Name = "colGBDelete"
        Me.colGBDelete.Width = 25
        '
        'cmsEditGB
        '
        Me.cmsEditGB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditGB})
        Me.cmsEditGB.Name = "cmsEditGB"
        Me.cmsEditGB.Size = New System.Drawing.Size(131, 26)
        '
        'mnuEditGB
        '
        Me.mnuEditGB.Name = "mnuEditGB"
        Me.mnuEditGB.Size = New System.Drawing.Size(130, 22)
        Me.mnuEditGB.Text = "Bearbeiten"
        '
        'tbGRST
        '
        Me.tbGRST.Controls.Add(Me.FlowLayoutPanel1)
        Me.tbGRST.Controls.Add(Me.cmdRefreshGS)
        Me.tbGRST.Controls.Add(Me.splGRST)
        Me.tbGRST.Controls.Add(Me.cmdGRSTAdd)
        Me.tbGRST.Controls.Add(Me.ucSelectLDB_GS)
        Me.tbGRST.Location = New System.Drawing.Point(4, 22)
        Me.tbGRST.Name = "tbGRST"
        Me.tbGRST.Size = New System.Drawing.Size(734, 476)
        Me.tbGRST.TabIndex = 2
        Me.tbGRST.Text = "Grundstücke"
        Me.tbGRST.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.DataGridFilterBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbAnzahl)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFilterCount)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(310, 105)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(341, 29)
        Me.FlowLayoutPanel1.TabIndex = 67
        '
        'DataGridFilterBox1
        '
        Me.DataGridFilterBox1.Datagrid = Me.dgGRST
        Me.DataGridFilterBox1.FilterDelay = 250
        Me.DataGridFilterBox1.FilterLabel = Me.lbAnzahl
        Me.DataGridFilterBox1.FilterPrefix = Nothing
        Me.DataGridFilterBox1.FilterPrefixOr = False
        Me.DataGridFilterBox1.Location = New System.Drawing.Point(141, 3)
        Me.DataGridFilterBox1.ManualFilter = Nothing
        Me.DataGridFilterBox1.ManualFilterOr = False
        Me.DataGridFilterBox1.MinimumSize = New System.Drawing.Size(0, 22)
        Me.DataGridFilterBox1.Name = "DataGridFilterBox1"
        Me.DataGridFilterBox1.SetFiltertext = ""
        Me.DataGridFilterBox1.Size = New System.Drawing.Size(197, 22)
        Me.DataGridFilterBox1.TabIndex = 41
        '
        'dgGRST
        '
        Me.dgGRST.AllowUserToAddRows = False
        Me.dgGRST.AllowUserToDeleteRows = False
        Me.dgGRST.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgGRST.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgGRST.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGRST.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgGRST.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGRST.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGS_Delete, Me.colGS_BDL, Me.colGS_KGNR, Me.colGS_KGBEZ, Me.colGS_GSTNR, Me.colGS_EZNR, Me.colGS_ADR, Me.colGS_Anmerkung, Me.DataGridViewTextBoxColumn11})
        Me.dgGRST.ContextMenuStrip = Me.cmsEditGST
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGRST.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgGRST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGRST.EnableHeadersVisualStyles = False
        Me.dgGRST.Location = New System.Drawing.Point(0, 0)
        Me.dgGRST.MultiSelect = False
        Me.dgGRST.Name = "dgGRST"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGRST.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgGRST.RowHeadersWidth = 22
        Me.dgGRST.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGRST.Size = New System.Drawing.Size(725, 193)
        Me.dgGRST.TabIndex = 4
        '
        'colGS_Delete
        '
        Me.colGS_Delete.HeaderText = ""
        Me.colGS_Delete.Image = CType(resources.GetObject("colGS_Delete.Image"), System.Drawing.Image)
        Me.colGS_Delete.Name = "colGS_Delete"
        Me.colGS_Delete.ReadOnly = True
        Me.colGS_Delete.Width = 25
        '
        'cmsEditGST
        '
        Me.cmsEditGST.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditGST})
        Me.cmsEditGST.Name = "cmsEdit"
        Me.cmsEditGST.Size = New System.Drawing.Size(131, 26)
        '
        'mnuEditGST
        '
        Me.mnuEditGST.Name = "mnuEditGST"
        Me.mnuEditGST.Size = New System.Drawing.Size(130, 22)
        Me.mnuEditGST.Text = "Bearbeiten"
        '
        'lbAnzahl
        '
        Me.lbAnzahl.AutoSize = True
        Me.lbAnzahl.Location = New System.Drawing.Point(19, 7)
        Me.lbAnzahl.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbAnzahl.Name = "lbAnzahl"
        Me.lbAnzahl.Size = New System.Drawing.Size(116, 13)
        Me.lbAnzahl.TabIndex = 42
        Me.lbAnzahl.Text = "keine Daten gefunden!"
        '
        'lblFilterCount
        '
        Me.lblFilterCount.AutoSize = True
        Me.lblFilterCount.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterCount.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilterCount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFilterCount.Location = New System.Drawing.Point(203, 36)
        Me.lblFilterCount.Margin = New System.Windows.Forms.Padding(3, 8, 3, 0)
        Me.lblFilterCount.Name = "lblFilterCount"
        Me.lblFilterCount.Size = New System.Drawing.Size(135, 15)
        Me.lblFilterCount.TabIndex = 40
        Me.lblFilterCount.Text = "keine Daten gefunden!"
        '
        'cmdRefreshGS
        '
        Me.cmdRefreshGS.Image = CType(resources.GetObject("cmdRefreshGS.Image"), System.Drawing.Image)
        Me.cmdRefreshGS.Location = New System.Drawing.Point(310, 62)
        Me.cmdRefreshGS.Name = "cmdRefreshGS"
        Me.cmdRefreshGS.Size = New System.Drawing.Size(35, 23)
        Me.cmdRefreshGS.TabIndex = 8
        Me.cmdRefreshGS.UseVisualStyleBackColor = True
        Me.cmdRefreshGS.Visible = False
        '
        'splGRST
        '
        Me.splGRST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splGRST.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.splGRST.Location = New System.Drawing.Point(6, 140)
        Me.splGRST.Name = "splGRST"
        Me.splGRST.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splGRST.Panel1
        '
        Me.splGRST.Panel1.Controls.Add(Me.dgGRST)
        '
        'splGRST.Panel2
        '
        Me.splGRST.Panel2.Controls.Add(Me.dgGRSTBen)
        Me.splGRST.Size = New System.Drawing.Size(725, 333)
        Me.splGRST.SplitterDistance = 193
        Me.splGRST.TabIndex = 6
        '
        'dgGRSTBen
        '
        Me.dgGRSTBen.AllowUserToAddRows = False
        Me.dgGRSTBen.AllowUserToDeleteRows = False
        Me.dgGRSTBen.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgGRSTBen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgGRSTBen.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGRSTBen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgGRSTBen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGRSTBen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGSAB_ABSCHNR, Me.colGSAB_BENART, Me.colGSAB_NUTZUNG, Me.colGSAB_FLAECHE, Me.colGSAB_G, Me.colGSAB_VERMESSUNG, Me.DataGridViewTextBoxColumn14})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGRSTBen.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgGRSTBen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGRSTBen.EnableHeadersVisualStyles = False
        Me.dgGRSTBen.Location = New System.Drawing.Point(0, 0)
        Me.dgGRSTBen.Name = "dgGRSTBen"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGRSTBen.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgGRSTBen.RowHeadersWidth = 22
        Me.dgGRSTBen.Size = New System.Drawing.Size(725, 136)
        Me.dgGRSTBen.TabIndex = 4
        '
        'cmdGRSTAdd
        '
        Me.cmdGRSTAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdGRSTAdd.Location = New System.Drawing.Point(656, 107)
        Me.cmdGRSTAdd.Name = "cmdGRSTAdd"
        Me.cmdGRSTAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdGRSTAdd.TabIndex = 5
        Me.cmdGRSTAdd.Text = "Hinzufügen..."
        Me.cmdGRSTAdd.UseVisualStyleBackColor = True
        '
        'colBundesDelete
        '
        Me.colBundesDelete.HeaderText = ""
        Me.colBundesDelete.Image = CType(resources.GetObject("colBundesDelete.Image"), System.Drawing.Image)
        Me.colBundesDelete.Name = "colBundesDelete"
        Me.colBundesDelete.Width = 25
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = CType(resources.GetObject("DataGridViewImageColumn1.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 25
        '
        'cmdCloseWindow
        '
        Me.cmdCloseWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseWindow.Location = New System.Drawing.Point(672, 516)
        Me.cmdCloseWindow.Name = "cmdCloseWindow"
        Me.cmdCloseWindow.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseWindow.TabIndex = 3
        Me.cmdCloseWindow.Text = "Schließen"
        Me.cmdCloseWindow.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "BLDNAME"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bundesland"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "BEZNAME"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bezirk"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "GEMNAME"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Gemeinde"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 130
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "KGNR"
        Me.DataGridViewTextBoxColumn4.HeaderText = "KG Nummer"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "KGBEZ"
        Me.DataGridViewTextBoxColumn5.HeaderText = "KG Bezeichnung"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 130
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "ANMERKUNG"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Anmerkung"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "GEMNAME"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Grundbuch"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "KGNR"
        Me.DataGridViewTextBoxColumn8.HeaderText = ""
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "GBNR"
        Me.DataGridViewTextBoxColumn9.HeaderText = "GB Nummer"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 130
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "GBBEZ"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 200
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "KGBEZ"
        Me.DataGridViewTextBoxColumn11.HeaderText = ""
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "BDLNAME"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Bundesland"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 250
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "KGNR"
        Me.DataGridViewTextBoxColumn13.HeaderText = "KG Nummer"
        Me.DataGridViewTextBoxColumn13.MaxInputLength = 255
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "KGBEZ"
        Me.DataGridViewTextBoxColumn14.HeaderText = ""
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "GSTNR"
        Me.DataGridViewTextBoxColumn15.HeaderText = "GST Nummer"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "EZNR"
        Me.DataGridViewTextBoxColumn16.HeaderText = ""
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "GSTADR"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Adresse"
        Me.DataGridViewTextBoxColumn17.MaxInputLength = 255
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "ANMERKUNG"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Anmerkung"
        Me.DataGridViewTextBoxColumn18.MaxInputLength = 255
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "NUBEZ"
        Me.DataGridViewTextBoxColumn19.HeaderText = ""
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "ABSCHNNR"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Abschnitt"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "BENUETZARTBEZ"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Benutzungsart"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "NUBEZ"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Nutzung"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "FLAECHE"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Flaeche"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "G"
        Me.DataGridViewTextBoxColumn24.HeaderText = "G"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "VERMESSUNG"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Vermessen"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "KGBEZ"
        Me.DataGridViewTextBoxColumn26.HeaderText = ""
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "BDLname"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Bundesland"
        Me.DataGridViewTextBoxColumn27.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Width = 250
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "bezname"
        Me.DataGridViewTextBoxColumn28.HeaderText = ""
        Me.DataGridViewTextBoxColumn28.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "beznr"
        Me.DataGridViewTextBoxColumn29.HeaderText = ""
        Me.DataGridViewTextBoxColumn29.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "bezname"
        Me.DataGridViewTextBoxColumn30.HeaderText = "Bezirkname"
        Me.DataGridViewTextBoxColumn30.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "gemname"
        Me.DataGridViewTextBoxColumn31.HeaderText = "Gemeindename"
        Me.DataGridViewTextBoxColumn31.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "gemname"
        Me.DataGridViewTextBoxColumn32.HeaderText = "Gemeindename"
        Me.DataGridViewTextBoxColumn32.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "KGBEZ"
        Me.DataGridViewTextBoxColumn33.HeaderText = ""
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        '
        'colBundNr
        '
        Me.colBundNr.DataPropertyName = "bdlnr"
        Me.colBundNr.HeaderText = "Nr."
        Me.colBundNr.MaxInputLength = 5
        Me.colBundNr.Name = "colBundNr"
        Me.colBundNr.ReadOnly = True
        Me.colBundNr.Width = 35
        '
        'colBundesland
        '
        Me.colBundesland.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBundesland.DataPropertyName = "bdlname"
        Me.colBundesland.HeaderText = "Bundesland"
        Me.colBundesland.MaxInputLength = 35
        Me.colBundesland.Name = "colBundesland"
        '
        'colBezNr
        '
        Me.colBezNr.DataPropertyName = "beznr"
        Me.colBezNr.HeaderText = "Bezirknr"
        Me.colBezNr.MaxInputLength = 5
        Me.colBezNr.Name = "colBezNr"
        Me.colBezNr.ReadOnly = True
        Me.colBezNr.Width = 70
        '
        'colBezName
        '
        Me.colBezName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBezName.DataPropertyName = "bezname"
        Me.colBezName.HeaderText = "Bezirkname"
        Me.colBezName.MaxInputLength = 35
        Me.colBezName.Name = "colBezName"
        '
        'colgemnr
        '
        Me.colgemnr.DataPropertyName = "gemnr"
        Me.colgemnr.HeaderText = "Gemeindenr."
        Me.colgemnr.MaxInputLength = 5
        Me.colgemnr.Name = "colgemnr"
        Me.colgemnr.ReadOnly = True
        Me.colgemnr.Width = 120
        '
        'colGEM_Name
        '
        Me.colGEM_Name.DataPropertyName = "GEMNAME"
        Me.colGEM_Name.HeaderText = "Name"
        Me.colGEM_Name.MaxInputLength = 35
        Me.colGEM_Name.Name = "colGEM_Name"
        Me.colGEM_Name.Width = 230
        '
        'colAnmerkungGem
        '
        Me.colAnmerkungGem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAnmerkungGem.HeaderText = ""
        Me.colAnmerkungGem.Name = "colAnmerkungGem"
        Me.colAnmerkungGem.ReadOnly = True
        '
        'colKG_BLD
        '
        Me.colKG_BLD.DataPropertyName = "BDLNAME"
        Me.colKG_BLD.HeaderText = "Bundesland"
        Me.colKG_BLD.Name = "colKG_BLD"
        Me.colKG_BLD.ReadOnly = True
        Me.colKG_BLD.Width = 130
        '
        'colKG_BEZ
        '
        Me.colKG_BEZ.DataPropertyName = "BEZNAME"
        Me.colKG_BEZ.HeaderText = "Bezirk"
        Me.colKG_BEZ.Name = "colKG_BEZ"
        Me.colKG_BEZ.ReadOnly = True
        Me.colKG_BEZ.Width = 130
        '
        'colKG_GEM
        '
        Me.colKG_GEM.DataPropertyName = "GEMNAME"
        Me.colKG_GEM.HeaderText = "Gemeinde"
        Me.colKG_GEM.Name = "colKG_GEM"
        Me.colKG_GEM.ReadOnly = True
        Me.colKG_GEM.Width = 130
        '
        'colKG_KGNR
        '
        Me.colKG_KGNR.DataPropertyName = "KGNR"
        Me.colKG_KGNR.HeaderText = "KG Nummer"
        Me.colKG_KGNR.Name = "colKG_KGNR"
        Me.colKG_KGNR.ReadOnly = True
        '
        'colKG_KGBEZ
        '
        Me.colKG_KGBEZ.DataPropertyName = "KGBEZ"
        Me.colKG_KGBEZ.HeaderText = "KG Bezeichnung"
        Me.colKG_KGBEZ.MaxInputLength = 250
        Me.colKG_KGBEZ.Name = "colKG_KGBEZ"
        Me.colKG_KGBEZ.Width = 130
        '
        'colKG_KGANM
        '
        Me.colKG_KGANM.DataPropertyName = "ANMERKUNG"
        Me.colKG_KGANM.HeaderText = "Anmerkung"
        Me.colKG_KGANM.MaxInputLength = 255
        Me.colKG_KGANM.Name = "colKG_KGANM"
        '
        'colKG_GB
        '
        Me.colKG_GB.HeaderText = "Grundbuch"
        Me.colKG_GB.Name = "colKG_GB"
        Me.colKG_GB.ReadOnly = True
        '
        'colKG_FILL
        '
        Me.colKG_FILL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colKG_FILL.HeaderText = ""
        Me.colKG_FILL.Name = "colKG_FILL"
        Me.colKG_FILL.ReadOnly = True
        '
        'UcSelectLDB1
        '
        Me.UcSelectLDB1.DataSource = Nothing
        Me.UcSelectLDB1.DisplayMode = ucSelectLDB.LDBSelectDisplayMode.STAAT_BDL_BEZ_GEM
        Me.UcSelectLDB1.Location = New System.Drawing.Point(6, 6)
        Me.UcSelectLDB1.Name = "UcSelectLDB1"
        Me.UcSelectLDB1.SelectedBDLNR = Nothing
        Me.UcSelectLDB1.SelectedBEZNR = Nothing
        Me.UcSelectLDB1.SelectedGEMNR = Nothing
        Me.UcSelectLDB1.SelectedKGNR = Nothing
        Me.UcSelectLDB1.SelectedSTAATNR = Nothing
        Me.UcSelectLDB1.ShowSTAAT = False
        Me.UcSelectLDB1.Size = New System.Drawing.Size(298, 77)
        Me.UcSelectLDB1.TabIndex = 2
        '
        'colGB_GBNR
        '
        Me.colGB_GBNR.DataPropertyName = "GBNR"
        Me.colGB_GBNR.HeaderText = "GB Nummer"
        Me.colGB_GBNR.Name = "colGB_GBNR"
        Me.colGB_GBNR.ReadOnly = True
        '
        'colGB_BEZ
        '
        Me.colGB_BEZ.DataPropertyName = "GBBEZ"
        Me.colGB_BEZ.HeaderText = "Bezeichnung"
        Me.colGB_BEZ.MaxInputLength = 255
        Me.colGB_BEZ.Name = "colGB_BEZ"
        Me.colGB_BEZ.Width = 200
        '
        'colAnmerkung
        '
        Me.colAnmerkung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAnmerkung.DataPropertyName = "Anmerkung"
        Me.colAnmerkung.HeaderText = "Anmerkung"
        Me.colAnmerkung.MaxInputLength = 255
        Me.colAnmerkung.Name = "colAnmerkung"
        '
        'colGS_BDL
        '
        Me.colGS_BDL.DataPropertyName = "BDLNAME"
        Me.colGS_BDL.HeaderText = "Bundesland"
        Me.colGS_BDL.Name = "colGS_BDL"
        Me.colGS_BDL.ReadOnly = True
        '
        'colGS_KGNR
        '
        Me.colGS_KGNR.DataPropertyName = "KGNR"
        Me.colGS_KGNR.HeaderText = "KG Nummer"
        Me.colGS_KGNR.Name = "colGS_KGNR"
        Me.colGS_KGNR.ReadOnly = True
        '
        'colGS_KGBEZ
        '
        Me.colGS_KGBEZ.DataPropertyName = "KGBEZ"
        Me.colGS_KGBEZ.HeaderText = "KG Bezeichnung"
        Me.colGS_KGBEZ.Name = "colGS_KGBEZ"
        Me.colGS_KGBEZ.ReadOnly = True
        '
        'colGS_GSTNR
        '
        Me.colGS_GSTNR.DataPropertyName = "GSTNR"
        Me.colGS_GSTNR.HeaderText = "GST Nummer"
        Me.colGS_GSTNR.Name = "colGS_GSTNR"
        Me.colGS_GSTNR.ReadOnly = True
        '
        'colGS_EZNR
        '
        Me.colGS_EZNR.DataPropertyName = "EZNR"
        Me.colGS_EZNR.HeaderText = "EZ"
        Me.colGS_EZNR.Name = "colGS_EZNR"
        Me.colGS_EZNR.ReadOnly = True
        '
        'colGS_ADR
        '
        Me.colGS_ADR.DataPropertyName = "GSTADR"
        Me.colGS_ADR.HeaderText = "Adresse"
        Me.colGS_ADR.Name = "colGS_ADR"
        Me.colGS_ADR.ReadOnly = True
        '
        'colGS_Anmerkung
        '
        Me.colGS_Anmerkung.DataPropertyName = "ANMERKUNG"
        Me.colGS_Anmerkung.HeaderText = "Anmerkung"
        Me.colGS_Anmerkung.Name = "colGS_Anmerkung"
        Me.colGS_Anmerkung.ReadOnly = True
        '
        'colGSAB_ABSCHNR
        '
        Me.colGSAB_ABSCHNR.DataPropertyName = "ABSCHNNR"
        Me.colGSAB_ABSCHNR.HeaderText = "Abschnitt"
        Me.colGSAB_ABSCHNR.Name = "colGSAB_ABSCHNR"
        Me.colGSAB_ABSCHNR.ReadOnly = True
        '
        'colGSAB_BENART
        '
        Me.colGSAB_BENART.DataPropertyName = "BENUETZARTBEZ"
        Me.colGSAB_BENART.HeaderText = "Benutzungsart"
        Me.colGSAB_BENART.Name = "colGSAB_BENART"
        Me.colGSAB_BENART.ReadOnly = True
        '
        'colGSAB_NUTZUNG
        '
        Me.colGSAB_NUTZUNG.DataPropertyName = "NUBEZ"
        Me.colGSAB_NUTZUNG.HeaderText = "Nutzung"
        Me.colGSAB_NUTZUNG.Name = "colGSAB_NUTZUNG"
        Me.colGSAB_NUTZUNG.ReadOnly = True
        '
        'colGSAB_FLAECHE
        '
        Me.colGSAB_FLAECHE.DataPropertyName = "FLAECHE"
        Me.colGSAB_FLAECHE.HeaderText = "Flaeche"
        Me.colGSAB_FLAECHE.Name = "colGSAB_FLAECHE"
        Me.colGSAB_FLAECHE.ReadOnly = True
        '
        'colGSAB_G
        '
        Me.colGSAB_G.DataPropertyName = "G"
        Me.colGSAB_G.HeaderText = "G"
        Me.colGSAB_G.Name = "colGSAB_G"
        Me.colGSAB_G.ReadOnly = True
        '
        'colGSAB_VERMESSUNG
        '
        Me.colGSAB_VERMESSUNG.DataPropertyName = "VERMESSUNG"
        Me.colGSAB_VERMESSUNG.HeaderText = "Vermessen"
        Me.colGSAB_VERMESSUNG.Name = "colGSAB_VERMESSUNG"
        Me.colGSAB_VERMESSUNG.ReadOnly = True
        '
        'ucSelectLDB_GS
        '
        Me.ucSelectLDB_GS.DataSource = Nothing
        Me.ucSelectLDB_GS.DisplayMode = ucSelectLDB.LDBSelectDisplayMode.STAAT_BDL_BEZ_GEM_KG
        Me.ucSelectLDB_GS.Location = New System.Drawing.Point(6, 13)
        Me.ucSelectLDB_GS.Name = "ucSelectLDB_GS"
        Me.ucSelectLDB_GS.SelectedBDLNR = Nothing
        Me.ucSelectLDB_GS.SelectedBEZNR = Nothing
        Me.ucSelectLDB_GS.SelectedGEMNR = Nothing
        Me.ucSelectLDB_GS.SelectedKGNR = Nothing
        Me.ucSelectLDB_GS.SelectedSTAATNR = Nothing
        Me.ucSelectLDB_GS.ShowSTAAT = False
        Me.ucSelectLDB_GS.Size = New System.Drawing.Size(298, 106)
        Me.ucSelectLDB_GS.TabIndex = 7
        '
        'FEditLDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 546)
        Me.Controls.Add(Me.cmdCloseWindow)
        Me.Controls.Add(Me.tabLDB)
        Me.Name = "FEditLDB"
        Me.ShowIcon = False
        Me.Text = "Grundstücksdatenbank bearbeiten..."
        Me.tabLDB.ResumeLayout(False)
        Me.tpBundesland.ResumeLayout(False)
        Me.tpBundesland.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgBundesland, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBezirk.ResumeLayout(False)
        Me.tpBezirk.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgBezirk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpGemeinde.ResumeLayout(False)
        Me.tpGemeinde.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.dgGem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpKG.ResumeLayout(False)
        Me.tpKG.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.dgKG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsEditKG.ResumeLayout(False)
        Me.tpGB.ResumeLayout(False)
        Me.tpGB.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        CType(Me.dgGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsEditGB.ResumeLayout(False)
        Me.tbGRST.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.dgGRST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsEditGST.ResumeLayout(False)
        Me.splGRST.Panel1.ResumeLayout(False)
        Me.splGRST.Panel2.ResumeLayout(False)
        Me.splGRST.ResumeLayout(False)
        CType(Me.dgGRSTBen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
