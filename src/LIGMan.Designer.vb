Imports TORTERIO.ADGV
Partial Class LIGMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle25 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim DataGridViewCellStyle26 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LIGMan))
        Dim DataGridViewCellStyle32 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim DataGridViewCellStyle33 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.toolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cmnuConfig = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.errPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmnuLiegAnVerkauf = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNewSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpLiegList = New System.Windows.Forms.TabPage()
        Me.panLiegList = New System.Windows.Forms.Panel()
        Me.LGAnsichtZurücksetzen = New System.Windows.Forms.Button()
        Me.cmdSaveLIGAnsicht = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkFilAdr = New System.Windows.Forms.CheckBox()
        Me.cmbAdresse = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkFilWIEin = New System.Windows.Forms.CheckBox()
        Me.cmbWEinheit = New System.Windows.Forms.ComboBox()
        Me.chkFilObjtyp = New System.Windows.Forms.CheckBox()
        Me.cmbObjTyp = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkFilLiegID = New System.Windows.Forms.CheckBox()
        Me.cmbLiegID = New System.Windows.Forms.ComboBox()
        Me.chkFilGrstNr = New System.Windows.Forms.CheckBox()
        Me.cmbGRSTNr = New System.Windows.Forms.ComboBox()
        Me.chkFilEig = New System.Windows.Forms.CheckBox()
        Me.cmbEig = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGridFilterBox1 = New TORTERIO.DataGridFilterBox()
        Me.dgLIG = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.colAreaSum = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmnuAreaSel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.colLigID = New TORTERIO.TORTERIO_LinkColumn()
        Me.colWIEinheit = New TORTERIO.TORTERIO_LinkColumn()
        Me.colObjekttyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBezirk = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGRST = New TORTERIO.TORTERIO_LinkColumn()
        Me.colAnVerkauf = New TORTERIO.TORTERIO_LinkColumn()
        Me.colAdr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDatWieder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDosrisLnkText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLiegTabID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLiegZusatzDaten = New TORTERIO.TORTERIO_LinkColumn()
        Me.colDorisLnk = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colHomepageText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHomepage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colLiegwidmung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDatW = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colMappennummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGSTNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmnuLieg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAlleAuswaehlen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeinewaehlen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddLieg = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelLieg = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuZoomToLiegenschaft = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblFilterCount = New System.Windows.Forms.Label()
        Me.cmdVerwaltung = New System.Windows.Forms.Button()
        Me.cmsVerwaltung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnLiegLorvatoImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnLiegimportIMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuLiegenschaftsgruppeIMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiegenschaftszuweisungUserliegToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GKOOEAnlegenGrundstückeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDokumenteSortieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLiegInfoRep = New System.Windows.Forms.Button()
        Me.lblAreaSumCount = New System.Windows.Forms.Label()
        Me.txtAreaSum = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkFilter = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.panHTrim_Filter = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRefreshFilter = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdReports = New System.Windows.Forms.Button()
        Me.tpDesign = New System.Windows.Forms.TabPage()
        Me.panLiegAnVerAusw = New System.Windows.Forms.Panel()
        Me.lnkAbortLiegAnVer = New System.Windows.Forms.LinkLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lnklblNewLiegAnVerkauf = New System.Windows.Forms.LinkLabel()
        Me.dgLiegAnVerAusw = New TORTERIO.TORTERIO_DataGridView()
        Me.colEditAnVerkauf = New TORTERIO.TORTERIO_LinkColumn()
        Me.colDel = New TORTERIO.TORTERIO_LinkColumn()
        Me.colLiegID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMappen_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVertrags_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVertrags_Art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAVID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panNoDataSource = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.panTop = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.cmnuConfig.SuspendLayout()
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuLiegAnVerkauf.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tpLiegList.SuspendLayout()
        Me.panLiegList.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.dgLIG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuAreaSel.SuspendLayout()
        Me.cmnuLieg.SuspendLayout()
        Me.cmsVerwaltung.SuspendLayout()
        Me.tpDesign.SuspendLayout()
        Me.panLiegAnVerAusw.SuspendLayout()
        CType(Me.dgLiegAnVerAusw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panNoDataSource.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolTipMain
        '
        Me.toolTipMain.AutoPopDelay = 5000
        Me.toolTipMain.InitialDelay = 300
        Me.toolTipMain.ReshowDelay = 100
        Me.toolTipMain.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.toolTipMain.ToolTipTitle = "KG Info"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Web Link"
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'cmnuConfig
        '
        Me.cmnuConfig.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfig})
        Me.cmnuConfig.Name = "cmnuConfig"
        Me.cmnuConfig.Size = New System.Drawing.Size(148, 26)
        '
        'mnuConfig
        '
        Me.mnuConfig.Name = "mnuConfig"
        Me.mnuConfig.Size = New System.Drawing.Size(147, 22)
        Me.mnuConfig.Text = "Konfiguration"
        '
        'errPro
        '
        Me.errPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errPro.ContainerControl = Me
        '
        'cmnuLiegAnVerkauf
        '
        Me.cmnuLiegAnVerkauf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewSale})
        Me.cmnuLiegAnVerkauf.Name = "cmnuLiegAnVerkauf"
        Me.cmnuLiegAnVerkauf.Size = New System.Drawing.Size(169, 26)
        '
        'mnuNewSale
        '
        Me.mnuNewSale.Name = "mnuNewSale"
        Me.mnuNewSale.Size = New System.Drawing.Size(168, 22)
        Me.mnuNewSale.Text = "Neuer An-Verkauf"
        '
        'panMain
        '
        Me.panMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panMain.BackColor = System.Drawing.Color.Transparent
        Me.panMain.Controls.Add(Me.tabMain)
        Me.panMain.Location = New System.Drawing.Point(7, 66)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(904, 556)
        Me.panMain.TabIndex = 6
        '
        'tabMain
        '
        Me.tabMain.AllowDrop = True
        Me.tabMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tpLiegList)
        Me.tabMain.Controls.Add(Me.tpDesign)
        Me.tabMain.Location = New System.Drawing.Point(3, 12)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(898, 541)
        Me.tabMain.TabIndex = 3
        '
        'tpLiegList
        '
        Me.tpLiegList.Controls.Add(Me.panLiegList)
        Me.tpLiegList.Location = New System.Drawing.Point(4, 22)
        Me.tpLiegList.Name = "tpLiegList"
        Me.tpLiegList.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLiegList.Size = New System.Drawing.Size(890, 515)
        Me.tpLiegList.TabIndex = 0
        Me.tpLiegList.Text = "Liegenschaften"
        Me.tpLiegList.UseVisualStyleBackColor = True
        '
        'panLiegList
        '
        Me.panLiegList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panLiegList.Controls.Add(Me.LGAnsichtZurücksetzen)
        Me.panLiegList.Controls.Add(Me.cmdSaveLIGAnsicht)
        Me.panLiegList.Controls.Add(Me.FlowLayoutPanel4)
        Me.panLiegList.Controls.Add(Me.FlowLayoutPanel3)
        Me.panLiegList.Controls.Add(Me.FlowLayoutPanel2)
        Me.panLiegList.Controls.Add(Me.FlowLayoutPanel1)
        Me.panLiegList.Controls.Add(Me.cmdVerwaltung)
        Me.panLiegList.Controls.Add(Me.cmdLiegInfoRep)
        Me.panLiegList.Controls.Add(Me.lblAreaSumCount)
        Me.panLiegList.Controls.Add(Me.txtAreaSum)
        Me.panLiegList.Controls.Add(Me.Label3)
        Me.panLiegList.Controls.Add(Me.Label5)
        Me.panLiegList.Controls.Add(Me.chkFilter)
        Me.panLiegList.Controls.Add(Me.panHTrim_Filter)
        Me.panLiegList.Controls.Add(Me.Label4)
        Me.panLiegList.Controls.Add(Me.Label2)
        Me.panLiegList.Controls.Add(Me.cmdRefreshFilter)
        Me.panLiegList.Controls.Add(Me.Label1)
        Me.panLiegList.Controls.Add(Me.cmdReports)
        Me.panLiegList.Controls.Add(Me.dgLIG)
        Me.panLiegList.Location = New System.Drawing.Point(3, 3)
        Me.panLiegList.Name = "panLiegList"
        Me.panLiegList.Size = New System.Drawing.Size(884, 509)
        Me.panLiegList.TabIndex = 1
        '
        'LGAnsichtZurücksetzen
        '
        Me.LGAnsichtZurücksetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LGAnsichtZurücksetzen.Image = My.Resources.Resources.historie
        Me.LGAnsichtZurücksetzen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LGAnsichtZurücksetzen.Location = New System.Drawing.Point(612, 482)
        Me.LGAnsichtZurücksetzen.Name = "LGAnsichtZurücksetzen"
        Me.LGAnsichtZurücksetzen.Size = New System.Drawing.Size(139, 23)
        Me.LGAnsichtZurücksetzen.TabIndex = 40
        Me.LGAnsichtZurücksetzen.Text = "Ansicht zurücksetzen"
        Me.LGAnsichtZurücksetzen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LGAnsichtZurücksetzen.UseVisualStyleBackColor = True
        '
        'cmdSaveLIGAnsicht
        '
        Me.cmdSaveLIGAnsicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveLIGAnsicht.Image = My.Resources.Resources.icon_save
        Me.cmdSaveLIGAnsicht.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveLIGAnsicht.Location = New System.Drawing.Point(754, 482)
        Me.cmdSaveLIGAnsicht.Name = "cmdSaveLIGAnsicht"
        Me.cmdSaveLIGAnsicht.Size = New System.Drawing.Size(123, 23)
        Me.cmdSaveLIGAnsicht.TabIndex = 39
        Me.cmdSaveLIGAnsicht.Text = "Ansicht speichern"
        Me.cmdSaveLIGAnsicht.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSaveLIGAnsicht.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.chkFilAdr)
        Me.FlowLayoutPanel4.Controls.Add(Me.cmbAdresse)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(4, 61)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(409, 27)
        Me.FlowLayoutPanel4.TabIndex = 38
        '
        'chkFilAdr
        '
        Me.chkFilAdr.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilAdr.AutoSize = True
        Me.chkFilAdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilAdr, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilAdr, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilAdr.Location = New System.Drawing.Point(0, 0)
        Me.chkFilAdr.Margin = New System.Windows.Forms.Padding(0)
        Me.chkFilAdr.Name = "chkFilAdr"
        Me.hlp.SetShowHelp(Me.chkFilAdr, True)
        Me.chkFilAdr.Size = New System.Drawing.Size(58, 23)
        Me.chkFilAdr.TabIndex = 30
        Me.chkFilAdr.Text = "Adresse:"
        Me.chkFilAdr.UseVisualStyleBackColor = False
        '
        'cmbAdresse
        '
        Me.cmbAdresse.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbAdresse, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbAdresse, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbAdresse.Location = New System.Drawing.Point(63, 1)
        Me.cmbAdresse.Margin = New System.Windows.Forms.Padding(5, 1, 0, 0)
        Me.cmbAdresse.MaxDropDownItems = 16
        Me.cmbAdresse.Name = "cmbAdresse"
        Me.hlp.SetShowHelp(Me.cmbAdresse, True)
        Me.cmbAdresse.Size = New System.Drawing.Size(323, 21)
        Me.cmbAdresse.TabIndex = 10
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.chkFilWIEin)
        Me.FlowLayoutPanel3.Controls.Add(Me.cmbWEinheit)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkFilObjtyp)
        Me.FlowLayoutPanel3.Controls.Add(Me.cmbObjTyp)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(4, 31)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(665, 26)
        Me.FlowLayoutPanel3.TabIndex = 37
        '
        'chkFilWIEin
        '
        Me.chkFilWIEin.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilWIEin.AutoSize = True
        Me.chkFilWIEin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilWIEin, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilWIEin, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilWIEin.Location = New System.Drawing.Point(0, 0)
        Me.chkFilWIEin.Margin = New System.Windows.Forms.Padding(0)
        Me.chkFilWIEin.Name = "chkFilWIEin"
        Me.hlp.SetShowHelp(Me.chkFilWIEin, True)
        Me.chkFilWIEin.Size = New System.Drawing.Size(104, 23)
        Me.chkFilWIEin.TabIndex = 26
        Me.chkFilWIEin.Text = "Wirtschaftseinheit:"
        Me.chkFilWIEin.UseVisualStyleBackColor = False
        '
        'cmbWEinheit
        '
        Me.cmbWEinheit.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbWEinheit, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbWEinheit, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbWEinheit.Location = New System.Drawing.Point(105, 1)
        Me.cmbWEinheit.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbWEinheit.MaxDropDownItems = 16
        Me.cmbWEinheit.Name = "cmbWEinheit"
        Me.hlp.SetShowHelp(Me.cmbWEinheit, True)
        Me.cmbWEinheit.Size = New System.Drawing.Size(194, 21)
        Me.cmbWEinheit.TabIndex = 8
        '
        'chkFilObjtyp
        '
        Me.chkFilObjtyp.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilObjtyp.AutoSize = True
        Me.chkFilObjtyp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilObjtyp, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilObjtyp, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilObjtyp.Location = New System.Drawing.Point(304, 0)
        Me.chkFilObjtyp.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkFilObjtyp.Name = "chkFilObjtyp"
        Me.hlp.SetShowHelp(Me.chkFilObjtyp, True)
        Me.chkFilObjtyp.Size = New System.Drawing.Size(65, 23)
        Me.chkFilObjtyp.TabIndex = 27
        Me.chkFilObjtyp.Text = "Objekttyp:"
        Me.chkFilObjtyp.UseVisualStyleBackColor = False
        '
        'cmbObjTyp
        '
        Me.cmbObjTyp.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbObjTyp, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbObjTyp, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbObjTyp.Location = New System.Drawing.Point(370, 1)
        Me.cmbObjTyp.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbObjTyp.MaxDropDownItems = 16
        Me.cmbObjTyp.Name = "cmbObjTyp"
        Me.hlp.SetShowHelp(Me.cmbObjTyp, True)
        Me.cmbObjTyp.Size = New System.Drawing.Size(249, 21)
        Me.cmbObjTyp.TabIndex = 3
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.chkFilLiegID)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbLiegID)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkFilGrstNr)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbGRSTNr)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkFilEig)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbEig)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(4, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(618, 23)
        Me.FlowLayoutPanel2.TabIndex = 36
        '
        'chkFilLiegID
        '
        Me.chkFilLiegID.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilLiegID.AutoSize = True
        Me.chkFilLiegID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilLiegID, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilLiegID, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilLiegID.Location = New System.Drawing.Point(0, 0)
        Me.chkFilLiegID.Margin = New System.Windows.Forms.Padding(0)
        Me.chkFilLiegID.Name = "chkFilLiegID"
        Me.hlp.SetShowHelp(Me.chkFilLiegID, True)
        Me.chkFilLiegID.Size = New System.Drawing.Size(54, 23)
        Me.chkFilLiegID.TabIndex = 28
        Me.chkFilLiegID.Text = "Lieg-ID:"
        Me.chkFilLiegID.UseVisualStyleBackColor = False
        '
        'cmbLiegID
        '
        Me.cmbLiegID.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbLiegID, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbLiegID, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbLiegID.Location = New System.Drawing.Point(55, 1)
        Me.cmbLiegID.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbLiegID.MaxDropDownItems = 16
        Me.cmbLiegID.Name = "cmbLiegID"
        Me.hlp.SetShowHelp(Me.cmbLiegID, True)
        Me.cmbLiegID.Size = New System.Drawing.Size(73, 21)
        Me.cmbLiegID.TabIndex = 6
        '
        'chkFilGrstNr
        '
        Me.chkFilGrstNr.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilGrstNr.AutoSize = True
        Me.chkFilGrstNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilGrstNr, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilGrstNr, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilGrstNr.Location = New System.Drawing.Point(133, 0)
        Me.chkFilGrstNr.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkFilGrstNr.Name = "chkFilGrstNr"
        Me.hlp.SetShowHelp(Me.chkFilGrstNr, True)
        Me.chkFilGrstNr.Size = New System.Drawing.Size(100, 23)
        Me.chkFilGrstNr.TabIndex = 29
        Me.chkFilGrstNr.Text = "GstNr/EZ/KGNr.:"
        Me.chkFilGrstNr.UseVisualStyleBackColor = False
        '
        'cmbGRSTNr
        '
        Me.cmbGRSTNr.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbGRSTNr, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbGRSTNr, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbGRSTNr.Location = New System.Drawing.Point(234, 1)
        Me.cmbGRSTNr.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbGRSTNr.MaxDropDownItems = 16
        Me.cmbGRSTNr.Name = "cmbGRSTNr"
        Me.hlp.SetShowHelp(Me.cmbGRSTNr, True)
        Me.cmbGRSTNr.Size = New System.Drawing.Size(90, 21)
        Me.cmbGRSTNr.TabIndex = 18
        '
        'chkFilEig
        '
        Me.chkFilEig.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilEig.AutoSize = True
        Me.chkFilEig.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilEig, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilEig, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilEig.Location = New System.Drawing.Point(329, 0)
        Me.chkFilEig.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkFilEig.Name = "chkFilEig"
        Me.hlp.SetShowHelp(Me.chkFilEig, True)
        Me.chkFilEig.Size = New System.Drawing.Size(114, 23)
        Me.chkFilEig.TabIndex = 31
        Me.chkFilEig.Text = "Eigentumsverhältnis:"
        Me.chkFilEig.UseVisualStyleBackColor = False
        '
        'cmbEig
        '
        Me.cmbEig.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbEig, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbEig, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbEig.Location = New System.Drawing.Point(444, 1)
        Me.cmbEig.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbEig.MaxDropDownItems = 16
        Me.cmbEig.Name = "cmbEig"
        Me.hlp.SetShowHelp(Me.cmbEig, True)
        Me.cmbEig.Size = New System.Drawing.Size(161, 21)
        Me.cmbEig.TabIndex = 32
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.DataGridFilterBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFilterCount)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(419, 57)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(462, 29)
        Me.FlowLayoutPanel1.TabIndex = 35
        '
        'DataGridFilterBox1
        '
        Me.DataGridFilterBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridFilterBox1.Datagrid = Me.dgLIG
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
        'dgLIG
        '
        Me.dgLIG.AllowUserToAddRows = False
        Me.dgLIG.AllowUserToDeleteRows = False
        Me.dgLIG.AllowUserToOrderColumns = True
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.White
        Me.dgLIG.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgLIG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLIG.BackgroundColor = System.Drawing.Color.White
        Me.dgLIG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLIG.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgLIG.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLIG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgLIG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLIG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAreaSum, Me.colLigID, Me.colWIEinheit, Me.colObjekttyp, Me.colBezirk, Me.colGRST, Me.colAnVerkauf, Me.colAdr, Me.colArea, Me.colDatWieder, Me.colDosrisLnkText, Me.colLiegTabID, Me.colLiegZusatzDaten, Me.colDorisLnk, Me.colHomepageText, Me.colHomepage, Me.colLiegwidmung, Me.colDatW, Me.colMappennummer, Me.colGSTNR, Me.colSpan})
        Me.dgLIG.ContextMenuStrip = Me.cmnuLieg
        Me.dgLIG.DefaultCellBehavior = ADGVColumnHeaderCellBehavior.Sort
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLIG.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgLIG.DefaultDateTimeGrouping = ADGVFilterMenuDateTimeGrouping.YearMonthDay
        Me.dgLIG.EnableHeadersVisualStyles = False
        Me.dgLIG.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgLIG.GridColor = System.Drawing.Color.White
        Me.dgLIG.Location = New System.Drawing.Point(4, 99)
        Me.dgLIG.MultiSelect = False
        Me.dgLIG.Name = "dgLIG"
        Me.dgLIG.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLIG.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dgLIG.RowHeadersVisible = False
        Me.dgLIG.RowHeadersWidth = 25
        Me.dgLIG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLIG.Size = New System.Drawing.Size(876, 384)
        Me.dgLIG.SortDescription = CType(resources.GetObject("dgLIG.SortDescription"), System.Collections.Generic.Dictionary(Of String, String))
        Me.dgLIG.TabIndex = 0
        '
        'colAreaSum
        '
        Me.colAreaSum.ContextMenuStrip = Me.cmnuAreaSel
        Me.colAreaSum.DataPropertyName = "auswahl"
        Me.colAreaSum.HeaderText = ""
        Me.colAreaSum.MinimumWidth = 24
        Me.colAreaSum.Name = "colAreaSum"
        Me.colAreaSum.ReadOnly = True
        Me.colAreaSum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colAreaSum.Width = 24
        '
        'cmnuAreaSel
        '
        Me.cmnuAreaSel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll, Me.mnuDeselectAll})
        Me.cmnuAreaSel.Name = "cmnuAreaSel"
        Me.cmnuAreaSel.Size = New System.Drawing.Size(163, 48)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.Size = New System.Drawing.Size(162, 22)
        Me.mnuSelectAll.Text = "Alle auswählen"
        '
        'mnuDeselectAll
        '
        Me.mnuDeselectAll.Name = "mnuDeselectAll"
        Me.mnuDeselectAll.Size = New System.Drawing.Size(162, 22)
        Me.mnuDeselectAll.Text = "Keine auswählen"
        '
        'colLigID
        '
        Me.colLigID.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colLigID.DataPropertyName = "LIEGID"
        Me.colLigID.HeaderText = "Lieg-ID"
        Me.colLigID.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colLigID.MinimumWidth = 24
        Me.colLigID.Name = "colLigID"
        Me.colLigID.ReadOnly = True
        Me.colLigID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLigID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLigID.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colLigID.Width = 70
        '
        'colWIEinheit
        '
        Me.colWIEinheit.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colWIEinheit.DataPropertyName = "Wirtschaftskoerper"
        Me.colWIEinheit.HeaderText = "Wirtschaftseinheit"
        Me.colWIEinheit.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colWIEinheit.MinimumWidth = 24
        Me.colWIEinheit.Name = "colWIEinheit"
        Me.colWIEinheit.ReadOnly = True
        Me.colWIEinheit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colWIEinheit.Width = 270
        '
        'colObjekttyp
        '
        Me.colObjekttyp.DataPropertyName = "Objekttyp"
        Me.colObjekttyp.HeaderText = "Objekttyp"
        Me.colObjekttyp.MinimumWidth = 24
        Me.colObjekttyp.Name = "colObjekttyp"
        Me.colObjekttyp.ReadOnly = True
        Me.colObjekttyp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colBezirk
        '
        Me.colBezirk.DataPropertyName = "name_bezirk"
        Me.colBezirk.HeaderText = "Bezirk"
        Me.colBezirk.MinimumWidth = 24
        Me.colBezirk.Name = "colBezirk"
        Me.colBezirk.ReadOnly = True
        Me.colBezirk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colGRST
        '
        Me.colGRST.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colGRST.DataPropertyName = "liegcnt"
        DataGridViewCellStyle29.NullValue = "0"
        Me.colGRST.DefaultCellStyle = DataGridViewCellStyle29
        Me.colGRST.HeaderText = "GRST Zugewiesen"
        Me.colGRST.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colGRST.MinimumWidth = 24
        Me.colGRST.Name = "colGRST"
        Me.colGRST.ReadOnly = True
        Me.colGRST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colGRST.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.colGRST.Width = 80
        '
        'colAnVerkauf
        '
        Me.colAnVerkauf.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colAnVerkauf.DataPropertyName = "liegvercntform"
        DataGridViewCellStyle30.NullValue = "(0)"
        Me.colAnVerkauf.DefaultCellStyle = DataGridViewCellStyle30
        Me.colAnVerkauf.HeaderText = "An-u.Verkauf"
        Me.colAnVerkauf.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colAnVerkauf.MinimumWidth = 24
        Me.colAnVerkauf.Name = "colAnVerkauf"
        Me.colAnVerkauf.ReadOnly = True
        Me.colAnVerkauf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colAnVerkauf.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'colAdr
        '
        Me.colAdr.DataPropertyName = "Adresse"
        Me.colAdr.HeaderText = "Adresse"
        Me.colAdr.MinimumWidth = 24
        Me.colAdr.Name = "colAdr"
        Me.colAdr.ReadOnly = True
        Me.colAdr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colAdr.Width = 270
        '
        'colArea
        '
        Me.colArea.DataPropertyName = "sumflaeche"
        DataGridViewCellStyle31.Format = "N0"
        DataGridViewCellStyle31.NullValue = "0"
        Me.colArea.DefaultCellStyle = DataGridViewCellStyle31
        Me.colArea.HeaderText = "GRST Fläche in m²"
        Me.colArea.MinimumWidth = 24
        Me.colArea.Name = "colArea"
        Me.colArea.ReadOnly = True
        Me.colArea.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colArea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colArea.Width = 105
        '
        'colDatWieder
        '
        Me.colDatWieder.DataPropertyName = "Datum_erinnerung"
        Me.colDatWieder.HeaderText = "Wiedervorlage"
        Me.colDatWieder.MinimumWidth = 24
        Me.colDatWieder.Name = "colDatWieder"
        Me.colDatWieder.ReadOnly = True
        Me.colDatWieder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDatWieder.Visible = False
        '
        'colDosrisLnkText
        '
        Me.colDosrisLnkText.DataPropertyName = "DORIS_LINK"
        Me.colDosrisLnkText.HeaderText = "DorisLinkText"
        Me.colDosrisLnkText.MinimumWidth = 24
        Me.colDosrisLnkText.Name = "colDosrisLnkText"
        Me.colDosrisLnkText.ReadOnly = True
        Me.colDosrisLnkText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDosrisLnkText.Visible = False
        '
        'colLiegTabID
        '
        Me.colLiegTabID.DataPropertyName = "ID"
        Me.colLiegTabID.HeaderText = "LiegTabId"
        Me.colLiegTabID.MinimumWidth = 24
        Me.colLiegTabID.Name = "colLiegTabID"
        Me.colLiegTabID.ReadOnly = True
        Me.colLiegTabID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLiegTabID.Visible = False
        '
        'colLiegZusatzDaten
        '
        Me.colLiegZusatzDaten.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colLiegZusatzDaten.HeaderText = ""
        Me.colLiegZusatzDaten.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colLiegZusatzDaten.MinimumWidth = 24
        Me.colLiegZusatzDaten.Name = "colLiegZusatzDaten"
        Me.colLiegZusatzDaten.ReadOnly = True
        Me.colLiegZusatzDaten.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLiegZusatzDaten.Text = "Zusatzdaten"
        Me.colLiegZusatzDaten.UseColumnTextForLinkValue = True
        Me.colLiegZusatzDaten.Visible = False
        '
        'colDorisLnk
        '
        Me.colDorisLnk.HeaderText = "Web Link"
        Me.colDorisLnk.Image = My.Resources.Resources.logoDoris
        Me.colDorisLnk.MinimumWidth = 24
        Me.colDorisLnk.Name = "colDorisLnk"
        Me.colDorisLnk.ReadOnly = True
        Me.colDorisLnk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDorisLnk.Width = 60
        '
        'colHomepageText
        '
        Me.colHomepageText.DataPropertyName = "homepage"
        Me.colHomepageText.HeaderText = "homepagetext"
        Me.colHomepageText.MinimumWidth = 24
        Me.colHomepageText.Name = "colHomepageText"
        Me.colHomepageText.ReadOnly = True
        Me.colHomepageText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colHomepageText.Visible = False
        '
        'colHomepage
        '
        Me.colHomepage.FillWeight = 50.0!
        Me.colHomepage.HeaderText = "Home page"
        Me.colHomepage.Image = CType(resources.GetObject("colHomepage.Image"), System.Drawing.Image)
        Me.colHomepage.MinimumWidth = 24
        Me.colHomepage.Name = "colHomepage"
        Me.colHomepage.ReadOnly = True
        Me.colHomepage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colHomepage.Width = 60
        '
        'colLiegwidmung
        '
        Me.colLiegwidmung.DataPropertyName = "liegWidmung"
        Me.colLiegwidmung.HeaderText = "Widmung"
        Me.colLiegwidmung.MinimumWidth = 24
        Me.colLiegwidmung.Name = "colLiegwidmung"
        Me.colLiegwidmung.ReadOnly = True
        Me.colLiegwidmung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colDatW
        '
        Me.colDatW.HeaderText = ""
        Me.colDatW.MinimumWidth = 24
        Me.colDatW.Name = "colDatW"
        Me.colDatW.ReadOnly = True
        Me.colDatW.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDatW.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDatW.Width = 24
        '
        'colMappennummer
        '
        Me.colMappennummer.DataPropertyName = "Mappen_nr"
        Me.colMappennummer.HeaderText = "Mappennr."
        Me.colMappennummer.MinimumWidth = 24
        Me.colMappennummer.Name = "colMappennummer"
        Me.colMappennummer.ReadOnly = True
        Me.colMappennummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colGSTNR
        '
        Me.colGSTNR.DataPropertyName = "gstnr"
        Me.colGSTNR.HeaderText = "Grundstücke"
        Me.colGSTNR.MinimumWidth = 24
        Me.colGSTNR.Name = "colGSTNR"
        Me.colGSTNR.ReadOnly = True
        Me.colGSTNR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colSpan
        '
        Me.colSpan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSpan.HeaderText = ""
        Me.colSpan.MinimumWidth = 24
        Me.colSpan.Name = "colSpan"
        Me.colSpan.ReadOnly = True
        Me.colSpan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'cmnuLieg
        '
        Me.cmnuLieg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAlleAuswaehlen, Me.mnuKeinewaehlen, Me.ToolStripSeparator3, Me.mnuAddLieg, Me.ToolStripSeparator1, Me.mnuDelLieg, Me.ToolStripSeparator2, Me.cmnuZoomToLiegenschaft})
        Me.cmnuLieg.Name = "cmnuLieg"
        Me.cmnuLieg.Size = New System.Drawing.Size(196, 132)
        '
        'mnuAlleAuswaehlen
        '
        Me.mnuAlleAuswaehlen.Name = "mnuAlleAuswaehlen"
        Me.mnuAlleAuswaehlen.Size = New System.Drawing.Size(195, 22)
        Me.mnuAlleAuswaehlen.Text = "Alle wählen"
        '
        'mnuKeinewaehlen
        '
        Me.mnuKeinewaehlen.Name = "mnuKeinewaehlen"
        Me.mnuKeinewaehlen.Size = New System.Drawing.Size(195, 22)
        Me.mnuKeinewaehlen.Text = "Keine wählen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(192, 6)
        '
        'mnuAddLieg
        '
        Me.mnuAddLieg.Enabled = False
        Me.mnuAddLieg.Name = "mnuAddLieg"
        Me.mnuAddLieg.Size = New System.Drawing.Size(195, 22)
        Me.mnuAddLieg.Text = "Neu..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        'mnuDelLieg
        '
        Me.mnuDelLieg.Enabled = False
        Me.mnuDelLieg.Name = "mnuDelLieg"
        Me.mnuDelLieg.Size = New System.Drawing.Size(195, 22)
        Me.mnuDelLieg.Text = "Löschen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(192, 6)
        '
        'cmnuZoomToLiegenschaft
        '
        Me.cmnuZoomToLiegenschaft.Name = "cmnuZoomToLiegenschaft"
        Me.cmnuZoomToLiegenschaft.Size = New System.Drawing.Size(195, 22)
        Me.cmnuZoomToLiegenschaft.Text = "Zoom zur Liegenschaft"
        '
        'lblFilterCount
        '
        Me.lblFilterCount.AutoSize = True
        Me.lblFilterCount.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterCount.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilterCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.lblFilterCount, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.lblFilterCount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFilterCount.Location = New System.Drawing.Point(119, 5)
        Me.lblFilterCount.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblFilterCount.Name = "lblFilterCount"
        Me.hlp.SetShowHelp(Me.lblFilterCount, True)
        Me.lblFilterCount.Size = New System.Drawing.Size(135, 15)
        Me.lblFilterCount.TabIndex = 19
        Me.lblFilterCount.Text = "keine Daten gefunden!"
        '
        'cmdVerwaltung
        '
        Me.cmdVerwaltung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVerwaltung.ContextMenuStrip = Me.cmsVerwaltung
        Me.cmdVerwaltung.Image = CType(resources.GetObject("cmdVerwaltung.Image"), System.Drawing.Image)
        Me.cmdVerwaltung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdVerwaltung.Location = New System.Drawing.Point(720, 3)
        Me.cmdVerwaltung.Name = "cmdVerwaltung"
        Me.cmdVerwaltung.Size = New System.Drawing.Size(84, 23)
        Me.cmdVerwaltung.TabIndex = 34
        Me.cmdVerwaltung.Text = "Verwaltung"
        Me.cmdVerwaltung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdVerwaltung.UseVisualStyleBackColor = True
        '
        'cmsVerwaltung
        '
        Me.cmsVerwaltung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnLiegLorvatoImport, Me.cmnLiegimportIMS, Me.cmnuLiegenschaftsgruppeIMS, Me.LiegenschaftszuweisungUserliegToolStripMenuItem, Me.GKOOEAnlegenGrundstückeToolStripMenuItem, Me.cmnuDokumenteSortieren, Me.ToolStripMenuItem1})
        Me.cmsVerwaltung.Name = "cmsVerwaltung"
        Me.cmsVerwaltung.Size = New System.Drawing.Size(289, 158)
        '
        'cmnLiegLorvatoImport
        '
        Me.cmnLiegLorvatoImport.Enabled = False
        Me.cmnLiegLorvatoImport.Name = "cmnLiegLorvatoImport"
        Me.cmnLiegLorvatoImport.Size = New System.Drawing.Size(288, 22)
        Me.cmnLiegLorvatoImport.Text = "Liegenschaftsdatenimport von Lorvato"
        '
        'cmnLiegimportIMS
        '
        Me.cmnLiegimportIMS.Enabled = False
        Me.cmnLiegimportIMS.Name = "cmnLiegimportIMS"
        Me.cmnLiegimportIMS.Size = New System.Drawing.Size(288, 22)
        Me.cmnLiegimportIMS.Text = "Liegenschaftsdatenimport für IMS"
        '
        'cmnuLiegenschaftsgruppeIMS
        '
        Me.cmnuLiegenschaftsgruppeIMS.Enabled = False
        Me.cmnuLiegenschaftsgruppeIMS.Name = "cmnuLiegenschaftsgruppeIMS"
        Me.cmnuLiegenschaftsgruppeIMS.Size = New System.Drawing.Size(288, 22)
        Me.cmnuLiegenschaftsgruppeIMS.Text = "Liegenschaftsgruppen für IMS"
        Me.cmnuLiegenschaftsgruppeIMS.Visible = False
        '
        'LiegenschaftszuweisungUserliegToolStripMenuItem
        '
        Me.LiegenschaftszuweisungUserliegToolStripMenuItem.Enabled = False
        Me.LiegenschaftszuweisungUserliegToolStripMenuItem.Name = "LiegenschaftszuweisungUserliegToolStripMenuItem"
        Me.LiegenschaftszuweisungUserliegToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.LiegenschaftszuweisungUserliegToolStripMenuItem.Text = "Liegenschaftszuweisung User-lieg(IMS)"
        Me.LiegenschaftszuweisungUserliegToolStripMenuItem.Visible = False
        '
        'GKOOEAnlegenGrundstückeToolStripMenuItem
        '
        Me.GKOOEAnlegenGrundstückeToolStripMenuItem.Enabled = False
        Me.GKOOEAnlegenGrundstückeToolStripMenuItem.Name = "GKOOEAnlegenGrundstückeToolStripMenuItem"
        Me.GKOOEAnlegenGrundstückeToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.GKOOEAnlegenGrundstückeToolStripMenuItem.Text = "GKOOE-Anlegen Grundstücke"
        '
        'cmnuDokumenteSortieren
        '
        Me.cmnuDokumenteSortieren.Name = "cmnuDokumenteSortieren"
        Me.cmnuDokumenteSortieren.Size = New System.Drawing.Size(288, 22)
        Me.cmnuDokumenteSortieren.Text = "Liegenschaftsdokumente sortieren"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(288, 22)
        Me.ToolStripMenuItem1.Text = "Bezugsgrößen"
        '
        'cmdLiegInfoRep
        '
        Me.cmdLiegInfoRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLiegInfoRep.Location = New System.Drawing.Point(628, 3)
        Me.cmdLiegInfoRep.Name = "cmdLiegInfoRep"
        Me.cmdLiegInfoRep.Size = New System.Drawing.Size(86, 23)
        Me.cmdLiegInfoRep.TabIndex = 24
        Me.cmdLiegInfoRep.Text = "Kurzbericht"
        Me.cmdLiegInfoRep.UseVisualStyleBackColor = True
        Me.cmdLiegInfoRep.Visible = False
        '
        'lblAreaSumCount
        '
        Me.lblAreaSumCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAreaSumCount.AutoSize = True
        Me.lblAreaSumCount.BackColor = System.Drawing.Color.Transparent
        Me.lblAreaSumCount.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAreaSumCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAreaSumCount.Location = New System.Drawing.Point(496, 490)
        Me.lblAreaSumCount.Name = "lblAreaSumCount"
        Me.lblAreaSumCount.Size = New System.Drawing.Size(45, 15)
        Me.lblAreaSumCount.TabIndex = 23
        Me.lblAreaSumCount.Text = "Label6"
        '
        'txtAreaSum
        '
        Me.txtAreaSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAreaSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAreaSum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaSum.Location = New System.Drawing.Point(327, 487)
        Me.txtAreaSum.Name = "txtAreaSum"
        Me.txtAreaSum.ReadOnly = True
        Me.txtAreaSum.Size = New System.Drawing.Size(163, 21)
        Me.txtAreaSum.TabIndex = 22
        Me.txtAreaSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(0, 490)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(321, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Summe der Flächen der ausgewählten Liegenschaften:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(682, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "GstNr.:"
        Me.Label5.Visible = False
        '
        'chkFilter
        '
        Me.chkFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFilter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilter.BackColor = System.Drawing.Color.Transparent
        Me.chkFilter.FlatAppearance.CheckedBackColor = System.Drawing.Color.Khaki
        Me.chkFilter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.hlp.SetHelpKeyword(Me.chkFilter, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilter, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkFilter.ImageIndex = 2
        Me.chkFilter.ImageList = Me.ImageList1
        Me.chkFilter.Location = New System.Drawing.Point(823, 31)
        Me.chkFilter.Name = "chkFilter"
        Me.hlp.SetShowHelp(Me.chkFilter, True)
        Me.chkFilter.Size = New System.Drawing.Size(58, 23)
        Me.chkFilter.TabIndex = 16
        Me.chkFilter.Text = "Filtern"
        Me.chkFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFilter.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList1.Images.SetKeyName(0, "Filter2HS.BMP")
        Me.ImageList1.Images.SetKeyName(1, "Filter2HS.png")
        Me.ImageList1.Images.SetKeyName(2, "Filter2.bmp")
        Me.ImageList1.Images.SetKeyName(3, "Refresh.bmp")
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panHTrim_Filter.Location = New System.Drawing.Point(10, 90)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(870, 3)
        Me.panHTrim_Filter.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(682, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Adresse:"
        Me.Label4.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(686, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Lieg-ID:"
        Me.Label2.Visible = False
        '
        'cmdRefreshFilter
        '
        Me.cmdRefreshFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hlp.SetHelpKeyword(Me.cmdRefreshFilter, "liegbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmdRefreshFilter, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdRefreshFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRefreshFilter.ImageIndex = 3
        Me.cmdRefreshFilter.ImageList = Me.ImageList1
        Me.cmdRefreshFilter.Location = New System.Drawing.Point(720, 31)
        Me.cmdRefreshFilter.Name = "cmdRefreshFilter"
        Me.hlp.SetShowHelp(Me.cmdRefreshFilter, True)
        Me.cmdRefreshFilter.Size = New System.Drawing.Size(97, 23)
        Me.cmdRefreshFilter.TabIndex = 4
        Me.cmdRefreshFilter.Text = "Aktualisieren"
        Me.cmdRefreshFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRefreshFilter.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(675, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Objekttyp:"
        Me.Label1.Visible = False
        '
        'cmdReports
        '
        Me.cmdReports.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReports.Location = New System.Drawing.Point(810, 3)
        Me.cmdReports.Name = "cmdReports"
        Me.cmdReports.Size = New System.Drawing.Size(71, 23)
        Me.cmdReports.TabIndex = 1
        Me.cmdReports.Text = "Berichte"
        Me.cmdReports.UseVisualStyleBackColor = True
        '
        'tpDesign
        '
        Me.tpDesign.Controls.Add(Me.panLiegAnVerAusw)
        Me.tpDesign.Controls.Add(Me.panNoDataSource)
        Me.tpDesign.Location = New System.Drawing.Point(4, 22)
        Me.tpDesign.Name = "tpDesign"
        Me.tpDesign.Size = New System.Drawing.Size(890, 515)
        Me.tpDesign.TabIndex = 3
        Me.tpDesign.Text = "Design"
        Me.tpDesign.UseVisualStyleBackColor = True
        '
        'panLiegAnVerAusw
        '
        Me.panLiegAnVerAusw.Controls.Add(Me.lnkAbortLiegAnVer)
        Me.panLiegAnVerAusw.Controls.Add(Me.Label34)
        Me.panLiegAnVerAusw.Controls.Add(Me.lnklblNewLiegAnVerkauf)
        Me.panLiegAnVerAusw.Controls.Add(Me.dgLiegAnVerAusw)
        Me.panLiegAnVerAusw.Location = New System.Drawing.Point(72, 77)
        Me.panLiegAnVerAusw.Name = "panLiegAnVerAusw"
        Me.panLiegAnVerAusw.Size = New System.Drawing.Size(597, 233)
        Me.panLiegAnVerAusw.TabIndex = 36
        '
        'lnkAbortLiegAnVer
        '
        Me.lnkAbortLiegAnVer.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lnkAbortLiegAnVer.AutoSize = True
        Me.lnkAbortLiegAnVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAbortLiegAnVer.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbortLiegAnVer.Location = New System.Drawing.Point(276, 215)
        Me.lnkAbortLiegAnVer.Name = "lnkAbortLiegAnVer"
        Me.lnkAbortLiegAnVer.Size = New System.Drawing.Size(44, 15)
        Me.lnkAbortLiegAnVer.TabIndex = 4
        Me.lnkAbortLiegAnVer.TabStop = True
        Me.lnkAbortLiegAnVer.Text = "Zurück"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(5, 37)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(133, 14)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Vorhandene An-Verkäufe:"
        '
        'lnklblNewLiegAnVerkauf
        '
        Me.lnklblNewLiegAnVerkauf.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lnklblNewLiegAnVerkauf.AutoSize = True
        Me.lnklblNewLiegAnVerkauf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblNewLiegAnVerkauf.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblNewLiegAnVerkauf.Location = New System.Drawing.Point(225, 12)
        Me.lnklblNewLiegAnVerkauf.Name = "lnklblNewLiegAnVerkauf"
        Me.lnklblNewLiegAnVerkauf.Size = New System.Drawing.Size(164, 15)
        Me.lnklblNewLiegAnVerkauf.TabIndex = 1
        Me.lnklblNewLiegAnVerkauf.TabStop = True
        Me.lnklblNewLiegAnVerkauf.Text = "Neuen An-Verkauf anlegen ..."
        '
        'dgLiegAnVerAusw
        '
        Me.dgLiegAnVerAusw.AllowUserToAddRows = False
        Me.dgLiegAnVerAusw.AllowUserToDeleteRows = False
        Me.dgLiegAnVerAusw.AllowUserToResizeRows = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.White
        Me.dgLiegAnVerAusw.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.dgLiegAnVerAusw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLiegAnVerAusw.BackgroundColor = System.Drawing.Color.White
        Me.dgLiegAnVerAusw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLiegAnVerAusw.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgLiegAnVerAusw.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle33.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLiegAnVerAusw.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dgLiegAnVerAusw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLiegAnVerAusw.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEditAnVerkauf, Me.colDel, Me.colLiegID, Me.colMappen_Nr, Me.colVertrags_Nr, Me.colVertrags_Art, Me.colAVID, Me.colLID})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLiegAnVerAusw.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgLiegAnVerAusw.EnableHeadersVisualStyles = False
        Me.dgLiegAnVerAusw.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgLiegAnVerAusw.GridColor = System.Drawing.Color.White
        Me.dgLiegAnVerAusw.Location = New System.Drawing.Point(6, 54)
        Me.dgLiegAnVerAusw.Name = "dgLiegAnVerAusw"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLiegAnVerAusw.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dgLiegAnVerAusw.RowHeadersVisible = False
        Me.dgLiegAnVerAusw.Size = New System.Drawing.Size(584, 156)
        Me.dgLiegAnVerAusw.TabIndex = 0
        '
        'colEditAnVerkauf
        '
        Me.colEditAnVerkauf.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colEditAnVerkauf.HeaderText = "Bearbeiten"
        Me.colEditAnVerkauf.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colEditAnVerkauf.Name = "colEditAnVerkauf"
        Me.colEditAnVerkauf.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEditAnVerkauf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colEditAnVerkauf.Text = "Bearbeiten..."
        Me.colEditAnVerkauf.UseColumnTextForLinkValue = True
        Me.colEditAnVerkauf.Width = 85
        '
        'colDel
        '
        Me.colDel.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.colDel.HeaderText = "Löschen"
        Me.colDel.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colDel.Name = "colDel"
        Me.colDel.Text = "Löschen"
        Me.colDel.UseColumnTextForLinkValue = True
        Me.colDel.Width = 60
        '
        'colLiegID
        '
        Me.colLiegID.DataPropertyName = "LIEGID"
        Me.colLiegID.HeaderText = "Liegenschafts-ID"
        Me.colLiegID.Name = "colLiegID"
        '
        'colMappen_Nr
        '
        Me.colMappen_Nr.DataPropertyName = "MAPPEN_NR"
        Me.colMappen_Nr.HeaderText = "Mappen Nr."
        Me.colMappen_Nr.Name = "colMappen_Nr"
        '
        'colVertrags_Nr
        '
        Me.colVertrags_Nr.DataPropertyName = "VERTRAGS_NR"
        Me.colVertrags_Nr.HeaderText = "Vertrags Nr."
        Me.colVertrags_Nr.Name = "colVertrags_Nr"
        '
        'colVertrags_Art
        '
        Me.colVertrags_Art.DataPropertyName = "VERTRAGS_ART"
        Me.colVertrags_Art.HeaderText = "Vertrags Art"
        Me.colVertrags_Art.Name = "colVertrags_Art"
        '
        'colAVID
        '
        Me.colAVID.DataPropertyName = "AVID"
        Me.colAVID.HeaderText = "AVID"
        Me.colAVID.Name = "colAVID"
        Me.colAVID.Visible = False
        '
        'colLID
        '
        Me.colLID.DataPropertyName = "LID"
        Me.colLID.HeaderText = "LID"
        Me.colLID.Name = "colLID"
        Me.colLID.Visible = False
        '
        'panNoDataSource
        '
        Me.panNoDataSource.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panNoDataSource.Controls.Add(Me.Label38)
        Me.panNoDataSource.Location = New System.Drawing.Point(64, 15)
        Me.panNoDataSource.Name = "panNoDataSource"
        Me.panNoDataSource.Size = New System.Drawing.Size(576, 56)
        Me.panNoDataSource.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Firebrick
        Me.Label38.Location = New System.Drawing.Point(10, 5)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(557, 46)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "In dem aktivem Projekt konnte leider keine entsprechende " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenquelle gefunden w" & _
    "erden! "
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panTop
        '
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(918, 60)
        Me.panTop.TabIndex = 7
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Adresse"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Adresse"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 270
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "sumflaeche"
        DataGridViewCellStyle36.Format = "N0"
        DataGridViewCellStyle36.NullValue = "0"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn2.HeaderText = "GRST Fläche in m²"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 105
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Datum_erinnerung"
        DataGridViewCellStyle37.Format = "N0"
        DataGridViewCellStyle37.NullValue = "0"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn3.HeaderText = "Wiedervorlage"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 105
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "DORIS_LINK"
        DataGridViewCellStyle38.Format = "N0"
        DataGridViewCellStyle38.NullValue = "0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn4.HeaderText = "DorisLinkText"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 105
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn5.HeaderText = "LiegTabId"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "LIEGID"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Liegenschafts-ID"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "MAPPEN_NR"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Mappen Nr."
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "VERTRAGS_NR"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Vertrags Nr."
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "VERTRAGS_ART"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Vertrags Art"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "AVID"
        Me.DataGridViewTextBoxColumn11.HeaderText = "AVID"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "LID"
        Me.DataGridViewTextBoxColumn12.HeaderText = "LID"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "LID"
        Me.DataGridViewTextBoxColumn13.HeaderText = "LID"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Visible = False
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "VERTRAGS_ART"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Vertrags Art"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "AVID"
        Me.DataGridViewTextBoxColumn15.HeaderText = "AVID"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "LID"
        Me.DataGridViewTextBoxColumn16.HeaderText = "LID"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Visible = False
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "LID"
        Me.DataGridViewTextBoxColumn17.HeaderText = "LID"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Visible = False
        '
        'LIGMan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panMain)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "LIGMan"
        Me.Size = New System.Drawing.Size(918, 625)
        Me.cmnuConfig.ResumeLayout(False)
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuLiegAnVerkauf.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tpLiegList.ResumeLayout(False)
        Me.panLiegList.ResumeLayout(False)
        Me.panLiegList.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.dgLIG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuAreaSel.ResumeLayout(False)
        Me.cmnuLieg.ResumeLayout(False)
        Me.cmsVerwaltung.ResumeLayout(False)
        Me.tpDesign.ResumeLayout(False)
        Me.panLiegAnVerAusw.ResumeLayout(False)
        Me.panLiegAnVerAusw.PerformLayout()
        CType(Me.dgLiegAnVerAusw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panNoDataSource.ResumeLayout(False)
        Me.panNoDataSource.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
