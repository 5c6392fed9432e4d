<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGrstZuw
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TORTERIO_AlternatingRowsDefaultCellStyleDG1 As TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG = New TORTERIO.TORTERIO_AlternatingRowsDefaultCellStyleDG()
        Dim DefaultTheme1 As TORTERIO.TORTERIO_Theming.Themes.DefaultTheme = New TORTERIO.TORTERIO_Theming.Themes.DefaultTheme()
        Dim TORTERIO_ColumnHeadersDefaultCellStyleDG1 As TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_ColumnHeadersDefaultCellStyleDG()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim TORTERIO_RowHeadersDefaultCellStyleDG1 As TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG = New TORTERIO.TORTERIO_RowHeadersDefaultCellStyleDG()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGrstZuw))
        Me.panGRST = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lnklblZuwGRST = New System.Windows.Forms.LinkLabel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.dgGrst = New TORTERIO.TORTERIO_DataGridView()
        Me.BEZNAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AutoId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GEMNAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KGBEZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KGNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBEZGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKGKG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.eznr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gstnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AbschnittAnz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sumflaeche = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Eigentuemer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInVerkauf = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colInVerkaufData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.manuell = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LiegID_man = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Widmung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fläche1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Widmung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fläche2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Widmung3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bebaut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.BebauteFläche = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BPlan = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.maxGFZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblGrstZugewCap = New System.Windows.Forms.Label()
        Me.cmnuGRSTList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRemGRST = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddGRST = New System.Windows.Forms.ToolStripMenuItem()
        Me.LROOE = New GarlaRen.LROOE()
        Me.LROOEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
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
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panGRST.SuspendLayout()
        CType(Me.dgGrst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuGRSTList.SuspendLayout()
        CType(Me.LROOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LROOEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panGRST
        '
        Me.panGRST.BackColor = System.Drawing.Color.White
        Me.panGRST.Controls.Add(Me.btnSave)
        Me.panGRST.Controls.Add(Me.lnklblZuwGRST)
        Me.panGRST.Controls.Add(Me.cmdClose)
        Me.panGRST.Controls.Add(Me.dgGrst)
        Me.panGRST.Controls.Add(Me.lblGrstZugewCap)
        Me.panGRST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panGRST.Location = New System.Drawing.Point(0, 0)
        Me.panGRST.Name = "panGRST"
        Me.panGRST.Size = New System.Drawing.Size(1383, 425)
        Me.panGRST.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = My.Resources.Resources.icon_save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnSave.Location = New System.Drawing.Point(1214, 397)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Speichern"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lnklblZuwGRST
        '
        Me.lnklblZuwGRST.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnklblZuwGRST.AutoSize = True
        Me.lnklblZuwGRST.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblZuwGRST.Location = New System.Drawing.Point(12, 401)
        Me.lnklblZuwGRST.Name = "lnklblZuwGRST"
        Me.lnklblZuwGRST.Size = New System.Drawing.Size(141, 15)
        Me.lnklblZuwGRST.TabIndex = 3
        Me.lnklblZuwGRST.TabStop = True
        Me.lnklblZuwGRST.Text = "Grundstücke zuweisen..."
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(1300, 397)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Abbrechen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'dgGrst
        '
        Me.dgGrst.AllowUserToDeleteRows = False
        Me.dgGrst.AllowUserToResizeRows = False
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_AlternatingRowsDefaultCellStyleDG1.Theme = DefaultTheme1
        Me.dgGrst.AlternatingRowsDefaultCellStyle = TORTERIO_AlternatingRowsDefaultCellStyleDG1
        Me.dgGrst.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgGrst.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgGrst.BackgroundColor = System.Drawing.Color.White
        Me.dgGrst.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgGrst.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgGrst.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer))
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.Theme = DefaultTheme1
        TORTERIO_ColumnHeadersDefaultCellStyleDG1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGrst.ColumnHeadersDefaultCellStyle = TORTERIO_ColumnHeadersDefaultCellStyleDG1
        Me.dgGrst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGrst.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BEZNAME, Me.AutoId, Me.GEMNAME, Me.KGBEZ, Me.KGNR, Me.colBEZGEM, Me.colKGKG, Me.eznr, Me.gstnr, Me.AbschnittAnz, Me.sumflaeche, Me.Eigentuemer, Me.colBemerkung, Me.colInVerkauf, Me.colInVerkaufData, Me.manuell, Me.LiegID_man, Me.Widmung1, Me.Fläche1, Me.Widmung2, Me.Fläche2, Me.Widmung3, Me.Bebaut, Me.BebauteFläche, Me.REK, Me.BPlan, Me.maxGFZ, Me.Bemerkung1, Me.Bemerkung2})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGrst.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgGrst.EnableHeadersVisualStyles = False
        Me.dgGrst.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.dgGrst.GridColor = System.Drawing.Color.White
        Me.dgGrst.Location = New System.Drawing.Point(6, 32)
        Me.dgGrst.MultiSelect = False
        Me.dgGrst.Name = "dgGrst"
        Me.dgGrst.ReadOnly = True
        TORTERIO_RowHeadersDefaultCellStyleDG1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        TORTERIO_RowHeadersDefaultCellStyleDG1.BackColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG1.Font = New System.Drawing.Font("Arial", 9.0!)
        TORTERIO_RowHeadersDefaultCellStyleDG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(32, Byte), Integer))
        TORTERIO_RowHeadersDefaultCellStyleDG1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(255, Byte), Integer))
        TORTERIO_RowHeadersDefaultCellStyleDG1.SelectionForeColor = System.Drawing.Color.White
        TORTERIO_RowHeadersDefaultCellStyleDG1.Theme = DefaultTheme1
        TORTERIO_RowHeadersDefaultCellStyleDG1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGrst.RowHeadersDefaultCellStyle = TORTERIO_RowHeadersDefaultCellStyleDG1
        Me.dgGrst.RowHeadersVisible = False
        Me.dgGrst.RowHeadersWidth = 25
        Me.dgGrst.RowTemplate.Height = 24
        Me.dgGrst.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGrst.Size = New System.Drawing.Size(1365, 359)
        Me.dgGrst.TabIndex = 1
        Me.dgGrst.Theme = DefaultTheme1
        '
        'BEZNAME
        '
        Me.BEZNAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.BEZNAME.DataPropertyName = "BEZNAME"
        Me.BEZNAME.FillWeight = 16.31351!
        Me.BEZNAME.HeaderText = "Bezirk"
        Me.BEZNAME.MinimumWidth = 30
        Me.BEZNAME.Name = "BEZNAME"
        Me.BEZNAME.ReadOnly = True
        Me.BEZNAME.Width = 66
        '
        'AutoId
        '
        Me.AutoId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.AutoId.DataPropertyName = "AutoID"
        Me.AutoId.HeaderText = "Auto ID Manuell"
        Me.AutoId.MinimumWidth = 6
        Me.AutoId.Name = "AutoId"
        Me.AutoId.ReadOnly = True
        Me.AutoId.Visible = False
        '
        'GEMNAME
        '
        Me.GEMNAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.GEMNAME.DataPropertyName = "GEMNAME"
        Me.GEMNAME.FillWeight = 10.51457!
        Me.GEMNAME.HeaderText = "Gemeinde"
        Me.GEMNAME.MinimumWidth = 6
        Me.GEMNAME.Name = "GEMNAME"
        Me.GEMNAME.ReadOnly = True
        Me.GEMNAME.Width = 87
        '
        'KGBEZ
        '
        Me.KGBEZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.KGBEZ.DataPropertyName = "KGBEZ"
        Me.KGBEZ.FillWeight = 10.51457!
        Me.KGBEZ.HeaderText = "Katastralgemeinde"
        Me.KGBEZ.MinimumWidth = 6
        Me.KGBEZ.Name = "KGBEZ"
        Me.KGBEZ.ReadOnly = True
        Me.KGBEZ.Width = 138
        '
        'KGNR
        '
        Me.KGNR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.KGNR.DataPropertyName = "KGNR"
        Me.KGNR.FillWeight = 10.51457!
        Me.KGNR.HeaderText = "KGNR"
        Me.KGNR.MinimumWidth = 6
        Me.KGNR.Name = "KGNR"
        Me.KGNR.ReadOnly = True
        Me.KGNR.ToolTipText = "Katastralgemeindenummer"
        Me.KGNR.Width = 62
        '
        'colBEZGEM
        '
        Me.colBEZGEM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colBEZGEM.DataPropertyName = "bezgem"
        Me.colBEZGEM.HeaderText = "Bezirk/Gemeinde"
        Me.colBEZGEM.MinimumWidth = 6
        Me.colBEZGEM.Name = "colBEZGEM"
        Me.colBEZGEM.ReadOnly = True
        Me.colBEZGEM.Visible = False
        '
        'colKGKG
        '
        Me.colKGKG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colKGKG.DataPropertyName = "kgkg"
        Me.colKGKG.HeaderText = "KG Nr/Name"
        Me.colKGKG.MinimumWidth = 6
        Me.colKGKG.Name = "colKGKG"
        Me.colKGKG.ReadOnly = True
        Me.colKGKG.Visible = False
        '
        'eznr
        '
        Me.eznr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.eznr.DataPropertyName = "eznr"
        Me.eznr.FillWeight = 10.51457!
        Me.eznr.HeaderText = "Einlagezahl"
        Me.eznr.MinimumWidth = 6
        Me.eznr.Name = "eznr"
        Me.eznr.ReadOnly = True
        Me.eznr.Width = 94
        '
        'gstnr
        '
        Me.gstnr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.gstnr.DataPropertyName = "gstnr"
        Me.gstnr.FillWeight = 10.51457!
        Me.gstnr.HeaderText = "Grundstücksnr."
        Me.gstnr.MinimumWidth = 6
        Me.gstnr.Name = "gstnr"
        Me.gstnr.ReadOnly = True
        Me.gstnr.Width = 117
        '
        'AbschnittAnz
        '
        Me.AbschnittAnz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.AbschnittAnz.DataPropertyName = "AbschnittAnz"
        Me.AbschnittAnz.FillWeight = 10.51457!
        Me.AbschnittAnz.HeaderText = "Abschnitte"
        Me.AbschnittAnz.MinimumWidth = 6
        Me.AbschnittAnz.Name = "AbschnittAnz"
        Me.AbschnittAnz.ReadOnly = True
        Me.AbschnittAnz.Width = 91
        '
        'sumflaeche
        '
        Me.sumflaeche.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.sumflaeche.DataPropertyName = "sumflaeche"
        Me.sumflaeche.FillWeight = 10.51457!
        Me.sumflaeche.HeaderText = "Fläche(m²)"
        Me.sumflaeche.MinimumWidth = 6
        Me.sumflaeche.Name = "sumflaeche"
        Me.sumflaeche.ReadOnly = True
        Me.sumflaeche.Width = 90
        '
        'Eigentuemer
        '
        Me.Eigentuemer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Eigentuemer.DataPropertyName = "EIGENTUEMER"
        Me.Eigentuemer.FillWeight = 11.92818!
        Me.Eigentuemer.HeaderText = "Eigentümer"
        Me.Eigentuemer.MinimumWidth = 6
        Me.Eigentuemer.Name = "Eigentuemer"
        Me.Eigentuemer.ReadOnly = True
        Me.Eigentuemer.Width = 95
        '
        'colBemerkung
        '
        Me.colBemerkung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colBemerkung.DataPropertyName = "Bemerkung"
        Me.colBemerkung.FillWeight = 152.7655!
        Me.colBemerkung.HeaderText = "Bemerkung"
        Me.colBemerkung.MinimumWidth = 6
        Me.colBemerkung.Name = "colBemerkung"
        Me.colBemerkung.ReadOnly = True
        Me.colBemerkung.Width = 96
        '
        'colInVerkauf
        '
        Me.colInVerkauf.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colInVerkauf.DataPropertyName = "inverkaufbool"
        Me.colInVerkauf.FalseValue = "0"
        Me.colInVerkauf.FillWeight = 146.1929!
        Me.colInVerkauf.HeaderText = "In Verkauf"
        Me.colInVerkauf.IndeterminateValue = "2"
        Me.colInVerkauf.MinimumWidth = 6
        Me.colInVerkauf.Name = "colInVerkauf"
        Me.colInVerkauf.ReadOnly = True
        Me.colInVerkauf.TrueValue = "1"
        Me.colInVerkauf.Width = 61
        '
        'colInVerkaufData
        '
        Me.colInVerkaufData.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colInVerkaufData.DataPropertyName = "inverkauf"
        Me.colInVerkaufData.HeaderText = "InVerkaufData"
        Me.colInVerkaufData.MinimumWidth = 6
        Me.colInVerkaufData.Name = "colInVerkaufData"
        Me.colInVerkaufData.ReadOnly = True
        Me.colInVerkaufData.Visible = False
        '
        'manuell
        '
        Me.manuell.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.manuell.DataPropertyName = "manuell"
        Me.manuell.FalseValue = ""
        Me.manuell.HeaderText = "Manuell"
        Me.manuell.MinimumWidth = 6
        Me.manuell.Name = "manuell"
        Me.manuell.ReadOnly = True
        Me.manuell.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.manuell.ToolTipText = "Zeigt an, ob das Grundstück manuell zugewiesen wurde"
        Me.manuell.TrueValue = ""
        Me.manuell.Visible = False
        '
        'LiegID_man
        '
        Me.LiegID_man.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.LiegID_man.DataPropertyName = "LiegID"
        Me.LiegID_man.HeaderText = "Lieg ID"
        Me.LiegID_man.MinimumWidth = 6
        Me.LiegID_man.Name = "LiegID_man"
        Me.LiegID_man.ReadOnly = True
        Me.LiegID_man.Visible = False
        '
        'Widmung1
        '
        Me.Widmung1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Widmung1.DataPropertyName = "widmung1"
        Me.Widmung1.HeaderText = "Widmung 1"
        Me.Widmung1.Name = "Widmung1"
        Me.Widmung1.ReadOnly = True
        Me.Widmung1.Width = 86
        '
        'Fläche1
        '
        Me.Fläche1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Fläche1.DataPropertyName = "fläche1"
        Me.Fläche1.HeaderText = "Fläche 1"
        Me.Fläche1.Name = "Fläche1"
        Me.Fläche1.ReadOnly = True
        Me.Fläche1.Width = 71
        '
        'Widmung2
        '
        Me.Widmung2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Widmung2.DataPropertyName = "widmung2"
        Me.Widmung2.HeaderText = "Widmung 2"
        Me.Widmung2.Name = "Widmung2"
        Me.Widmung2.ReadOnly = True
        Me.Widmung2.Width = 86
        '
        'Fläche2
        '
        Me.Fläche2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Fläche2.DataPropertyName = "fläche2"
        Me.Fläche2.HeaderText = "Fläche 2"
        Me.Fläche2.Name = "Fläche2"
        Me.Fläche2.ReadOnly = True
        Me.Fläche2.Width = 71
        '
        'Widmung3
        '
        Me.Widmung3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Widmung3.DataPropertyName = "widmung3"
        Me.Widmung3.HeaderText = "Widmung 3"
        Me.Widmung3.Name = "Widmung3"
        Me.Widmung3.ReadOnly = True
        Me.Widmung3.Width = 86
        '
        'Bebaut
        '
        Me.Bebaut.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Bebaut.DataPropertyName = "bebaut"
        Me.Bebaut.HeaderText = "Bebaut"
        Me.Bebaut.Name = "Bebaut"
        Me.Bebaut.ReadOnly = True
        Me.Bebaut.Width = 51
        '
        'BebauteFläche
        '
        Me.BebauteFläche.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.BebauteFläche.DataPropertyName = "bebauteFläche"
        Me.BebauteFläche.HeaderText = "BebauteFläche (m²)"
        Me.BebauteFläche.Name = "BebauteFläche"
        Me.BebauteFläche.ReadOnly = True
        Me.BebauteFläche.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BebauteFläche.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BebauteFläche.Width = 109
        '
        'REK
        '
        Me.REK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.REK.DataPropertyName = "rek"
        Me.REK.HeaderText = "REK"
        Me.REK.Name = "REK"
        Me.REK.ReadOnly = True
        Me.REK.Width = 53
        '
        'BPlan
        '
        Me.BPlan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.BPlan.DataPropertyName = "bplan"
        Me.BPlan.HeaderText = "B-Plan"
        Me.BPlan.Name = "BPlan"
        Me.BPlan.ReadOnly = True
        Me.BPlan.Width = 48
        '
        'maxGFZ
        '
        Me.maxGFZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.maxGFZ.DataPropertyName = "maxGFZ"
        Me.maxGFZ.HeaderText = "max. GFZ"
        Me.maxGFZ.Name = "maxGFZ"
        Me.maxGFZ.ReadOnly = True
        Me.maxGFZ.Width = 76
        '
        'Bemerkung1
        '
        Me.Bemerkung1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Bemerkung1.DataPropertyName = "Bemerkung1"
        Me.Bemerkung1.HeaderText = "Bemerkung1"
        Me.Bemerkung1.Name = "Bemerkung1"
        Me.Bemerkung1.ReadOnly = True
        Me.Bemerkung1.Width = 103
        '
        'Bemerkung2
        '
        Me.Bemerkung2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Bemerkung2.DataPropertyName = "Bemerkung2"
        Me.Bemerkung2.HeaderText = "Bemerkung2"
        Me.Bemerkung2.Name = "Bemerkung2"
        Me.Bemerkung2.ReadOnly = True
        Me.Bemerkung2.Width = 103
        '
        'lblGrstZugewCap
        '
        Me.lblGrstZugewCap.AutoSize = True
        Me.lblGrstZugewCap.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrstZugewCap.Location = New System.Drawing.Point(3, 10)
        Me.lblGrstZugewCap.Name = "lblGrstZugewCap"
        Me.lblGrstZugewCap.Size = New System.Drawing.Size(161, 14)
        Me.lblGrstZugewCap.TabIndex = 0
        Me.lblGrstZugewCap.Text = "Zugewiesene Grundstücke:"
        '
        'cmnuGRSTList
        '
        Me.cmnuGRSTList.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmnuGRSTList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemGRST, Me.ToolStripSeparator1, Me.mnuAddGRST})
        Me.cmnuGRSTList.Name = "cmnuGRSTList"
        Me.cmnuGRSTList.Size = New System.Drawing.Size(202, 54)
        '
        'mnuRemGRST
        '
        Me.mnuRemGRST.Name = "mnuRemGRST"
        Me.mnuRemGRST.Size = New System.Drawing.Size(201, 22)
        Me.mnuRemGRST.Text = "Zuweisung Löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'mnuAddGRST
        '
        Me.mnuAddGRST.Name = "mnuAddGRST"
        Me.mnuAddGRST.Size = New System.Drawing.Size(201, 22)
        Me.mnuAddGRST.Text = "Grundstücke zuweisen..."
        '
        'LROOE
        '
        Me.LROOE.DataSetName = "LROOE"
        Me.LROOE.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'LROOEBindingSource
        '
        Me.LROOEBindingSource.DataSource = Me.LROOE
        Me.LROOEBindingSource.Position = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "BEZNAME"
        Me.DataGridViewTextBoxColumn1.FillWeight = 16.31351!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bezirk"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 67
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "AutoID"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Gemeinde"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 123
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "kgnr"
        Me.DataGridViewTextBoxColumn3.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Katastralgemeinde"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 88
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "KGBEZ"
        Me.DataGridViewTextBoxColumn4.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn4.HeaderText = "KGNR"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 136
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "bezgem"
        Me.DataGridViewTextBoxColumn5.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn5.HeaderText = "Bezirk/Gemeinde"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ToolTipText = "Katastralgemeindenummer"
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 67
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "kgkg"
        Me.DataGridViewTextBoxColumn6.HeaderText = "KG Nr/Name"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 129
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "eznr"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Einlagezahl"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 104
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "gstnr"
        Me.DataGridViewTextBoxColumn8.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn8.HeaderText = "Grundstücksnr."
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 97
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "AbschnittAnz"
        Me.DataGridViewTextBoxColumn9.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn9.HeaderText = "Abschnitte"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 118
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "sumflaeche"
        Me.DataGridViewTextBoxColumn10.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn10.HeaderText = "Fläche(m²)"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 92
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "inverkauf"
        Me.DataGridViewTextBoxColumn11.FillWeight = 10.51457!
        Me.DataGridViewTextBoxColumn11.HeaderText = "InVerkaufData"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        Me.DataGridViewTextBoxColumn11.Width = 91
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "EIGENTUEMER"
        Me.DataGridViewTextBoxColumn12.FillWeight = 11.92818!
        Me.DataGridViewTextBoxColumn12.HeaderText = "Eigentümer"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 95
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Bemerkung"
        Me.DataGridViewTextBoxColumn13.FillWeight = 152.7655!
        Me.DataGridViewTextBoxColumn13.HeaderText = "Bemerkung"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 95
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "inverkauf"
        Me.DataGridViewTextBoxColumn14.HeaderText = "InVerkaufData"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 114
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "LiegID"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Lieg ID"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 73
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "widmung1"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Widmung 1"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 88
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "fläche1"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Fläche 1"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.Width = 75
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "widmung2"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Widmung 2"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Width = 88
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "fläche2"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Fläche 2"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 75
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "widmung3"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Widmung 3"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.Width = 88
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "bebauteFläche"
        Me.DataGridViewTextBoxColumn21.HeaderText = "BebauteFläche (m²)"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 111
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "rek"
        Me.DataGridViewTextBoxColumn22.HeaderText = "REK"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.Width = 57
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "maxGFZ"
        Me.DataGridViewTextBoxColumn23.HeaderText = "max. GFZ"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.Width = 58
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Bemerkung1"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.Width = 5
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Bemerkung2"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.Width = 5
        '
        'FGrstZuw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1383, 425)
        Me.Controls.Add(Me.panGRST)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FGrstZuw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zugewiesene Grundstücke"
        Me.panGRST.ResumeLayout(False)
        Me.panGRST.PerformLayout()
        CType(Me.dgGrst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuGRSTList.ResumeLayout(False)
        CType(Me.LROOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LROOEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panGRST As System.Windows.Forms.Panel
    Friend WithEvents dgGrst As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents lblGrstZugewCap As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lnklblZuwGRST As System.Windows.Forms.LinkLabel
    Friend WithEvents cmnuGRSTList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRemGRST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddGRST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LROOE As GarlaRen.LROOE
    Friend WithEvents LROOEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BEZNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AutoId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GEMNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KGBEZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KGNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBEZGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKGKG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents eznr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gstnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AbschnittAnz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sumflaeche As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Eigentuemer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInVerkauf As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colInVerkaufData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents manuell As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LiegID_man As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Widmung1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fläche1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Widmung2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fläche2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Widmung3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bebaut As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BebauteFläche As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BPlan As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents maxGFZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
