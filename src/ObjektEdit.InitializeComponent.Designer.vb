Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    Private WithEvents hlp As TORTERIO.BLL.TORTERIOHelpProvider
    ''' <summary>
    ''' Users may add rows here but not delete them.
    ''' </summary>
    Private WithEvents dgBT As TORTERIO.TORTERIO_DataGridView
    ''' <summary>
    ''' This column is hidden but bound to BTID, so each row keeps its key without showing it.
    ''' </summary>
    Private WithEvents colBTID As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents colBTNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents colBAUJAHR As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents colBESCHR As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This and the other tinted person boxes are read-only, so their text cannot be typed by the
    ''' user.
    ''' </summary>
    Private WithEvents txtManInt As System.Windows.Forms.TextBox
    Private WithEvents txtManExt As System.Windows.Forms.TextBox
    Private WithEvents txtBetrInt As System.Windows.Forms.TextBox
    Private WithEvents txtBetrExt As System.Windows.Forms.TextBox
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents txtReinFlaeche As System.Windows.Forms.TextBox
    Private WithEvents Label27 As System.Windows.Forms.Label
    Private WithEvents txtSchneeFlaeche As System.Windows.Forms.TextBox
    Private WithEvents cmdObjManInt As System.Windows.Forms.Button
    Private WithEvents Planname As System.Windows.Forms.ColumnHeader
    Private WithEvents colLastWrite As System.Windows.Forms.ColumnHeader
    Private WithEvents cmsOpenPlan As System.Windows.Forms.ContextMenuStrip
    Private WithEvents cmnuPlanOeffnen As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This button and cmdBrandVertret start hidden. Their read-only text boxes stay visible.
    ''' </summary>
    Private WithEvents cmdBrandBeauf As System.Windows.Forms.Button
    Private WithEvents cmdBrandVertret As System.Windows.Forms.Button
    ''' <summary>
    ''' This starts disabled and has no text of its own. Its caption comes from Label34 in the same
    ''' row.
    ''' </summary>
    Private WithEvents chkTUS As System.Windows.Forms.CheckBox
    Private WithEvents txtBauHoch As System.Windows.Forms.TextBox
    Private WithEvents txtBauHaus As System.Windows.Forms.TextBox
    Private WithEvents Panel11 As System.Windows.Forms.Panel
    Private WithEvents cmdAddAdr As System.Windows.Forms.Button
    Private WithEvents cmdBauHaus As System.Windows.Forms.Button
    Private WithEvents cmdPolReferent As System.Windows.Forms.Button
    Private WithEvents Label46 As Label
    Private WithEvents txtMedTechniker As TextBox
    Private WithEvents cmdMedTechn As Button
    Private WithEvents Label48 As Label
    Private WithEvents txtSicherheitsbeauftragter As TextBox
    Private WithEvents cmdPortier As Button
    Private WithEvents Label47 As Label
    Private WithEvents chkDenkmalschutz As CheckBox
    Private WithEvents btnObjektverantwortlicheUbertragen As Button
    Private WithEvents cmnuNAdrs As System.Windows.Forms.ContextMenuStrip
    Private WithEvents mnuDeleteAdr As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a plain text box with MaxLength 150, so it accepts any text, not only a year.
    ''' </summary>
    Private WithEvents tbErrichtungsjahr As TextBox
    Private WithEvents Label49 As Label
    Private WithEvents Label50 As Label
    ''' <summary>
    ''' This combo box and the Verwaltung, Instandhaltung and Gebäudeverantwortung boxes keep the
    ''' default DropDown style, so free text is accepted alongside the list.
    ''' </summary>
    Private WithEvents cbEigentuemer As ComboBox
    Private WithEvents Label51 As Label
    Private WithEvents cbGebaeudeverantwortung As ComboBox
    ''' <summary>
    ''' This starts hidden.
    ''' </summary>
    Private WithEvents cmdLiegInventar As Button
    Private WithEvents lbFehlerPlan As Label
    Private WithEvents txtNAdrHausNr As TextBox
    Private WithEvents lbBezeichnung As Label
    Private WithEvents Label52 As Label
    Private WithEvents tbBezeichnung As TextBox
    ''' <summary>
    ''' Users cannot add rows directly. New addresses are entered through the Nebenadressen text
    ''' boxes and cmdAddAdr.
    ''' </summary>
    Private WithEvents dgNebenadressen As TORTERIO.TORTERIO_DataGridView
    Private WithEvents lnkUEnBerVer As LinkLabel
    Private WithEvents TableLayoutPanel1 As TableLayoutPanel
    Private WithEvents Label37 As Label
    ''' <summary>
    ''' Rows cannot be added in the grid. The "Fassade hinzufügen" context menu is the entry point,
    ''' and dgDach works the same way through cmsDach.
    ''' </summary>
    Private WithEvents dgFassaden As TORTERIO.TORTERIO_DataGridView
    Private WithEvents dgDach As TORTERIO.TORTERIO_DataGridView
    Private WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Private WithEvents Label53 As Label
    Private WithEvents lbSummeFassade As Label
    Private WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Private WithEvents Label54 As Label
    Private WithEvents lbSummeDach As Label
    Private WithEvents cmsFassade As ContextMenuStrip
    Private WithEvents FassadeHinzufügenToolStripMenuItem As ToolStripMenuItem
    Private WithEvents cmsDach As ContextMenuStrip
    Private WithEvents DachHinzufügenToolStripMenuItem As ToolStripMenuItem
    Private WithEvents Label55 As Label
    Private WithEvents Label56 As Label
    Private WithEvents cmbVerwaltung As ComboBox
    Private WithEvents cmbInstandhaltung As ComboBox
    Private WithEvents tbEigentumText As TextBox
    Private WithEvents tbVerwaltungText As TextBox
    Private WithEvents tbInstandhaltungText As TextBox
    ''' <summary>
    ''' The minimum panel sizes must fit the width. With a width of 789 and a splitter distance of
    ''' 564, Panel2 gets 789 − 564 − 4 = 221, which is at least its minimum of 150. Panel1's 564 is
    ''' at least its minimum of 400.
    ''' </summary>
    Private WithEvents SplitContainer1 As SplitContainer
    Private WithEvents dgZusaetzlichePersonen As TORTERIO.TORTERIO_DataGridView
    Private WithEvents txtAlarmZutritt As TextBox
    Private WithEvents Label16 As Label
    Private WithEvents txtPortier As TextBox
    Private WithEvents Label12 As Label
    Private WithEvents txtAlarmHeizung As TextBox
    Private WithEvents Label14 As Label
    Private WithEvents Label17 As Label
    Private WithEvents txtAlarmAufzug As TextBox
    Private WithEvents txtReinAnsprech As TextBox
    Private WithEvents Label24 As Label
    Private WithEvents chkEigenreinigung As CheckBox
    Private WithEvents Label10 As Label
    Private WithEvents txtReinFirma As TextBox
    Private WithEvents Label22 As Label
    Private WithEvents Label21 As Label
    Private WithEvents Label15 As Label
    Private WithEvents Label9 As Label
    Private WithEvents Label8 As Label
    Private WithEvents Label13 As Label
    Private WithEvents Label26 As Label
    Private WithEvents Label18 As Label
    Private WithEvents Label20 As Label
    Private WithEvents Label19 As Label
    Private WithEvents chkSchneeEigen As CheckBox
    Private WithEvents Label28 As Label
    Private WithEvents txtSchneeFirma As TextBox
    Private WithEvents txtSchneeAnsprech As TextBox
    Private WithEvents Label25 As Label
    Private WithEvents Panel12 As Panel
    Private WithEvents chkAufgelassen As CheckBox
    ''' <summary>
    ''' ShowCheckBox is set, so an unchecked picker means no date, even though Value still holds
    ''' one.
    ''' </summary>
    Private WithEvents dtpAufgelassen As DateTimePicker
    Private WithEvents txtBrandBeauf As TextBox
    Private WithEvents txtBrandAlarm As TextBox
    Private WithEvents Panel6 As Panel
    Private WithEvents Panel5 As Panel
    Private WithEvents Panel4 As Panel
    Private WithEvents txtBrandVertret As TextBox
    Private WithEvents Label33 As Label
    Private WithEvents Panel9 As Panel
    Private WithEvents Label32 As Label
    Private WithEvents Panel8 As Panel
    Private WithEvents cmdBauHoch As Button
    Private WithEvents Label31 As Label
    Private WithEvents Label30 As Label
    Private WithEvents Label29 As Label
    Private WithEvents Panel7 As Panel
    Private WithEvents cmdAlarmZutritt As Button
    Private WithEvents cmdAlarmHeizung As Button
    Private WithEvents cmdAlarmAufzug As Button
    Private WithEvents cmdObjBetrExt As Button
    Private WithEvents cmdObjBetrInt As Button
    Private WithEvents cmdObjManExt As Button
    Private WithEvents cmdHelp As Button
    Private WithEvents Label34 As Label
    Private WithEvents Label35 As Label
    Private WithEvents Label36 As Label
    Private WithEvents txtNAdrStrasse As TextBox
    Private WithEvents Label38 As Label
    Private WithEvents txtPolReferent As TextBox
    Private WithEvents Label39 As Label
    Private WithEvents Label40 As Label
    Private WithEvents TableLayoutPanel2 As TableLayoutPanel
    Private WithEvents Panel3 As Panel
    Private WithEvents Label11 As Label
    Private WithEvents Panel1 As Panel
    Private WithEvents Panel2 As Panel
    Private WithEvents Label2 As Label
    Private WithEvents Label1 As Label
    Private WithEvents Label57 As Label
    ''' <summary>
    ''' The label asks for a percentage, but nothing in the designer restricts input to numbers.
    ''' </summary>
    Private WithEvents tbVST As TextBox
    ''' <summary>
    ''' This starts checked, so unused categories are hidden by default.
    ''' </summary>
    Private WithEvents cb_dok_ausblenden As CheckBox
    Private WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Private WithEvents Label58 As Label
    Private WithEvents txtBezKurz As TextBox
    Private WithEvents Label60 As Label
    Private WithEvents txtWebLink As TextBox
    Private WithEvents txtAnmerkung As TextBox
    Private WithEvents Label62 As Label
    Private WithEvents txtTBeschreibung As TextBox
    Private WithEvents Label61 As Label
    ''' <summary>
    ''' This is a DropDownList, so only the five designer items can be chosen. Their positions run 0
    ''' = Ungeprüft through 4 = Nicht Möglich, and reordering them changes what any SelectedIndex
    ''' stands for.
    ''' </summary>
    Private WithEvents cbBehindertengerecht As ComboBox
    Private WithEvents Label59 As Label
    Private WithEvents flpAdressContainer As FlowLayoutPanel
    Private WithEvents tbAdressId As TextBox
    Private WithEvents btnAdressaenderung As Button
    Private WithEvents tbBHG_Bemerkung As TextBox
    ''' <summary>
    ''' The Tag of this button and of the other CAFM, EDV-Admin, Sicherheit and MedTechn pick
    ''' buttons holds the name of the text box beside it as a plain string. Renaming that text box
    ''' does not update the Tag.
    ''' </summary>
    Private WithEvents cmdCAFMBetr As Button
    Private WithEvents Label41 As Label
    Private WithEvents txtCAFMBetr As TextBox
    Private WithEvents cmdCAFMBetrStv As Button
    Private WithEvents Label42 As Label
    Private WithEvents txtCAFMBetrStv As TextBox
    Private WithEvents cmdCAFMTechn As Button
    Private WithEvents Label43 As Label
    Private WithEvents txtCAFMTechn As TextBox
    Private WithEvents cmdCAFMTechnStv As Button
    Private WithEvents Label44 As Label
    Private WithEvents txtCAFMTechnStv As TextBox
    Private WithEvents Label45 As Label
    Private WithEvents txtEDVAdmin As TextBox
    Private WithEvents cmdEDVAdmin As Button
    Private WithEvents cmdSicherheit As Button
    Private WithEvents lblBezugsgroessen As LinkLabel
