Partial Class OBJMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OBJMan))
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.toolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.cmnuLiegAnVerkauf = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNewSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.splDatagrids = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkFilAdr = New System.Windows.Forms.CheckBox()
        Me.cmbAdresse = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.DataGridFilterBox1 = New TORTERIO.DataGridFilterBox()
        Me.dgLIGObj = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.colDatW = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colHistorie = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colDorisLnk = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colLigID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWIEinheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAdr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGRST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnVerkauf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colArea = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRepLiegObj = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDatWieder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjektnutzung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjektadresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSelObj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAufgObjCnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLiegSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmnuLiegList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLiegSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLiegDeselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuDelSelObjekte = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintGDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddObjekt = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblFilterCount = New System.Windows.Forms.Label()
        Me.panHTrim_Filter = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkFilWIEin = New System.Windows.Forms.CheckBox()
        Me.cmbWEinheit = New System.Windows.Forms.ComboBox()
        Me.chkFilObjtyp = New System.Windows.Forms.CheckBox()
        Me.cmbObjTyp = New System.Windows.Forms.ComboBox()
        Me.cmdVerwaltung = New System.Windows.Forms.Button()
        Me.cmsVerwaltung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuObjektSortieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObjekthistorieImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkFilLiegID = New System.Windows.Forms.CheckBox()
        Me.cmbLiegID = New System.Windows.Forms.ComboBox()
        Me.chkFilGrstNr = New System.Windows.Forms.CheckBox()
        Me.cmbGRSTNr = New System.Windows.Forms.ComboBox()
        Me.chkFilEig = New System.Windows.Forms.CheckBox()
        Me.cmbEig = New System.Windows.Forms.ComboBox()
        Me.bObjHistorie = New System.Windows.Forms.Button()
        Me.chkFilter = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdRefreshFilter = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgOBJ = New TORTERIO.TORTERIO_DataGridView()
        Me.colRepObj = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colHistorieObjekt = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colEdit = New TORTERIO.TORTERIO_LinkColumn()
        Me.colEditEnBer = New TORTERIO.TORTERIO_LinkColumn()
        Me.colObjLiegId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOBJBEZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNUTZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSTRASSE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHAUSNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDelete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colObjSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsAddObj = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ObjektHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdSaveOBJView = New System.Windows.Forms.Button()
        Me.chkShowAufgelasseneObjekte = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panNoDataSource = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.errPro = New System.Windows.Forms.ErrorProvider(Me.components)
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
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.cmnuLiegAnVerkauf.SuspendLayout()
        Me.panMain.SuspendLayout()
        CType(Me.splDatagrids, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splDatagrids.Panel1.SuspendLayout()
        Me.splDatagrids.Panel2.SuspendLayout()
        Me.splDatagrids.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.dgLIGObj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuLiegList.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.cmsVerwaltung.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgOBJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAddObj.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.DataGridViewImageColumn1.HeaderText = "DORIS Link"
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = "DORIS Link"
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Width = 50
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
        Me.panMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panMain.BackColor = System.Drawing.Color.Transparent
        Me.panMain.Controls.Add(Me.splDatagrids)
        Me.panMain.Controls.Add(Me.panNoDataSource)
        Me.panMain.Location = New System.Drawing.Point(7, 66)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(869, 556)
        Me.panMain.TabIndex = 6
        '
        'splDatagrids
        '
        Me.splDatagrids.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splDatagrids.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.splDatagrids.Location = New System.Drawing.Point(3, 80)
        Me.splDatagrids.Name = "splDatagrids"
        Me.splDatagrids.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splDatagrids.Panel1
        '
        Me.splDatagrids.Panel1.BackColor = System.Drawing.Color.White
        Me.splDatagrids.Panel1.Controls.Add(Me.Panel2)
        '
        'splDatagrids.Panel2
        '
        Me.splDatagrids.Panel2.BackColor = System.Drawing.Color.White
        Me.splDatagrids.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.splDatagrids.Panel2.Controls.Add(Me.Panel3)
        Me.splDatagrids.Panel2.Controls.Add(Me.Panel1)
        Me.splDatagrids.Size = New System.Drawing.Size(863, 473)
        Me.splDatagrids.SplitterDistance = 280
        Me.splDatagrids.SplitterWidth = 3
        Me.splDatagrids.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(863, 280)
        Me.Panel2.TabIndex = 12
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.25564!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.74436!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 108.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dgLIGObj, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.panHTrim_Filter, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdVerwaltung, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.bObjHistorie, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkFilter, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdRefreshFilter, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(863, 280)
        Me.TableLayoutPanel1.TabIndex = 55
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.chkFilAdr)
        Me.FlowLayoutPanel4.Controls.Add(Me.cmbAdresse)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 64)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(395, 24)
        Me.FlowLayoutPanel4.TabIndex = 56
        '
        'chkFilAdr
        '
        Me.chkFilAdr.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilAdr.AutoSize = True
        Me.chkFilAdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilAdr, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilAdr, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilAdr.Location = New System.Drawing.Point(0, 0)
        Me.chkFilAdr.Margin = New System.Windows.Forms.Padding(0)
        Me.chkFilAdr.Name = "chkFilAdr"
        Me.hlp.SetShowHelp(Me.chkFilAdr, True)
        Me.chkFilAdr.Size = New System.Drawing.Size(58, 23)
        Me.chkFilAdr.TabIndex = 48
        Me.chkFilAdr.Text = "Adresse:"
        Me.chkFilAdr.UseVisualStyleBackColor = False
        '
        'cmbAdresse
        '
        Me.cmbAdresse.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbAdresse, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbAdresse, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbAdresse.Location = New System.Drawing.Point(59, 1)
        Me.cmbAdresse.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbAdresse.MaxDropDownItems = 16
        Me.cmbAdresse.Name = "cmbAdresse"
        Me.hlp.SetShowHelp(Me.cmbAdresse, True)
        Me.cmbAdresse.Size = New System.Drawing.Size(323, 21)
        Me.cmbAdresse.TabIndex = 5
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.FlowLayoutPanel1, 4)
        Me.FlowLayoutPanel1.Controls.Add(Me.DataGridFilterBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblFilterCount)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(417, 64)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(443, 24)
        Me.FlowLayoutPanel1.TabIndex = 52
        '
        'DataGridFilterBox1
        '
        Me.DataGridFilterBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridFilterBox1.Datagrid = Me.dgLIGObj
        Me.DataGridFilterBox1.ExcludeColumns = New String(-1) {}
        Me.DataGridFilterBox1.FilterDelay = 300
        Me.DataGridFilterBox1.FilterLabel = Me.lblFilterCount
        Me.DataGridFilterBox1.FilterPrefix = Nothing
        Me.DataGridFilterBox1.FilterPrefixOr = False
        Me.DataGridFilterBox1.Location = New System.Drawing.Point(246, 0)
        Me.DataGridFilterBox1.ManualFilter = Nothing
        Me.DataGridFilterBox1.ManualFilterOr = False
        Me.DataGridFilterBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.DataGridFilterBox1.MinimumSize = New System.Drawing.Size(0, 22)
        Me.DataGridFilterBox1.Name = "DataGridFilterBox1"
        Me.DataGridFilterBox1.SetFiltertext = ""
        Me.DataGridFilterBox1.Size = New System.Drawing.Size(197, 22)
        Me.DataGridFilterBox1.TabIndex = 50
        '
        'dgLIGObj
        '
        Me.dgLIGObj.AllowUserToAddRows = False
        Me.dgLIGObj.AllowUserToDeleteRows = False
        Me.dgLIGObj.AllowUserToOrderColumns = True
        Me.dgLIGObj.AllowUserToResizeRows = False
        Me.dgLIGObj.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLIGObj.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgLIGObj.BackgroundColor = System.Drawing.Color.White
        Me.dgLIGObj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgLIGObj.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgLIGObj.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgLIGObj.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLIGObj.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDatW, Me.colHistorie, Me.colDorisLnk, Me.colLigID, Me.colWIEinheit, Me.colAdr, Me.colGRST, Me.colAnVerkauf, Me.colArea, Me.colRepLiegObj, Me.colDatWieder, Me.colObjektnutzung, Me.colObjektadresse, Me.colSelObj, Me.colObjCount, Me.colAufgObjCnt, Me.colLiegSpan})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgLIGObj, 5)
        Me.dgLIGObj.ContextMenuStrip = Me.cmnuLiegList
        Me.dgLIGObj.DefaultCellBehavior = TORTERIO.ADGV.ADGVColumnHeaderCellBehavior.All
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle29.ForeColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.TextColor
        DataGridViewCellStyle29.SelectionBackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLIGObj.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgLIGObj.DefaultDateTimeGrouping = TORTERIO.ADGV.ADGVFilterMenuDateTimeGrouping.DefaultHierarchy
        Me.dgLIGObj.EnableHeadersVisualStyles = False
        Me.dgLIGObj.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgLIGObj.GridColor = System.Drawing.Color.White
        Me.dgLIGObj.Location = New System.Drawing.Point(3, 103)
        Me.dgLIGObj.MultiSelect = False
        Me.dgLIGObj.Name = "dgLIGObj"
        Me.dgLIGObj.ReadOnly = True
        Me.dgLIGObj.RowHeadersVisible = False
        Me.dgLIGObj.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLIGObj.Size = New System.Drawing.Size(857, 174)
        Me.dgLIGObj.SortDescription = CType(resources.GetObject("dgLIGObj.SortDescription"), System.Collections.Generic.Dictionary(Of String, String))
        Me.dgLIGObj.TabIndex = 9
        '
        'colDatW
        '
        Me.colDatW.HeaderText = ""
        Me.colDatW.MinimumWidth = 24
        Me.colDatW.Name = "colDatW"
        Me.colDatW.ReadOnly = True
        Me.colDatW.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDatW.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDatW.Visible = False
        Me.colDatW.Width = 24
        '
        'colHistorie
        '
        Me.colHistorie.HeaderText = ""
        Me.colHistorie.Image = CType(resources.GetObject("colHistorie.Image"), System.Drawing.Image)
        Me.colHistorie.MinimumWidth = 24
        Me.colHistorie.Name = "colHistorie"
        Me.colHistorie.ReadOnly = True
        Me.colHistorie.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colHistorie.Width = 24
        '
        'colDorisLnk
        '
        Me.colDorisLnk.HeaderText = "DORIS Link"
        Me.colDorisLnk.Image = CType(resources.GetObject("colDorisLnk.Image"), System.Drawing.Image)
        Me.colDorisLnk.MinimumWidth = 24
        Me.colDorisLnk.Name = "colDorisLnk"
        Me.colDorisLnk.ReadOnly = True
        Me.colDorisLnk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDorisLnk.Visible = False
        Me.colDorisLnk.Width = 80
        '
        'colLigID
        '
        Me.colLigID.DataPropertyName = "LIEGID"
        Me.colLigID.HeaderText = "Lieg-ID"
        Me.colLigID.MinimumWidth = 24
        Me.colLigID.Name = "colLigID"
        Me.colLigID.ReadOnly = True
        Me.colLigID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLigID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLigID.Width = 69
        '
        'colWIEinheit
        '
        Me.colWIEinheit.DataPropertyName = "Wirtschaftskoerper"
        Me.colWIEinheit.HeaderText = "Wirtschaftseinheit"
        Me.colWIEinheit.MinimumWidth = 24
        Me.colWIEinheit.Name = "colWIEinheit"
        Me.colWIEinheit.ReadOnly = True
        Me.colWIEinheit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colWIEinheit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colWIEinheit.Width = 135
        '
        'colAdr
        '
        Me.colAdr.DataPropertyName = "Adresse"
        Me.colAdr.HeaderText = "Adresse"
        Me.colAdr.MinimumWidth = 24
        Me.colAdr.Name = "colAdr"
        Me.colAdr.ReadOnly = True
        Me.colAdr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colAdr.Width = 78
        '
        'colGRST
        '
        Me.colGRST.DataPropertyName = "liegcnt"
        Me.colGRST.HeaderText = "GRST Zugewiesen"
        Me.colGRST.MinimumWidth = 24
        Me.colGRST.Name = "colGRST"
        Me.colGRST.ReadOnly = True
        Me.colGRST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colGRST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colGRST.Visible = False
        Me.colGRST.Width = 138
        '
        'colAnVerkauf
        '
        Me.colAnVerkauf.DataPropertyName = "liegvercntform"
        DataGridViewCellStyle31.NullValue = "(0)"
        Me.colAnVerkauf.DefaultCellStyle = DataGridViewCellStyle31
        Me.colAnVerkauf.HeaderText = "An-u.Verkauf"
        Me.colAnVerkauf.MinimumWidth = 24
        Me.colAnVerkauf.Name = "colAnVerkauf"
        Me.colAnVerkauf.ReadOnly = True
        Me.colAnVerkauf.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAnVerkauf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colAnVerkauf.Visible = False
        Me.colAnVerkauf.Width = 106
        '
        'colArea
        '
        Me.colArea.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colArea.DataPropertyName = "sumflaeche"
        DataGridViewCellStyle32.Format = "N0"
        DataGridViewCellStyle32.NullValue = "0"
        Me.colArea.DefaultCellStyle = DataGridViewCellStyle32
        Me.colArea.HeaderText = "GRST Fläche in m²"
        Me.colArea.MinimumWidth = 24
        Me.colArea.Name = "colArea"
        Me.colArea.ReadOnly = True
        Me.colArea.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colArea.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colArea.Width = 140
        '
        'colRepLiegObj
        '
        Me.colRepLiegObj.DataPropertyName = "RepLiegObj"
        Me.colRepLiegObj.HeaderText = ""
        Me.colRepLiegObj.MinimumWidth = 24
        Me.colRepLiegObj.Name = "colRepLiegObj"
        Me.colRepLiegObj.ReadOnly = True
        Me.colRepLiegObj.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colRepLiegObj.Width = 24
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
        Me.colDatWieder.Width = 114
        '
        'colObjektnutzung
        '
        Me.colObjektnutzung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colObjektnutzung.DataPropertyName = "objektnutzung"
        Me.colObjektnutzung.HeaderText = "Objektnutzung"
        Me.colObjektnutzung.MinimumWidth = 24
        Me.colObjektnutzung.Name = "colObjektnutzung"
        Me.colObjektnutzung.ReadOnly = True
        Me.colObjektnutzung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colObjektnutzung.Width = 200
        '
        'colObjektadresse
        '
        Me.colObjektadresse.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colObjektadresse.DataPropertyName = "objektadresse"
        Me.colObjektadresse.HeaderText = "Objektadresse"
        Me.colObjektadresse.MinimumWidth = 24
        Me.colObjektadresse.Name = "colObjektadresse"
        Me.colObjektadresse.ReadOnly = True
        Me.colObjektadresse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colObjektadresse.Width = 200
        '
        'colSelObj
        '
        Me.colSelObj.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colSelObj.HeaderText = "Selektierte Objekte für Bericht"
        Me.colSelObj.MinimumWidth = 24
        Me.colSelObj.Name = "colSelObj"
        Me.colSelObj.ReadOnly = True
        Me.colSelObj.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colSelObj.Width = 200
        '
        'colObjCount
        '
        Me.colObjCount.DataPropertyName = "ObjCount"
        Me.colObjCount.HeaderText = "Objekte"
        Me.colObjCount.MinimumWidth = 24
        Me.colObjCount.Name = "colObjCount"
        Me.colObjCount.ReadOnly = True
        Me.colObjCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colObjCount.Width = 74
        '
        'colAufgObjCnt
        '
        Me.colAufgObjCnt.DataPropertyName = "AufgObjCount"
        Me.colAufgObjCnt.HeaderText = "Aufg. Objekte"
        Me.colAufgObjCnt.MinimumWidth = 24
        Me.colAufgObjCnt.Name = "colAufgObjCnt"
        Me.colAufgObjCnt.ReadOnly = True
        Me.colAufgObjCnt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colAufgObjCnt.Width = 97
        '
        'colLiegSpan
        '
        Me.colLiegSpan.HeaderText = ""
        Me.colLiegSpan.MinimumWidth = 24
        Me.colLiegSpan.Name = "colLiegSpan"
        Me.colLiegSpan.ReadOnly = True
        Me.colLiegSpan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLiegSpan.Width = 24
        '
        'cmnuLiegList
        '
        Me.cmnuLiegList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLiegSelectAll, Me.mnuLiegDeselectAll, Me.cmnuDelSelObjekte, Me.ToolStripSeparator1, Me.mnuPrintGDB, Me.ToolStripSeparator2, Me.mnuAddObjekt})
        Me.cmnuLiegList.Name = "cmnuLiegList"
        Me.cmnuLiegList.Size = New System.Drawing.Size(262, 126)
        '
        'mnuLiegSelectAll
        '
        Me.mnuLiegSelectAll.Name = "mnuLiegSelectAll"
        Me.mnuLiegSelectAll.Size = New System.Drawing.Size(261, 22)
        Me.mnuLiegSelectAll.Text = "Alle wählen"
        '
        'mnuLiegDeselectAll
        '
        Me.mnuLiegDeselectAll.Name = "mnuLiegDeselectAll"
        Me.mnuLiegDeselectAll.Size = New System.Drawing.Size(261, 22)
        Me.mnuLiegDeselectAll.Text = "Keine wählen"
        '
        'cmnuDelSelObjekte
        '
        Me.cmnuDelSelObjekte.Name = "cmnuDelSelObjekte"
        Me.cmnuDelSelObjekte.Size = New System.Drawing.Size(261, 22)
        Me.cmnuDelSelObjekte.Text = "Selektierte Objekte(Bericht) löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(258, 6)
        '
        'mnuPrintGDB
        '
        Me.mnuPrintGDB.Image = CType(resources.GetObject("mnuPrintGDB.Image"), System.Drawing.Image)
        Me.mnuPrintGDB.ImageTransparentColor = System.Drawing.Color.White
        Me.mnuPrintGDB.Name = "mnuPrintGDB"
        Me.mnuPrintGDB.Size = New System.Drawing.Size(261, 22)
        Me.mnuPrintGDB.Text = "Gebäudedatenblätter drucken..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(258, 6)
        '
        'mnuAddObjekt
        '
        Me.mnuAddObjekt.Name = "mnuAddObjekt"
        Me.mnuAddObjekt.Size = New System.Drawing.Size(261, 22)
        Me.mnuAddObjekt.Text = "Objekt hinzufügen"
        '
        'lblFilterCount
        '
        Me.lblFilterCount.AutoSize = True
        Me.lblFilterCount.BackColor = System.Drawing.Color.Transparent
        Me.lblFilterCount.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilterCount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.hlp.SetHelpKeyword(Me.lblFilterCount, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.lblFilterCount, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblFilterCount.Location = New System.Drawing.Point(108, 5)
        Me.lblFilterCount.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblFilterCount.Name = "lblFilterCount"
        Me.hlp.SetShowHelp(Me.lblFilterCount, True)
        Me.lblFilterCount.Size = New System.Drawing.Size(135, 15)
        Me.lblFilterCount.TabIndex = 32
        Me.lblFilterCount.Text = "keine Daten gefunden!"
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.panHTrim_Filter, 5)
        Me.panHTrim_Filter.Location = New System.Drawing.Point(3, 94)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(857, 3)
        Me.panHTrim_Filter.TabIndex = 33
        '
        'FlowLayoutPanel3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.FlowLayoutPanel3, 2)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkFilWIEin)
        Me.FlowLayoutPanel3.Controls.Add(Me.cmbWEinheit)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkFilObjtyp)
        Me.FlowLayoutPanel3.Controls.Add(Me.cmbObjTyp)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 33)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(638, 25)
        Me.FlowLayoutPanel3.TabIndex = 54
        '
        'chkFilWIEin
        '
        Me.chkFilWIEin.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilWIEin.AutoSize = True
        Me.chkFilWIEin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilWIEin, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilWIEin, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilWIEin.Location = New System.Drawing.Point(0, 0)
        Me.chkFilWIEin.Margin = New System.Windows.Forms.Padding(0)
        Me.chkFilWIEin.Name = "chkFilWIEin"
        Me.hlp.SetShowHelp(Me.chkFilWIEin, True)
        Me.chkFilWIEin.Size = New System.Drawing.Size(104, 23)
        Me.chkFilWIEin.TabIndex = 44
        Me.chkFilWIEin.Text = "Wirtschaftseinheit:"
        Me.chkFilWIEin.UseVisualStyleBackColor = False
        '
        'cmbWEinheit
        '
        Me.cmbWEinheit.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbWEinheit, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbWEinheit, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbWEinheit.Location = New System.Drawing.Point(105, 1)
        Me.cmbWEinheit.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbWEinheit.MaxDropDownItems = 16
        Me.cmbWEinheit.Name = "cmbWEinheit"
        Me.hlp.SetShowHelp(Me.cmbWEinheit, True)
        Me.cmbWEinheit.Size = New System.Drawing.Size(197, 21)
        Me.cmbWEinheit.TabIndex = 3
        '
        'chkFilObjtyp
        '
        Me.chkFilObjtyp.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilObjtyp.AutoSize = True
        Me.chkFilObjtyp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilObjtyp, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilObjtyp, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilObjtyp.Location = New System.Drawing.Point(307, 0)
        Me.chkFilObjtyp.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkFilObjtyp.Name = "chkFilObjtyp"
        Me.hlp.SetShowHelp(Me.chkFilObjtyp, True)
        Me.chkFilObjtyp.Size = New System.Drawing.Size(65, 23)
        Me.chkFilObjtyp.TabIndex = 45
        Me.chkFilObjtyp.Text = "Objekttyp:"
        Me.chkFilObjtyp.UseVisualStyleBackColor = False
        '
        'cmbObjTyp
        '
        Me.cmbObjTyp.FormattingEnabled = True
        Me.hlp.SetHelpKeyword(Me.cmbObjTyp, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmbObjTyp, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbObjTyp.Location = New System.Drawing.Point(373, 1)
        Me.cmbObjTyp.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbObjTyp.MaxDropDownItems = 16
        Me.cmbObjTyp.Name = "cmbObjTyp"
        Me.hlp.SetShowHelp(Me.cmbObjTyp, True)
        Me.cmbObjTyp.Size = New System.Drawing.Size(249, 21)
        Me.cmbObjTyp.TabIndex = 4
        '
        'cmdVerwaltung
        '
        Me.cmdVerwaltung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmdVerwaltung, 2)
        Me.cmdVerwaltung.ContextMenuStrip = Me.cmsVerwaltung
        Me.cmdVerwaltung.Image = CType(resources.GetObject("cmdVerwaltung.Image"), System.Drawing.Image)
        Me.cmdVerwaltung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdVerwaltung.Location = New System.Drawing.Point(685, 3)
        Me.cmdVerwaltung.Name = "cmdVerwaltung"
        Me.cmdVerwaltung.Size = New System.Drawing.Size(83, 23)
        Me.cmdVerwaltung.TabIndex = 51
        Me.cmdVerwaltung.Text = "Verwaltung"
        Me.cmdVerwaltung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdVerwaltung.UseVisualStyleBackColor = True
        '
        'cmsVerwaltung
        '
        Me.cmsVerwaltung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuObjektSortieren, Me.ObjekthistorieImportierenToolStripMenuItem})
        Me.cmsVerwaltung.Name = "cmsVerwaltung"
        Me.cmsVerwaltung.Size = New System.Drawing.Size(220, 48)
        '
        'cmnuObjektSortieren
        '
        Me.cmnuObjektSortieren.Enabled = False
        Me.cmnuObjektSortieren.Name = "cmnuObjektSortieren"
        Me.cmnuObjektSortieren.Size = New System.Drawing.Size(219, 22)
        Me.cmnuObjektSortieren.Text = "Objektdokumente sortieren"
        '
        'ObjekthistorieImportierenToolStripMenuItem
        '
        Me.ObjekthistorieImportierenToolStripMenuItem.Name = "ObjekthistorieImportierenToolStripMenuItem"
        Me.ObjekthistorieImportierenToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ObjekthistorieImportierenToolStripMenuItem.Text = "Objekthistorie importieren"
        Me.ObjekthistorieImportierenToolStripMenuItem.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.FlowLayoutPanel2, 2)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkFilLiegID)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbLiegID)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkFilGrstNr)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbGRSTNr)
        Me.FlowLayoutPanel2.Controls.Add(Me.chkFilEig)
        Me.FlowLayoutPanel2.Controls.Add(Me.cmbEig)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(638, 24)
        Me.FlowLayoutPanel2.TabIndex = 53
        '
        'chkFilLiegID
        '
        Me.chkFilLiegID.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilLiegID.AutoSize = True
        Me.chkFilLiegID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilLiegID, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilLiegID, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilLiegID.Location = New System.Drawing.Point(0, 0)
        Me.chkFilLiegID.Margin = New System.Windows.Forms.Padding(0)
        Me.chkFilLiegID.Name = "chkFilLiegID"
        Me.hlp.SetShowHelp(Me.chkFilLiegID, True)
        Me.chkFilLiegID.Size = New System.Drawing.Size(54, 23)
        Me.chkFilLiegID.TabIndex = 46
        Me.chkFilLiegID.Text = "Lieg-ID:"
        Me.chkFilLiegID.UseVisualStyleBackColor = False
        '
        'cmbLiegID
        '
        Me.cmbLiegID.FormattingEnabled = True
        Me.cmbLiegID.Location = New System.Drawing.Point(55, 1)
        Me.cmbLiegID.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbLiegID.MaxDropDownItems = 16
        Me.cmbLiegID.Name = "cmbLiegID"
        Me.cmbLiegID.Size = New System.Drawing.Size(73, 21)
        Me.cmbLiegID.TabIndex = 0
        '
        'chkFilGrstNr
        '
        Me.chkFilGrstNr.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilGrstNr.AutoSize = True
        Me.chkFilGrstNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilGrstNr, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilGrstNr, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilGrstNr.Location = New System.Drawing.Point(133, 0)
        Me.chkFilGrstNr.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkFilGrstNr.Name = "chkFilGrstNr"
        Me.hlp.SetShowHelp(Me.chkFilGrstNr, True)
        Me.chkFilGrstNr.Size = New System.Drawing.Size(100, 23)
        Me.chkFilGrstNr.TabIndex = 47
        Me.chkFilGrstNr.Text = "GstNr/EZ/KGNr.:"
        Me.chkFilGrstNr.UseVisualStyleBackColor = False
        '
        'cmbGRSTNr
        '
        Me.cmbGRSTNr.FormattingEnabled = True
        Me.cmbGRSTNr.Location = New System.Drawing.Point(234, 1)
        Me.cmbGRSTNr.Margin = New System.Windows.Forms.Padding(1, 1, 0, 0)
        Me.cmbGRSTNr.MaxDropDownItems = 16
        Me.cmbGRSTNr.Name = "cmbGRSTNr"
        Me.cmbGRSTNr.Size = New System.Drawing.Size(90, 21)
        Me.cmbGRSTNr.TabIndex = 1
        '
        'chkFilEig
        '
        Me.chkFilEig.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilEig.AutoSize = True
        Me.chkFilEig.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.hlp.SetHelpKeyword(Me.chkFilEig, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilEig, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilEig.Location = New System.Drawing.Point(329, 0)
        Me.chkFilEig.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.chkFilEig.Name = "chkFilEig"
        Me.hlp.SetShowHelp(Me.chkFilEig, True)
        Me.chkFilEig.Size = New System.Drawing.Size(114, 23)
        Me.chkFilEig.TabIndex = 49
        Me.chkFilEig.Text = "Eigentumsverhältnis:"
        Me.chkFilEig.UseVisualStyleBackColor = False
        '
        'cmbEig
        '
        Me.cmbEig.FormattingEnabled = True
        Me.cmbEig.Location = New System.Drawing.Point(444, 0)
        Me.cmbEig.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.cmbEig.MaxDropDownItems = 16
        Me.cmbEig.Name = "cmbEig"
        Me.cmbEig.Size = New System.Drawing.Size(161, 21)
        Me.cmbEig.TabIndex = 2
        '
        'bObjHistorie
        '
        Me.bObjHistorie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bObjHistorie.Image = CType(resources.GetObject("bObjHistorie.Image"), System.Drawing.Image)
        Me.bObjHistorie.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bObjHistorie.Location = New System.Drawing.Point(794, 3)
        Me.bObjHistorie.Name = "bObjHistorie"
        Me.bObjHistorie.Size = New System.Drawing.Size(66, 23)
        Me.bObjHistorie.TabIndex = 12
        Me.bObjHistorie.Text = "Historie"
        Me.bObjHistorie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bObjHistorie.UseVisualStyleBackColor = True
        '
        'chkFilter
        '
        Me.chkFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFilter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilter.BackColor = System.Drawing.Color.Transparent
        Me.chkFilter.FlatAppearance.CheckedBackColor = System.Drawing.Color.Khaki
        Me.chkFilter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.hlp.SetHelpKeyword(Me.chkFilter, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.chkFilter, System.Windows.Forms.HelpNavigator.Topic)
        Me.chkFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkFilter.ImageIndex = 2
        Me.chkFilter.ImageList = Me.ImageList1
        Me.chkFilter.Location = New System.Drawing.Point(797, 33)
        Me.chkFilter.Name = "chkFilter"
        Me.hlp.SetShowHelp(Me.chkFilter, True)
        Me.chkFilter.Size = New System.Drawing.Size(63, 23)
        Me.chkFilter.TabIndex = 6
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
        'cmdRefreshFilter
        '
        Me.cmdRefreshFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmdRefreshFilter, 2)
        Me.hlp.SetHelpKeyword(Me.cmdRefreshFilter, "objbeschreibung")
        Me.hlp.SetHelpNavigator(Me.cmdRefreshFilter, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmdRefreshFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRefreshFilter.ImageIndex = 3
        Me.cmdRefreshFilter.ImageList = Me.ImageList1
        Me.cmdRefreshFilter.Location = New System.Drawing.Point(674, 33)
        Me.cmdRefreshFilter.Name = "cmdRefreshFilter"
        Me.hlp.SetShowHelp(Me.cmdRefreshFilter, True)
        Me.cmdRefreshFilter.Size = New System.Drawing.Size(94, 23)
        Me.cmdRefreshFilter.TabIndex = 7
        Me.cmdRefreshFilter.Text = "Aktualisieren"
        Me.cmdRefreshFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRefreshFilter.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.dgOBJ, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel5, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 6)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(863, 184)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'dgOBJ
        '
        Me.dgOBJ.AllowUserToAddRows = False
        Me.dgOBJ.AllowUserToResizeRows = False
        Me.dgOBJ.BackgroundColor = System.Drawing.Color.White
        Me.dgOBJ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgOBJ.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgOBJ.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgOBJ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOBJ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRepObj, Me.colHistorieObjekt, Me.colEdit, Me.colEditEnBer, Me.colObjLiegId, Me.colObjID, Me.colOBJBEZ, Me.colNUTZ, Me.colSTRASSE, Me.colHAUSNR, Me.colDelete, Me.colObjSpan})
        Me.dgOBJ.ContextMenuStrip = Me.cmsAddObj
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle33.ForeColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.TextColor
        DataGridViewCellStyle33.SelectionBackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgOBJ.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgOBJ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgOBJ.EnableHeadersVisualStyles = False
        Me.dgOBJ.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgOBJ.GridColor = System.Drawing.Color.White
        Me.dgOBJ.Location = New System.Drawing.Point(3, 25)
        Me.dgOBJ.MultiSelect = False
        Me.dgOBJ.Name = "dgOBJ"
        Me.dgOBJ.RowHeadersVisible = False
        Me.dgOBJ.RowHeadersWidth = 20
        Me.dgOBJ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgOBJ.Size = New System.Drawing.Size(857, 156)
        Me.dgOBJ.TabIndex = 0
        '
        'colRepObj
        '
        Me.colRepObj.HeaderText = ""
        Me.colRepObj.Name = "colRepObj"
        Me.colRepObj.Width = 21
        '
        'colHistorieObjekt
        '
        Me.colHistorieObjekt.HeaderText = ""
        Me.colHistorieObjekt.Image = CType(resources.GetObject("colHistorieObjekt.Image"), System.Drawing.Image)
        Me.colHistorieObjekt.Name = "colHistorieObjekt"
        Me.colHistorieObjekt.ReadOnly = True
        Me.colHistorieObjekt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colHistorieObjekt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colHistorieObjekt.Width = 30
        '
        'colEdit
        '
        Me.colEdit.HeaderText = "Bearbeiten"
        Me.colEdit.Name = "colEdit"
        Me.colEdit.ReadOnly = True
        Me.colEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEdit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colEdit.Text = "Bearbeiten..."
        Me.colEdit.UseColumnTextForLinkValue = True
        Me.colEdit.Width = 80
        '
        'colEditEnBer
        '
        Me.colEditEnBer.HeaderText = "Energiebereich"
        Me.colEditEnBer.Name = "colEditEnBer"
        Me.colEditEnBer.ReadOnly = True
        Me.colEditEnBer.Text = "Anzeigen..."
        Me.colEditEnBer.UseColumnTextForLinkValue = True
        '
        'colObjLiegId
        '
        Me.colObjLiegId.DataPropertyName = "LiegID"
        Me.colObjLiegId.HeaderText = "LiegID"
        Me.colObjLiegId.Name = "colObjLiegId"
        Me.colObjLiegId.ReadOnly = True
        Me.colObjLiegId.Visible = False
        '
        'colObjID
        '
        Me.colObjID.DataPropertyName = "OBJID"
        Me.colObjID.HeaderText = "Objekt-ID"
        Me.colObjID.MaxInputLength = 3
        Me.colObjID.Name = "colObjID"
        Me.colObjID.ReadOnly = True
        Me.colObjID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colObjID.Width = 70
        '
        'colOBJBEZ
        '
        Me.colOBJBEZ.DataPropertyName = "ObjektBEZ"
        Me.colOBJBEZ.HeaderText = "Bezeichnung"
        Me.colOBJBEZ.Name = "colOBJBEZ"
        Me.colOBJBEZ.ReadOnly = True
        Me.colOBJBEZ.Width = 210
        '
        'colNUTZ
        '
        Me.colNUTZ.DataPropertyName = "NUTZ"
        Me.colNUTZ.HeaderText = "Nutzung"
        Me.colNUTZ.Name = "colNUTZ"
        Me.colNUTZ.ReadOnly = True
        Me.colNUTZ.Width = 170
        '
        'colSTRASSE
        '
        Me.colSTRASSE.DataPropertyName = "STRASSE"
        Me.colSTRASSE.HeaderText = "Strasse"
        Me.colSTRASSE.Name = "colSTRASSE"
        Me.colSTRASSE.ReadOnly = True
        Me.colSTRASSE.Width = 200
        '
        'colHAUSNR
        '
        Me.colHAUSNR.DataPropertyName = "HAUSNR"
        Me.colHAUSNR.HeaderText = "Hausnr"
        Me.colHAUSNR.Name = "colHAUSNR"
        Me.colHAUSNR.ReadOnly = True
        Me.colHAUSNR.Width = 80
        '
        'colDelete
        '
        Me.colDelete.HeaderText = ""
        Me.colDelete.Image = CType(resources.GetObject("colDelete.Image"), System.Drawing.Image)
        Me.colDelete.Name = "colDelete"
        Me.colDelete.Width = 30
        '
        'colObjSpan
        '
        Me.colObjSpan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colObjSpan.HeaderText = ""
        Me.colObjSpan.MinimumWidth = 10
        Me.colObjSpan.Name = "colObjSpan"
        '
        'cmsAddObj
        '
        Me.cmsAddObj.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ObjektHinzufügenToolStripMenuItem})
        Me.cmsAddObj.Name = "cmsAddObj"
        Me.cmsAddObj.Size = New System.Drawing.Size(173, 26)
        '
        'ObjektHinzufügenToolStripMenuItem
        '
        Me.ObjektHinzufügenToolStripMenuItem.Name = "ObjektHinzufügenToolStripMenuItem"
        Me.ObjektHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ObjektHinzufügenToolStripMenuItem.Text = "Objekt hinzufügen"
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Controls.Add(Me.cmdSaveOBJView)
        Me.FlowLayoutPanel5.Controls.Add(Me.chkShowAufgelasseneObjekte)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel5.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(863, 22)
        Me.FlowLayoutPanel5.TabIndex = 1
        '
        'cmdSaveOBJView
        '
        Me.cmdSaveOBJView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveOBJView.AutoSize = True
        Me.cmdSaveOBJView.BackColor = System.Drawing.Color.Transparent
        Me.cmdSaveOBJView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cmdSaveOBJView.Image = CType(resources.GetObject("cmdSaveOBJView.Image"), System.Drawing.Image)
        Me.cmdSaveOBJView.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdSaveOBJView.Location = New System.Drawing.Point(739, 3)
        Me.cmdSaveOBJView.Name = "cmdSaveOBJView"
        Me.cmdSaveOBJView.Size = New System.Drawing.Size(121, 23)
        Me.cmdSaveOBJView.TabIndex = 40
        Me.cmdSaveOBJView.Text = "Ansicht speichern"
        Me.cmdSaveOBJView.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdSaveOBJView.UseVisualStyleBackColor = False
        '
        'chkShowAufgelasseneObjekte
        '
        Me.chkShowAufgelasseneObjekte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowAufgelasseneObjekte.AutoSize = True
        Me.chkShowAufgelasseneObjekte.Location = New System.Drawing.Point(596, 3)
        Me.chkShowAufgelasseneObjekte.Name = "chkShowAufgelasseneObjekte"
        Me.chkShowAufgelasseneObjekte.Size = New System.Drawing.Size(137, 17)
        Me.chkShowAufgelasseneObjekte.TabIndex = 1
        Me.chkShowAufgelasseneObjekte.Text = "Aufgelassene Anzeigen"
        Me.chkShowAufgelasseneObjekte.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkShowAufgelasseneObjekte.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(863, 3)
        Me.Panel3.TabIndex = 35
        Me.Panel3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(863, 3)
        Me.Panel1.TabIndex = 34
        Me.Panel1.Visible = False
        '
        'panNoDataSource
        '
        Me.panNoDataSource.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panNoDataSource.Controls.Add(Me.Label38)
        Me.panNoDataSource.Location = New System.Drawing.Point(160, 4)
        Me.panNoDataSource.Name = "panNoDataSource"
        Me.panNoDataSource.Size = New System.Drawing.Size(576, 56)
        Me.panNoDataSource.TabIndex = 8
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Firebrick
        Me.Label38.Location = New System.Drawing.Point(179, 14)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(557, 46)
        Me.Label38.TabIndex = 1
        Me.Label38.Text = "In dem aktivem Projekt konnte leider keine entsprechende " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datenquelle ge" & _
        "funden werden! "
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.HeaderText = "DORIS Link"
        Me.DataGridViewImageColumn3.Image = CType(resources.GetObject("DataGridViewImageColumn3.Image"), System.Drawing.Image)
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        Me.DataGridViewImageColumn3.Width = 50
        '
        'errPro
        '
        Me.errPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errPro.ContainerControl = Me
        '
        'panTop
        '
        Me.panTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTop.Location = New System.Drawing.Point(0, 0)
        Me.panTop.Name = "panTop"
        Me.panTop.Size = New System.Drawing.Size(883, 60)
        Me.panTop.TabIndex = 8
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "LIEGID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Lieg-ID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 73
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Wirtschaftskoerper"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Wirtschaftseinheit"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn2.Width = 134
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Adresse"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Adresse"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn3.Width = 77
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "liegcnt"
        Me.DataGridViewTextBoxColumn4.HeaderText = "GRST Zugewiesen"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 119
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "liegvercntform"
        DataGridViewCellStyle30.NullValue = "(0)"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn5.HeaderText = "An-u.Verkauf"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 87
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "sumflaeche"
        DataGridViewCellStyle34.Format = "N0"
        DataGridViewCellStyle34.NullValue = "0"
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn6.HeaderText = "Fläche in m²"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn6.Width = 101
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Datum_erinnerung"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Wiedervorlage"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 114
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "objektnutzung"
        Me.DataGridViewTextBoxColumn8.HeaderText = ""
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "LiegID"
        Me.DataGridViewTextBoxColumn9.HeaderText = "LiegID"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 19
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "OBJID"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Objekt-ID"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "BEZ"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn11.Width = 210
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "NUTZ"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Nutzung"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn12.Visible = False
        Me.DataGridViewTextBoxColumn12.Width = 170
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "STRASSE"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Strasse"
        Me.DataGridViewTextBoxColumn13.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 24
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn13.Width = 200
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "HAUSNR"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Hausnr"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 80
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "HAUSNR"
        Me.DataGridViewTextBoxColumn15.HeaderText = ""
        Me.DataGridViewTextBoxColumn15.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "STRASSE"
        Me.DataGridViewTextBoxColumn16.HeaderText = ""
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "HAUSNR"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Hausnr"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Width = 80
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "STRASSE"
        Me.DataGridViewTextBoxColumn18.HeaderText = ""
        Me.DataGridViewTextBoxColumn18.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "HAUSNR"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Hausnr"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Width = 80
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn20.HeaderText = ""
        Me.DataGridViewTextBoxColumn20.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'OBJMan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.panTop)
        Me.Controls.Add(Me.panMain)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(658, 400)
        Me.Name = "OBJMan"
        Me.Size = New System.Drawing.Size(883, 625)
        Me.cmnuLiegAnVerkauf.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.panMain.PerformLayout()
        Me.splDatagrids.Panel1.ResumeLayout(False)
        Me.splDatagrids.Panel2.ResumeLayout(False)
        CType(Me.splDatagrids, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splDatagrids.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        CType(Me.dgLIGObj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuLiegList.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.cmsVerwaltung.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.dgOBJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAddObj.ResumeLayout(False)
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
