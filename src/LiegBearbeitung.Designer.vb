Partial Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DefaultTheme1 As New TORTERIO.TORTERIO_Theming.Themes.DefaultTheme()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LiegBearbeitung))
        Me.lbUeberschrift = New System.Windows.Forms.Label()
        Me.tpan1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtAufgelassenAm = New System.Windows.Forms.TextBox()
        Me.KbezLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.txtKbez = New System.Windows.Forms.TextBox()
        Me.txtKbez2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dpickAufgelassen = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lstPlanDir = New TORTERIO.TORTERIO_ListView()
        Me.Planname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colLastWrite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsPlan = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnOpenPlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lstObjMan = New TORTERIO.TORTERIO_ListView()
        Me.colObjManArt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lstDocs = New TORTERIO.TORTERIO_ListView()
        Me.colBez = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmnuDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnkGBA = New System.Windows.Forms.LinkLabel()
        Me.label9 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.dpickDatGrund = New System.Windows.Forms.DateTimePicker()
        Me.txtDatGWert = New System.Windows.Forms.TextBox()
        Me.txtDatBuchwert = New System.Windows.Forms.TextBox()
        Me.txtDatBodenwert = New System.Windows.Forms.TextBox()
        Me.dpickDatWieder = New System.Windows.Forms.DateTimePicker()
        Me.txtDatWiedervorlage = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtVeraeusBemerk = New System.Windows.Forms.TextBox()
        Me.txtAnmerkungen = New System.Windows.Forms.TextBox()
        Me.lblVeraeusserBemerk = New System.Windows.Forms.Label()
        Me.txtBesonderes = New System.Windows.Forms.TextBox()
        Me.dpickDatSach = New System.Windows.Forms.DateTimePicker()
        Me.txtGrundwert = New System.Windows.Forms.TextBox()
        Me.lblBesonderes = New System.Windows.Forms.Label()
        Me.txtDatWertSchaetz = New System.Windows.Forms.TextBox()
        Me.txtDatVWert = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtSachwertSchaetz = New System.Windows.Forms.TextBox()
        Me.cmbEigVerhaeltnisse = New System.Windows.Forms.ComboBox()
        Me.txtVerkehrsWert = New System.Windows.Forms.TextBox()
        Me.lblSachwert = New System.Windows.Forms.Label()
        Me.txtSAP_ANLAGEN_NR = New System.Windows.Forms.TextBox()
        Me.lblEGVerhaelt = New System.Windows.Forms.Label()
        Me.lblVerkehrWert = New System.Windows.Forms.Label()
        Me.cmbObjTyp = New System.Windows.Forms.ComboBox()
        Me.lblSAP_StandNr = New System.Windows.Forms.Label()
        Me.lblObjTyp = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtNebenStr5 = New System.Windows.Forms.TextBox()
        Me.txtNebenStr4 = New System.Windows.Forms.TextBox()
        Me.txtNebenStr3 = New System.Windows.Forms.TextBox()
        Me.txtNebenStr2 = New System.Windows.Forms.TextBox()
        Me.txtNebenStr1 = New System.Windows.Forms.TextBox()
        Me.txtNebenNr5 = New System.Windows.Forms.TextBox()
        Me.txtNebenNr4 = New System.Windows.Forms.TextBox()
        Me.txtNebenNr3 = New System.Windows.Forms.TextBox()
        Me.txtNebenNr2 = New System.Windows.Forms.TextBox()
        Me.txtNebenNr1 = New System.Windows.Forms.TextBox()
        Me.lblLIG_Id = New System.Windows.Forms.Label()
        Me.txtLIEGID = New System.Windows.Forms.TextBox()
        Me.txtLfNr = New System.Windows.Forms.TextBox()
        Me.lblLfNr = New System.Windows.Forms.Label()
        Me.lblMappenNr = New System.Windows.Forms.Label()
        Me.txtMAPPEN_NR = New System.Windows.Forms.TextBox()
        Me.lblWirEinh = New System.Windows.Forms.Label()
        Me.txtWirEinheit = New System.Windows.Forms.TextBox()
        Me.lblStrassenBez = New System.Windows.Forms.Label()
        Me.txtHausNr = New System.Windows.Forms.TextBox()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dpickDatVerk = New System.Windows.Forms.DateTimePicker()
        Me.lblAnmerkung = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.txtGrundStNr = New System.Windows.Forms.TextBox()
        Me.txtEinlagezahl = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.lbllnkGRST = New System.Windows.Forms.LinkLabel()
        Me.txtGrundStFlaecheltGrundbuch = New System.Windows.Forms.TextBox()
        Me.lstFMAreas = New TORTERIO.TORTERIO_ListView()
        Me.colCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colArea = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmbFMAreas = New System.Windows.Forms.ComboBox()
        Me.lnklblFMAreas = New System.Windows.Forms.LinkLabel()
        Me.cmbContracts = New System.Windows.Forms.ComboBox()
        Me.lstNAdr = New TORTERIO.TORTERIO_ListView()
        Me.chkAufgelassen = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSAPWirNr = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtDorisLink = New System.Windows.Forms.TextBox()
        Me.lblDORIS_LINK = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbHomepage = New System.Windows.Forms.TextBox()
        Me.lblHomepage = New System.Windows.Forms.LinkLabel()
        Me.lblBezugsgroessen = New System.Windows.Forms.LinkLabel()
        Me.lbFehlerPlan = New System.Windows.Forms.Label()
        Me.txty_Koord = New System.Windows.Forms.TextBox()
        Me.lblYKor = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtx_Koord = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.cbBezirk = New System.Windows.Forms.ComboBox()
        Me.cbGemeinde = New System.Windows.Forms.ComboBox()
        Me.cbKgnr = New System.Windows.Forms.ComboBox()
        Me.cbKGName = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbGFZ = New System.Windows.Forms.TextBox()
        Me.lblXKor = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbEznr = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.tbgstnr = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbGstFl = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbLiegWidmung = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbKontaktLiegenschaft = New System.Windows.Forms.TextBox()
        Me.cmdKontaktLiegenschaft = New System.Windows.Forms.Button()
        Me.lstContracts = New TORTERIO.TORTERIO_ListView()
        Me.cb_dok_ausblenden = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblGrundwert = New System.Windows.Forms.Label()
        Me.lblBodenwert = New System.Windows.Forms.Label()
        Me.lblBuchwert = New System.Windows.Forms.Label()
        Me.txtBodenwert = New System.Windows.Forms.TextBox()
        Me.txtBuchwert = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dpickDatBuchwert = New System.Windows.Forms.DateTimePicker()
        Me.dpickDatBodenwert = New System.Windows.Forms.DateTimePicker()
        Me.AdressenlisteBtn = New System.Windows.Forms.Button()
        Me.txtAD_ID = New System.Windows.Forms.TextBox()
        Me.lAdressId = New System.Windows.Forms.Label()
        Me.panLiegBearbControls = New System.Windows.Forms.Panel()
        Me.cmdCancelLieg = New System.Windows.Forms.Button()
        Me.cmdSaveLieg = New System.Windows.Forms.Button()
        Me.cmdFinalizeLieg = New System.Windows.Forms.Button()
        Me.penEdit = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdPdfDIrekt = New System.Windows.Forms.Button()
        Me.btnToObjektmanagement = New System.Windows.Forms.Button()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.tpan1.SuspendLayout()
        Me.KbezLayoutPanel.SuspendLayout()
        Me.cmsPlan.SuspendLayout()
        Me.cmnuDoc.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.panLiegBearbControls.SuspendLayout()
        Me.penEdit.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbUeberschrift
        '
        Me.lbUeberschrift.AutoSize = True
        Me.lbUeberschrift.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lbUeberschrift.Location = New System.Drawing.Point(3, 5)
        Me.lbUeberschrift.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbUeberschrift.Name = "lbUeberschrift"
        Me.lbUeberschrift.Size = New System.Drawing.Size(298, 26)
        Me.lbUeberschrift.TabIndex = 50
        Me.lbUeberschrift.Text = "Liegenschaftsbearbeitung"
        '
        'tpan1
        '
        Me.tpan1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.ColumnCount = 5
        Me.tpan1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 178.0!))
        Me.tpan1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tpan1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.tpan1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tpan1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tpan1.Controls.Add(Me.txtAufgelassenAm, 3, 0)
        Me.tpan1.Controls.Add(Me.KbezLayoutPanel, 2, 3)
        Me.tpan1.Controls.Add(Me.dpickAufgelassen, 4, 0)
        Me.tpan1.Controls.Add(Me.Label7, 0, 64)
        Me.tpan1.Controls.Add(Me.Panel8, 0, 63)
        Me.tpan1.Controls.Add(Me.lstPlanDir, 0, 53)
        Me.tpan1.Controls.Add(Me.Label6, 0, 52)
        Me.tpan1.Controls.Add(Me.Panel7, 0, 51)
        Me.tpan1.Controls.Add(Me.lstObjMan, 0, 47)
        Me.tpan1.Controls.Add(Me.Label5, 0, 46)
        Me.tpan1.Controls.Add(Me.Panel5, 0, 45)
        Me.tpan1.Controls.Add(Me.lstDocs, 0, 62)
        Me.tpan1.Controls.Add(Me.Label4, 0, 61)
        Me.tpan1.Controls.Add(Me.Panel4, 0, 60)
        Me.tpan1.Controls.Add(Me.Panel3, 0, 48)
        Me.tpan1.Controls.Add(Me.Label1, 0, 49)
        Me.tpan1.Controls.Add(Me.lnkGBA, 2, 44)
        Me.tpan1.Controls.Add(Me.label9, 0, 43)
        Me.tpan1.Controls.Add(Me.Panel6, 0, 40)
        Me.tpan1.Controls.Add(Me.Label52, 2, 26)
        Me.tpan1.Controls.Add(Me.dpickDatGrund, 4, 26)
        Me.tpan1.Controls.Add(Me.txtDatGWert, 3, 26)
        Me.tpan1.Controls.Add(Me.txtDatBuchwert, 3, 27)
        Me.tpan1.Controls.Add(Me.txtDatBodenwert, 3, 28)
        Me.tpan1.Controls.Add(Me.dpickDatWieder, 2, 38)
        Me.tpan1.Controls.Add(Me.txtDatWiedervorlage, 1, 38)
        Me.tpan1.Controls.Add(Me.Label51, 0, 38)
        Me.tpan1.Controls.Add(Me.txtVeraeusBemerk, 1, 35)
        Me.tpan1.Controls.Add(Me.txtAnmerkungen, 1, 32)
        Me.tpan1.Controls.Add(Me.lblVeraeusserBemerk, 0, 35)
        Me.tpan1.Controls.Add(Me.txtBesonderes, 1, 30)
        Me.tpan1.Controls.Add(Me.dpickDatSach, 4, 25)
        Me.tpan1.Controls.Add(Me.txtGrundwert, 1, 26)
        Me.tpan1.Controls.Add(Me.lblBesonderes, 0, 30)
        Me.tpan1.Controls.Add(Me.txtDatWertSchaetz, 3, 25)
        Me.tpan1.Controls.Add(Me.txtDatVWert, 3, 24)
        Me.tpan1.Controls.Add(Me.Label49, 2, 25)
        Me.tpan1.Controls.Add(Me.Label50, 2, 24)
        Me.tpan1.Controls.Add(Me.txtSachwertSchaetz, 1, 25)
        Me.tpan1.Controls.Add(Me.cmbEigVerhaeltnisse, 1, 22)
        Me.tpan1.Controls.Add(Me.txtVerkehrsWert, 1, 24)
        Me.tpan1.Controls.Add(Me.lblSachwert, 0, 25)
        Me.tpan1.Controls.Add(Me.txtSAP_ANLAGEN_NR, 1, 20)
        Me.tpan1.Controls.Add(Me.lblEGVerhaelt, 0, 22)
        Me.tpan1.Controls.Add(Me.lblVerkehrWert, 0, 24)
        Me.tpan1.Controls.Add(Me.cmbObjTyp, 1, 21)
        Me.tpan1.Controls.Add(Me.lblSAP_StandNr, 0, 20)
        Me.tpan1.Controls.Add(Me.lblObjTyp, 0, 21)
        Me.tpan1.Controls.Add(Me.Panel2, 0, 19)
        Me.tpan1.Controls.Add(Me.Label48, 0, 18)
        Me.tpan1.Controls.Add(Me.Label47, 0, 17)
        Me.tpan1.Controls.Add(Me.Label46, 0, 16)
        Me.tpan1.Controls.Add(Me.Label45, 0, 15)
        Me.tpan1.Controls.Add(Me.Label44, 0, 14)
        Me.tpan1.Controls.Add(Me.Label43, 2, 18)
        Me.tpan1.Controls.Add(Me.Label42, 2, 17)
        Me.tpan1.Controls.Add(Me.Label39, 2, 16)
        Me.tpan1.Controls.Add(Me.Label40, 2, 15)
        Me.tpan1.Controls.Add(Me.Label41, 2, 14)
        Me.tpan1.Controls.Add(Me.txtNebenStr5, 1, 18)
        Me.tpan1.Controls.Add(Me.txtNebenStr4, 1, 17)
        Me.tpan1.Controls.Add(Me.txtNebenStr3, 1, 16)
        Me.tpan1.Controls.Add(Me.txtNebenStr2, 1, 15)
        Me.tpan1.Controls.Add(Me.txtNebenStr1, 1, 14)
        Me.tpan1.Controls.Add(Me.txtNebenNr5, 3, 18)
        Me.tpan1.Controls.Add(Me.txtNebenNr4, 3, 17)
        Me.tpan1.Controls.Add(Me.txtNebenNr3, 3, 16)
        Me.tpan1.Controls.Add(Me.txtNebenNr2, 3, 15)
        Me.tpan1.Controls.Add(Me.txtNebenNr1, 3, 14)
        Me.tpan1.Controls.Add(Me.lblLIG_Id, 0, 0)
        Me.tpan1.Controls.Add(Me.txtLIEGID, 1, 0)
        Me.tpan1.Controls.Add(Me.txtLfNr, 1, 1)
        Me.tpan1.Controls.Add(Me.lblLfNr, 0, 1)
        Me.tpan1.Controls.Add(Me.lblMappenNr, 0, 2)
        Me.tpan1.Controls.Add(Me.txtMAPPEN_NR, 1, 2)
        Me.tpan1.Controls.Add(Me.lblWirEinh, 0, 3)
        Me.tpan1.Controls.Add(Me.txtWirEinheit, 1, 3)
        Me.tpan1.Controls.Add(Me.lblStrassenBez, 0, 4)
        Me.tpan1.Controls.Add(Me.txtHausNr, 3, 4)
        Me.tpan1.Controls.Add(Me.txtStrasse, 1, 4)
        Me.tpan1.Controls.Add(Me.Panel1, 0, 13)
        Me.tpan1.Controls.Add(Me.dpickDatVerk, 4, 24)
        Me.tpan1.Controls.Add(Me.lblAnmerkung, 0, 33)
        Me.tpan1.Controls.Add(Me.label3, 0, 41)
        Me.tpan1.Controls.Add(Me.txtGrundStNr, 1, 41)
        Me.tpan1.Controls.Add(Me.txtEinlagezahl, 1, 42)
        Me.tpan1.Controls.Add(Me.label2, 0, 42)
        Me.tpan1.Controls.Add(Me.lbllnkGRST, 0, 44)
        Me.tpan1.Controls.Add(Me.txtGrundStFlaecheltGrundbuch, 1, 43)
        Me.tpan1.Controls.Add(Me.lstFMAreas, 0, 50)
        Me.tpan1.Controls.Add(Me.cmbFMAreas, 3, 50)
        Me.tpan1.Controls.Add(Me.lnklblFMAreas, 1, 49)
        Me.tpan1.Controls.Add(Me.cmbContracts, 3, 62)
        Me.tpan1.Controls.Add(Me.lstNAdr, 0, 65)
        Me.tpan1.Controls.Add(Me.chkAufgelassen, 2, 0)
        Me.tpan1.Controls.Add(Me.Label8, 2, 20)
        Me.tpan1.Controls.Add(Me.txtSAPWirNr, 3, 20)
        Me.tpan1.Controls.Add(Me.Label37, 0, 11)
        Me.tpan1.Controls.Add(Me.txtDorisLink, 1, 11)
        Me.tpan1.Controls.Add(Me.lblDORIS_LINK, 3, 11)
        Me.tpan1.Controls.Add(Me.Label10, 0, 12)
        Me.tpan1.Controls.Add(Me.tbHomepage, 1, 12)
        Me.tpan1.Controls.Add(Me.lblHomepage, 3, 12)
        Me.tpan1.Controls.Add(Me.lblBezugsgroessen, 1, 39)
        Me.tpan1.Controls.Add(Me.lbFehlerPlan, 1, 52)
        Me.tpan1.Controls.Add(Me.txty_Koord, 3, 9)
        Me.tpan1.Controls.Add(Me.lblYKor, 2, 9)
        Me.tpan1.Controls.Add(Me.Label14, 2, 7)
        Me.tpan1.Controls.Add(Me.Label13, 2, 6)
        Me.tpan1.Controls.Add(Me.txtx_Koord, 1, 9)
        Me.tpan1.Controls.Add(Me.Label12, 0, 7)
        Me.tpan1.Controls.Add(Me.Label11, 0, 6)
        Me.tpan1.Controls.Add(Me.lblPLZ, 0, 5)
        Me.tpan1.Controls.Add(Me.txtPLZ, 1, 5)
        Me.tpan1.Controls.Add(Me.txtOrt, 2, 5)
        Me.tpan1.Controls.Add(Me.cbBezirk, 1, 6)
        Me.tpan1.Controls.Add(Me.cbGemeinde, 3, 6)
        Me.tpan1.Controls.Add(Me.cbKgnr, 1, 7)
        Me.tpan1.Controls.Add(Me.cbKGName, 3, 7)
        Me.tpan1.Controls.Add(Me.Label15, 0, 31)
        Me.tpan1.Controls.Add(Me.tbGFZ, 1, 31)
        Me.tpan1.Controls.Add(Me.lblXKor, 0, 8)
        Me.tpan1.Controls.Add(Me.Label16, 0, 9)
        Me.tpan1.Controls.Add(Me.Label17, 2, 8)
        Me.tpan1.Controls.Add(Me.tbEznr, 1, 8)
        Me.tpan1.Controls.Add(Me.FlowLayoutPanel1, 3, 8)
        Me.tpan1.Controls.Add(Me.Label19, 2, 21)
        Me.tpan1.Controls.Add(Me.tbLiegWidmung, 3, 21)
        Me.tpan1.Controls.Add(Me.Label20, 0, 10)
        Me.tpan1.Controls.Add(Me.tbKontaktLiegenschaft, 1, 10)
        Me.tpan1.Controls.Add(Me.cmdKontaktLiegenschaft, 4, 10)
        Me.tpan1.Controls.Add(Me.lstContracts, 3, 61)
        Me.tpan1.Controls.Add(Me.cb_dok_ausblenden, 1, 61)
        Me.tpan1.Controls.Add(Me.Button1, 3, 1)
        Me.tpan1.Controls.Add(Me.lblGrundwert, 0, 26)
        Me.tpan1.Controls.Add(Me.lblBodenwert, 0, 28)
        Me.tpan1.Controls.Add(Me.lblBuchwert, 0, 27)
        Me.tpan1.Controls.Add(Me.txtBodenwert, 1, 28)
        Me.tpan1.Controls.Add(Me.txtBuchwert, 1, 27)
        Me.tpan1.Controls.Add(Me.Label25, 2, 28)
        Me.tpan1.Controls.Add(Me.Label26, 2, 27)
        Me.tpan1.Controls.Add(Me.dpickDatBuchwert, 4, 27)
        Me.tpan1.Controls.Add(Me.dpickDatBodenwert, 4, 28)
        Me.tpan1.Controls.Add(Me.AdressenlisteBtn, 4, 4)
        Me.tpan1.Controls.Add(Me.txtAD_ID, 3, 22)
        Me.tpan1.Controls.Add(Me.lAdressId, 2, 22)
        Me.hlp.SetHelpKeyword(Me.tpan1, "liegedit")
        Me.hlp.SetHelpNavigator(Me.tpan1, System.Windows.Forms.HelpNavigator.Topic)
        Me.tpan1.Location = New System.Drawing.Point(6, 0)
        Me.tpan1.Name = "tpan1"
        Me.tpan1.RowCount = 66
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.tpan1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.hlp.SetShowHelp(Me.tpan1, True)
        Me.tpan1.Size = New System.Drawing.Size(901, 1864)
        Me.tpan1.TabIndex = 0
        '
        'txtAufgelassenAm
        '
        Me.txtAufgelassenAm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAufgelassenAm.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAufgelassenAm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAufgelassenAm.Location = New System.Drawing.Point(547, 2)
        Me.txtAufgelassenAm.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtAufgelassenAm.Name = "txtAufgelassenAm"
        Me.txtAufgelassenAm.ReadOnly = True
        Me.txtAufgelassenAm.Size = New System.Drawing.Size(269, 28)
        Me.txtAufgelassenAm.TabIndex = 1
        '
        'KbezLayoutPanel
        '
        Me.KbezLayoutPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KbezLayoutPanel.ColumnCount = 4
        Me.tpan1.SetColumnSpan(Me.KbezLayoutPanel, 2)
        Me.KbezLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.KbezLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.KbezLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.KbezLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 146.0!))
        Me.KbezLayoutPanel.Controls.Add(Me.txtKbez, 1, 0)
        Me.KbezLayoutPanel.Controls.Add(Me.txtKbez2, 3, 0)
        Me.KbezLayoutPanel.Controls.Add(Me.Label21, 0, 0)
        Me.KbezLayoutPanel.Controls.Add(Me.Label22, 2, 0)
        Me.KbezLayoutPanel.Location = New System.Drawing.Point(449, 74)
        Me.KbezLayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.KbezLayoutPanel.Name = "KbezLayoutPanel"
        Me.KbezLayoutPanel.RowCount = 1
        Me.KbezLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.KbezLayoutPanel.Size = New System.Drawing.Size(367, 23)
        Me.KbezLayoutPanel.TabIndex = 10019
        '
        'txtKbez
        '
        Me.txtKbez.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKbez.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKbez.Location = New System.Drawing.Point(51, 2)
        Me.txtKbez.Margin = New System.Windows.Forms.Padding(2)
        Me.txtKbez.Name = "txtKbez"
        Me.txtKbez.Size = New System.Drawing.Size(109, 28)
        Me.txtKbez.TabIndex = 10017
        '
        'txtKbez2
        '
        Me.txtKbez2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKbez2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKbez2.Location = New System.Drawing.Point(223, 2)
        Me.txtKbez2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtKbez2.Name = "txtKbez2"
        Me.txtKbez2.Size = New System.Drawing.Size(142, 28)
        Me.txtKbez2.TabIndex = 10018
        '
        'Label21
        '
        Me.Label21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 23)
        Me.Label21.TabIndex = 10019
        Me.Label21.Text = "Kurzbez."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(162, 0)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 23)
        Me.Label22.TabIndex = 10020
        Me.Label22.Text = "Kurzbez. 2"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dpickAufgelassen
        '
        Me.dpickAufgelassen.Location = New System.Drawing.Point(816, 1)
        Me.dpickAufgelassen.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickAufgelassen.Name = "dpickAufgelassen"
        Me.dpickAufgelassen.Size = New System.Drawing.Size(21, 20)
        Me.dpickAufgelassen.TabIndex = 51
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.Label7, 4)
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(3, 1762)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(275, 19)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Nebenadressen Objekte"
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel8, 5)
        Me.Panel8.Location = New System.Drawing.Point(3, 1752)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(895, 3)
        Me.Panel8.TabIndex = 53
        '
        'lstPlanDir
        '
        Me.lstPlanDir.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPlanDir.BackColor = System.Drawing.Color.White
        Me.lstPlanDir.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPlanDir.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Planname, Me.colLastWrite})
        Me.tpan1.SetColumnSpan(Me.lstPlanDir, 5)
        Me.lstPlanDir.ContextMenuStrip = Me.cmsPlan
        Me.lstPlanDir.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstPlanDir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lstPlanDir.FullRowSelect = True
        Me.lstPlanDir.HideSelection = False
        Me.lstPlanDir.Location = New System.Drawing.Point(3, 1394)
        Me.lstPlanDir.Name = "lstPlanDir"
        Me.lstPlanDir.OwnerDraw = True
        Me.tpan1.SetRowSpan(Me.lstPlanDir, 7)
        Me.lstPlanDir.Size = New System.Drawing.Size(895, 169)
        Me.lstPlanDir.TabIndex = 47
        Me.lstPlanDir.Theme = DefaultTheme1
        Me.lstPlanDir.UseCompatibleStateImageBehavior = False
        Me.lstPlanDir.View = System.Windows.Forms.View.Details
        '
        'Planname
        '
        Me.Planname.Text = "Planname"
        Me.Planname.Width = 333
        '
        'colLastWrite
        '
        Me.colLastWrite.Text = "Letzte Aktualisierung"
        Me.colLastWrite.Width = 130
        '
        'cmsPlan
        '
        Me.cmsPlan.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsPlan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnOpenPlan})
        Me.cmsPlan.Name = "cmsPlan"
        Me.cmsPlan.Size = New System.Drawing.Size(175, 36)
        '
        'cmnOpenPlan
        '
        Me.cmnOpenPlan.Name = "cmnOpenPlan"
        Me.cmnOpenPlan.Size = New System.Drawing.Size(174, 32)
        Me.cmnOpenPlan.Text = "Plan öffnen"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(3, 1369)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 19)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Planverzeichnis"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel7, 5)
        Me.Panel7.Location = New System.Drawing.Point(3, 1359)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(895, 3)
        Me.Panel7.TabIndex = 53
        '
        'lstObjMan
        '
        Me.lstObjMan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstObjMan.BackColor = System.Drawing.Color.White
        Me.lstObjMan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstObjMan.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colObjManArt})
        Me.tpan1.SetColumnSpan(Me.lstObjMan, 5)
        Me.lstObjMan.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstObjMan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lstObjMan.FullRowSelect = True
        Me.lstObjMan.HideSelection = False
        Me.lstObjMan.Location = New System.Drawing.Point(3, 1026)
        Me.lstObjMan.Name = "lstObjMan"
        Me.lstObjMan.OwnerDraw = True
        Me.lstObjMan.Size = New System.Drawing.Size(895, 144)
        Me.lstObjMan.TabIndex = 45
        Me.lstObjMan.Theme = DefaultTheme1
        Me.lstObjMan.UseCompatibleStateImageBehavior = False
        Me.lstObjMan.View = System.Windows.Forms.View.Details
        '
        'colObjManArt
        '
        Me.colObjManArt.Text = "Art"
        Me.colObjManArt.Width = 163
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.Label5, 5)
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(3, 1001)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(391, 19)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Objektbetreuung und Brandschutz"
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel5, 5)
        Me.Panel5.Location = New System.Drawing.Point(3, 991)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(895, 3)
        Me.Panel5.TabIndex = 52
        '
        'lstDocs
        '
        Me.lstDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDocs.BackColor = System.Drawing.Color.White
        Me.lstDocs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDocs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colBez, Me.ColumnHeader1})
        Me.tpan1.SetColumnSpan(Me.lstDocs, 3)
        Me.lstDocs.ContextMenuStrip = Me.cmnuDoc
        Me.lstDocs.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstDocs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lstDocs.FullRowSelect = True
        Me.lstDocs.HideSelection = False
        Me.lstDocs.Location = New System.Drawing.Point(3, 1602)
        Me.lstDocs.Name = "lstDocs"
        Me.lstDocs.OwnerDraw = True
        Me.lstDocs.Size = New System.Drawing.Size(539, 144)
        Me.lstDocs.TabIndex = 48
        Me.lstDocs.Theme = DefaultTheme1
        Me.lstDocs.UseCompatibleStateImageBehavior = False
        Me.lstDocs.View = System.Windows.Forms.View.Details
        '
        'colBez
        '
        Me.colBez.Text = "Bezeichnung"
        Me.colBez.Width = 307
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Anzahl"
        Me.ColumnHeader1.Width = 78
        '
        'cmnuDoc
        '
        Me.cmnuDoc.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmnuDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowDoc})
        Me.cmnuDoc.Name = "cmnuDoc"
        Me.cmnuDoc.Size = New System.Drawing.Size(253, 36)
        '
        'mnuShowDoc
        '
        Me.mnuShowDoc.Name = "mnuShowDoc"
        Me.mnuShowDoc.Size = New System.Drawing.Size(252, 32)
        Me.mnuShowDoc.Text = "Dokumente anzeigen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 1579)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 17)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Dokumente"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel4, 5)
        Me.Panel4.Location = New System.Drawing.Point(3, 1569)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(895, 3)
        Me.Panel4.TabIndex = 52
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel3, 5)
        Me.Panel3.Location = New System.Drawing.Point(3, 1176)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(895, 2)
        Me.Panel3.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 1184)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 19)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "FM-Flächen"
        '
        'lnkGBA
        '
        Me.lnkGBA.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.lnkGBA, 3)
        Me.lnkGBA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkGBA.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkGBA.Location = New System.Drawing.Point(452, 968)
        Me.lnkGBA.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lnkGBA.Name = "lnkGBA"
        Me.lnkGBA.Size = New System.Drawing.Size(248, 20)
        Me.lnkGBA.TabIndex = 43
        Me.lnkGBA.TabStop = True
        Me.lnkGBA.Text = "Grundbuchauszug anzeigen..."
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label9.Location = New System.Drawing.Point(3, 945)
        Me.label9.Margin = New System.Windows.Forms.Padding(3)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(164, 17)
        Me.label9.TabIndex = 15
        Me.label9.Text = "Grundstücksfläche lt. GB"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel6, 5)
        Me.Panel6.Location = New System.Drawing.Point(3, 885)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(895, 3)
        Me.Panel6.TabIndex = 16
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(480, 586)
        Me.Label52.Margin = New System.Windows.Forms.Padding(3)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 18)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "Datum"
        '
        'dpickDatGrund
        '
        Me.dpickDatGrund.Location = New System.Drawing.Point(816, 584)
        Me.dpickDatGrund.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickDatGrund.Name = "dpickDatGrund"
        Me.dpickDatGrund.Size = New System.Drawing.Size(21, 20)
        Me.dpickDatGrund.TabIndex = 33
        '
        'txtDatGWert
        '
        Me.txtDatGWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatGWert.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDatGWert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatGWert.Location = New System.Drawing.Point(547, 585)
        Me.txtDatGWert.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtDatGWert.Name = "txtDatGWert"
        Me.txtDatGWert.ReadOnly = True
        Me.txtDatGWert.Size = New System.Drawing.Size(269, 28)
        Me.txtDatGWert.TabIndex = 36
        Me.txtDatGWert.Tag = "datum_grund"
        '
        'txtDatBuchwert
        '
        Me.txtDatBuchwert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatBuchwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDatBuchwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatBuchwert.Location = New System.Drawing.Point(547, 609)
        Me.txtDatBuchwert.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtDatBuchwert.Name = "txtDatBuchwert"
        Me.txtDatBuchwert.Size = New System.Drawing.Size(269, 28)
        Me.txtDatBuchwert.TabIndex = 10020
        Me.txtDatBuchwert.Tag = "datum_buchwert"
        '
        'txtDatBodenwert
        '
        Me.txtDatBodenwert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatBodenwert.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDatBodenwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatBodenwert.Location = New System.Drawing.Point(547, 633)
        Me.txtDatBodenwert.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtDatBodenwert.Name = "txtDatBodenwert"
        Me.txtDatBodenwert.Size = New System.Drawing.Size(269, 28)
        Me.txtDatBodenwert.TabIndex = 10021
        Me.txtDatBodenwert.Tag = "datum_bodenwert"
        '
        'dpickDatWieder
        '
        Me.dpickDatWieder.Location = New System.Drawing.Point(449, 840)
        Me.dpickDatWieder.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickDatWieder.Name = "dpickDatWieder"
        Me.dpickDatWieder.Size = New System.Drawing.Size(21, 20)
        Me.dpickDatWieder.TabIndex = 38
        '
        'txtDatWiedervorlage
        '
        Me.txtDatWiedervorlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatWiedervorlage.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDatWiedervorlage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatWiedervorlage.Location = New System.Drawing.Point(180, 841)
        Me.txtDatWiedervorlage.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtDatWiedervorlage.Name = "txtDatWiedervorlage"
        Me.txtDatWiedervorlage.ReadOnly = True
        Me.txtDatWiedervorlage.Size = New System.Drawing.Size(269, 28)
        Me.txtDatWiedervorlage.TabIndex = 40
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label51.Location = New System.Drawing.Point(3, 842)
        Me.Label51.Margin = New System.Windows.Forms.Padding(3)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(126, 17)
        Me.Label51.TabIndex = 25
        Me.Label51.Text = "Datum Wiedervorlage"
        '
        'txtVeraeusBemerk
        '
        Me.txtVeraeusBemerk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.txtVeraeusBemerk, 3)
        Me.txtVeraeusBemerk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVeraeusBemerk.Location = New System.Drawing.Point(180, 780)
        Me.txtVeraeusBemerk.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVeraeusBemerk.Multiline = True
        Me.txtVeraeusBemerk.Name = "txtVeraeusBemerk"
        Me.tpan1.SetRowSpan(Me.txtVeraeusBemerk, 3)
        Me.txtVeraeusBemerk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtVeraeusBemerk.Size = New System.Drawing.Size(634, 57)
        Me.txtVeraeusBemerk.TabIndex = 39
        '
        'txtAnmerkungen
        '
        Me.txtAnmerkungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.txtAnmerkungen, 3)
        Me.txtAnmerkungen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnmerkungen.Location = New System.Drawing.Point(180, 719)
        Me.txtAnmerkungen.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAnmerkungen.Multiline = True
        Me.txtAnmerkungen.Name = "txtAnmerkungen"
        Me.tpan1.SetRowSpan(Me.txtAnmerkungen, 3)
        Me.txtAnmerkungen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAnmerkungen.Size = New System.Drawing.Size(634, 57)
        Me.txtAnmerkungen.TabIndex = 38
        '
        'lblVeraeusserBemerk
        '
        Me.lblVeraeusserBemerk.AutoSize = True
        Me.lblVeraeusserBemerk.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblVeraeusserBemerk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVeraeusserBemerk.Location = New System.Drawing.Point(3, 793)
        Me.lblVeraeusserBemerk.Margin = New System.Windows.Forms.Padding(3, 15, 3, 0)
        Me.lblVeraeusserBemerk.Name = "lblVeraeusserBemerk"
        Me.tpan1.SetRowSpan(Me.lblVeraeusserBemerk, 3)
        Me.lblVeraeusserBemerk.Size = New System.Drawing.Size(128, 42)
        Me.lblVeraeusserBemerk.TabIndex = 26
        Me.lblVeraeusserBemerk.Text = "Veräußerungs-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bemerkungen"
        '
        'txtBesonderes
        '
        Me.txtBesonderes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.txtBesonderes, 3)
        Me.txtBesonderes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBesonderes.Location = New System.Drawing.Point(180, 673)
        Me.txtBesonderes.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBesonderes.Name = "txtBesonderes"
        Me.txtBesonderes.Size = New System.Drawing.Size(634, 28)
        Me.txtBesonderes.TabIndex = 37
        '
        'dpickDatSach
        '
        Me.dpickDatSach.Location = New System.Drawing.Point(816, 560)
        Me.dpickDatSach.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickDatSach.Name = "dpickDatSach"
        Me.dpickDatSach.Size = New System.Drawing.Size(21, 20)
        Me.dpickDatSach.TabIndex = 30
        '
        'txtGrundwert
        '
        Me.txtGrundwert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGrundwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrundwert.Location = New System.Drawing.Point(180, 585)
        Me.txtGrundwert.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGrundwert.Name = "txtGrundwert"
        Me.txtGrundwert.Size = New System.Drawing.Size(267, 28)
        Me.txtGrundwert.TabIndex = 35
        Me.txtGrundwert.Tag = "GRUNDWERT"
        '
        'lblBesonderes
        '
        Me.lblBesonderes.AutoSize = True
        Me.lblBesonderes.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblBesonderes.Location = New System.Drawing.Point(3, 674)
        Me.lblBesonderes.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBesonderes.Name = "lblBesonderes"
        Me.lblBesonderes.Size = New System.Drawing.Size(106, 17)
        Me.lblBesonderes.TabIndex = 24
        Me.lblBesonderes.Text = "Besonderes"
        '
        'txtDatWertSchaetz
        '
        Me.txtDatWertSchaetz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatWertSchaetz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDatWertSchaetz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatWertSchaetz.Location = New System.Drawing.Point(547, 561)
        Me.txtDatWertSchaetz.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtDatWertSchaetz.Name = "txtDatWertSchaetz"
        Me.txtDatWertSchaetz.ReadOnly = True
        Me.txtDatWertSchaetz.Size = New System.Drawing.Size(269, 28)
        Me.txtDatWertSchaetz.TabIndex = 34
        Me.txtDatWertSchaetz.Tag = "datum_sach"
        '
        'txtDatVWert
        '
        Me.txtDatVWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatVWert.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDatVWert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatVWert.Location = New System.Drawing.Point(547, 537)
        Me.txtDatVWert.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.txtDatVWert.Name = "txtDatVWert"
        Me.txtDatVWert.ReadOnly = True
        Me.txtDatVWert.Size = New System.Drawing.Size(269, 28)
        Me.txtDatVWert.TabIndex = 32
        Me.txtDatVWert.Tag = "datum_verk"
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(480, 562)
        Me.Label49.Margin = New System.Windows.Forms.Padding(3)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(62, 18)
        Me.Label49.TabIndex = 13
        Me.Label49.Text = "Datum"
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(480, 538)
        Me.Label50.Margin = New System.Windows.Forms.Padding(3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 18)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Datum"
        '
        'txtSachwertSchaetz
        '
        Me.txtSachwertSchaetz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSachwertSchaetz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSachwertSchaetz.Location = New System.Drawing.Point(180, 561)
        Me.txtSachwertSchaetz.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSachwertSchaetz.Name = "txtSachwertSchaetz"
        Me.txtSachwertSchaetz.Size = New System.Drawing.Size(267, 28)
        Me.txtSachwertSchaetz.TabIndex = 33
        Me.txtSachwertSchaetz.Tag = "SACHWERTSCHAETZUNG"
        '
        'cmbEigVerhaeltnisse
        '
        Me.cmbEigVerhaeltnisse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEigVerhaeltnisse.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbEigVerhaeltnisse.FormattingEnabled = True
        Me.cmbEigVerhaeltnisse.Location = New System.Drawing.Point(180, 489)
        Me.cmbEigVerhaeltnisse.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbEigVerhaeltnisse.Name = "cmbEigVerhaeltnisse"
        Me.cmbEigVerhaeltnisse.Size = New System.Drawing.Size(267, 29)
        Me.cmbEigVerhaeltnisse.TabIndex = 30
        '
        'txtVerkehrsWert
        '
        Me.txtVerkehrsWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVerkehrsWert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerkehrsWert.Location = New System.Drawing.Point(180, 537)
        Me.txtVerkehrsWert.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVerkehrsWert.Name = "txtVerkehrsWert"
        Me.txtVerkehrsWert.Size = New System.Drawing.Size(267, 28)
        Me.txtVerkehrsWert.TabIndex = 31
        Me.txtVerkehrsWert.Tag = "verkehrswert"
        '
        'lblSachwert
        '
        Me.lblSachwert.AutoSize = True
        Me.lblSachwert.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSachwert.Location = New System.Drawing.Point(3, 562)
        Me.lblSachwert.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSachwert.Name = "lblSachwert"
        Me.lblSachwert.Size = New System.Drawing.Size(171, 18)
        Me.lblSachwert.TabIndex = 20
        Me.lblSachwert.Text = "Sachwertschätzung in €:"
        '
        'txtSAP_ANLAGEN_NR
        '
        Me.txtSAP_ANLAGEN_NR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSAP_ANLAGEN_NR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSAP_ANLAGEN_NR.Location = New System.Drawing.Point(180, 441)
        Me.txtSAP_ANLAGEN_NR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSAP_ANLAGEN_NR.Name = "txtSAP_ANLAGEN_NR"
        Me.txtSAP_ANLAGEN_NR.Size = New System.Drawing.Size(267, 28)
        Me.txtSAP_ANLAGEN_NR.TabIndex = 27
        '
        'lblEGVerhaelt
        '
        Me.lblEGVerhaelt.AutoSize = True
        Me.lblEGVerhaelt.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblEGVerhaelt.Location = New System.Drawing.Point(3, 490)
        Me.lblEGVerhaelt.Margin = New System.Windows.Forms.Padding(3)
        Me.lblEGVerhaelt.Name = "lblEGVerhaelt"
        Me.lblEGVerhaelt.Size = New System.Drawing.Size(171, 19)
        Me.lblEGVerhaelt.TabIndex = 28
        Me.lblEGVerhaelt.Text = "Eigentumsverhältnisse"
        '
        'lblVerkehrWert
        '
        Me.lblVerkehrWert.AutoSize = True
        Me.lblVerkehrWert.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblVerkehrWert.Location = New System.Drawing.Point(3, 538)
        Me.lblVerkehrWert.Margin = New System.Windows.Forms.Padding(3)
        Me.lblVerkehrWert.Name = "lblVerkehrWert"
        Me.lblVerkehrWert.Size = New System.Drawing.Size(153, 18)
        Me.lblVerkehrWert.TabIndex = 18
        Me.lblVerkehrWert.Text = "Verkehrswert in €:"
        '
        'cmbObjTyp
        '
        Me.cmbObjTyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbObjTyp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbObjTyp.FormattingEnabled = True
        Me.cmbObjTyp.Location = New System.Drawing.Point(180, 464)
        Me.cmbObjTyp.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbObjTyp.MaxDropDownItems = 14
        Me.cmbObjTyp.Name = "cmbObjTyp"
        Me.cmbObjTyp.Size = New System.Drawing.Size(267, 29)
        Me.cmbObjTyp.TabIndex = 29
        '
        'lblSAP_StandNr
        '
        Me.lblSAP_StandNr.AutoSize = True
        Me.lblSAP_StandNr.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSAP_StandNr.Location = New System.Drawing.Point(3, 442)
        Me.lblSAP_StandNr.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSAP_StandNr.Name = "lblSAP_StandNr"
        Me.lblSAP_StandNr.Size = New System.Drawing.Size(107, 17)
        Me.lblSAP_StandNr.TabIndex = 8
        Me.lblSAP_StandNr.Text = "Alte SAP Standort-Nr."
        '
        'lblObjTyp
        '
        Me.lblObjTyp.AutoSize = True
        Me.lblObjTyp.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblObjTyp.Location = New System.Drawing.Point(3, 465)
        Me.lblObjTyp.Margin = New System.Windows.Forms.Padding(3)
        Me.lblObjTyp.Name = "lblObjTyp"
        Me.lblObjTyp.Size = New System.Drawing.Size(86, 19)
        Me.lblObjTyp.TabIndex = 29
        Me.lblObjTyp.Text = "Objekttyp"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel2, 5)
        Me.Panel2.Location = New System.Drawing.Point(3, 432)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(895, 3)
        Me.Panel2.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(3, 409)
        Me.Label48.Margin = New System.Windows.Forms.Padding(3)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(113, 17)
        Me.Label48.TabIndex = 12
        Me.Label48.Text = "Nebenadr. 5 Strasse"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 386)
        Me.Label47.Margin = New System.Windows.Forms.Padding(3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(113, 17)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "Nebenadr. 4 Strasse"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(3, 363)
        Me.Label46.Margin = New System.Windows.Forms.Padding(3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 17)
        Me.Label46.TabIndex = 12
        Me.Label46.Text = "Nebenadr. 3 Strasse"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(3, 340)
        Me.Label45.Margin = New System.Windows.Forms.Padding(3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(113, 17)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "Nebenadr. 2 Strasse"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 317)
        Me.Label44.Margin = New System.Windows.Forms.Padding(3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(113, 17)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "Nebenadr. 1 Strasse"
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(470, 409)
        Me.Label43.Margin = New System.Windows.Forms.Padding(3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(72, 17)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Hausnr."
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(470, 386)
        Me.Label42.Margin = New System.Windows.Forms.Padding(3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 17)
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "Hausnr."
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(470, 363)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 17)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Hausnr."
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(470, 340)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(72, 17)
        Me.Label40.TabIndex = 13
        Me.Label40.Text = "Hausnr."
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(470, 317)
        Me.Label41.Margin = New System.Windows.Forms.Padding(3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(72, 17)
        Me.Label41.TabIndex = 14
        Me.Label41.Text = "Hausnr."
        '
        'txtNebenStr5
        '
        Me.txtNebenStr5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNebenStr5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenStr5.Location = New System.Drawing.Point(180, 408)
        Me.txtNebenStr5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenStr5.Name = "txtNebenStr5"
        Me.txtNebenStr5.Size = New System.Drawing.Size(267, 28)
        Me.txtNebenStr5.TabIndex = 25
        '
        'txtNebenStr4
        '
        Me.txtNebenStr4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNebenStr4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenStr4.Location = New System.Drawing.Point(180, 385)
        Me.txtNebenStr4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenStr4.Name = "txtNebenStr4"
        Me.txtNebenStr4.Size = New System.Drawing.Size(267, 28)
        Me.txtNebenStr4.TabIndex = 23
        '
        'txtNebenStr3
        '
        Me.txtNebenStr3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNebenStr3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenStr3.Location = New System.Drawing.Point(180, 362)
        Me.txtNebenStr3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenStr3.Name = "txtNebenStr3"
        Me.txtNebenStr3.Size = New System.Drawing.Size(267, 28)
        Me.txtNebenStr3.TabIndex = 21
        '
        'txtNebenStr2
        '
        Me.txtNebenStr2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNebenStr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenStr2.Location = New System.Drawing.Point(180, 339)
        Me.txtNebenStr2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenStr2.Name = "txtNebenStr2"
        Me.txtNebenStr2.Size = New System.Drawing.Size(267, 28)
        Me.txtNebenStr2.TabIndex = 19
        '
        'txtNebenStr1
        '
        Me.txtNebenStr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNebenStr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenStr1.Location = New System.Drawing.Point(180, 316)
        Me.txtNebenStr1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenStr1.Name = "txtNebenStr1"
        Me.txtNebenStr1.Size = New System.Drawing.Size(267, 28)
        Me.txtNebenStr1.TabIndex = 17
        '
        'txtNebenNr5
        '
        Me.tpan1.SetColumnSpan(Me.txtNebenNr5, 2)
        Me.txtNebenNr5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenNr5.Location = New System.Drawing.Point(547, 408)
        Me.txtNebenNr5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenNr5.Name = "txtNebenNr5"
        Me.txtNebenNr5.Size = New System.Drawing.Size(62, 28)
        Me.txtNebenNr5.TabIndex = 26
        '
        'txtNebenNr4
        '
        Me.tpan1.SetColumnSpan(Me.txtNebenNr4, 2)
        Me.txtNebenNr4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenNr4.Location = New System.Drawing.Point(547, 385)
        Me.txtNebenNr4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenNr4.Name = "txtNebenNr4"
        Me.txtNebenNr4.Size = New System.Drawing.Size(62, 28)
        Me.txtNebenNr4.TabIndex = 24
        '
        'txtNebenNr3
        '
        Me.tpan1.SetColumnSpan(Me.txtNebenNr3, 2)
        Me.txtNebenNr3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenNr3.Location = New System.Drawing.Point(547, 362)
        Me.txtNebenNr3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenNr3.Name = "txtNebenNr3"
        Me.txtNebenNr3.Size = New System.Drawing.Size(62, 28)
        Me.txtNebenNr3.TabIndex = 22
        '
        'txtNebenNr2
        '
        Me.tpan1.SetColumnSpan(Me.txtNebenNr2, 2)
        Me.txtNebenNr2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenNr2.Location = New System.Drawing.Point(547, 339)
        Me.txtNebenNr2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenNr2.Name = "txtNebenNr2"
        Me.txtNebenNr2.Size = New System.Drawing.Size(62, 28)
        Me.txtNebenNr2.TabIndex = 20
        '
        'txtNebenNr1
        '
        Me.tpan1.SetColumnSpan(Me.txtNebenNr1, 2)
        Me.txtNebenNr1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNebenNr1.Location = New System.Drawing.Point(547, 316)
        Me.txtNebenNr1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNebenNr1.Name = "txtNebenNr1"
        Me.txtNebenNr1.Size = New System.Drawing.Size(62, 28)
        Me.txtNebenNr1.TabIndex = 18
        '
        'lblLIG_Id
        '
        Me.lblLIG_Id.AutoSize = True
        Me.lblLIG_Id.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLIG_Id.Location = New System.Drawing.Point(3, 3)
        Me.lblLIG_Id.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLIG_Id.Name = "lblLIG_Id"
        Me.lblLIG_Id.Size = New System.Drawing.Size(144, 21)
        Me.lblLIG_Id.TabIndex = 0
        Me.lblLIG_Id.Text = "Liegenschafts-ID"
        '
        'txtLIEGID
        '
        Me.txtLIEGID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLIEGID.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLIEGID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLIEGID.Location = New System.Drawing.Point(180, 2)
        Me.txtLIEGID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLIEGID.Name = "txtLIEGID"
        Me.txtLIEGID.ReadOnly = True
        Me.txtLIEGID.Size = New System.Drawing.Size(267, 28)
        Me.txtLIEGID.TabIndex = 0
        Me.txtLIEGID.TabStop = False
        '
        'txtLfNr
        '
        Me.txtLfNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLfNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLfNr.Location = New System.Drawing.Point(180, 30)
        Me.txtLfNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLfNr.Name = "txtLfNr"
        Me.txtLfNr.Size = New System.Drawing.Size(267, 28)
        Me.txtLfNr.TabIndex = 2
        '
        'lblLfNr
        '
        Me.lblLfNr.AutoSize = True
        Me.lblLfNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLfNr.Location = New System.Drawing.Point(3, 31)
        Me.lblLfNr.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLfNr.Name = "lblLfNr"
        Me.lblLfNr.Size = New System.Drawing.Size(113, 17)
        Me.lblLfNr.TabIndex = 2
        Me.lblLfNr.Text = "Laufende Nr."
        '
        'lblMappenNr
        '
        Me.lblMappenNr.AutoSize = True
        Me.lblMappenNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMappenNr.Location = New System.Drawing.Point(3, 54)
        Me.lblMappenNr.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMappenNr.Name = "lblMappenNr"
        Me.lblMappenNr.Size = New System.Drawing.Size(104, 17)
        Me.lblMappenNr.TabIndex = 4
        Me.lblMappenNr.Text = "Mappen-Nr."
        '
        'txtMAPPEN_NR
        '
        Me.txtMAPPEN_NR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMAPPEN_NR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMAPPEN_NR.Location = New System.Drawing.Point(180, 53)
        Me.txtMAPPEN_NR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMAPPEN_NR.Name = "txtMAPPEN_NR"
        Me.txtMAPPEN_NR.Size = New System.Drawing.Size(267, 28)
        Me.txtMAPPEN_NR.TabIndex = 3
        '
        'lblWirEinh
        '
        Me.lblWirEinh.AutoSize = True
        Me.lblWirEinh.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWirEinh.Location = New System.Drawing.Point(3, 77)
        Me.lblWirEinh.Margin = New System.Windows.Forms.Padding(3)
        Me.lblWirEinh.Name = "lblWirEinh"
        Me.lblWirEinh.Size = New System.Drawing.Size(152, 17)
        Me.lblWirEinh.TabIndex = 4
        Me.lblWirEinh.Text = "Wirtschaftseinheit"
        '
        'txtWirEinheit
        '
        Me.txtWirEinheit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWirEinheit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWirEinheit.Location = New System.Drawing.Point(180, 76)
        Me.txtWirEinheit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWirEinheit.Name = "txtWirEinheit"
        Me.txtWirEinheit.Size = New System.Drawing.Size(267, 28)
        Me.txtWirEinheit.TabIndex = 4
        '
        'lblStrassenBez
        '
        Me.lblStrassenBez.AutoSize = True
        Me.lblStrassenBez.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStrassenBez.Location = New System.Drawing.Point(3, 100)
        Me.lblStrassenBez.Margin = New System.Windows.Forms.Padding(3)
        Me.lblStrassenBez.Name = "lblStrassenBez"
        Me.lblStrassenBez.Size = New System.Drawing.Size(138, 17)
        Me.lblStrassenBez.TabIndex = 6
        Me.lblStrassenBez.Text = "Strasse/Hausnr."
        '
        'txtHausNr
        '
        Me.txtHausNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHausNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHausNr.Location = New System.Drawing.Point(547, 99)
        Me.txtHausNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHausNr.Name = "txtHausNr"
        Me.txtHausNr.Size = New System.Drawing.Size(267, 28)
        Me.txtHausNr.TabIndex = 6
        '
        'txtStrasse
        '
        Me.txtStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.txtStrasse, 2)
        Me.txtStrasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrasse.Location = New System.Drawing.Point(180, 99)
        Me.txtStrasse.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(363, 28)
        Me.txtStrasse.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.Panel1, 5)
        Me.Panel1.Location = New System.Drawing.Point(3, 307)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(895, 3)
        Me.Panel1.TabIndex = 14
        '
        'dpickDatVerk
        '
        Me.dpickDatVerk.Location = New System.Drawing.Point(816, 536)
        Me.dpickDatVerk.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickDatVerk.Name = "dpickDatVerk"
        Me.dpickDatVerk.Size = New System.Drawing.Size(21, 20)
        Me.dpickDatVerk.TabIndex = 27
        '
        'lblAnmerkung
        '
        Me.lblAnmerkung.AutoSize = True
        Me.lblAnmerkung.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblAnmerkung.Location = New System.Drawing.Point(3, 736)
        Me.lblAnmerkung.Name = "lblAnmerkung"
        Me.lblAnmerkung.Size = New System.Drawing.Size(120, 21)
        Me.lblAnmerkung.TabIndex = 24
        Me.lblAnmerkung.Text = "Anmerkungen"
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.label3.Location = New System.Drawing.Point(3, 895)
        Me.label3.Margin = New System.Windows.Forms.Padding(3)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(138, 17)
        Me.label3.TabIndex = 12
        Me.label3.Text = "Grundstücksnummern"
        '
        'txtGrundStNr
        '
        Me.txtGrundStNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGrundStNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.txtGrundStNr, 3)
        Me.txtGrundStNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrundStNr.Location = New System.Drawing.Point(180, 894)
        Me.txtGrundStNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGrundStNr.Name = "txtGrundStNr"
        Me.txtGrundStNr.ReadOnly = True
        Me.txtGrundStNr.Size = New System.Drawing.Size(634, 28)
        Me.txtGrundStNr.TabIndex = 42
        '
        'txtEinlagezahl
        '
        Me.txtEinlagezahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEinlagezahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.txtEinlagezahl, 3)
        Me.txtEinlagezahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEinlagezahl.Location = New System.Drawing.Point(180, 919)
        Me.txtEinlagezahl.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEinlagezahl.Name = "txtEinlagezahl"
        Me.txtEinlagezahl.ReadOnly = True
        Me.txtEinlagezahl.Size = New System.Drawing.Size(634, 28)
        Me.txtEinlagezahl.TabIndex = 43
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.label2.Location = New System.Drawing.Point(3, 920)
        Me.label2.Margin = New System.Windows.Forms.Padding(3)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(113, 17)
        Me.label2.TabIndex = 14
        Me.label2.Text = "Einlagezahlen"
        '
        'lbllnkGRST
        '
        Me.lbllnkGRST.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.lbllnkGRST, 2)
        Me.lbllnkGRST.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllnkGRST.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lbllnkGRST.Location = New System.Drawing.Point(3, 968)
        Me.lbllnkGRST.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lbllnkGRST.Name = "lbllnkGRST"
        Me.lbllnkGRST.Size = New System.Drawing.Size(316, 20)
        Me.lbllnkGRST.TabIndex = 42
        Me.lbllnkGRST.TabStop = True
        Me.lbllnkGRST.Text = "Zugewiesene Grundstücke anzeigen..."
        '
        'txtGrundStFlaecheltGrundbuch
        '
        Me.txtGrundStFlaecheltGrundbuch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGrundStFlaecheltGrundbuch.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.txtGrundStFlaecheltGrundbuch, 2)
        Me.txtGrundStFlaecheltGrundbuch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrundStFlaecheltGrundbuch.Location = New System.Drawing.Point(180, 944)
        Me.txtGrundStFlaecheltGrundbuch.Margin = New System.Windows.Forms.Padding(2)
        Me.txtGrundStFlaecheltGrundbuch.Name = "txtGrundStFlaecheltGrundbuch"
        Me.txtGrundStFlaecheltGrundbuch.ReadOnly = True
        Me.txtGrundStFlaecheltGrundbuch.Size = New System.Drawing.Size(363, 28)
        Me.txtGrundStFlaecheltGrundbuch.TabIndex = 44
        '
        'lstFMAreas
        '
        Me.lstFMAreas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFMAreas.BackColor = System.Drawing.Color.White
        Me.lstFMAreas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstFMAreas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCount, Me.colArea})
        Me.tpan1.SetColumnSpan(Me.lstFMAreas, 3)
        Me.lstFMAreas.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstFMAreas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lstFMAreas.FullRowSelect = True
        Me.lstFMAreas.HideSelection = False
        Me.lstFMAreas.Location = New System.Drawing.Point(3, 1209)
        Me.lstFMAreas.Name = "lstFMAreas"
        Me.lstFMAreas.OwnerDraw = True
        Me.lstFMAreas.Size = New System.Drawing.Size(539, 144)
        Me.lstFMAreas.TabIndex = 46
        Me.lstFMAreas.Theme = DefaultTheme1
        Me.lstFMAreas.UseCompatibleStateImageBehavior = False
        Me.lstFMAreas.View = System.Windows.Forms.View.Details
        '
        'colCount
        '
        Me.colCount.Text = "Anzahl"
        Me.colCount.Width = 89
        '
        'colArea
        '
        Me.colArea.Text = "Fläche"
        Me.colArea.Width = 126
        '
        'cmbFMAreas
        '
        Me.cmbFMAreas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.cmbFMAreas, 2)
        Me.cmbFMAreas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFMAreas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFMAreas.FormattingEnabled = True
        Me.cmbFMAreas.Items.AddRange(New Object() {"keine Auswahl!", "---------------------------------------------------------------------------------------------------------", "Fenster", "Türen", "---------------------------------------------------------------------------------------------------------", "Anzahl der Mitarbeiter intern", "Anzahl der Mitarbeiter extern", "---------------------------------------------------------------------------------------------------------", "Liegenschaftsfläche", "Bebaute Fläche", "Unterbaute Fläche", "Befestigte Fläche", "Grünfläche", "Parkplatzfläche"})
        Me.cmbFMAreas.Location = New System.Drawing.Point(547, 1208)
        Me.cmbFMAreas.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbFMAreas.MaxDropDownItems = 14
        Me.cmbFMAreas.Name = "cmbFMAreas"
        Me.cmbFMAreas.Size = New System.Drawing.Size(352, 31)
        Me.cmbFMAreas.TabIndex = 44
        Me.cmbFMAreas.Visible = False
        '
        'lnklblFMAreas
        '
        Me.lnklblFMAreas.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.lnklblFMAreas, 3)
        Me.lnklblFMAreas.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblFMAreas.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblFMAreas.Location = New System.Drawing.Point(452, 1184)
        Me.lnklblFMAreas.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lnklblFMAreas.Name = "lnklblFMAreas"
        Me.lnklblFMAreas.Size = New System.Drawing.Size(149, 21)
        Me.lnklblFMAreas.TabIndex = 10000
        Me.lnklblFMAreas.TabStop = True
        Me.lnklblFMAreas.Text = "Daten abfragen..."
        '
        'cmbContracts
        '
        Me.cmbContracts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.cmbContracts, 2)
        Me.cmbContracts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContracts.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbContracts.FormattingEnabled = True
        Me.cmbContracts.Items.AddRange(New Object() {"keine Auswahl!", "---------------------------------------------------------------------------------------------------------", "Verträge", "Bescheide", "Bewilligungen", "Gutachten", "---------------------------------------------------------------------------------------------------------", "Scanpläne", "Projektspläne", "Bestanspläne", "Langzeitpläne", "---------------------------------------------------------------------------------------------------------", "Fotos"})
        Me.cmbContracts.Location = New System.Drawing.Point(548, 1602)
        Me.cmbContracts.Name = "cmbContracts"
        Me.cmbContracts.Size = New System.Drawing.Size(350, 31)
        Me.cmbContracts.TabIndex = 46
        Me.cmbContracts.Visible = False
        '
        'lstNAdr
        '
        Me.lstNAdr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNAdr.BackColor = System.Drawing.Color.White
        Me.lstNAdr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tpan1.SetColumnSpan(Me.lstNAdr, 5)
        Me.lstNAdr.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstNAdr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lstNAdr.HideSelection = False
        Me.lstNAdr.Location = New System.Drawing.Point(3, 1787)
        Me.lstNAdr.Name = "lstNAdr"
        Me.lstNAdr.OwnerDraw = True
        Me.lstNAdr.Size = New System.Drawing.Size(895, 74)
        Me.lstNAdr.TabIndex = 49
        Me.lstNAdr.Theme = DefaultTheme1
        Me.lstNAdr.UseCompatibleStateImageBehavior = False
        Me.lstNAdr.View = System.Windows.Forms.View.Details
        '
        'chkAufgelassen
        '
        Me.chkAufgelassen.AutoSize = True
        Me.chkAufgelassen.Location = New System.Drawing.Point(452, 3)
        Me.chkAufgelassen.Name = "chkAufgelassen"
        Me.chkAufgelassen.Size = New System.Drawing.Size(90, 21)
        Me.chkAufgelassen.TabIndex = 10002
        Me.chkAufgelassen.Text = "Aufgelassen"
        Me.chkAufgelassen.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(452, 442)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "SAP Nr."
        '
        'txtSAPWirNr
        '
        Me.txtSAPWirNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSAPWirNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSAPWirNr.Location = New System.Drawing.Point(547, 441)
        Me.txtSAPWirNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSAPWirNr.MaxLength = 30
        Me.txtSAPWirNr.Name = "txtSAPWirNr"
        Me.txtSAPWirNr.Size = New System.Drawing.Size(267, 28)
        Me.txtSAPWirNr.TabIndex = 28
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 261)
        Me.Label37.Margin = New System.Windows.Forms.Padding(3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 17)
        Me.Label37.TabIndex = 11
        Me.Label37.Text = "WEB-Link"
        '
        'txtDorisLink
        '
        Me.txtDorisLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.txtDorisLink, 2)
        Me.txtDorisLink.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDorisLink.Location = New System.Drawing.Point(180, 260)
        Me.txtDorisLink.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDorisLink.Name = "txtDorisLink"
        Me.txtDorisLink.Size = New System.Drawing.Size(363, 28)
        Me.txtDorisLink.TabIndex = 15
        '
        'lblDORIS_LINK
        '
        Me.lblDORIS_LINK.AutoSize = True
        Me.lblDORIS_LINK.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblDORIS_LINK.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblDORIS_LINK.Location = New System.Drawing.Point(548, 262)
        Me.lblDORIS_LINK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.lblDORIS_LINK.Name = "lblDORIS_LINK"
        Me.lblDORIS_LINK.Size = New System.Drawing.Size(79, 16)
        Me.lblDORIS_LINK.TabIndex = 1
        Me.lblDORIS_LINK.TabStop = True
        Me.lblDORIS_LINK.Text = "Testen..."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 284)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 17)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Homepage"
        '
        'tbHomepage
        '
        Me.tbHomepage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.tbHomepage, 2)
        Me.tbHomepage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHomepage.Location = New System.Drawing.Point(181, 284)
        Me.tbHomepage.Name = "tbHomepage"
        Me.tbHomepage.Size = New System.Drawing.Size(361, 28)
        Me.tbHomepage.TabIndex = 16
        '
        'lblHomepage
        '
        Me.lblHomepage.AutoSize = True
        Me.lblHomepage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomepage.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblHomepage.Location = New System.Drawing.Point(548, 285)
        Me.lblHomepage.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.lblHomepage.Name = "lblHomepage"
        Me.lblHomepage.Size = New System.Drawing.Size(79, 19)
        Me.lblHomepage.TabIndex = 10004
        Me.lblHomepage.TabStop = True
        Me.lblHomepage.Text = "Testen..."
        '
        'lblBezugsgroessen
        '
        Me.lblBezugsgroessen.AutoSize = True
        Me.lblBezugsgroessen.Location = New System.Drawing.Point(181, 865)
        Me.lblBezugsgroessen.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBezugsgroessen.Name = "lblBezugsgroessen"
        Me.lblBezugsgroessen.Size = New System.Drawing.Size(75, 13)
        Me.lblBezugsgroessen.TabIndex = 41
        Me.lblBezugsgroessen.TabStop = True
        Me.lblBezugsgroessen.Text = "Bezugsgrößen"
        '
        'lbFehlerPlan
        '
        Me.lbFehlerPlan.AutoSize = True
        Me.tpan1.SetColumnSpan(Me.lbFehlerPlan, 4)
        Me.lbFehlerPlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFehlerPlan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbFehlerPlan.Location = New System.Drawing.Point(181, 1371)
        Me.lbFehlerPlan.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbFehlerPlan.Name = "lbFehlerPlan"
        Me.lbFehlerPlan.Size = New System.Drawing.Size(114, 20)
        Me.lbFehlerPlan.TabIndex = 10006
        Me.lbFehlerPlan.Text = "lbFehlerPlan"
        Me.lbFehlerPlan.Visible = False
        '
        'txty_Koord
        '
        Me.txty_Koord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txty_Koord.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txty_Koord.Location = New System.Drawing.Point(547, 214)
        Me.txty_Koord.Margin = New System.Windows.Forms.Padding(2)
        Me.txty_Koord.Name = "txty_Koord"
        Me.txty_Koord.Size = New System.Drawing.Size(267, 28)
        Me.txty_Koord.TabIndex = 14
        '
        'lblYKor
        '
        Me.lblYKor.AutoSize = True
        Me.lblYKor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYKor.Location = New System.Drawing.Point(452, 215)
        Me.lblYKor.Margin = New System.Windows.Forms.Padding(3)
        Me.lblYKor.Name = "lblYKor"
        Me.lblYKor.Size = New System.Drawing.Size(87, 17)
        Me.lblYKor.TabIndex = 10
        Me.lblYKor.Text = "y-Koordinate"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(452, 169)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 17)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "KGName"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(452, 146)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 17)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Gemeinde"
        '
        'txtx_Koord
        '
        Me.txtx_Koord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtx_Koord.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtx_Koord.Location = New System.Drawing.Point(180, 214)
        Me.txtx_Koord.Margin = New System.Windows.Forms.Padding(2)
        Me.txtx_Koord.Name = "txtx_Koord"
        Me.txtx_Koord.Size = New System.Drawing.Size(267, 28)
        Me.txtx_Koord.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 169)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 17)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "KGNr."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 146)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 17)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Bezirk"
        '
        'lblPLZ
        '
        Me.lblPLZ.AutoSize = True
        Me.lblPLZ.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPLZ.Location = New System.Drawing.Point(3, 123)
        Me.lblPLZ.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(131, 17)
        Me.lblPLZ.TabIndex = 10
        Me.lblPLZ.Text = "Postleitzahl/Ort"
        '
        'txtPLZ
        '
        Me.txtPLZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLZ.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLZ.Location = New System.Drawing.Point(180, 122)
        Me.txtPLZ.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(267, 28)
        Me.txtPLZ.TabIndex = 7
        '
        'txtOrt
        '
        Me.txtOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.txtOrt, 2)
        Me.txtOrt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrt.Location = New System.Drawing.Point(451, 122)
        Me.txtOrt.Margin = New System.Windows.Forms.Padding(2)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(363, 28)
        Me.txtOrt.TabIndex = 8
        '
        'cbBezirk
        '
        Me.cbBezirk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBezirk.CausesValidation = False
        Me.cbBezirk.FormattingEnabled = True
        Me.cbBezirk.Location = New System.Drawing.Point(181, 146)
        Me.cbBezirk.Name = "cbBezirk"
        Me.cbBezirk.Size = New System.Drawing.Size(265, 21)
        Me.cbBezirk.TabIndex = 9
        '
        'cbGemeinde
        '
        Me.cbGemeinde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbGemeinde.FormattingEnabled = True
        Me.cbGemeinde.Location = New System.Drawing.Point(548, 146)
        Me.cbGemeinde.Name = "cbGemeinde"
        Me.cbGemeinde.Size = New System.Drawing.Size(265, 21)
        Me.cbGemeinde.TabIndex = 10
        '
        'cbKgnr
        '
        Me.cbKgnr.FormattingEnabled = True
        Me.cbKgnr.Location = New System.Drawing.Point(181, 169)
        Me.cbKgnr.Name = "cbKgnr"
        Me.cbKgnr.Size = New System.Drawing.Size(145, 21)
        Me.cbKgnr.TabIndex = 11
        '
        'cbKGName
        '
        Me.cbKGName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbKGName.FormattingEnabled = True
        Me.cbKGName.Location = New System.Drawing.Point(548, 169)
        Me.cbKGName.Name = "cbKGName"
        Me.cbKGName.Size = New System.Drawing.Size(265, 21)
        Me.cbKGName.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(3, 697)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(172, 17)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "GFZ (Geschossflächenzahl)"
        '
        'tbGFZ
        '
        Me.tbGFZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tpan1.SetColumnSpan(Me.tbGFZ, 3)
        Me.tbGFZ.Location = New System.Drawing.Point(181, 697)
        Me.tbGFZ.MaxLength = 250
        Me.tbGFZ.Name = "tbGFZ"
        Me.tbGFZ.Size = New System.Drawing.Size(632, 20)
        Me.tbGFZ.TabIndex = 10007
        '
        'lblXKor
        '
        Me.lblXKor.AutoSize = True
        Me.lblXKor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXKor.Location = New System.Drawing.Point(3, 192)
        Me.lblXKor.Margin = New System.Windows.Forms.Padding(3)
        Me.lblXKor.Name = "lblXKor"
        Me.lblXKor.Size = New System.Drawing.Size(59, 17)
        Me.lblXKor.TabIndex = 8
        Me.lblXKor.Text = "EZNR"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 215)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 17)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "x-Koordinate"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(452, 192)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 17)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "GstNr."
        '
        'tbEznr
        '
        Me.tbEznr.Location = New System.Drawing.Point(181, 192)
        Me.tbEznr.MaxLength = 250
        Me.tbEznr.Name = "tbEznr"
        Me.tbEznr.Size = New System.Drawing.Size(145, 20)
        Me.tbEznr.TabIndex = 10008
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.tbgstnr)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label18)
        Me.FlowLayoutPanel1.Controls.Add(Me.tbGstFl)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(545, 189)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(271, 23)
        Me.FlowLayoutPanel1.TabIndex = 10010
        '
        'tbgstnr
        '
        Me.tbgstnr.Location = New System.Drawing.Point(3, 2)
        Me.tbgstnr.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.tbgstnr.MaxLength = 250
        Me.tbgstnr.Name = "tbgstnr"
        Me.tbgstnr.Size = New System.Drawing.Size(100, 20)
        Me.tbgstnr.TabIndex = 10009
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(109, 3)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 21)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "GstFl."
        '
        'tbGstFl
        '
        Me.tbGstFl.Location = New System.Drawing.Point(173, 2)
        Me.tbGstFl.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.tbGstFl.Name = "tbGstFl"
        Me.tbGstFl.Size = New System.Drawing.Size(61, 20)
        Me.tbGstFl.TabIndex = 10010
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label19.Location = New System.Drawing.Point(452, 465)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 19)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Lieg-Widmung"
        '
        'tbLiegWidmung
        '
        Me.tbLiegWidmung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLiegWidmung.Location = New System.Drawing.Point(548, 465)
        Me.tbLiegWidmung.Name = "tbLiegWidmung"
        Me.tbLiegWidmung.Size = New System.Drawing.Size(265, 20)
        Me.tbLiegWidmung.TabIndex = 10011
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 238)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(121, 17)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Kontaktdaten Liegenschaft"
        '
        'tbKontaktLiegenschaft
        '
        Me.tbKontaktLiegenschaft.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tpan1.SetColumnSpan(Me.tbKontaktLiegenschaft, 3)
        Me.tbKontaktLiegenschaft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbKontaktLiegenschaft.Location = New System.Drawing.Point(181, 238)
        Me.tbKontaktLiegenschaft.Name = "tbKontaktLiegenschaft"
        Me.tbKontaktLiegenschaft.ReadOnly = True
        Me.tbKontaktLiegenschaft.Size = New System.Drawing.Size(632, 20)
        Me.tbKontaktLiegenschaft.TabIndex = 10012
        '
        'cmdKontaktLiegenschaft
        '
        Me.cmdKontaktLiegenschaft.AutoSize = True
        Me.cmdKontaktLiegenschaft.BackgroundImage = CType(resources.GetObject("cmdKontaktLiegenschaft.BackgroundImage"), System.Drawing.Image)
        Me.cmdKontaktLiegenschaft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdKontaktLiegenschaft.FlatAppearance.BorderSize = 0
        Me.cmdKontaktLiegenschaft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKontaktLiegenschaft.ImageKey = "(Keine)"
        Me.cmdKontaktLiegenschaft.Location = New System.Drawing.Point(819, 238)
        Me.cmdKontaktLiegenschaft.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdKontaktLiegenschaft.Name = "cmdKontaktLiegenschaft"
        Me.cmdKontaktLiegenschaft.Size = New System.Drawing.Size(21, 17)
        Me.cmdKontaktLiegenschaft.TabIndex = 10013
        Me.cmdKontaktLiegenschaft.UseVisualStyleBackColor = True
        '
        'lstContracts
        '
        Me.lstContracts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstContracts.BackColor = System.Drawing.Color.White
        Me.lstContracts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstContracts.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstContracts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.lstContracts.HideSelection = False
        Me.lstContracts.Location = New System.Drawing.Point(548, 1579)
        Me.lstContracts.Name = "lstContracts"
        Me.lstContracts.OwnerDraw = True
        Me.lstContracts.Size = New System.Drawing.Size(265, 17)
        Me.lstContracts.TabIndex = 47
        Me.lstContracts.Theme = DefaultTheme1
        Me.lstContracts.UseCompatibleStateImageBehavior = False
        Me.lstContracts.View = System.Windows.Forms.View.Details
        Me.lstContracts.Visible = False
        '
        'cb_dok_ausblenden
        '
        Me.cb_dok_ausblenden.AutoSize = True
        Me.cb_dok_ausblenden.Checked = True
        Me.cb_dok_ausblenden.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tpan1.SetColumnSpan(Me.cb_dok_ausblenden, 2)
        Me.cb_dok_ausblenden.Location = New System.Drawing.Point(181, 1579)
        Me.cb_dok_ausblenden.Name = "cb_dok_ausblenden"
        Me.cb_dok_ausblenden.Size = New System.Drawing.Size(229, 17)
        Me.cb_dok_ausblenden.TabIndex = 10014
        Me.cb_dok_ausblenden.Text = "Nicht verwendete Kategorien ausblenden"
        Me.cb_dok_ausblenden.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(548, 31)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(265, 17)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblGrundwert
        '
        Me.lblGrundwert.AutoSize = True
        Me.lblGrundwert.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblGrundwert.Location = New System.Drawing.Point(3, 586)
        Me.lblGrundwert.Margin = New System.Windows.Forms.Padding(3)
        Me.lblGrundwert.Name = "lblGrundwert"
        Me.lblGrundwert.Size = New System.Drawing.Size(133, 18)
        Me.lblGrundwert.TabIndex = 22
        Me.lblGrundwert.Text = "Grundwert in €:"
        '
        'lblBodenwert
        '
        Me.lblBodenwert.AutoSize = True
        Me.lblBodenwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBodenwert.Location = New System.Drawing.Point(3, 634)
        Me.lblBodenwert.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBodenwert.Name = "lblBodenwert"
        Me.lblBodenwert.Size = New System.Drawing.Size(172, 14)
        Me.lblBodenwert.TabIndex = 10020
        Me.lblBodenwert.Text = "Bodenwert aktuell in €:"
        '
        'lblBuchwert
        '
        Me.lblBuchwert.AutoSize = True
        Me.lblBuchwert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchwert.Location = New System.Drawing.Point(3, 610)
        Me.lblBuchwert.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBuchwert.Name = "lblBuchwert"
        Me.lblBuchwert.Size = New System.Drawing.Size(169, 18)
        Me.lblBuchwert.TabIndex = 10021
        Me.lblBuchwert.Text = "Buchwert Gebäude akt. in €:"
        '
        'txtBodenwert
        '
        Me.txtBodenwert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBodenwert.Location = New System.Drawing.Point(180, 633)
        Me.txtBodenwert.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBodenwert.Name = "txtBodenwert"
        Me.txtBodenwert.Size = New System.Drawing.Size(267, 20)
        Me.txtBodenwert.TabIndex = 10023
        Me.txtBodenwert.Tag = "BODENWERT"
        '
        'txtBuchwert
        '
        Me.txtBuchwert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuchwert.Location = New System.Drawing.Point(180, 609)
        Me.txtBuchwert.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBuchwert.Name = "txtBuchwert"
        Me.txtBuchwert.Size = New System.Drawing.Size(267, 20)
        Me.txtBuchwert.TabIndex = 10022
        Me.txtBuchwert.Tag = "BUCHWERT"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(480, 634)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(62, 14)
        Me.Label25.TabIndex = 10024
        Me.Label25.Text = "Datum"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(480, 610)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(62, 18)
        Me.Label26.TabIndex = 10025
        Me.Label26.Text = "Datum"
        '
        'dpickDatBuchwert
        '
        Me.dpickDatBuchwert.Location = New System.Drawing.Point(816, 608)
        Me.dpickDatBuchwert.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickDatBuchwert.Name = "dpickDatBuchwert"
        Me.dpickDatBuchwert.Size = New System.Drawing.Size(21, 20)
        Me.dpickDatBuchwert.TabIndex = 10026
        '
        'dpickDatBodenwert
        '
        Me.dpickDatBodenwert.Location = New System.Drawing.Point(816, 632)
        Me.dpickDatBodenwert.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.dpickDatBodenwert.Name = "dpickDatBodenwert"
        Me.dpickDatBodenwert.Size = New System.Drawing.Size(21, 20)
        Me.dpickDatBodenwert.TabIndex = 10027
        '
        'AdressenlisteBtn
        '
        Me.AdressenlisteBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdressenlisteBtn.Location = New System.Drawing.Point(819, 100)
        Me.AdressenlisteBtn.Name = "AdressenlisteBtn"
        Me.AdressenlisteBtn.Size = New System.Drawing.Size(75, 17)
        Me.AdressenlisteBtn.TabIndex = 10028
        Me.AdressenlisteBtn.Text = "Adressenliste"
        Me.AdressenlisteBtn.UseVisualStyleBackColor = True
        Me.AdressenlisteBtn.Visible = False
        '
        'txtAD_ID
        '
        Me.txtAD_ID.Enabled = False
        Me.txtAD_ID.Location = New System.Drawing.Point(548, 490)
        Me.txtAD_ID.Name = "txtAD_ID"
        Me.txtAD_ID.Size = New System.Drawing.Size(265, 20)
        Me.txtAD_ID.TabIndex = 10029
        '
        'lAdressId
        '
        Me.lAdressId.AutoSize = True
        Me.lAdressId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAdressId.Location = New System.Drawing.Point(452, 490)
        Me.lAdressId.Margin = New System.Windows.Forms.Padding(3)
        Me.lAdressId.Name = "lAdressId"
        Me.lAdressId.Size = New System.Drawing.Size(89, 19)
        Me.lAdressId.TabIndex = 10030
        Me.lAdressId.Text = "Adress-ID"
        '
        'panLiegBearbControls
        '
        Me.panLiegBearbControls.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panLiegBearbControls.Controls.Add(Me.cmdCancelLieg)
        Me.panLiegBearbControls.Controls.Add(Me.cmdSaveLieg)
        Me.panLiegBearbControls.Controls.Add(Me.cmdFinalizeLieg)
        Me.panLiegBearbControls.Location = New System.Drawing.Point(601, 640)
        Me.panLiegBearbControls.Name = "panLiegBearbControls"
        Me.panLiegBearbControls.Size = New System.Drawing.Size(323, 26)
        Me.panLiegBearbControls.TabIndex = 9999
        '
        'cmdCancelLieg
        '
        Me.cmdCancelLieg.CausesValidation = False
        Me.cmdCancelLieg.Location = New System.Drawing.Point(192, 0)
        Me.cmdCancelLieg.Name = "cmdCancelLieg"
        Me.cmdCancelLieg.Size = New System.Drawing.Size(131, 24)
        Me.cmdCancelLieg.TabIndex = 50
        Me.cmdCancelLieg.Text = "Bearbeitung abbrechen"
        Me.cmdCancelLieg.UseVisualStyleBackColor = True
        '
        'cmdSaveLieg
        '
        Me.cmdSaveLieg.CausesValidation = False
        Me.cmdSaveLieg.Location = New System.Drawing.Point(103, 0)
        Me.cmdSaveLieg.Name = "cmdSaveLieg"
        Me.cmdSaveLieg.Size = New System.Drawing.Size(83, 24)
        Me.cmdSaveLieg.TabIndex = 49
        Me.cmdSaveLieg.Text = "Speichern"
        Me.cmdSaveLieg.UseVisualStyleBackColor = True
        '
        'cmdFinalizeLieg
        '
        Me.cmdFinalizeLieg.CausesValidation = False
        Me.cmdFinalizeLieg.Location = New System.Drawing.Point(14, 0)
        Me.cmdFinalizeLieg.Name = "cmdFinalizeLieg"
        Me.cmdFinalizeLieg.Size = New System.Drawing.Size(83, 24)
        Me.cmdFinalizeLieg.TabIndex = 48
        Me.cmdFinalizeLieg.Text = "Abschließen"
        Me.cmdFinalizeLieg.UseVisualStyleBackColor = True
        '
        'penEdit
        '
        Me.penEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.penEdit.AutoScroll = True
        Me.penEdit.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.penEdit.Controls.Add(Me.tpan1)
        Me.penEdit.Location = New System.Drawing.Point(3, 33)
        Me.penEdit.Name = "penEdit"
        Me.penEdit.Size = New System.Drawing.Size(927, 601)
        Me.penEdit.TabIndex = 10004
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 188.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lbUeberschrift, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdPdfDIrekt, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnToObjektmanagement, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(9, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(915, 33)
        Me.TableLayoutPanel1.TabIndex = 10005
        '
        'cmdPdfDIrekt
        '
        Me.cmdPdfDIrekt.Image = CType(resources.GetObject("cmdPdfDIrekt.Image"), System.Drawing.Image)
        Me.cmdPdfDIrekt.Location = New System.Drawing.Point(887, 3)
        Me.cmdPdfDIrekt.Name = "cmdPdfDIrekt"
        Me.cmdPdfDIrekt.Size = New System.Drawing.Size(24, 23)
        Me.cmdPdfDIrekt.TabIndex = 51
        Me.cmdPdfDIrekt.UseVisualStyleBackColor = True
        '
        'btnToObjektmanagement
        '
        Me.btnToObjektmanagement.Location = New System.Drawing.Point(699, 3)
        Me.btnToObjektmanagement.Name = "btnToObjektmanagement"
        Me.btnToObjektmanagement.Size = New System.Drawing.Size(182, 23)
        Me.btnToObjektmanagement.TabIndex = 52
        Me.btnToObjektmanagement.Text = "Zum Objektmanagement spingen"
        Me.btnToObjektmanagement.UseVisualStyleBackColor = True
        '
        'LiegBearbeitung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.penEdit)
        Me.Controls.Add(Me.panLiegBearbControls)
        Me.Name = "LiegBearbeitung"
        Me.Size = New System.Drawing.Size(927, 669)
        Me.tpan1.ResumeLayout(False)
        Me.tpan1.PerformLayout()
        Me.KbezLayoutPanel.ResumeLayout(False)
        Me.KbezLayoutPanel.PerformLayout()
        Me.cmsPlan.ResumeLayout(False)
        Me.cmnuDoc.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.panLiegBearbControls.ResumeLayout(False)
        Me.penEdit.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