#Region "verwaltete Listen"
    ''' <summary>
    ''' The minimum height of 300 keeps the owner-drawn list usable when the row span is squeezed.
    ''' </summary>
    Private WithEvents lstDocs As TORTERIO.TORTERIO_ListView
    Private WithEvents cmnuDoc As ContextMenuStrip
    Private WithEvents mnuShowDoc As ToolStripMenuItem
    Private WithEvents colBez As ColumnHeader
    Private WithEvents colCount As ColumnHeader
#End Region

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DefaultTheme1 As TORTERIO.TORTERIO_Theming.Themes.DefaultTheme = New TORTERIO.TORTERIO_Theming.Themes.DefaultTheme()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ObjektEdit))
        Dim TORTERIO_AlternatingRowsDefaultCellStyleDG1 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim TORTERIO_ColumnHeadersDefaultCellStyleDG1 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim TORTERIO_DefaultCellStyleDG1 As TORTERIO.TORTERIO_DefaultCellStyleDG = New TORTERIO.TORTERIO_DefaultCellStyleDG()
        Dim TORTERIO_RowHeadersDefaultCellStyleDG1 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim TORTERIO_AlternatingRowsDefaultCellStyleDG2 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim TORTERIO_ColumnHeadersDefaultCellStyleDG2 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim TORTERIO_DefaultCellStyleDG2 As TORTERIO.TORTERIO_DefaultCellStyleDG = New TORTERIO.TORTERIO_DefaultCellStyleDG()
        Dim TORTERIO_RowHeadersDefaultCellStyleDG2 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim TORTERIO_AlternatingRowsDefaultCellStyleDG3 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim TORTERIO_ColumnHeadersDefaultCellStyleDG3 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim TORTERIO_DefaultCellStyleDG3 As TORTERIO.TORTERIO_DefaultCellStyleDG = New TORTERIO.TORTERIO_DefaultCellStyleDG()
        Dim TORTERIO_RowHeadersDefaultCellStyleDG3 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim TORTERIO_AlternatingRowsDefaultCellStyleDG4 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim TORTERIO_ColumnHeadersDefaultCellStyleDG4 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim TORTERIO_DefaultCellStyleDG4 As TORTERIO.TORTERIO_DefaultCellStyleDG = New TORTERIO.TORTERIO_DefaultCellStyleDG()
        Dim TORTERIO_RowHeadersDefaultCellStyleDG4 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim TORTERIO_AlternatingRowsDefaultCellStyleDG5 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim TORTERIO_ColumnHeadersDefaultCellStyleDG5 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim TORTERIO_DefaultCellStyleDG5 As TORTERIO.TORTERIO_DefaultCellStyleDG = New TORTERIO.TORTERIO_DefaultCellStyleDG()
        Dim TORTERIO_RowHeadersDefaultCellStyleDG5 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Me.tpanLiegAnVer = New System.Windows.Forms.TableLayoutPanel()
        Me.tbBHG_Bemerkung = New System.Windows.Forms.TextBox()
        Me.cbBehindertengerecht = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtPolReferent = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtNAdrStrasse = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lstDocs = New TORTERIO.TORTERIO_ListView()
        Me.colBez = New System.Windows.Forms.ColumnHeader()
        Me.colCount = New System.Windows.Forms.ColumnHeader()
        Me.cmnuDoc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cmdBauHoch = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmdAlarmZutritt = New System.Windows.Forms.Button()
        Me.cmdAlarmHeizung = New System.Windows.Forms.Button()
        Me.cmdAlarmAufzug = New System.Windows.Forms.Button()
        Me.cmdObjBetrExt = New System.Windows.Forms.Button()
        Me.cmdObjBetrInt = New System.Windows.Forms.Button()
        Me.cmdObjManExt = New System.Windows.Forms.Button()
        Me.txtBrandAlarm = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtBrandVertret = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtBrandBeauf = New System.Windows.Forms.TextBox()
        Me.txtSchneeFirma = New System.Windows.Forms.TextBox()
        Me.txtSchneeAnsprech = New System.Windows.Forms.TextBox()
        Me.chkSchneeEigen = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtAlarmZutritt = New System.Windows.Forms.TextBox()
        Me.txtPortier = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAlarmHeizung = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAlarmAufzug = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtReinAnsprech = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkEigenreinigung = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtReinFirma = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHausNr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.txtBez = New System.Windows.Forms.TextBox()
        Me.txtNutz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgBT = New TORTERIO.TORTERIO_DataGridView()
        Me.colBTID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBTNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBAUJAHR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBESCHR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBTSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtManInt = New System.Windows.Forms.TextBox()
        Me.txtManExt = New System.Windows.Forms.TextBox()
        Me.txtBetrInt = New System.Windows.Forms.TextBox()
        Me.txtBetrExt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtReinFlaeche = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSchneeFlaeche = New System.Windows.Forms.TextBox()
        Me.cmdObjManInt = New System.Windows.Forms.Button()
        Me.lstPlanDir = New TORTERIO.TORTERIO_ListView()
        Me.Planname = New System.Windows.Forms.ColumnHeader()
        Me.colLastWrite = New System.Windows.Forms.ColumnHeader()
        Me.cmsOpenPlan = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuPlanOeffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdBrandBeauf = New System.Windows.Forms.Button()
        Me.cmdBrandVertret = New System.Windows.Forms.Button()
        Me.chkTUS = New System.Windows.Forms.CheckBox()
        Me.txtBauHoch = New System.Windows.Forms.TextBox()
        Me.txtBauHaus = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.cmdAddAdr = New System.Windows.Forms.Button()
        Me.cmdBauHaus = New System.Windows.Forms.Button()
        Me.cmdPolReferent = New System.Windows.Forms.Button()
        Me.cmbEnBer = New System.Windows.Forms.ComboBox()
        Me.lnkEn = New System.Windows.Forms.LinkLabel()
        Me.lnkEnBerVer = New System.Windows.Forms.LinkLabel()
        Me.txtOBJId = New System.Windows.Forms.TextBox()
        Me.txtLiegID = New System.Windows.Forms.TextBox()
        Me.cmdLiegInventar = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtCAFMBetr = New System.Windows.Forms.TextBox()
        Me.txtCAFMBetrStv = New System.Windows.Forms.TextBox()
        Me.txtCAFMTechn = New System.Windows.Forms.TextBox()
        Me.txtCAFMTechnStv = New System.Windows.Forms.TextBox()
        Me.txtMedTechniker = New System.Windows.Forms.TextBox()
        Me.cmdCAFMBetr = New System.Windows.Forms.Button()
        Me.cmdCAFMBetrStv = New System.Windows.Forms.Button()
        Me.cmdCAFMTechn = New System.Windows.Forms.Button()
        Me.cmdCAFMTechnStv = New System.Windows.Forms.Button()
        Me.cmdMedTechn = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtEDVAdmin = New System.Windows.Forms.TextBox()
        Me.cmdEDVAdmin = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtSicherheitsbeauftragter = New System.Windows.Forms.TextBox()
        Me.cmdPortier = New System.Windows.Forms.Button()
        Me.cmdSicherheit = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.chkDenkmalschutz = New System.Windows.Forms.CheckBox()
        Me.lblBezugsgroessen = New System.Windows.Forms.LinkLabel()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tbErrichtungsjahr = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cbEigentuemer = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cbGebaeudeverantwortung = New System.Windows.Forms.ComboBox()
        Me.lbFehlerPlan = New System.Windows.Forms.Label()
        Me.txtNAdrHausNr = New System.Windows.Forms.TextBox()
        Me.lbBezeichnung = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.tbBezeichnung = New System.Windows.Forms.TextBox()
        Me.dgNebenadressen = New TORTERIO.TORTERIO_DataGridView()
        Me.lnkUEnBerVer = New System.Windows.Forms.LinkLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dgFassaden = New TORTERIO.TORTERIO_DataGridView()
        Me.cmsFassade = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FassadeHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgDach = New TORTERIO.TORTERIO_DataGridView()
        Me.cmsDach = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DachHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lbSummeFassade = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lbSummeDach = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbVerwaltung = New System.Windows.Forms.ComboBox()
        Me.cmbInstandhaltung = New System.Windows.Forms.ComboBox()
        Me.tbEigentumText = New System.Windows.Forms.TextBox()
        Me.tbVerwaltungText = New System.Windows.Forms.TextBox()
        Me.tbInstandhaltungText = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgZusaetzlichePersonen = New TORTERIO.TORTERIO_DataGridView()
        Me.btnObjektverantwortlicheUbertragen = New System.Windows.Forms.Button()
        Me.cmdVerantwortliche = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.chkAufgelassen = New System.Windows.Forms.CheckBox()
        Me.dtpAufgelassen = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.tbVST = New System.Windows.Forms.TextBox()
        Me.cb_dok_ausblenden = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtBezKurz = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtWebLink = New System.Windows.Forms.TextBox()
        Me.txtAnmerkung = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtTBeschreibung = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.flpAdressContainer = New System.Windows.Forms.FlowLayoutPanel()
        Me.tbAdressId = New System.Windows.Forms.TextBox()
        Me.btnAdressaenderung = New System.Windows.Forms.Button()
        Me.cmnuNAdrs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteAdr = New System.Windows.Forms.ToolStripMenuItem()
        Me.panLiegAnVerControls = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdFinalize = New System.Windows.Forms.Button()
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.errPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.warnPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.panTabControl = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdHelpPDFDirekt = New System.Windows.Forms.Button()
        Me.lbUeberschrift = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hlp = New TORTERIO.BLL.TORTERIOHelpProvider()
        Me.tpanLiegAnVer.SuspendLayout()
        Me.cmnuDoc.SuspendLayout()
        CType(Me.dgBT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsOpenPlan.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.dgNebenadressen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgFassaden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFassade.SuspendLayout()
        CType(Me.dgDach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDach.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgZusaetzlichePersonen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.flpAdressContainer.SuspendLayout()
        Me.cmnuNAdrs.SuspendLayout()
        Me.panLiegAnVerControls.SuspendLayout()
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.warnPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTabControl.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tpanLiegAnVer
        '
        Me.tpanLiegAnVer.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.ColumnCount = 6
        Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tpanLiegAnVer.Controls.Add(Me.tbBHG_Bemerkung, 4, 13)
        Me.tpanLiegAnVer.Controls.Add(Me.cbBehindertengerecht, 2, 13)
        Me.tpanLiegAnVer.Controls.Add(Me.Label59, 0, 13)
        Me.tpanLiegAnVer.Controls.Add(Me.Label40, 0, 77)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel12, 0, 76)
        Me.tpanLiegAnVer.Controls.Add(Me.txtPolReferent, 2, 42)
        Me.tpanLiegAnVer.Controls.Add(Me.Label39, 0, 42)
        Me.tpanLiegAnVer.Controls.Add(Me.Label38, 0, 78)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel10, 0, 22)
        Me.tpanLiegAnVer.Controls.Add(Me.txtNAdrStrasse, 2, 24)
        Me.tpanLiegAnVer.Controls.Add(Me.Label36, 0, 24)
        Me.tpanLiegAnVer.Controls.Add(Me.Label35, 0, 23)
        Me.tpanLiegAnVer.Controls.Add(Me.Label34, 0, 64)
        Me.tpanLiegAnVer.Controls.Add(Me.lstDocs, 0, 97)
        Me.tpanLiegAnVer.Controls.Add(Me.Label33, 0, 96)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel9, 0, 95)
        Me.tpanLiegAnVer.Controls.Add(Me.Label32, 0, 84)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel8, 0, 83)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdBauHoch, 4, 52)
        Me.tpanLiegAnVer.Controls.Add(Me.Label31, 0, 53)
        Me.tpanLiegAnVer.Controls.Add(Me.Label30, 0, 52)
        Me.tpanLiegAnVer.Controls.Add(Me.Label29, 0, 51)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel7, 0, 55)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdAlarmZutritt, 4, 59)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdAlarmHeizung, 4, 58)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdAlarmAufzug, 4, 57)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdObjBetrExt, 5, 40)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdObjBetrInt, 5, 39)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdObjManExt, 5, 38)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBrandAlarm, 2, 65)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel6, 0, 71)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel5, 0, 66)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel4, 0, 60)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBrandVertret, 2, 63)
        Me.tpanLiegAnVer.Controls.Add(Me.Label20, 0, 65)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBrandBeauf, 2, 62)
        Me.tpanLiegAnVer.Controls.Add(Me.txtSchneeFirma, 1, 73)
        Me.tpanLiegAnVer.Controls.Add(Me.txtSchneeAnsprech, 1, 74)
        Me.tpanLiegAnVer.Controls.Add(Me.chkSchneeEigen, 2, 72)
        Me.tpanLiegAnVer.Controls.Add(Me.Label28, 0, 74)
        Me.tpanLiegAnVer.Controls.Add(Me.txtAlarmZutritt, 2, 59)
        Me.tpanLiegAnVer.Controls.Add(Me.txtPortier, 2, 41)
        Me.tpanLiegAnVer.Controls.Add(Me.Label19, 0, 63)
        Me.tpanLiegAnVer.Controls.Add(Me.Label25, 0, 72)
        Me.tpanLiegAnVer.Controls.Add(Me.Label26, 0, 73)
        Me.tpanLiegAnVer.Controls.Add(Me.Label18, 0, 62)
        Me.tpanLiegAnVer.Controls.Add(Me.txtAlarmHeizung, 2, 58)
        Me.tpanLiegAnVer.Controls.Add(Me.Label17, 0, 61)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel2, 0, 36)
        Me.tpanLiegAnVer.Controls.Add(Me.Label11, 0, 40)
        Me.tpanLiegAnVer.Controls.Add(Me.txtAlarmAufzug, 2, 57)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel1, 0, 28)
        Me.tpanLiegAnVer.Controls.Add(Me.Label12, 0, 41)
        Me.tpanLiegAnVer.Controls.Add(Me.txtReinAnsprech, 2, 69)
        Me.tpanLiegAnVer.Controls.Add(Me.Label24, 0, 69)
        Me.tpanLiegAnVer.Controls.Add(Me.chkEigenreinigung, 2, 67)
        Me.tpanLiegAnVer.Controls.Add(Me.Label10, 0, 39)
        Me.tpanLiegAnVer.Controls.Add(Me.Label16, 0, 59)
        Me.tpanLiegAnVer.Controls.Add(Me.txtReinFirma, 1, 68)
        Me.tpanLiegAnVer.Controls.Add(Me.Label7, 0, 0)
        Me.tpanLiegAnVer.Controls.Add(Me.Label22, 0, 68)
        Me.tpanLiegAnVer.Controls.Add(Me.Label21, 0, 67)
        Me.tpanLiegAnVer.Controls.Add(Me.Label5, 0, 5)
        Me.tpanLiegAnVer.Controls.Add(Me.txtHausNr, 2, 5)
        Me.tpanLiegAnVer.Controls.Add(Me.Label4, 0, 4)
        Me.tpanLiegAnVer.Controls.Add(Me.Label15, 0, 58)
        Me.tpanLiegAnVer.Controls.Add(Me.Label9, 0, 38)
        Me.tpanLiegAnVer.Controls.Add(Me.Label3, 0, 3)
        Me.tpanLiegAnVer.Controls.Add(Me.Label8, 0, 37)
        Me.tpanLiegAnVer.Controls.Add(Me.Label14, 0, 57)
        Me.tpanLiegAnVer.Controls.Add(Me.Label1, 0, 1)
        Me.tpanLiegAnVer.Controls.Add(Me.Label2, 0, 2)
        Me.tpanLiegAnVer.Controls.Add(Me.Label13, 0, 56)
        Me.tpanLiegAnVer.Controls.Add(Me.txtStrasse, 2, 4)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBez, 2, 2)
        Me.tpanLiegAnVer.Controls.Add(Me.txtNutz, 2, 3)
        Me.tpanLiegAnVer.Controls.Add(Me.Label6, 0, 29)
        Me.tpanLiegAnVer.Controls.Add(Me.dgBT, 0, 30)
        Me.tpanLiegAnVer.Controls.Add(Me.txtManInt, 2, 37)
        Me.tpanLiegAnVer.Controls.Add(Me.txtManExt, 2, 38)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBetrInt, 2, 39)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBetrExt, 2, 40)
        Me.tpanLiegAnVer.Controls.Add(Me.Label23, 0, 70)
        Me.tpanLiegAnVer.Controls.Add(Me.txtReinFlaeche, 2, 70)
        Me.tpanLiegAnVer.Controls.Add(Me.Label27, 0, 75)
        Me.tpanLiegAnVer.Controls.Add(Me.txtSchneeFlaeche, 2, 75)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdObjManInt, 5, 37)
        Me.tpanLiegAnVer.Controls.Add(Me.lstPlanDir, 0, 85)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdBrandBeauf, 5, 62)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdBrandVertret, 5, 63)
        Me.tpanLiegAnVer.Controls.Add(Me.chkTUS, 2, 64)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBauHoch, 2, 52)
        Me.tpanLiegAnVer.Controls.Add(Me.txtBauHaus, 2, 53)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel11, 4, 26)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdBauHaus, 4, 53)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdPolReferent, 5, 42)
        Me.tpanLiegAnVer.Controls.Add(Me.cmbEnBer, 3, 78)
        Me.tpanLiegAnVer.Controls.Add(Me.lnkEn, 0, 79)
        Me.tpanLiegAnVer.Controls.Add(Me.lnkEnBerVer, 0, 80)
        Me.tpanLiegAnVer.Controls.Add(Me.txtOBJId, 2, 1)
        Me.tpanLiegAnVer.Controls.Add(Me.txtLiegID, 2, 0)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdLiegInventar, 4, 5)
        Me.tpanLiegAnVer.Controls.Add(Me.Label41, 0, 43)
        Me.tpanLiegAnVer.Controls.Add(Me.Label42, 0, 44)
        Me.tpanLiegAnVer.Controls.Add(Me.Label43, 0, 45)
        Me.tpanLiegAnVer.Controls.Add(Me.Label44, 0, 46)
        Me.tpanLiegAnVer.Controls.Add(Me.Label46, 0, 54)
        Me.tpanLiegAnVer.Controls.Add(Me.txtCAFMBetr, 2, 43)
        Me.tpanLiegAnVer.Controls.Add(Me.txtCAFMBetrStv, 2, 44)
        Me.tpanLiegAnVer.Controls.Add(Me.txtCAFMTechn, 2, 45)
        Me.tpanLiegAnVer.Controls.Add(Me.txtCAFMTechnStv, 2, 46)
        Me.tpanLiegAnVer.Controls.Add(Me.txtMedTechniker, 2, 54)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdCAFMBetr, 5, 43)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdCAFMBetrStv, 5, 44)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdCAFMTechn, 5, 45)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdCAFMTechnStv, 5, 46)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdMedTechn, 4, 54)
        Me.tpanLiegAnVer.Controls.Add(Me.Label45, 0, 47)
        Me.tpanLiegAnVer.Controls.Add(Me.txtEDVAdmin, 2, 47)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdEDVAdmin, 5, 47)
        Me.tpanLiegAnVer.Controls.Add(Me.Label48, 0, 48)
        Me.tpanLiegAnVer.Controls.Add(Me.txtSicherheitsbeauftragter, 2, 48)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdPortier, 5, 41)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdSicherheit, 5, 48)
        Me.tpanLiegAnVer.Controls.Add(Me.Panel3, 0, 50)
        Me.tpanLiegAnVer.Controls.Add(Me.Label47, 0, 6)
        Me.tpanLiegAnVer.Controls.Add(Me.chkDenkmalschutz, 2, 6)
        Me.tpanLiegAnVer.Controls.Add(Me.lblBezugsgroessen, 4, 7)
        Me.tpanLiegAnVer.Controls.Add(Me.Label49, 0, 7)
        Me.tpanLiegAnVer.Controls.Add(Me.tbErrichtungsjahr, 2, 7)
        Me.tpanLiegAnVer.Controls.Add(Me.Label50, 0, 8)
        Me.tpanLiegAnVer.Controls.Add(Me.cbEigentuemer, 2, 8)
        Me.tpanLiegAnVer.Controls.Add(Me.Label51, 0, 11)
        Me.tpanLiegAnVer.Controls.Add(Me.cbGebaeudeverantwortung, 2, 11)
        Me.tpanLiegAnVer.Controls.Add(Me.lbFehlerPlan, 2, 84)
        Me.tpanLiegAnVer.Controls.Add(Me.txtNAdrHausNr, 2, 25)
        Me.tpanLiegAnVer.Controls.Add(Me.lbBezeichnung, 0, 26)
        Me.tpanLiegAnVer.Controls.Add(Me.Label52, 0, 25)
        Me.tpanLiegAnVer.Controls.Add(Me.tbBezeichnung, 2, 26)
        Me.tpanLiegAnVer.Controls.Add(Me.dgNebenadressen, 0, 27)
        Me.tpanLiegAnVer.Controls.Add(Me.lnkUEnBerVer, 0, 81)
        Me.tpanLiegAnVer.Controls.Add(Me.TableLayoutPanel1, 0, 82)
        Me.tpanLiegAnVer.Controls.Add(Me.Label55, 0, 10)
        Me.tpanLiegAnVer.Controls.Add(Me.Label56, 0, 9)
        Me.tpanLiegAnVer.Controls.Add(Me.cmbVerwaltung, 2, 9)
        Me.tpanLiegAnVer.Controls.Add(Me.cmbInstandhaltung, 2, 10)
        Me.tpanLiegAnVer.Controls.Add(Me.tbEigentumText, 4, 8)
        Me.tpanLiegAnVer.Controls.Add(Me.tbVerwaltungText, 4, 9)
        Me.tpanLiegAnVer.Controls.Add(Me.tbInstandhaltungText, 4, 10)
        Me.tpanLiegAnVer.Controls.Add(Me.SplitContainer1, 0, 49)
        Me.tpanLiegAnVer.Controls.Add(Me.cmdHelp, 5, 23)
        Me.tpanLiegAnVer.Controls.Add(Me.TableLayoutPanel2, 4, 1)
        Me.tpanLiegAnVer.Controls.Add(Me.Label57, 0, 12)
        Me.tpanLiegAnVer.Controls.Add(Me.tbVST, 2, 12)
        Me.tpanLiegAnVer.Controls.Add(Me.cb_dok_ausblenden, 2, 96)
        Me.tpanLiegAnVer.Controls.Add(Me.FlowLayoutPanel3, 4, 2)
        Me.tpanLiegAnVer.Controls.Add(Me.Label60, 0, 15)
        Me.tpanLiegAnVer.Controls.Add(Me.txtWebLink, 2, 15)
        Me.tpanLiegAnVer.Controls.Add(Me.txtAnmerkung, 2, 16)
        Me.tpanLiegAnVer.Controls.Add(Me.Label62, 0, 19)
        Me.tpanLiegAnVer.Controls.Add(Me.txtTBeschreibung, 2, 19)
        Me.tpanLiegAnVer.Controls.Add(Me.Label61, 0, 16)
        Me.tpanLiegAnVer.Controls.Add(Me.flpAdressContainer, 4, 4)
        Me.hlp.SetHelpKeyword(Me.tpanLiegAnVer, "objedit")
        Me.hlp.SetHelpNavigator(Me.tpanLiegAnVer, System.Windows.Forms.HelpNavigator.Topic)
        Me.tpanLiegAnVer.Location = New System.Drawing.Point(6, 34)
        Me.tpanLiegAnVer.Name = "tpanLiegAnVer"
        Me.tpanLiegAnVer.RowCount = 108
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.hlp.SetShowHelp(Me.tpanLiegAnVer, True)
        Me.tpanLiegAnVer.Size = New System.Drawing.Size(795, 2800)
        Me.tpanLiegAnVer.TabIndex = 49
        '
        'tbBHG_Bemerkung
        '
        Me.tbBHG_Bemerkung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbBHG_Bemerkung.Location = New System.Drawing.Point(417, 306)
        Me.tbBHG_Bemerkung.Multiline = True
        Me.tbBHG_Bemerkung.Name = "tbBHG_Bemerkung"
        Me.tpanLiegAnVer.SetRowSpan(Me.tbBHG_Bemerkung, 2)
        Me.tbBHG_Bemerkung.Size = New System.Drawing.Size(255, 37)
        Me.tbBHG_Bemerkung.TabIndex = 1
        '
        'cbBehindertengerecht
        '
        Me.cbBehindertengerecht.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cbBehindertengerecht, 2)
        Me.cbBehindertengerecht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBehindertengerecht.FormattingEnabled = True
        Me.cbBehindertengerecht.Items.AddRange(New Object() {"Ungeprüft", "Nein", "Teilweise", "Voll", "Nicht Möglich"})
        Me.cbBehindertengerecht.Location = New System.Drawing.Point(163, 306)
        Me.cbBehindertengerecht.Name = "cbBehindertengerecht"
        Me.cbBehindertengerecht.Size = New System.Drawing.Size(248, 21)
        Me.cbBehindertengerecht.TabIndex = 1
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label59, 2)
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label59.Location = New System.Drawing.Point(3, 306)
        Me.Label59.Margin = New System.Windows.Forms.Padding(3)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(68, 15)
        Me.Label59.TabIndex = 10019
        Me.Label59.Text = "Barrierefrei"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label40, 2)
        Me.Label40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(3, 1806)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(146, 17)
        Me.Label40.TabIndex = 83
        Me.Label40.Text = "Energiedatenblätter"
        '
        'Panel12
        '
        Me.Panel12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel12, 6)
        Me.Panel12.Location = New System.Drawing.Point(3, 1796)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(789, 3)
        Me.Panel12.TabIndex = 57
        '
        'txtPolReferent
        '
        Me.txtPolReferent.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtPolReferent.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtPolReferent, 3)
        Me.txtPolReferent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPolReferent.Location = New System.Drawing.Point(161, 968)
        Me.txtPolReferent.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPolReferent.Name = "txtPolReferent"
        Me.txtPolReferent.ReadOnly = True
        Me.txtPolReferent.Size = New System.Drawing.Size(513, 21)
        Me.txtPolReferent.TabIndex = 20
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label39, 2)
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(3, 970)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(115, 15)
        Me.Label39.TabIndex = 110
        Me.Label39.Text = "Politischer Referent"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label38, 3)
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label38.Location = New System.Drawing.Point(3, 1829)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(173, 15)
        Me.Label38.TabIndex = 80
        Me.Label38.Text = "Zugewiesener Energiebereich"
        '
        'Panel10
        '
        Me.Panel10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel10, 6)
        Me.Panel10.Location = New System.Drawing.Point(3, 492)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(789, 3)
        Me.Panel10.TabIndex = 51
        '
        'txtNAdrStrasse
        '
        Me.txtNAdrStrasse.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtNAdrStrasse, 2)
        Me.txtNAdrStrasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAdrStrasse.Location = New System.Drawing.Point(162, 524)
        Me.txtNAdrStrasse.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNAdrStrasse.Name = "txtNAdrStrasse"
        Me.txtNAdrStrasse.Size = New System.Drawing.Size(250, 21)
        Me.txtNAdrStrasse.TabIndex = 6
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label36, 2)
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label36.Location = New System.Drawing.Point(3, 525)
        Me.Label36.Margin = New System.Windows.Forms.Padding(3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(121, 15)
        Me.Label36.TabIndex = 50
        Me.Label36.Text = "Straßenbezeichnung"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label35, 2)
        Me.Label35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.Label35.Location = New System.Drawing.Point(3, 502)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(117, 17)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "Nebenadressen"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label34, 2)
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(3, 1546)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(122, 15)
        Me.Label34.TabIndex = 98
        Me.Label34.Text = "FW Notruf vorhanden"
        '
        'lstDocs
        '
        Me.lstDocs.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lstDocs.BackColor = System.Drawing.Color.White
        Me.lstDocs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstDocs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colBez, Me.colCount})
        Me.tpanLiegAnVer.SetColumnSpan(Me.lstDocs, 6)
        Me.lstDocs.ContextMenuStrip = Me.cmnuDoc
        Me.lstDocs.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstDocs.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        Me.lstDocs.FullRowSelect = True
        Me.lstDocs.HideSelection = False
        Me.lstDocs.Location = New System.Drawing.Point(3, 2499)
        Me.lstDocs.MinimumSize = New System.Drawing.Size(0, 300)
        Me.lstDocs.Name = "lstDocs"
        Me.lstDocs.OwnerDraw = True
        Me.tpanLiegAnVer.SetRowSpan(Me.lstDocs, 10)
        Me.lstDocs.Size = New System.Drawing.Size(789, 300)
        Me.lstDocs.TabIndex = 47
        Me.lstDocs.Theme = DefaultTheme1
        Me.lstDocs.UseCompatibleStateImageBehavior = False
        Me.lstDocs.View = System.Windows.Forms.View.Details
        '
        'colBez
        '
        Me.colBez.Text = "Bezeichnung"
        Me.colBez.Width = 307
        '
        'colCount
        '
        Me.colCount.Text = "Anzahl"
        Me.colCount.Width = 78
        '
        'cmnuDoc
        '
        Me.cmnuDoc.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cmnuDoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowDoc})
        Me.cmnuDoc.Name = "cmnuDoc"
        Me.cmnuDoc.Size = New System.Drawing.Size(187, 26)
        '
        'mnuShowDoc
        '
        Me.mnuShowDoc.Name = "mnuShowDoc"
        Me.mnuShowDoc.Size = New System.Drawing.Size(186, 22)
        Me.mnuShowDoc.Text = "Dokumente anzeigen"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label33, 2)
        Me.Label33.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 2476)
        Me.Label33.Margin = New System.Windows.Forms.Padding(3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(89, 17)
        Me.Label33.TabIndex = 84
        Me.Label33.Text = "Dokumente"
        '
        'Panel9
        '
        Me.Panel9.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel9, 6)
        Me.Panel9.Location = New System.Drawing.Point(3, 2464)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(789, 3)
        Me.Panel9.TabIndex = 57
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label32, 2)
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 2211)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(118, 17)
        Me.Label32.TabIndex = 83
        Me.Label32.Text = "Planverzeichnis"
        '
        'Panel8
        '
        Me.Panel8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel8, 6)
        Me.Panel8.Location = New System.Drawing.Point(3, 2201)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(789, 3)
        Me.Panel8.TabIndex = 56
        '
        'cmdBauHoch
        '
        Me.cmdBauHoch.AutoSize = True
        Me.cmdBauHoch.BackgroundImage = CType(resources.GetObject("cmdBauHoch.BackgroundImage"), System.Drawing.Image)
        Me.cmdBauHoch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdBauHoch.FlatAppearance.BorderSize = 0
        Me.cmdBauHoch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBauHoch.ImageKey = "(Keine)"
        Me.cmdBauHoch.Location = New System.Drawing.Point(417, 1296)
        Me.cmdBauHoch.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdBauHoch.Name = "cmdBauHoch"
        Me.cmdBauHoch.Size = New System.Drawing.Size(21, 17)
        Me.cmdBauHoch.TabIndex = 23
        Me.cmdBauHoch.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(3, 1319)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 15)
        Me.Label31.TabIndex = 109
        Me.Label31.Text = "Haustechnik"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(3, 1296)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 15)
        Me.Label30.TabIndex = 109
        Me.Label30.Text = "Hochbau"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label29, 2)
        Me.Label29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 1273)
        Me.Label29.Margin = New System.Windows.Forms.Padding(3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(108, 17)
        Me.Label29.TabIndex = 91
        Me.Label29.Text = "Baubetreuung"
        '
        'Panel7
        '
        Me.Panel7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel7, 6)
        Me.Panel7.Location = New System.Drawing.Point(3, 1365)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(789, 3)
        Me.Panel7.TabIndex = 53
        '
        'cmdAlarmZutritt
        '
        Me.cmdAlarmZutritt.AutoSize = True
        Me.cmdAlarmZutritt.BackgroundImage = CType(resources.GetObject("cmdAlarmZutritt.BackgroundImage"), System.Drawing.Image)
        Me.cmdAlarmZutritt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlarmZutritt.FlatAppearance.BorderSize = 0
        Me.cmdAlarmZutritt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlarmZutritt.ImageKey = "(Keine)"
        Me.cmdAlarmZutritt.Location = New System.Drawing.Point(417, 1444)
        Me.cmdAlarmZutritt.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdAlarmZutritt.Name = "cmdAlarmZutritt"
        Me.cmdAlarmZutritt.Size = New System.Drawing.Size(21, 17)
        Me.cmdAlarmZutritt.TabIndex = 31
        Me.cmdAlarmZutritt.UseVisualStyleBackColor = True
        '
        'cmdAlarmHeizung
        '
        Me.cmdAlarmHeizung.AutoSize = True
        Me.cmdAlarmHeizung.BackgroundImage = CType(resources.GetObject("cmdAlarmHeizung.BackgroundImage"), System.Drawing.Image)
        Me.cmdAlarmHeizung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlarmHeizung.FlatAppearance.BorderSize = 0
        Me.cmdAlarmHeizung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlarmHeizung.ImageKey = "(Keine)"
        Me.cmdAlarmHeizung.Location = New System.Drawing.Point(417, 1421)
        Me.cmdAlarmHeizung.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdAlarmHeizung.Name = "cmdAlarmHeizung"
        Me.cmdAlarmHeizung.Size = New System.Drawing.Size(21, 17)
        Me.cmdAlarmHeizung.TabIndex = 29
        Me.cmdAlarmHeizung.UseVisualStyleBackColor = True
        '
        'cmdAlarmAufzug
        '
        Me.cmdAlarmAufzug.AutoSize = True
        Me.cmdAlarmAufzug.BackgroundImage = CType(resources.GetObject("cmdAlarmAufzug.BackgroundImage"), System.Drawing.Image)
        Me.cmdAlarmAufzug.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdAlarmAufzug.FlatAppearance.BorderSize = 0
        Me.cmdAlarmAufzug.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlarmAufzug.ImageKey = "(Keine)"
        Me.cmdAlarmAufzug.Location = New System.Drawing.Point(417, 1398)
        Me.cmdAlarmAufzug.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdAlarmAufzug.Name = "cmdAlarmAufzug"
        Me.cmdAlarmAufzug.Size = New System.Drawing.Size(21, 17)
        Me.cmdAlarmAufzug.TabIndex = 27
        Me.cmdAlarmAufzug.UseVisualStyleBackColor = True
        '
        'cmdObjBetrExt
        '
        Me.cmdObjBetrExt.AutoSize = True
        Me.cmdObjBetrExt.BackgroundImage = CType(resources.GetObject("cmdObjBetrExt.BackgroundImage"), System.Drawing.Image)
        Me.cmdObjBetrExt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdObjBetrExt.FlatAppearance.BorderSize = 0
        Me.cmdObjBetrExt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdObjBetrExt.ImageKey = "(Keine)"
        Me.cmdObjBetrExt.Location = New System.Drawing.Point(678, 924)
        Me.cmdObjBetrExt.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdObjBetrExt.Name = "cmdObjBetrExt"
        Me.cmdObjBetrExt.Size = New System.Drawing.Size(21, 17)
        Me.cmdObjBetrExt.TabIndex = 17
        Me.cmdObjBetrExt.UseVisualStyleBackColor = True
        '
        'cmdObjBetrInt
        '
        Me.cmdObjBetrInt.AutoSize = True
        Me.cmdObjBetrInt.BackgroundImage = CType(resources.GetObject("cmdObjBetrInt.BackgroundImage"), System.Drawing.Image)
        Me.cmdObjBetrInt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdObjBetrInt.FlatAppearance.BorderSize = 0
        Me.cmdObjBetrInt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdObjBetrInt.ImageKey = "(Keine)"
        Me.cmdObjBetrInt.Location = New System.Drawing.Point(678, 901)
        Me.cmdObjBetrInt.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdObjBetrInt.Name = "cmdObjBetrInt"
        Me.cmdObjBetrInt.Size = New System.Drawing.Size(21, 17)
        Me.cmdObjBetrInt.TabIndex = 15
        Me.cmdObjBetrInt.UseVisualStyleBackColor = True
        '
        'cmdObjManExt
        '
        Me.cmdObjManExt.AutoSize = True
        Me.cmdObjManExt.BackgroundImage = CType(resources.GetObject("cmdObjManExt.BackgroundImage"), System.Drawing.Image)
        Me.cmdObjManExt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdObjManExt.FlatAppearance.BorderSize = 0
        Me.cmdObjManExt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdObjManExt.ImageKey = "(Keine)"
        Me.cmdObjManExt.Location = New System.Drawing.Point(678, 878)
        Me.cmdObjManExt.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdObjManExt.Name = "cmdObjManExt"
        Me.cmdObjManExt.Size = New System.Drawing.Size(21, 17)
        Me.cmdObjManExt.TabIndex = 13
        Me.cmdObjManExt.UseVisualStyleBackColor = True
        '
        'txtBrandAlarm
        '
        Me.txtBrandAlarm.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBrandAlarm.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBrandAlarm, 3)
        Me.txtBrandAlarm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrandAlarm.Location = New System.Drawing.Point(161, 1567)
        Me.txtBrandAlarm.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBrandAlarm.Name = "txtBrandAlarm"
        Me.txtBrandAlarm.ReadOnly = True
        Me.txtBrandAlarm.Size = New System.Drawing.Size(513, 21)
        Me.txtBrandAlarm.TabIndex = 37
        '
        'Panel6
        '
        Me.Panel6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel6, 6)
        Me.Panel6.Location = New System.Drawing.Point(3, 1694)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(789, 3)
        Me.Panel6.TabIndex = 55
        '
        'Panel5
        '
        Me.Panel5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel5, 6)
        Me.Panel5.Location = New System.Drawing.Point(3, 1592)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(789, 3)
        Me.Panel5.TabIndex = 54
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel4, 6)
        Me.Panel4.Location = New System.Drawing.Point(3, 1467)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(789, 3)
        Me.Panel4.TabIndex = 53
        '
        'txtBrandVertret
        '
        Me.txtBrandVertret.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBrandVertret.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBrandVertret, 3)
        Me.txtBrandVertret.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrandVertret.Location = New System.Drawing.Point(161, 1521)
        Me.txtBrandVertret.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBrandVertret.Name = "txtBrandVertret"
        Me.txtBrandVertret.ReadOnly = True
        Me.txtBrandVertret.Size = New System.Drawing.Size(513, 21)
        Me.txtBrandVertret.TabIndex = 34
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label20, 2)
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label20.Location = New System.Drawing.Point(3, 1569)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 15)
        Me.Label20.TabIndex = 101
        Me.Label20.Text = "Wer wird alarmiert"
        '
        'txtBrandBeauf
        '
        Me.txtBrandBeauf.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBrandBeauf.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBrandBeauf, 3)
        Me.txtBrandBeauf.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrandBeauf.Location = New System.Drawing.Point(161, 1498)
        Me.txtBrandBeauf.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBrandBeauf.Name = "txtBrandBeauf"
        Me.txtBrandBeauf.ReadOnly = True
        Me.txtBrandBeauf.Size = New System.Drawing.Size(513, 21)
        Me.txtBrandBeauf.TabIndex = 32
        '
        'txtSchneeFirma
        '
        Me.txtSchneeFirma.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtSchneeFirma, 2)
        Me.txtSchneeFirma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchneeFirma.Location = New System.Drawing.Point(161, 1725)
        Me.txtSchneeFirma.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSchneeFirma.Name = "txtSchneeFirma"
        Me.txtSchneeFirma.Size = New System.Drawing.Size(252, 21)
        Me.txtSchneeFirma.TabIndex = 41
        '
        'txtSchneeAnsprech
        '
        Me.txtSchneeAnsprech.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtSchneeAnsprech, 2)
        Me.txtSchneeAnsprech.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchneeAnsprech.Location = New System.Drawing.Point(161, 1748)
        Me.txtSchneeAnsprech.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSchneeAnsprech.Name = "txtSchneeAnsprech"
        Me.txtSchneeAnsprech.Size = New System.Drawing.Size(252, 21)
        Me.txtSchneeAnsprech.TabIndex = 42
        '
        'chkSchneeEigen
        '
        Me.chkSchneeEigen.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.chkSchneeEigen, 2)
        Me.chkSchneeEigen.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkSchneeEigen.Location = New System.Drawing.Point(161, 1703)
        Me.chkSchneeEigen.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.chkSchneeEigen.Name = "chkSchneeEigen"
        Me.chkSchneeEigen.Size = New System.Drawing.Size(108, 19)
        Me.chkSchneeEigen.TabIndex = 85
        Me.chkSchneeEigen.Text = "Eigenräumung"
        Me.chkSchneeEigen.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label28, 2)
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(3, 1750)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(98, 15)
        Me.Label28.TabIndex = 80
        Me.Label28.Text = "Ansprechpartner"
        '
        'txtAlarmZutritt
        '
        Me.txtAlarmZutritt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtAlarmZutritt.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtAlarmZutritt, 2)
        Me.txtAlarmZutritt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlarmZutritt.Location = New System.Drawing.Point(161, 1442)
        Me.txtAlarmZutritt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAlarmZutritt.Name = "txtAlarmZutritt"
        Me.txtAlarmZutritt.ReadOnly = True
        Me.txtAlarmZutritt.Size = New System.Drawing.Size(252, 21)
        Me.txtAlarmZutritt.TabIndex = 30
        '
        'txtPortier
        '
        Me.txtPortier.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtPortier.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtPortier, 3)
        Me.txtPortier.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPortier.Location = New System.Drawing.Point(161, 945)
        Me.txtPortier.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPortier.Name = "txtPortier"
        Me.txtPortier.ReadOnly = True
        Me.txtPortier.Size = New System.Drawing.Size(513, 21)
        Me.txtPortier.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label19, 2)
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(3, 1523)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 15)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Vertretung"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label25, 2)
        Me.Label25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 1704)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(124, 17)
        Me.Label25.TabIndex = 82
        Me.Label25.Text = "Schneeräumung"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label26, 2)
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label26.Location = New System.Drawing.Point(3, 1727)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 15)
        Me.Label26.TabIndex = 78
        Me.Label26.Text = "Firma"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label18, 2)
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(3, 1500)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(141, 15)
        Me.Label18.TabIndex = 93
        Me.Label18.Text = "Brandschutzbeauftragter"
        '
        'txtAlarmHeizung
        '
        Me.txtAlarmHeizung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtAlarmHeizung.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtAlarmHeizung, 2)
        Me.txtAlarmHeizung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlarmHeizung.Location = New System.Drawing.Point(161, 1419)
        Me.txtAlarmHeizung.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAlarmHeizung.Name = "txtAlarmHeizung"
        Me.txtAlarmHeizung.ReadOnly = True
        Me.txtAlarmHeizung.Size = New System.Drawing.Size(252, 21)
        Me.txtAlarmHeizung.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label17, 2)
        Me.Label17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 1477)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 17)
        Me.Label17.TabIndex = 91
        Me.Label17.Text = "Brandschutz"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel2, 6)
        Me.Panel2.Location = New System.Drawing.Point(3, 845)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(789, 3)
        Me.Panel2.TabIndex = 51
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label11, 2)
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 924)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 15)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Objektbetreuung extern"
        '
        'txtAlarmAufzug
        '
        Me.txtAlarmAufzug.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtAlarmAufzug.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtAlarmAufzug, 2)
        Me.txtAlarmAufzug.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlarmAufzug.Location = New System.Drawing.Point(161, 1396)
        Me.txtAlarmAufzug.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAlarmAufzug.Name = "txtAlarmAufzug"
        Me.txtAlarmAufzug.ReadOnly = True
        Me.txtAlarmAufzug.Size = New System.Drawing.Size(252, 21)
        Me.txtAlarmAufzug.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel1, 6)
        Me.Panel1.Location = New System.Drawing.Point(3, 674)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(789, 3)
        Me.Panel1.TabIndex = 50
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label12, 2)
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(3, 947)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 15)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "Portier"
        '
        'txtReinAnsprech
        '
        Me.txtReinAnsprech.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtReinAnsprech, 2)
        Me.txtReinAnsprech.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReinAnsprech.Location = New System.Drawing.Point(161, 1646)
        Me.txtReinAnsprech.Margin = New System.Windows.Forms.Padding(1)
        Me.txtReinAnsprech.Name = "txtReinAnsprech"
        Me.txtReinAnsprech.Size = New System.Drawing.Size(252, 21)
        Me.txtReinAnsprech.TabIndex = 39
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label24, 2)
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(3, 1648)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 15)
        Me.Label24.TabIndex = 65
        Me.Label24.Text = "Ansprechpartner"
        '
        'chkEigenreinigung
        '
        Me.chkEigenreinigung.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.chkEigenreinigung, 2)
        Me.chkEigenreinigung.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkEigenreinigung.Location = New System.Drawing.Point(161, 1601)
        Me.chkEigenreinigung.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.chkEigenreinigung.Name = "chkEigenreinigung"
        Me.chkEigenreinigung.Size = New System.Drawing.Size(110, 19)
        Me.chkEigenreinigung.TabIndex = 70
        Me.chkEigenreinigung.Text = "Eigenreinigung"
        Me.chkEigenreinigung.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label10, 2)
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label10.Location = New System.Drawing.Point(3, 901)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(132, 15)
        Me.Label10.TabIndex = 110
        Me.Label10.Text = "Objektbetreuung intern"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label16, 2)
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label16.Location = New System.Drawing.Point(3, 1444)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 15)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Zutrittssystem"
        '
        'txtReinFirma
        '
        Me.txtReinFirma.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtReinFirma, 2)
        Me.txtReinFirma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReinFirma.Location = New System.Drawing.Point(161, 1623)
        Me.txtReinFirma.Margin = New System.Windows.Forms.Padding(1)
        Me.txtReinFirma.Name = "txtReinFirma"
        Me.txtReinFirma.Size = New System.Drawing.Size(252, 21)
        Me.txtReinFirma.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label7, 2)
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 15)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Liegenschafts-ID"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label22, 2)
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label22.Location = New System.Drawing.Point(3, 1625)
        Me.Label22.Margin = New System.Windows.Forms.Padding(3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 15)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "Firma"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label21, 2)
        Me.Label21.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 1602)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 17)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Reinigung"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(3, 125)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Hausnummer"
        '
        'txtHausNr
        '
        Me.txtHausNr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtHausNr, 2)
        Me.txtHausNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHausNr.Location = New System.Drawing.Point(162, 124)
        Me.txtHausNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHausNr.Name = "txtHausNr"
        Me.txtHausNr.Size = New System.Drawing.Size(250, 21)
        Me.txtHausNr.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(3, 102)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Straßenbezeichnung"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label15, 2)
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(3, 1421)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 17)
        Me.Label15.TabIndex = 96
        Me.Label15.Text = "Heizungsregelung (Störung)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 878)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 15)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "Objektmanagement extern"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(3, 79)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Objektnutzung"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label8, 2)
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label8.Location = New System.Drawing.Point(3, 855)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 15)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Objektmanagement intern"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label14, 2)
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label14.Location = New System.Drawing.Point(3, 1398)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 15)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "Personenaufzüge"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(3, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Objekt-ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(3, 56)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Objektbezeichnung"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label13, 2)
        Me.Label13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 1375)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 17)
        Me.Label13.TabIndex = 90
        Me.Label13.Text = "Alarmbeauftragter"
        '
        'txtStrasse
        '
        Me.txtStrasse.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtStrasse, 2)
        Me.txtStrasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrasse.Location = New System.Drawing.Point(162, 101)
        Me.txtStrasse.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(250, 21)
        Me.txtStrasse.TabIndex = 4
        '
        'txtBez
        '
        Me.txtBez.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBez, 2)
        Me.txtBez.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBez.Location = New System.Drawing.Point(162, 55)
        Me.txtBez.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBez.Name = "txtBez"
        Me.txtBez.Size = New System.Drawing.Size(250, 21)
        Me.txtBez.TabIndex = 2
        '
        'txtNutz
        '
        Me.txtNutz.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtNutz, 2)
        Me.txtNutz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNutz.Location = New System.Drawing.Point(162, 78)
        Me.txtNutz.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNutz.Name = "txtNutz"
        Me.txtNutz.Size = New System.Drawing.Size(250, 21)
        Me.txtNutz.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.Label6.Location = New System.Drawing.Point(3, 684)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Bauteile"
        '
        'dgBT
        '
        Me.dgBT.AllowUserToDeleteRows = False
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.BackColor = System.Drawing.Color.FromArgb(245, 246, 246)
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.Theme = DefaultTheme1
        Me.dgBT.AlternatingRowsDefaultCellStyle = TORTERIO_AlternatingRowsDefaultCellStyleDG1
        Me.dgBT.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgBT.BackgroundColor = System.Drawing.Color.White
        Me.dgBT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgBT.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgBT.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.BackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Theme = DefaultTheme1
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgBT.ColumnHeadersDefaultCellStyle = TORTERIO_ColumnHeadersDefaultCellStyleDG1
        Me.dgBT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBTID, Me.colBTNR, Me.colBAUJAHR, Me.colBESCHR, Me.colBTSpan})
        Me.tpanLiegAnVer.SetColumnSpan(Me.dgBT, 6)
        TORTERIO_DefaultCellStyleDG1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_DefaultCellStyleDG1.BackColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG1.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_DefaultCellStyleDG1.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_DefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_DefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG1.Theme = DefaultTheme1
        TORTERIO_DefaultCellStyleDG1.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgBT.DefaultCellStyle = TORTERIO_DefaultCellStyleDG1
        Me.dgBT.EnableHeadersVisualStyles = False
        Me.dgBT.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgBT.GridColor = System.Drawing.Color.White
        Me.dgBT.Location = New System.Drawing.Point(3, 707)
        Me.dgBT.Name = "dgBT"
        TORTERIO_RowHeadersDefaultCellStyleDG1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_RowHeadersDefaultCellStyleDG1.BackColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG1.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_RowHeadersDefaultCellStyleDG1.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_RowHeadersDefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_RowHeadersDefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG1.Theme = DefaultTheme1
        TORTERIO_RowHeadersDefaultCellStyleDG1.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgBT.RowHeadersDefaultCellStyle = TORTERIO_RowHeadersDefaultCellStyleDG1
        Me.dgBT.RowHeadersVisible = False
        Me.dgBT.RowHeadersWidth = 82
        Me.tpanLiegAnVer.SetRowSpan(Me.dgBT, 6)
        Me.dgBT.RowTemplate.Height = 24
        Me.dgBT.Size = New System.Drawing.Size(789, 132)
        Me.dgBT.TabIndex = 9
        Me.dgBT.Theme = DefaultTheme1
        '
        'colBTID
        '
        Me.colBTID.DataPropertyName = "BTID"
        Me.colBTID.HeaderText = "BTID"
        Me.colBTID.MinimumWidth = 10
        Me.colBTID.Name = "colBTID"
        Me.colBTID.Visible = False
        Me.colBTID.Width = 200
        '
        'colBTNR
        '
        Me.colBTNR.DataPropertyName = "BTNR"
        Me.colBTNR.HeaderText = "Bauteilnr."
        Me.colBTNR.MinimumWidth = 10
        Me.colBTNR.Name = "colBTNR"
        Me.colBTNR.Width = 70
        '
        'colBAUJAHR
        '
        Me.colBAUJAHR.DataPropertyName = "BAUJAHR"
        Me.colBAUJAHR.HeaderText = "Baujahr"
        Me.colBAUJAHR.MinimumWidth = 10
        Me.colBAUJAHR.Name = "colBAUJAHR"
        Me.colBAUJAHR.Width = 80
        '
        'colBESCHR
        '
        Me.colBESCHR.DataPropertyName = "BESCHR"
        Me.colBESCHR.HeaderText = "Beschreibung"
        Me.colBESCHR.MinimumWidth = 10
        Me.colBESCHR.Name = "colBESCHR"
        Me.colBESCHR.Width = 250
        '
        'colBTSpan
        '
        Me.colBTSpan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBTSpan.HeaderText = ""
        Me.colBTSpan.MinimumWidth = 10
        Me.colBTSpan.Name = "colBTSpan"
        Me.colBTSpan.ReadOnly = True
        '
        'txtManInt
        '
        Me.txtManInt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtManInt.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtManInt, 3)
        Me.txtManInt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManInt.Location = New System.Drawing.Point(161, 853)
        Me.txtManInt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtManInt.Name = "txtManInt"
        Me.txtManInt.ReadOnly = True
        Me.txtManInt.Size = New System.Drawing.Size(513, 21)
        Me.txtManInt.TabIndex = 10
        '
        'txtManExt
        '
        Me.txtManExt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtManExt.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtManExt, 3)
        Me.txtManExt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtManExt.Location = New System.Drawing.Point(161, 876)
        Me.txtManExt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtManExt.Name = "txtManExt"
        Me.txtManExt.ReadOnly = True
        Me.txtManExt.Size = New System.Drawing.Size(513, 21)
        Me.txtManExt.TabIndex = 12
        '
        'txtBetrInt
        '
        Me.txtBetrInt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBetrInt.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBetrInt, 3)
        Me.txtBetrInt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBetrInt.Location = New System.Drawing.Point(161, 899)
        Me.txtBetrInt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBetrInt.Name = "txtBetrInt"
        Me.txtBetrInt.ReadOnly = True
        Me.txtBetrInt.Size = New System.Drawing.Size(513, 21)
        Me.txtBetrInt.TabIndex = 14
        '
        'txtBetrExt
        '
        Me.txtBetrExt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBetrExt.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBetrExt, 3)
        Me.txtBetrExt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBetrExt.Location = New System.Drawing.Point(161, 922)
        Me.txtBetrExt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBetrExt.Name = "txtBetrExt"
        Me.txtBetrExt.ReadOnly = True
        Me.txtBetrExt.Size = New System.Drawing.Size(513, 21)
        Me.txtBetrExt.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label23.Location = New System.Drawing.Point(3, 1671)
        Me.Label23.Margin = New System.Windows.Forms.Padding(3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 15)
        Me.Label23.TabIndex = 68
        Me.Label23.Text = "Fläche"
        '
        'txtReinFlaeche
        '
        Me.txtReinFlaeche.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtReinFlaeche, 2)
        Me.txtReinFlaeche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReinFlaeche.Location = New System.Drawing.Point(161, 1669)
        Me.txtReinFlaeche.Margin = New System.Windows.Forms.Padding(1)
        Me.txtReinFlaeche.Name = "txtReinFlaeche"
        Me.txtReinFlaeche.Size = New System.Drawing.Size(252, 21)
        Me.txtReinFlaeche.TabIndex = 40
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label27.Location = New System.Drawing.Point(3, 1773)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 15)
        Me.Label27.TabIndex = 83
        Me.Label27.Text = "Fläche"
        '
        'txtSchneeFlaeche
        '
        Me.txtSchneeFlaeche.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtSchneeFlaeche, 2)
        Me.txtSchneeFlaeche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchneeFlaeche.Location = New System.Drawing.Point(161, 1771)
        Me.txtSchneeFlaeche.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSchneeFlaeche.Name = "txtSchneeFlaeche"
        Me.txtSchneeFlaeche.Size = New System.Drawing.Size(252, 21)
        Me.txtSchneeFlaeche.TabIndex = 43
        '
        'cmdObjManInt
        '
        Me.cmdObjManInt.AutoSize = True
        Me.cmdObjManInt.BackgroundImage = CType(resources.GetObject("cmdObjManInt.BackgroundImage"), System.Drawing.Image)
        Me.cmdObjManInt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdObjManInt.FlatAppearance.BorderSize = 0
        Me.cmdObjManInt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdObjManInt.ImageKey = "(Keine)"
        Me.cmdObjManInt.Location = New System.Drawing.Point(678, 855)
        Me.cmdObjManInt.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdObjManInt.Name = "cmdObjManInt"
        Me.cmdObjManInt.Size = New System.Drawing.Size(21, 17)
        Me.cmdObjManInt.TabIndex = 11
        Me.cmdObjManInt.UseVisualStyleBackColor = True
        '
        'lstPlanDir
        '
        Me.lstPlanDir.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lstPlanDir.BackColor = System.Drawing.Color.White
        Me.lstPlanDir.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPlanDir.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Planname, Me.colLastWrite})
        Me.tpanLiegAnVer.SetColumnSpan(Me.lstPlanDir, 6)
        Me.lstPlanDir.ContextMenuStrip = Me.cmsOpenPlan
        Me.lstPlanDir.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lstPlanDir.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        Me.lstPlanDir.FullRowSelect = True
        Me.lstPlanDir.HideSelection = False
        Me.lstPlanDir.Location = New System.Drawing.Point(3, 2234)
        Me.lstPlanDir.Name = "lstPlanDir"
        Me.lstPlanDir.OwnerDraw = True
        Me.tpanLiegAnVer.SetRowSpan(Me.lstPlanDir, 10)
        Me.lstPlanDir.Size = New System.Drawing.Size(789, 224)
        Me.lstPlanDir.TabIndex = 46
        Me.lstPlanDir.Theme = DefaultTheme1
        Me.lstPlanDir.UseCompatibleStateImageBehavior = False
        Me.lstPlanDir.View = System.Windows.Forms.View.Details
        '
        'Planname
        '
        Me.Planname.Text = "Planname"
        Me.Planname.Width = 446
        '
        'colLastWrite
        '
        Me.colLastWrite.Text = "Letzte Aktualisierung"
        Me.colLastWrite.Width = 130
        '
        'cmsOpenPlan
        '
        Me.cmsOpenPlan.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cmsOpenPlan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuPlanOeffnen})
        Me.cmsOpenPlan.Name = "cmsOpenPlan"
        Me.cmsOpenPlan.Size = New System.Drawing.Size(136, 26)
        '
        'cmnuPlanOeffnen
        '
        Me.cmnuPlanOeffnen.Name = "cmnuPlanOeffnen"
        Me.cmnuPlanOeffnen.Size = New System.Drawing.Size(135, 22)
        Me.cmnuPlanOeffnen.Text = "Plan öffnen"
        '
        'cmdBrandBeauf
        '
        Me.cmdBrandBeauf.AutoSize = True
        Me.cmdBrandBeauf.BackgroundImage = CType(resources.GetObject("cmdBrandBeauf.BackgroundImage"), System.Drawing.Image)
        Me.cmdBrandBeauf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdBrandBeauf.FlatAppearance.BorderSize = 0
        Me.cmdBrandBeauf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrandBeauf.ImageKey = "(Keine)"
        Me.cmdBrandBeauf.Location = New System.Drawing.Point(678, 1500)
        Me.cmdBrandBeauf.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdBrandBeauf.Name = "cmdBrandBeauf"
        Me.cmdBrandBeauf.Size = New System.Drawing.Size(21, 17)
        Me.cmdBrandBeauf.TabIndex = 33
        Me.cmdBrandBeauf.UseVisualStyleBackColor = True
        Me.cmdBrandBeauf.Visible = False
        '
        'cmdBrandVertret
        '
        Me.cmdBrandVertret.AutoSize = True
        Me.cmdBrandVertret.BackgroundImage = CType(resources.GetObject("cmdBrandVertret.BackgroundImage"), System.Drawing.Image)
        Me.cmdBrandVertret.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdBrandVertret.FlatAppearance.BorderSize = 0
        Me.cmdBrandVertret.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrandVertret.ImageKey = "(Keine)"
        Me.cmdBrandVertret.Location = New System.Drawing.Point(678, 1523)
        Me.cmdBrandVertret.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdBrandVertret.Name = "cmdBrandVertret"
        Me.cmdBrandVertret.Size = New System.Drawing.Size(21, 17)
        Me.cmdBrandVertret.TabIndex = 35
        Me.cmdBrandVertret.UseVisualStyleBackColor = True
        Me.cmdBrandVertret.Visible = False
        '
        'chkTUS
        '
        Me.chkTUS.AutoSize = True
        Me.chkTUS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tpanLiegAnVer.SetColumnSpan(Me.chkTUS, 3)
        Me.chkTUS.Enabled = False
        Me.chkTUS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTUS.Location = New System.Drawing.Point(163, 1548)
        Me.chkTUS.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkTUS.Name = "chkTUS"
        Me.chkTUS.Size = New System.Drawing.Size(15, 14)
        Me.chkTUS.TabIndex = 36
        Me.chkTUS.UseVisualStyleBackColor = True
        '
        'txtBauHoch
        '
        Me.txtBauHoch.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBauHoch.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBauHoch, 2)
        Me.txtBauHoch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBauHoch.Location = New System.Drawing.Point(161, 1294)
        Me.txtBauHoch.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBauHoch.Name = "txtBauHoch"
        Me.txtBauHoch.ReadOnly = True
        Me.txtBauHoch.Size = New System.Drawing.Size(252, 21)
        Me.txtBauHoch.TabIndex = 22
        '
        'txtBauHaus
        '
        Me.txtBauHaus.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBauHaus.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtBauHaus, 2)
        Me.txtBauHaus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBauHaus.Location = New System.Drawing.Point(161, 1317)
        Me.txtBauHaus.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBauHaus.Name = "txtBauHaus"
        Me.txtBauHaus.ReadOnly = True
        Me.txtBauHaus.Size = New System.Drawing.Size(252, 21)
        Me.txtBauHaus.TabIndex = 24
        '
        'Panel11
        '
        Me.Panel11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel11, 2)
        Me.Panel11.Controls.Add(Me.cmdAddAdr)
        Me.Panel11.Location = New System.Drawing.Point(414, 568)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(381, 23)
        Me.Panel11.TabIndex = 121
        '
        'cmdAddAdr
        '
        Me.cmdAddAdr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdAddAdr.Location = New System.Drawing.Point(0, 0)
        Me.cmdAddAdr.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdAddAdr.Name = "cmdAddAdr"
        Me.cmdAddAdr.Size = New System.Drawing.Size(74, 23)
        Me.cmdAddAdr.TabIndex = 0
        Me.cmdAddAdr.Text = "Hinzufügen"
        Me.cmdAddAdr.UseVisualStyleBackColor = True
        '
        'cmdBauHaus
        '
        Me.cmdBauHaus.AutoSize = True
        Me.cmdBauHaus.BackgroundImage = CType(resources.GetObject("cmdBauHaus.BackgroundImage"), System.Drawing.Image)
        Me.cmdBauHaus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdBauHaus.FlatAppearance.BorderSize = 0
        Me.cmdBauHaus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBauHaus.ImageKey = "(Keine)"
        Me.cmdBauHaus.Location = New System.Drawing.Point(417, 1319)
        Me.cmdBauHaus.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdBauHaus.Name = "cmdBauHaus"
        Me.cmdBauHaus.Size = New System.Drawing.Size(21, 17)
        Me.cmdBauHaus.TabIndex = 25
        Me.cmdBauHaus.UseVisualStyleBackColor = True
        '
        'cmdPolReferent
        '
        Me.cmdPolReferent.AutoSize = True
        Me.cmdPolReferent.BackgroundImage = CType(resources.GetObject("cmdPolReferent.BackgroundImage"), System.Drawing.Image)
        Me.cmdPolReferent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPolReferent.FlatAppearance.BorderSize = 0
        Me.cmdPolReferent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPolReferent.ImageKey = "(Keine)"
        Me.cmdPolReferent.Location = New System.Drawing.Point(678, 970)
        Me.cmdPolReferent.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdPolReferent.Name = "cmdPolReferent"
        Me.cmdPolReferent.Size = New System.Drawing.Size(21, 17)
        Me.cmdPolReferent.TabIndex = 21
        Me.cmdPolReferent.UseVisualStyleBackColor = True
        '
        'cmbEnBer
        '
        Me.cmbEnBer.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cmbEnBer, 3)
        Me.cmbEnBer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnBer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEnBer.FormattingEnabled = True
        Me.cmbEnBer.Location = New System.Drawing.Point(335, 1827)
        Me.cmbEnBer.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbEnBer.MaxDropDownItems = 16
        Me.cmbEnBer.Name = "cmbEnBer"
        Me.cmbEnBer.Size = New System.Drawing.Size(459, 23)
        Me.cmbEnBer.TabIndex = 44
        '
        'lnkEn
        '
        Me.lnkEn.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.lnkEn, 3)
        Me.lnkEn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEn.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkEn.Location = New System.Drawing.Point(4, 1854)
        Me.lnkEn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.lnkEn.Name = "lnkEn"
        Me.lnkEn.Size = New System.Drawing.Size(168, 14)
        Me.lnkEn.TabIndex = 45
        Me.lnkEn.TabStop = True
        Me.lnkEn.Text = "Energiedatenblätter anzeigen"
        '
        'lnkEnBerVer
        '
        Me.lnkEnBerVer.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.lnkEnBerVer, 3)
        Me.lnkEnBerVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkEnBerVer.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkEnBerVer.Location = New System.Drawing.Point(4, 1877)
        Me.lnkEnBerVer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.lnkEnBerVer.Name = "lnkEnBerVer"
        Me.lnkEnBerVer.Size = New System.Drawing.Size(146, 14)
        Me.lnkEnBerVer.TabIndex = 50
        Me.lnkEnBerVer.TabStop = True
        Me.lnkEnBerVer.Text = "Energiebereich verwalten"
        '
        'txtOBJId
        '
        Me.txtOBJId.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtOBJId.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtOBJId, 2)
        Me.txtOBJId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOBJId.Location = New System.Drawing.Point(162, 32)
        Me.txtOBJId.Margin = New System.Windows.Forms.Padding(2)
        Me.txtOBJId.Name = "txtOBJId"
        Me.txtOBJId.ReadOnly = True
        Me.txtOBJId.Size = New System.Drawing.Size(250, 21)
        Me.txtOBJId.TabIndex = 1
        '
        'txtLiegID
        '
        Me.txtLiegID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtLiegID.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtLiegID, 3)
        Me.txtLiegID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiegID.Location = New System.Drawing.Point(162, 2)
        Me.txtLiegID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLiegID.Name = "txtLiegID"
        Me.txtLiegID.ReadOnly = True
        Me.txtLiegID.Size = New System.Drawing.Size(511, 21)
        Me.txtLiegID.TabIndex = 0
        '
        'cmdLiegInventar
        '
        Me.cmdLiegInventar.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cmdLiegInventar, 2)
        Me.cmdLiegInventar.Location = New System.Drawing.Point(676, 122)
        Me.cmdLiegInventar.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdLiegInventar.Name = "cmdLiegInventar"
        Me.cmdLiegInventar.Size = New System.Drawing.Size(119, 20)
        Me.cmdLiegInventar.TabIndex = 122
        Me.cmdLiegInventar.Text = "Objekt / LIG Inventarisierung"
        Me.cmdLiegInventar.UseVisualStyleBackColor = True
        Me.cmdLiegInventar.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label41, 2)
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(3, 993)
        Me.Label41.Margin = New System.Windows.Forms.Padding(3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(119, 15)
        Me.Label41.TabIndex = 110
        Me.Label41.Text = "CAD-CAFM-Betreuer"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label42, 2)
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(3, 1016)
        Me.Label42.Margin = New System.Windows.Forms.Padding(3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(114, 15)
        Me.Label42.TabIndex = 110
        Me.Label42.Text = "CAD-CAFM-Betr.Stv."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label43, 2)
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(3, 1039)
        Me.Label43.Margin = New System.Windows.Forms.Padding(3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(96, 15)
        Me.Label43.TabIndex = 110
        Me.Label43.Text = "CAFM-Techniker"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label44, 2)
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(3, 1062)
        Me.Label44.Margin = New System.Windows.Forms.Padding(3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(117, 15)
        Me.Label44.TabIndex = 110
        Me.Label44.Text = "CAFM-Techniker Stv."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label46, 2)
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(3, 1342)
        Me.Label46.Margin = New System.Windows.Forms.Padding(3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(124, 15)
        Me.Label46.TabIndex = 109
        Me.Label46.Text = "Elektro-,Med.- technik"
        '
        'txtCAFMBetr
        '
        Me.txtCAFMBetr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtCAFMBetr.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtCAFMBetr, 3)
        Me.txtCAFMBetr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAFMBetr.Location = New System.Drawing.Point(161, 991)
        Me.txtCAFMBetr.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCAFMBetr.Name = "txtCAFMBetr"
        Me.txtCAFMBetr.ReadOnly = True
        Me.txtCAFMBetr.Size = New System.Drawing.Size(513, 21)
        Me.txtCAFMBetr.TabIndex = 20
        '
        'txtCAFMBetrStv
        '
        Me.txtCAFMBetrStv.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtCAFMBetrStv.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtCAFMBetrStv, 3)
        Me.txtCAFMBetrStv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAFMBetrStv.Location = New System.Drawing.Point(161, 1014)
        Me.txtCAFMBetrStv.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCAFMBetrStv.Name = "txtCAFMBetrStv"
        Me.txtCAFMBetrStv.ReadOnly = True
        Me.txtCAFMBetrStv.Size = New System.Drawing.Size(513, 21)
        Me.txtCAFMBetrStv.TabIndex = 20
        '
        'txtCAFMTechn
        '
        Me.txtCAFMTechn.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtCAFMTechn.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtCAFMTechn, 3)
        Me.txtCAFMTechn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAFMTechn.Location = New System.Drawing.Point(161, 1037)
        Me.txtCAFMTechn.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCAFMTechn.Name = "txtCAFMTechn"
        Me.txtCAFMTechn.ReadOnly = True
        Me.txtCAFMTechn.Size = New System.Drawing.Size(513, 21)
        Me.txtCAFMTechn.TabIndex = 20
        '
        'txtCAFMTechnStv
        '
        Me.txtCAFMTechnStv.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtCAFMTechnStv.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtCAFMTechnStv, 3)
        Me.txtCAFMTechnStv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAFMTechnStv.Location = New System.Drawing.Point(161, 1060)
        Me.txtCAFMTechnStv.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCAFMTechnStv.Name = "txtCAFMTechnStv"
        Me.txtCAFMTechnStv.ReadOnly = True
        Me.txtCAFMTechnStv.Size = New System.Drawing.Size(513, 21)
        Me.txtCAFMTechnStv.TabIndex = 20
        '
        'txtMedTechniker
        '
        Me.txtMedTechniker.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtMedTechniker.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtMedTechniker, 2)
        Me.txtMedTechniker.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedTechniker.Location = New System.Drawing.Point(161, 1340)
        Me.txtMedTechniker.Margin = New System.Windows.Forms.Padding(1)
        Me.txtMedTechniker.Name = "txtMedTechniker"
        Me.txtMedTechniker.ReadOnly = True
        Me.txtMedTechniker.Size = New System.Drawing.Size(252, 21)
        Me.txtMedTechniker.TabIndex = 20
        '
        'cmdCAFMBetr
        '
        Me.cmdCAFMBetr.AutoSize = True
        Me.cmdCAFMBetr.BackgroundImage = CType(resources.GetObject("cmdCAFMBetr.BackgroundImage"), System.Drawing.Image)
        Me.cmdCAFMBetr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCAFMBetr.FlatAppearance.BorderSize = 0
        Me.cmdCAFMBetr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCAFMBetr.ImageKey = "(Keine)"
        Me.cmdCAFMBetr.Location = New System.Drawing.Point(678, 993)
        Me.cmdCAFMBetr.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdCAFMBetr.Name = "cmdCAFMBetr"
        Me.cmdCAFMBetr.Size = New System.Drawing.Size(21, 17)
        Me.cmdCAFMBetr.TabIndex = 21
        Me.cmdCAFMBetr.Tag = "txtCAFMBetr"
        Me.cmdCAFMBetr.UseVisualStyleBackColor = True
        '
        'cmdCAFMBetrStv
        '
        Me.cmdCAFMBetrStv.AutoSize = True
        Me.cmdCAFMBetrStv.BackgroundImage = CType(resources.GetObject("cmdCAFMBetrStv.BackgroundImage"), System.Drawing.Image)
        Me.cmdCAFMBetrStv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCAFMBetrStv.FlatAppearance.BorderSize = 0
        Me.cmdCAFMBetrStv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCAFMBetrStv.ImageKey = "(Keine)"
        Me.cmdCAFMBetrStv.Location = New System.Drawing.Point(678, 1016)
        Me.cmdCAFMBetrStv.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdCAFMBetrStv.Name = "cmdCAFMBetrStv"
        Me.cmdCAFMBetrStv.Size = New System.Drawing.Size(21, 17)
        Me.cmdCAFMBetrStv.TabIndex = 21
        Me.cmdCAFMBetrStv.Tag = "txtCAFMBetrStv"
        Me.cmdCAFMBetrStv.UseVisualStyleBackColor = True
        '
        'cmdCAFMTechn
        '
        Me.cmdCAFMTechn.AutoSize = True
        Me.cmdCAFMTechn.BackgroundImage = CType(resources.GetObject("cmdCAFMTechn.BackgroundImage"), System.Drawing.Image)
        Me.cmdCAFMTechn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCAFMTechn.FlatAppearance.BorderSize = 0
        Me.cmdCAFMTechn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCAFMTechn.ImageKey = "(Keine)"
        Me.cmdCAFMTechn.Location = New System.Drawing.Point(678, 1039)
        Me.cmdCAFMTechn.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdCAFMTechn.Name = "cmdCAFMTechn"
        Me.cmdCAFMTechn.Size = New System.Drawing.Size(21, 17)
        Me.cmdCAFMTechn.TabIndex = 21
        Me.cmdCAFMTechn.Tag = "txtCAFMTechn"
        Me.cmdCAFMTechn.UseVisualStyleBackColor = True
        '
        'cmdCAFMTechnStv
        '
        Me.cmdCAFMTechnStv.AutoSize = True
        Me.cmdCAFMTechnStv.BackgroundImage = CType(resources.GetObject("cmdCAFMTechnStv.BackgroundImage"), System.Drawing.Image)
        Me.cmdCAFMTechnStv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdCAFMTechnStv.FlatAppearance.BorderSize = 0
        Me.cmdCAFMTechnStv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCAFMTechnStv.ImageKey = "(Keine)"
        Me.cmdCAFMTechnStv.Location = New System.Drawing.Point(678, 1062)
        Me.cmdCAFMTechnStv.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdCAFMTechnStv.Name = "cmdCAFMTechnStv"
        Me.cmdCAFMTechnStv.Size = New System.Drawing.Size(21, 17)
        Me.cmdCAFMTechnStv.TabIndex = 21
        Me.cmdCAFMTechnStv.Tag = "txtCAFMTechnStv"
        Me.cmdCAFMTechnStv.UseVisualStyleBackColor = True
        '
        'cmdMedTechn
        '
        Me.cmdMedTechn.AutoSize = True
        Me.cmdMedTechn.BackgroundImage = CType(resources.GetObject("cmdMedTechn.BackgroundImage"), System.Drawing.Image)
        Me.cmdMedTechn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdMedTechn.FlatAppearance.BorderSize = 0
        Me.cmdMedTechn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMedTechn.ImageKey = "(Keine)"
        Me.cmdMedTechn.Location = New System.Drawing.Point(417, 1342)
        Me.cmdMedTechn.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdMedTechn.Name = "cmdMedTechn"
        Me.cmdMedTechn.Size = New System.Drawing.Size(21, 17)
        Me.cmdMedTechn.TabIndex = 25
        Me.cmdMedTechn.Tag = "txtMedTechniker"
        Me.cmdMedTechn.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label45, 2)
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(3, 1085)
        Me.Label45.Margin = New System.Windows.Forms.Padding(3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(69, 15)
        Me.Label45.TabIndex = 110
        Me.Label45.Text = "EDV-Admin"
        '
        'txtEDVAdmin
        '
        Me.txtEDVAdmin.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtEDVAdmin.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtEDVAdmin, 3)
        Me.txtEDVAdmin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEDVAdmin.Location = New System.Drawing.Point(161, 1083)
        Me.txtEDVAdmin.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEDVAdmin.Name = "txtEDVAdmin"
        Me.txtEDVAdmin.ReadOnly = True
        Me.txtEDVAdmin.Size = New System.Drawing.Size(513, 21)
        Me.txtEDVAdmin.TabIndex = 20
        '
        'cmdEDVAdmin
        '
        Me.cmdEDVAdmin.AutoSize = True
        Me.cmdEDVAdmin.BackgroundImage = CType(resources.GetObject("cmdEDVAdmin.BackgroundImage"), System.Drawing.Image)
        Me.cmdEDVAdmin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdEDVAdmin.FlatAppearance.BorderSize = 0
        Me.cmdEDVAdmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEDVAdmin.ImageKey = "(Keine)"
        Me.cmdEDVAdmin.Location = New System.Drawing.Point(678, 1085)
        Me.cmdEDVAdmin.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdEDVAdmin.Name = "cmdEDVAdmin"
        Me.cmdEDVAdmin.Size = New System.Drawing.Size(21, 17)
        Me.cmdEDVAdmin.TabIndex = 21
        Me.cmdEDVAdmin.Tag = "txtEDVAdmin"
        Me.cmdEDVAdmin.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label48, 2)
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(3, 1108)
        Me.Label48.Margin = New System.Windows.Forms.Padding(3)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(135, 15)
        Me.Label48.TabIndex = 110
        Me.Label48.Text = "Sicherheitsbeauftragter"
        '
        'txtSicherheitsbeauftragter
        '
        Me.txtSicherheitsbeauftragter.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtSicherheitsbeauftragter.BackColor = System.Drawing.Color.FromArgb(240, 246, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtSicherheitsbeauftragter, 3)
        Me.txtSicherheitsbeauftragter.Location = New System.Drawing.Point(161, 1106)
        Me.txtSicherheitsbeauftragter.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSicherheitsbeauftragter.Name = "txtSicherheitsbeauftragter"
        Me.txtSicherheitsbeauftragter.Size = New System.Drawing.Size(513, 20)
        Me.txtSicherheitsbeauftragter.TabIndex = 124
        '
        'cmdPortier
        '
        Me.cmdPortier.AutoSize = True
        Me.cmdPortier.BackgroundImage = CType(resources.GetObject("cmdPortier.BackgroundImage"), System.Drawing.Image)
        Me.cmdPortier.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdPortier.FlatAppearance.BorderSize = 0
        Me.cmdPortier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPortier.ImageKey = "(Keine)"
        Me.cmdPortier.Location = New System.Drawing.Point(678, 947)
        Me.cmdPortier.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdPortier.Name = "cmdPortier"
        Me.cmdPortier.Size = New System.Drawing.Size(21, 17)
        Me.cmdPortier.TabIndex = 19
        Me.cmdPortier.UseVisualStyleBackColor = True
        '
        'cmdSicherheit
        '
        Me.cmdSicherheit.AutoSize = True
        Me.cmdSicherheit.BackgroundImage = CType(resources.GetObject("cmdSicherheit.BackgroundImage"), System.Drawing.Image)
        Me.cmdSicherheit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdSicherheit.FlatAppearance.BorderSize = 0
        Me.cmdSicherheit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSicherheit.ImageKey = "(Keine)"
        Me.cmdSicherheit.Location = New System.Drawing.Point(678, 1108)
        Me.cmdSicherheit.MinimumSize = New System.Drawing.Size(21, 17)
        Me.cmdSicherheit.Name = "cmdSicherheit"
        Me.cmdSicherheit.Size = New System.Drawing.Size(21, 17)
        Me.cmdSicherheit.TabIndex = 21
        Me.cmdSicherheit.Tag = "txtSicherheitsbeauftragter"
        Me.cmdSicherheit.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.tpanLiegAnVer.SetColumnSpan(Me.Panel3, 6)
        Me.Panel3.Location = New System.Drawing.Point(3, 1261)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(789, 3)
        Me.Panel3.TabIndex = 52
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label47, 2)
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label47.Location = New System.Drawing.Point(3, 148)
        Me.Label47.Margin = New System.Windows.Forms.Padding(3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(92, 14)
        Me.Label47.TabIndex = 8
        Me.Label47.Text = "Denkmalschutz"
        '
        'chkDenkmalschutz
        '
        Me.chkDenkmalschutz.AutoSize = True
        Me.chkDenkmalschutz.Location = New System.Drawing.Point(163, 148)
        Me.chkDenkmalschutz.Name = "chkDenkmalschutz"
        Me.chkDenkmalschutz.Size = New System.Drawing.Size(15, 14)
        Me.chkDenkmalschutz.TabIndex = 123
        Me.chkDenkmalschutz.UseVisualStyleBackColor = True
        '
        'lblBezugsgroessen
        '
        Me.lblBezugsgroessen.AutoSize = True
        Me.lblBezugsgroessen.Location = New System.Drawing.Point(417, 168)
        Me.lblBezugsgroessen.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBezugsgroessen.Name = "lblBezugsgroessen"
        Me.lblBezugsgroessen.Size = New System.Drawing.Size(75, 13)
        Me.lblBezugsgroessen.TabIndex = 126
        Me.lblBezugsgroessen.TabStop = True
        Me.lblBezugsgroessen.Text = "Bezugsgrößen"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label49, 2)
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label49.Location = New System.Drawing.Point(3, 168)
        Me.Label49.Margin = New System.Windows.Forms.Padding(3)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(91, 15)
        Me.Label49.TabIndex = 8
        Me.Label49.Text = "Errichtungsjahr"
        '
        'tbErrichtungsjahr
        '
        Me.tbErrichtungsjahr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.tbErrichtungsjahr, 2)
        Me.tbErrichtungsjahr.Location = New System.Drawing.Point(163, 168)
        Me.tbErrichtungsjahr.MaxLength = 150
        Me.tbErrichtungsjahr.Name = "tbErrichtungsjahr"
        Me.tbErrichtungsjahr.Size = New System.Drawing.Size(248, 20)
        Me.tbErrichtungsjahr.TabIndex = 127
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label50, 2)
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label50.Location = New System.Drawing.Point(3, 191)
        Me.Label50.Margin = New System.Windows.Forms.Padding(3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 15)
        Me.Label50.TabIndex = 8
        Me.Label50.Text = "Eigentumsverhältnis"
        '
        'cbEigentuemer
        '
        Me.cbEigentuemer.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cbEigentuemer, 2)
        Me.cbEigentuemer.FormattingEnabled = True
        Me.cbEigentuemer.Location = New System.Drawing.Point(163, 191)
        Me.cbEigentuemer.Name = "cbEigentuemer"
        Me.cbEigentuemer.Size = New System.Drawing.Size(248, 21)
        Me.cbEigentuemer.TabIndex = 128
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label51, 2)
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label51.Location = New System.Drawing.Point(3, 260)
        Me.Label51.Margin = New System.Windows.Forms.Padding(3)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(135, 15)
        Me.Label51.TabIndex = 8
        Me.Label51.Text = "Gebäudeverantwortung"
        '
        'cbGebaeudeverantwortung
        '
        Me.cbGebaeudeverantwortung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cbGebaeudeverantwortung, 2)
        Me.cbGebaeudeverantwortung.FormattingEnabled = True
        Me.cbGebaeudeverantwortung.Location = New System.Drawing.Point(163, 260)
        Me.cbGebaeudeverantwortung.Name = "cbGebaeudeverantwortung"
        Me.cbGebaeudeverantwortung.Size = New System.Drawing.Size(248, 21)
        Me.cbGebaeudeverantwortung.TabIndex = 131
        '
        'lbFehlerPlan
        '
        Me.lbFehlerPlan.AutoSize = True
        Me.lbFehlerPlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFehlerPlan.ForeColor = System.Drawing.Color.FromArgb(31, 121, 255)
        Me.lbFehlerPlan.Location = New System.Drawing.Point(163, 2213)
        Me.lbFehlerPlan.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbFehlerPlan.Name = "lbFehlerPlan"
        Me.lbFehlerPlan.Size = New System.Drawing.Size(77, 13)
        Me.lbFehlerPlan.TabIndex = 132
        Me.lbFehlerPlan.Text = "lbFehlerPlan"
        '
        'txtNAdrHausNr
        '
        Me.txtNAdrHausNr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtNAdrHausNr, 2)
        Me.txtNAdrHausNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNAdrHausNr.Location = New System.Drawing.Point(162, 547)
        Me.txtNAdrHausNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtNAdrHausNr.Name = "txtNAdrHausNr"
        Me.txtNAdrHausNr.Size = New System.Drawing.Size(250, 21)
        Me.txtNAdrHausNr.TabIndex = 7
        '
        'lbBezeichnung
        '
        Me.lbBezeichnung.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.lbBezeichnung, 2)
        Me.lbBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lbBezeichnung.Location = New System.Drawing.Point(3, 571)
        Me.lbBezeichnung.Margin = New System.Windows.Forms.Padding(3)
        Me.lbBezeichnung.Name = "lbBezeichnung"
        Me.lbBezeichnung.Size = New System.Drawing.Size(78, 15)
        Me.lbBezeichnung.TabIndex = 50
        Me.lbBezeichnung.Text = "Bezeichnung"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label52, 2)
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label52.Location = New System.Drawing.Point(3, 548)
        Me.Label52.Margin = New System.Windows.Forms.Padding(3)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(84, 15)
        Me.Label52.TabIndex = 50
        Me.Label52.Text = "Hausnummer"
        '
        'tbBezeichnung
        '
        Me.tbBezeichnung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.tbBezeichnung, 2)
        Me.tbBezeichnung.Location = New System.Drawing.Point(163, 571)
        Me.tbBezeichnung.Name = "tbBezeichnung"
        Me.tbBezeichnung.Size = New System.Drawing.Size(248, 20)
        Me.tbBezeichnung.TabIndex = 133
        '
        'dgNebenadressen
        '
        Me.dgNebenadressen.AllowUserToAddRows = False
        Me.dgNebenadressen.AllowUserToDeleteRows = False
        Me.dgNebenadressen.AllowUserToOrderColumns = True
        TORTERIO_AlternatingRowsDefaultCellStyleDG2.BackColor = System.Drawing.Color.FromArgb(245, 246, 246)
        TORTERIO_AlternatingRowsDefaultCellStyleDG2.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_AlternatingRowsDefaultCellStyleDG2.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_AlternatingRowsDefaultCellStyleDG2.Theme = DefaultTheme1
        Me.dgNebenadressen.AlternatingRowsDefaultCellStyle = TORTERIO_AlternatingRowsDefaultCellStyleDG2
        Me.dgNebenadressen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgNebenadressen.BackgroundColor = System.Drawing.Color.White
        Me.dgNebenadressen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgNebenadressen.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgNebenadressen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.BackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.SelectionBackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.SelectionForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.Theme = DefaultTheme1
        TORTERIO_ColumnHeadersDefaultCellStyleDG2.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgNebenadressen.ColumnHeadersDefaultCellStyle = TORTERIO_ColumnHeadersDefaultCellStyleDG2
        Me.dgNebenadressen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tpanLiegAnVer.SetColumnSpan(Me.dgNebenadressen, 6)
        TORTERIO_DefaultCellStyleDG2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_DefaultCellStyleDG2.BackColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG2.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_DefaultCellStyleDG2.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_DefaultCellStyleDG2.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_DefaultCellStyleDG2.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG2.Theme = DefaultTheme1
        TORTERIO_DefaultCellStyleDG2.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgNebenadressen.DefaultCellStyle = TORTERIO_DefaultCellStyleDG2
        Me.dgNebenadressen.EnableHeadersVisualStyles = False
        Me.dgNebenadressen.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgNebenadressen.GridColor = System.Drawing.Color.White
        Me.dgNebenadressen.Location = New System.Drawing.Point(3, 594)
        Me.dgNebenadressen.MultiSelect = False
        Me.dgNebenadressen.Name = "dgNebenadressen"
        TORTERIO_RowHeadersDefaultCellStyleDG2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_RowHeadersDefaultCellStyleDG2.BackColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG2.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_RowHeadersDefaultCellStyleDG2.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_RowHeadersDefaultCellStyleDG2.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_RowHeadersDefaultCellStyleDG2.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG2.Theme = DefaultTheme1
        TORTERIO_RowHeadersDefaultCellStyleDG2.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgNebenadressen.RowHeadersDefaultCellStyle = TORTERIO_RowHeadersDefaultCellStyleDG2
        Me.dgNebenadressen.RowHeadersVisible = False
        Me.dgNebenadressen.RowHeadersWidth = 25
        Me.dgNebenadressen.RowTemplate.Height = 24
        Me.dgNebenadressen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgNebenadressen.Size = New System.Drawing.Size(789, 74)
        Me.dgNebenadressen.TabIndex = 134
        Me.dgNebenadressen.Theme = DefaultTheme1
        '
        'lnkUEnBerVer
        '
        Me.lnkUEnBerVer.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.lnkUEnBerVer, 3)
        Me.lnkUEnBerVer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUEnBerVer.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkUEnBerVer.Location = New System.Drawing.Point(4, 1900)
        Me.lnkUEnBerVer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 4)
        Me.lnkUEnBerVer.Name = "lnkUEnBerVer"
        Me.lnkUEnBerVer.Size = New System.Drawing.Size(175, 14)
        Me.lnkUEnBerVer.TabIndex = 50
        Me.lnkUEnBerVer.TabStop = True
        Me.lnkUEnBerVer.Text = "Unterenergiebereich verwalten"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.tpanLiegAnVer.SetColumnSpan(Me.TableLayoutPanel1, 7)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgFassaden, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.dgDach, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 1921)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(789, 274)
        Me.TableLayoutPanel1.TabIndex = 135
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(84, 16)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Hüllflächen"
        '
        'dgFassaden
        '
        Me.dgFassaden.AllowUserToAddRows = False
        Me.dgFassaden.AllowUserToDeleteRows = False
        Me.dgFassaden.AllowUserToOrderColumns = True
        Me.dgFassaden.AllowUserToResizeRows = False
        TORTERIO_AlternatingRowsDefaultCellStyleDG3.BackColor = System.Drawing.Color.FromArgb(245, 246, 246)
        TORTERIO_AlternatingRowsDefaultCellStyleDG3.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_AlternatingRowsDefaultCellStyleDG3.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_AlternatingRowsDefaultCellStyleDG3.Theme = DefaultTheme1
        Me.dgFassaden.AlternatingRowsDefaultCellStyle = TORTERIO_AlternatingRowsDefaultCellStyleDG3
        Me.dgFassaden.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgFassaden.BackgroundColor = System.Drawing.Color.White
        Me.dgFassaden.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgFassaden.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgFassaden.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.BackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.SelectionBackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.SelectionForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.Theme = DefaultTheme1
        TORTERIO_ColumnHeadersDefaultCellStyleDG3.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgFassaden.ColumnHeadersDefaultCellStyle = TORTERIO_ColumnHeadersDefaultCellStyleDG3
        Me.dgFassaden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgFassaden, 2)
        Me.dgFassaden.ContextMenuStrip = Me.cmsFassade
        TORTERIO_DefaultCellStyleDG3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_DefaultCellStyleDG3.BackColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG3.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_DefaultCellStyleDG3.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_DefaultCellStyleDG3.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_DefaultCellStyleDG3.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG3.Theme = DefaultTheme1
        TORTERIO_DefaultCellStyleDG3.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgFassaden.DefaultCellStyle = TORTERIO_DefaultCellStyleDG3
        Me.dgFassaden.EnableHeadersVisualStyles = False
        Me.dgFassaden.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgFassaden.GridColor = System.Drawing.Color.White
        Me.dgFassaden.Location = New System.Drawing.Point(0, 20)
        Me.dgFassaden.Margin = New System.Windows.Forms.Padding(0)
        Me.dgFassaden.MultiSelect = False
        Me.dgFassaden.Name = "dgFassaden"
        TORTERIO_RowHeadersDefaultCellStyleDG3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_RowHeadersDefaultCellStyleDG3.BackColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG3.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_RowHeadersDefaultCellStyleDG3.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_RowHeadersDefaultCellStyleDG3.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_RowHeadersDefaultCellStyleDG3.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG3.Theme = DefaultTheme1
        TORTERIO_RowHeadersDefaultCellStyleDG3.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgFassaden.RowHeadersDefaultCellStyle = TORTERIO_RowHeadersDefaultCellStyleDG3
        Me.dgFassaden.RowHeadersVisible = False
        Me.dgFassaden.RowHeadersWidth = 25
        Me.dgFassaden.RowTemplate.Height = 24
        Me.dgFassaden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFassaden.ShowEditingIcon = False
        Me.dgFassaden.Size = New System.Drawing.Size(789, 64)
        Me.dgFassaden.TabIndex = 117
        Me.dgFassaden.Theme = DefaultTheme1
        '
        'cmsFassade
        '
        Me.cmsFassade.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cmsFassade.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FassadeHinzufügenToolStripMenuItem})
        Me.cmsFassade.Name = "cmsFassade"
        Me.cmsFassade.Size = New System.Drawing.Size(195, 42)
        '
        'FassadeHinzufügenToolStripMenuItem
        '
        Me.FassadeHinzufügenToolStripMenuItem.Image = CType(resources.GetObject("FassadeHinzufügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FassadeHinzufügenToolStripMenuItem.Name = "FassadeHinzufügenToolStripMenuItem"
        Me.FassadeHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(194, 38)
        Me.FassadeHinzufügenToolStripMenuItem.Text = "Fassade hinzufügen"
        '
        'dgDach
        '
        Me.dgDach.AllowUserToAddRows = False
        Me.dgDach.AllowUserToDeleteRows = False
        Me.dgDach.AllowUserToOrderColumns = True
        Me.dgDach.AllowUserToResizeRows = False
        TORTERIO_AlternatingRowsDefaultCellStyleDG4.BackColor = System.Drawing.Color.FromArgb(245, 246, 246)
        TORTERIO_AlternatingRowsDefaultCellStyleDG4.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_AlternatingRowsDefaultCellStyleDG4.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_AlternatingRowsDefaultCellStyleDG4.Theme = DefaultTheme1
        Me.dgDach.AlternatingRowsDefaultCellStyle = TORTERIO_AlternatingRowsDefaultCellStyleDG4
        Me.dgDach.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgDach.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgDach.BackgroundColor = System.Drawing.Color.White
        Me.dgDach.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDach.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgDach.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.BackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.SelectionBackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.SelectionForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.Theme = DefaultTheme1
        TORTERIO_ColumnHeadersDefaultCellStyleDG4.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgDach.ColumnHeadersDefaultCellStyle = TORTERIO_ColumnHeadersDefaultCellStyleDG4
        Me.dgDach.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgDach, 2)
        Me.dgDach.ContextMenuStrip = Me.cmsDach
        TORTERIO_DefaultCellStyleDG4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_DefaultCellStyleDG4.BackColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG4.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_DefaultCellStyleDG4.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_DefaultCellStyleDG4.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_DefaultCellStyleDG4.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG4.Theme = DefaultTheme1
        TORTERIO_DefaultCellStyleDG4.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgDach.DefaultCellStyle = TORTERIO_DefaultCellStyleDG4
        Me.dgDach.EnableHeadersVisualStyles = False
        Me.dgDach.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgDach.GridColor = System.Drawing.Color.White
        Me.dgDach.Location = New System.Drawing.Point(0, 97)
        Me.dgDach.Margin = New System.Windows.Forms.Padding(0)
        Me.dgDach.MultiSelect = False
        Me.dgDach.Name = "dgDach"
        TORTERIO_RowHeadersDefaultCellStyleDG4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_RowHeadersDefaultCellStyleDG4.BackColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG4.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_RowHeadersDefaultCellStyleDG4.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_RowHeadersDefaultCellStyleDG4.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_RowHeadersDefaultCellStyleDG4.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG4.Theme = DefaultTheme1
        TORTERIO_RowHeadersDefaultCellStyleDG4.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgDach.RowHeadersDefaultCellStyle = TORTERIO_RowHeadersDefaultCellStyleDG4
        Me.dgDach.RowHeadersVisible = False
        Me.dgDach.RowHeadersWidth = 25
        Me.dgDach.RowTemplate.Height = 24
        Me.dgDach.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDach.ShowEditingIcon = False
        Me.dgDach.Size = New System.Drawing.Size(789, 151)
        Me.dgDach.TabIndex = 117
        Me.dgDach.Theme = DefaultTheme1
        '
        'cmsDach
        '
        Me.cmsDach.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cmsDach.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DachHinzufügenToolStripMenuItem})
        Me.cmsDach.Name = "cmsDach"
        Me.cmsDach.Size = New System.Drawing.Size(181, 42)
        '
        'DachHinzufügenToolStripMenuItem
        '
        Me.DachHinzufügenToolStripMenuItem.Image = CType(resources.GetObject("DachHinzufügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DachHinzufügenToolStripMenuItem.Name = "DachHinzufügenToolStripMenuItem"
        Me.DachHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(180, 38)
        Me.DachHinzufügenToolStripMenuItem.Text = "Dach hinzufügen"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.FlowLayoutPanel1.Controls.Add(Me.Label53)
        Me.FlowLayoutPanel1.Controls.Add(Me.lbSummeFassade)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 248)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(394, 25)
        Me.FlowLayoutPanel1.TabIndex = 118
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(3, 5)
        Me.Label53.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(88, 13)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Summe Fassade:"
        '
        'lbSummeFassade
        '
        Me.lbSummeFassade.AutoSize = True
        Me.lbSummeFassade.Location = New System.Drawing.Point(97, 5)
        Me.lbSummeFassade.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbSummeFassade.Name = "lbSummeFassade"
        Me.lbSummeFassade.Size = New System.Drawing.Size(90, 13)
        Me.lbSummeFassade.TabIndex = 1
        Me.lbSummeFassade.Text = "lbSummeFassade"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.FlowLayoutPanel2.Controls.Add(Me.Label54)
        Me.FlowLayoutPanel2.Controls.Add(Me.lbSummeDach)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(394, 248)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(395, 25)
        Me.FlowLayoutPanel2.TabIndex = 118
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(3, 5)
        Me.Label54.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(74, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Summe Dach:"
        '
        'lbSummeDach
        '
        Me.lbSummeDach.AutoSize = True
        Me.lbSummeDach.Location = New System.Drawing.Point(83, 5)
        Me.lbSummeDach.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbSummeDach.Name = "lbSummeDach"
        Me.lbSummeDach.Size = New System.Drawing.Size(76, 13)
        Me.lbSummeDach.TabIndex = 1
        Me.lbSummeDach.Text = "lbSummeDach"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label55, 2)
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label55.Location = New System.Drawing.Point(3, 237)
        Me.Label55.Margin = New System.Windows.Forms.Padding(3)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(89, 15)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "Instandhaltung"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label56, 2)
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label56.Location = New System.Drawing.Point(3, 214)
        Me.Label56.Margin = New System.Windows.Forms.Padding(3)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(67, 15)
        Me.Label56.TabIndex = 8
        Me.Label56.Text = "Verwaltung"
        '
        'cmbVerwaltung
        '
        Me.cmbVerwaltung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cmbVerwaltung, 2)
        Me.cmbVerwaltung.FormattingEnabled = True
        Me.cmbVerwaltung.Location = New System.Drawing.Point(163, 214)
        Me.cmbVerwaltung.Name = "cmbVerwaltung"
        Me.cmbVerwaltung.Size = New System.Drawing.Size(248, 21)
        Me.cmbVerwaltung.TabIndex = 136
        '
        'cmbInstandhaltung
        '
        Me.cmbInstandhaltung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.cmbInstandhaltung, 2)
        Me.cmbInstandhaltung.FormattingEnabled = True
        Me.cmbInstandhaltung.Location = New System.Drawing.Point(163, 237)
        Me.cmbInstandhaltung.Name = "cmbInstandhaltung"
        Me.cmbInstandhaltung.Size = New System.Drawing.Size(248, 21)
        Me.cmbInstandhaltung.TabIndex = 136
        '
        'tbEigentumText
        '
        Me.tbEigentumText.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbEigentumText.Location = New System.Drawing.Point(417, 191)
        Me.tbEigentumText.MaxLength = 250
        Me.tbEigentumText.Name = "tbEigentumText"
        Me.tbEigentumText.Size = New System.Drawing.Size(255, 20)
        Me.tbEigentumText.TabIndex = 137
        '
        'tbVerwaltungText
        '
        Me.tbVerwaltungText.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbVerwaltungText.Location = New System.Drawing.Point(417, 214)
        Me.tbVerwaltungText.MaxLength = 250
        Me.tbVerwaltungText.Name = "tbVerwaltungText"
        Me.tbVerwaltungText.Size = New System.Drawing.Size(255, 20)
        Me.tbVerwaltungText.TabIndex = 137
        '
        'tbInstandhaltungText
        '
        Me.tbInstandhaltungText.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbInstandhaltungText.Location = New System.Drawing.Point(417, 237)
        Me.tbInstandhaltungText.MaxLength = 250
        Me.tbInstandhaltungText.Name = "tbInstandhaltungText"
        Me.tbInstandhaltungText.Size = New System.Drawing.Size(255, 20)
        Me.tbInstandhaltungText.TabIndex = 137
        '
        'SplitContainer1
        '
        Me.tpanLiegAnVer.SetColumnSpan(Me.SplitContainer1, 6)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 1131)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgZusaetzlichePersonen)
        Me.SplitContainer1.Panel1MinSize = 400
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnObjektverantwortlicheUbertragen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdVerantwortliche)
        Me.SplitContainer1.Panel2MinSize = 150
        Me.SplitContainer1.Size = New System.Drawing.Size(789, 124)
        Me.SplitContainer1.SplitterDistance = 564
        Me.SplitContainer1.TabIndex = 139
        '
        'dgZusaetzlichePersonen
        '
        Me.dgZusaetzlichePersonen.AllowUserToAddRows = False
        Me.dgZusaetzlichePersonen.AllowUserToDeleteRows = False
        Me.dgZusaetzlichePersonen.AllowUserToResizeRows = False
        TORTERIO_AlternatingRowsDefaultCellStyleDG5.BackColor = System.Drawing.Color.FromArgb(245, 246, 246)
        TORTERIO_AlternatingRowsDefaultCellStyleDG5.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_AlternatingRowsDefaultCellStyleDG5.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_AlternatingRowsDefaultCellStyleDG5.Theme = DefaultTheme1
        Me.dgZusaetzlichePersonen.AlternatingRowsDefaultCellStyle = TORTERIO_AlternatingRowsDefaultCellStyleDG5
        Me.dgZusaetzlichePersonen.BackgroundColor = System.Drawing.Color.White
        Me.dgZusaetzlichePersonen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgZusaetzlichePersonen.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgZusaetzlichePersonen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.BackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.SelectionBackColor = System.Drawing.Color.FromArgb(241, 241, 242)
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.SelectionForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.Theme = DefaultTheme1
        TORTERIO_ColumnHeadersDefaultCellStyleDG5.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgZusaetzlichePersonen.ColumnHeadersDefaultCellStyle = TORTERIO_ColumnHeadersDefaultCellStyleDG5
        Me.dgZusaetzlichePersonen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        TORTERIO_DefaultCellStyleDG5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_DefaultCellStyleDG5.BackColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG5.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_DefaultCellStyleDG5.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_DefaultCellStyleDG5.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_DefaultCellStyleDG5.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_DefaultCellStyleDG5.Theme = DefaultTheme1
        TORTERIO_DefaultCellStyleDG5.WrapMode = System.Windows.Forms.DataGridViewTriState.False
        Me.dgZusaetzlichePersonen.DefaultCellStyle = TORTERIO_DefaultCellStyleDG5
        Me.dgZusaetzlichePersonen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgZusaetzlichePersonen.EnableHeadersVisualStyles = False
        Me.dgZusaetzlichePersonen.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgZusaetzlichePersonen.GridColor = System.Drawing.Color.White
        Me.dgZusaetzlichePersonen.Location = New System.Drawing.Point(0, 0)
        Me.dgZusaetzlichePersonen.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.dgZusaetzlichePersonen.MultiSelect = False
        Me.dgZusaetzlichePersonen.Name = "dgZusaetzlichePersonen"
        TORTERIO_RowHeadersDefaultCellStyleDG5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_RowHeadersDefaultCellStyleDG5.BackColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG5.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_RowHeadersDefaultCellStyleDG5.ForeColor = System.Drawing.Color.FromArgb(35, 31, 32)
        TORTERIO_RowHeadersDefaultCellStyleDG5.SelectionBackColor = System.Drawing.Color.FromArgb(31, 121, 255)
        TORTERIO_RowHeadersDefaultCellStyleDG5.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG5.Theme = DefaultTheme1
        TORTERIO_RowHeadersDefaultCellStyleDG5.WrapMode = System.Windows.Forms.DataGridViewTriState.True
        Me.dgZusaetzlichePersonen.RowHeadersDefaultCellStyle = TORTERIO_RowHeadersDefaultCellStyleDG5
        Me.dgZusaetzlichePersonen.RowHeadersVisible = False
        Me.dgZusaetzlichePersonen.RowHeadersWidth = 25
        Me.dgZusaetzlichePersonen.RowTemplate.Height = 24
        Me.dgZusaetzlichePersonen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZusaetzlichePersonen.ShowEditingIcon = False
        Me.dgZusaetzlichePersonen.Size = New System.Drawing.Size(564, 124)
        Me.dgZusaetzlichePersonen.TabIndex = 138
        Me.dgZusaetzlichePersonen.Theme = DefaultTheme1
        '
        'btnObjektverantwortlicheUbertragen
        '
        Me.btnObjektverantwortlicheUbertragen.Location = New System.Drawing.Point(14, 26)
        Me.btnObjektverantwortlicheUbertragen.Name = "btnObjektverantwortlicheUbertragen"
        Me.btnObjektverantwortlicheUbertragen.Size = New System.Drawing.Size(195, 23)
        Me.btnObjektverantwortlicheUbertragen.TabIndex = 126
        Me.btnObjektverantwortlicheUbertragen.Text = "Objektverantwortliche übertragen"
        Me.ToolTipMain.SetToolTip(Me.btnObjektverantwortlicheUbertragen, "Bestimmte Objektverantwortliche von diesem Objekt auf andere Objekte kopieren")
        Me.btnObjektverantwortlicheUbertragen.UseVisualStyleBackColor = True
        '
        'cmdVerantwortliche
        '
        Me.cmdVerantwortliche.Location = New System.Drawing.Point(14, 0)
        Me.cmdVerantwortliche.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdVerantwortliche.Name = "cmdVerantwortliche"
        Me.cmdVerantwortliche.Size = New System.Drawing.Size(195, 23)
        Me.cmdVerantwortliche.TabIndex = 125
        Me.cmdVerantwortliche.Text = "Zusätzliche Personenbeschreibung"
        Me.cmdVerantwortliche.UseVisualStyleBackColor = True
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(764, 499)
        Me.cmdHelp.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(31, 23)
        Me.cmdHelp.TabIndex = 50
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkAufgelassen, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.dtpAufgelassen, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(414, 30)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(261, 23)
        Me.TableLayoutPanel2.TabIndex = 140
        '
        'chkAufgelassen
        '
        Me.chkAufgelassen.AutoSize = True
        Me.chkAufgelassen.Location = New System.Drawing.Point(3, 3)
        Me.chkAufgelassen.Name = "chkAufgelassen"
        Me.chkAufgelassen.Size = New System.Drawing.Size(84, 17)
        Me.chkAufgelassen.TabIndex = 129
        Me.chkAufgelassen.Text = "Aufgelassen"
        Me.chkAufgelassen.UseVisualStyleBackColor = True
        '
        'dtpAufgelassen
        '
        Me.dtpAufgelassen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpAufgelassen.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpAufgelassen.Location = New System.Drawing.Point(164, 3)
        Me.dtpAufgelassen.Name = "dtpAufgelassen"
        Me.dtpAufgelassen.ShowCheckBox = True
        Me.dtpAufgelassen.Size = New System.Drawing.Size(94, 20)
        Me.dtpAufgelassen.TabIndex = 130
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label57, 2)
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label57.Location = New System.Drawing.Point(3, 283)
        Me.Label57.Margin = New System.Windows.Forms.Padding(3)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(119, 15)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "Vorsteuer (VST) in %"
        '
        'tbVST
        '
        Me.tbVST.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.tbVST, 2)
        Me.tbVST.Location = New System.Drawing.Point(163, 283)
        Me.tbVST.Name = "tbVST"
        Me.tbVST.Size = New System.Drawing.Size(248, 20)
        Me.tbVST.TabIndex = 141
        '
        'cb_dok_ausblenden
        '
        Me.cb_dok_ausblenden.AutoSize = True
        Me.cb_dok_ausblenden.Checked = True
        Me.cb_dok_ausblenden.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tpanLiegAnVer.SetColumnSpan(Me.cb_dok_ausblenden, 2)
        Me.cb_dok_ausblenden.Location = New System.Drawing.Point(163, 2476)
        Me.cb_dok_ausblenden.Name = "cb_dok_ausblenden"
        Me.cb_dok_ausblenden.Size = New System.Drawing.Size(222, 17)
        Me.cb_dok_ausblenden.TabIndex = 10015
        Me.cb_dok_ausblenden.Text = "Nicht verwendete Kategorien ausblenden"
        Me.cb_dok_ausblenden.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Label58)
        Me.FlowLayoutPanel3.Controls.Add(Me.txtBezKurz)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(414, 53)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(261, 23)
        Me.FlowLayoutPanel3.TabIndex = 10016
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label58.Location = New System.Drawing.Point(3, 3)
        Me.Label58.Margin = New System.Windows.Forms.Padding(3)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(53, 15)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Kurzbez."
        '
        'txtBezKurz
        '
        Me.txtBezKurz.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtBezKurz.Location = New System.Drawing.Point(3, 24)
        Me.txtBezKurz.Name = "txtBezKurz"
        Me.txtBezKurz.Size = New System.Drawing.Size(202, 20)
        Me.txtBezKurz.TabIndex = 3
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(3, 346)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(55, 13)
        Me.Label60.TabIndex = 10020
        Me.Label60.Text = "WEB-Link"
        '
        'txtWebLink
        '
        Me.txtWebLink.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtWebLink, 2)
        Me.txtWebLink.Location = New System.Drawing.Point(162, 348)
        Me.txtWebLink.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWebLink.Name = "txtWebLink"
        Me.txtWebLink.Size = New System.Drawing.Size(250, 20)
        Me.txtWebLink.TabIndex = 10021
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtAnmerkung, 2)
        Me.txtAnmerkung.Location = New System.Drawing.Point(163, 371)
        Me.txtAnmerkung.Margin = New System.Windows.Forms.Padding(3, 5, 3, 1)
        Me.txtAnmerkung.Multiline = True
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.tpanLiegAnVer.SetRowSpan(Me.txtAnmerkung, 3)
        Me.txtAnmerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAnmerkung.Size = New System.Drawing.Size(248, 54)
        Me.txtAnmerkung.TabIndex = 10024
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.tpanLiegAnVer.SetColumnSpan(Me.Label62, 2)
        Me.Label62.Location = New System.Drawing.Point(3, 426)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(109, 13)
        Me.Label62.TabIndex = 10023
        Me.Label62.Text = "Techn. Beschreibung"
        '
        'txtTBeschreibung
        '
        Me.txtTBeschreibung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tpanLiegAnVer.SetColumnSpan(Me.txtTBeschreibung, 2)
        Me.txtTBeschreibung.Location = New System.Drawing.Point(163, 429)
        Me.txtTBeschreibung.Multiline = True
        Me.txtTBeschreibung.Name = "txtTBeschreibung"
        Me.tpanLiegAnVer.SetRowSpan(Me.txtTBeschreibung, 3)
        Me.txtTBeschreibung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTBeschreibung.Size = New System.Drawing.Size(248, 57)
        Me.txtTBeschreibung.TabIndex = 10025
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(3, 366)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(61, 13)
        Me.Label61.TabIndex = 10022
        Me.Label61.Text = "Anmerkung"
        '
        'flpAdressContainer
        '
        Me.flpAdressContainer.Controls.Add(Me.tbAdressId)
        Me.flpAdressContainer.Controls.Add(Me.btnAdressaenderung)
        Me.flpAdressContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpAdressContainer.Location = New System.Drawing.Point(414, 99)
        Me.flpAdressContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.flpAdressContainer.Name = "flpAdressContainer"
        Me.flpAdressContainer.Size = New System.Drawing.Size(261, 23)
        Me.flpAdressContainer.TabIndex = 10027
        '
        'tbAdressId
        '
        Me.tbAdressId.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbAdressId.Location = New System.Drawing.Point(3, 0)
        Me.tbAdressId.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tbAdressId.Name = "tbAdressId"
        Me.tbAdressId.ReadOnly = True
        Me.tbAdressId.Size = New System.Drawing.Size(136, 20)
        Me.tbAdressId.TabIndex = 0
        '
        'btnAdressaenderung
        '
        Me.btnAdressaenderung.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAdressaenderung.Location = New System.Drawing.Point(145, 0)
        Me.btnAdressaenderung.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnAdressaenderung.Name = "btnAdressaenderung"
        Me.btnAdressaenderung.Size = New System.Drawing.Size(95, 21)
        Me.btnAdressaenderung.TabIndex = 10026
        Me.btnAdressaenderung.Text = "Adressenliste"
        Me.btnAdressaenderung.UseVisualStyleBackColor = True
        '
        'cmnuNAdrs
        '
        Me.cmnuNAdrs.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cmnuNAdrs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteAdr})
        Me.cmnuNAdrs.Name = "cmnuNAdrs"
        Me.cmnuNAdrs.Size = New System.Drawing.Size(119, 26)
        '
        'mnuDeleteAdr
        '
        Me.mnuDeleteAdr.Name = "mnuDeleteAdr"
        Me.mnuDeleteAdr.Size = New System.Drawing.Size(118, 22)
        Me.mnuDeleteAdr.Text = "Löschen"
        '
        'panLiegAnVerControls
        '
        Me.panLiegAnVerControls.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.panLiegAnVerControls.Controls.Add(Me.cmdCancel)
        Me.panLiegAnVerControls.Controls.Add(Me.cmdSave)
        Me.panLiegAnVerControls.Controls.Add(Me.cmdFinalize)
        Me.panLiegAnVerControls.Location = New System.Drawing.Point(492, 2868)
        Me.panLiegAnVerControls.Name = "panLiegAnVerControls"
        Me.panLiegAnVerControls.Size = New System.Drawing.Size(324, 26)
        Me.panLiegAnVerControls.TabIndex = 7
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdCancel.Location = New System.Drawing.Point(178, 0)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(131, 24)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Bearbeitung abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdSave.Location = New System.Drawing.Point(89, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(83, 24)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdFinalize
        '
        Me.cmdFinalize.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdFinalize.Location = New System.Drawing.Point(0, 0)
        Me.cmdFinalize.Name = "cmdFinalize"
        Me.cmdFinalize.Size = New System.Drawing.Size(83, 24)
        Me.cmdFinalize.TabIndex = 0
        Me.cmdFinalize.Text = "Abschließen"
        Me.cmdFinalize.UseVisualStyleBackColor = True
        '
        'ToolTipMain
        '
        Me.ToolTipMain.AutomaticDelay = 0
        Me.ToolTipMain.AutoPopDelay = 10000
        Me.ToolTipMain.InitialDelay = 0
        Me.ToolTipMain.IsBalloon = True
        Me.ToolTipMain.ReshowDelay = 0
        Me.ToolTipMain.ShowAlways = True
        Me.ToolTipMain.ToolTipTitle = "Brandschutz"
        '
        'errPro
        '
        Me.errPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errPro.ContainerControl = Me
        '
        'warnPro
        '
        Me.warnPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.warnPro.ContainerControl = Me
        Me.warnPro.Icon = CType(resources.GetObject("warnPro.Icon"), System.Drawing.Icon)
        '
        'panTabControl
        '
        Me.panTabControl.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.panTabControl.AutoScroll = True
        Me.panTabControl.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.panTabControl.Controls.Add(Me.TableLayoutPanel3)
        Me.panTabControl.Controls.Add(Me.tpanLiegAnVer)
        Me.panTabControl.Location = New System.Drawing.Point(1, 1)
        Me.panTabControl.Name = "panTabControl"
        Me.panTabControl.Size = New System.Drawing.Size(818, 2860)
        Me.panTabControl.TabIndex = 50
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.cmdHelpPDFDirekt, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lbUeberschrift, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(6, 2)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(795, 26)
        Me.TableLayoutPanel3.TabIndex = 53
        '
        'cmdHelpPDFDirekt
        '
        Me.cmdHelpPDFDirekt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdHelpPDFDirekt.Image = CType(resources.GetObject("cmdHelpPDFDirekt.Image"), System.Drawing.Image)
        Me.cmdHelpPDFDirekt.Location = New System.Drawing.Point(768, 0)
        Me.cmdHelpPDFDirekt.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.cmdHelpPDFDirekt.Name = "cmdHelpPDFDirekt"
        Me.cmdHelpPDFDirekt.Size = New System.Drawing.Size(24, 23)
        Me.cmdHelpPDFDirekt.TabIndex = 52
        Me.cmdHelpPDFDirekt.UseVisualStyleBackColor = True
        '
        'lbUeberschrift
        '
        Me.lbUeberschrift.AutoSize = True
        Me.lbUeberschrift.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.lbUeberschrift.Location = New System.Drawing.Point(3, 5)
        Me.lbUeberschrift.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbUeberschrift.Name = "lbUeberschrift"
        Me.lbUeberschrift.Size = New System.Drawing.Size(138, 17)
        Me.lbUeberschrift.TabIndex = 51
        Me.lbUeberschrift.Text = "Objektbearbeitung"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "BTID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "BTID"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "BTNR"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bauteilnr."
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "BAUJAHR"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Baujahr"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "BESCHR"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Beschreibung"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 250
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn5.HeaderText = ""
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 10
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'ObjektEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.panTabControl)
        Me.Controls.Add(Me.panLiegAnVerControls)
        Me.MinimumSize = New System.Drawing.Size(620, 300)
        Me.Name = "ObjektEdit"
        Me.Size = New System.Drawing.Size(819, 2900)
        Me.tpanLiegAnVer.ResumeLayout(False)
        Me.tpanLiegAnVer.PerformLayout()
        Me.cmnuDoc.ResumeLayout(False)
        CType(Me.dgBT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsOpenPlan.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.dgNebenadressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.dgFassaden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFassade.ResumeLayout(False)
        CType(Me.dgDach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDach.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgZusaetzlichePersonen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.flpAdressContainer.ResumeLayout(False)
        Me.flpAdressContainer.PerformLayout()
        Me.cmnuNAdrs.ResumeLayout(False)
        Me.panLiegAnVerControls.ResumeLayout(False)
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.warnPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTabControl.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
