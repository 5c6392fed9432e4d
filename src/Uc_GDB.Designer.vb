Partial Class Uc_GDB
    Inherits uc_GDBBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtCodenr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtJahr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBlattnr = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEBBAbkuerzung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAnschrift3 = New System.Windows.Forms.TextBox()
        Me.txtAnschrift2 = New System.Windows.Forms.TextBox()
        Me.txtAnschrift1 = New System.Windows.Forms.TextBox()
        Me.lblTitel2 = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbBA_vor1919 = New System.Windows.Forms.CheckBox()
        Me.txtBA_sonstiges = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtAT_Aufbau = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtAT_kWert = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtAT_GesFläche = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtAW_AufbauSonstiges = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkAW_Aufbau_mehrschichtig = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkAW_Aufbau_Holzriegel = New System.Windows.Forms.CheckBox()
        Me.chkAW_Aufbau_Beton = New System.Windows.Forms.CheckBox()
        Me.chkAW_Aufbau_ZiegelHohl = New System.Windows.Forms.CheckBox()
        Me.chkAW_Aufbau_ZeigelVoll = New System.Windows.Forms.CheckBox()
        Me.chkAW_Aufbau_Stein = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAW_kWert = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAW_Fläche = New System.Windows.Forms.TextBox()
        Me.txtAW_Dicke = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtsGF_Aufbau_sonstiges = New System.Windows.Forms.TextBox()
        Me.chksGF_Aufbau_MetalGedämmt = New System.Windows.Forms.CheckBox()
        Me.chksGF_Aufbau_MetalUngedämmt = New System.Windows.Forms.CheckBox()
        Me.chksGF_Aufbau_Kunststoff = New System.Windows.Forms.CheckBox()
        Me.chksGF_Aufbau_Holz = New System.Windows.Forms.CheckBox()
        Me.chksGF_Aufbau_HolzMetal = New System.Windows.Forms.CheckBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtsGF_Verglasung_sonstiges = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.chksGF_Verglasung_Wärmeschutz = New System.Windows.Forms.CheckBox()
        Me.chksGF_Verglasung_Iso3f = New System.Windows.Forms.CheckBox()
        Me.chksGF_Verglasung_Iso2f = New System.Windows.Forms.CheckBox()
        Me.chksGF_Verglasung_doppelt = New System.Windows.Forms.CheckBox()
        Me.chksGF_Verglasung_einfach = New System.Windows.Forms.CheckBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtsGF_Einbau = New System.Windows.Forms.TextBox()
        Me.txtsGF_kWert = New System.Windows.Forms.TextBox()
        Me.txtsGF_GesFläche = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtF_Aufbau_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkF_Aufbau_MetalGedämmt = New System.Windows.Forms.CheckBox()
        Me.chkF_Aufbau_MetalUngedämmt = New System.Windows.Forms.CheckBox()
        Me.chkF_Aufbau_Kunststoff = New System.Windows.Forms.CheckBox()
        Me.chkF_Aufbau_Holz = New System.Windows.Forms.CheckBox()
        Me.chkF_Aufbau_HolzMetal = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtF_Verglasung_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkF_Verglasung_Wärmeschutz = New System.Windows.Forms.CheckBox()
        Me.chkF_Verglasung_Iso3f = New System.Windows.Forms.CheckBox()
        Me.chkF_Verglasung_Iso2f = New System.Windows.Forms.CheckBox()
        Me.chkF_Verglasung_doppelt = New System.Windows.Forms.CheckBox()
        Me.chkF_Verglasung_einfach = New System.Windows.Forms.CheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtF_Einbau = New System.Windows.Forms.TextBox()
        Me.txtF_FesFläche = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtF_kWert = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtKDeF_Aufbau = New System.Windows.Forms.TextBox()
        Me.txtKDeF_kWert = New System.Windows.Forms.TextBox()
        Me.txtKDeF_Fläche = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtKD_Aufbau = New System.Windows.Forms.TextBox()
        Me.txtKD_kWert = New System.Windows.Forms.TextBox()
        Me.txtKD_Fläche = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtOGDDS_Steig = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtOGDDS_Aufbau = New System.Windows.Forms.TextBox()
        Me.txtOGDDS_kWert = New System.Windows.Forms.TextBox()
        Me.txtOGDDS_Fläche = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtOGD_Aufbau = New System.Windows.Forms.TextBox()
        Me.txtOGD_kWert = New System.Windows.Forms.TextBox()
        Me.txtOGD_Fläche = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtSonstiges = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtAnmerkung = New System.Windows.Forms.TextBox()
        Me.lblTitel3 = New System.Windows.Forms.Label()
        Me.cbBA_bis1944 = New System.Windows.Forms.CheckBox()
        Me.cbBA_bis1960 = New System.Windows.Forms.CheckBox()
        Me.cbBA_bis1974 = New System.Windows.Forms.CheckBox()
        Me.cbBA_bis1980 = New System.Windows.Forms.CheckBox()
        Me.cbBA_bis1985 = New System.Windows.Forms.CheckBox()
        Me.cbBA_ab1985 = New System.Windows.Forms.CheckBox()
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodenr
        '
        Me.txtCodenr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtCodenr.Location = New System.Drawing.Point(516, 164)
        Me.txtCodenr.Name = "txtCodenr"
        Me.txtCodenr.ReadOnly = True
        Me.txtCodenr.Size = New System.Drawing.Size(47, 20)
        Me.txtCodenr.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(451, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "CODE-NR."
        '
        'txtJahr
        '
        Me.txtJahr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtJahr.Location = New System.Drawing.Point(401, 164)
        Me.txtJahr.Name = "txtJahr"
        Me.txtJahr.ReadOnly = True
        Me.txtJahr.Size = New System.Drawing.Size(44, 20)
        Me.txtJahr.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(360, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "JAHR"
        '
        'txtBlattnr
        '
        Me.txtBlattnr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtBlattnr.Location = New System.Drawing.Point(313, 164)
        Me.txtBlattnr.Name = "txtBlattnr"
        Me.txtBlattnr.ReadOnly = True
        Me.txtBlattnr.Size = New System.Drawing.Size(41, 20)
        Me.txtBlattnr.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(244, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "BLATT-NR."
        '
        'txtEBBAbkuerzung
        '
        Me.txtEBBAbkuerzung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtEBBAbkuerzung.Location = New System.Drawing.Point(344, 138)
        Me.txtEBBAbkuerzung.Name = "txtEBBAbkuerzung"
        Me.txtEBBAbkuerzung.ReadOnly = True
        Me.txtEBBAbkuerzung.Size = New System.Drawing.Size(219, 20)
        Me.txtEBBAbkuerzung.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(270, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "ABKÜRZUNG"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(270, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "ENERGIEBUCHHALTUNGSBEREICH-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(270, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "ANSCHRIFT"
        '
        'txtAnschrift3
        '
        Me.txtAnschrift3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift3.Location = New System.Drawing.Point(344, 65)
        Me.txtAnschrift3.Name = "txtAnschrift3"
        Me.txtAnschrift3.ReadOnly = True
        Me.txtAnschrift3.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift3.TabIndex = 3
        '
        'txtAnschrift2
        '
        Me.txtAnschrift2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift2.Location = New System.Drawing.Point(344, 39)
        Me.txtAnschrift2.Name = "txtAnschrift2"
        Me.txtAnschrift2.ReadOnly = True
        Me.txtAnschrift2.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift2.TabIndex = 2
        '
        'txtAnschrift1
        '
        Me.txtAnschrift1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnschrift1.Location = New System.Drawing.Point(344, 14)
        Me.txtAnschrift1.Name = "txtAnschrift1"
        Me.txtAnschrift1.ReadOnly = True
        Me.txtAnschrift1.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift1.TabIndex = 1
        '
        'lblTitel2
        '
        Me.lblTitel2.AutoSize = True
        Me.lblTitel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel2.Location = New System.Drawing.Point(42, 57)
        Me.lblTitel2.Name = "lblTitel2"
        Me.lblTitel2.Size = New System.Drawing.Size(178, 24)
        Me.lblTitel2.TabIndex = 33
        Me.lblTitel2.Text = "GEBÄUDEDATEN"
        Me.lblTitel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.Location = New System.Drawing.Point(77, 14)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(108, 39)
        Me.lblTitel.TabIndex = 32
        Me.lblTitel.Text = "GD-B"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbBA_ab1985)
        Me.Panel1.Controls.Add(Me.txtBA_sonstiges)
        Me.Panel1.Controls.Add(Me.cbBA_bis1985)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cbBA_bis1980)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.cbBA_bis1974)
        Me.Panel1.Controls.Add(Me.cbBA_vor1919)
        Me.Panel1.Controls.Add(Me.cbBA_bis1960)
        Me.Panel1.Controls.Add(Me.cbBA_bis1944)
        Me.Panel1.Location = New System.Drawing.Point(3, 190)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(561, 66)
        Me.Panel1.TabIndex = 47
        '
        'cbBA_vor1919
        '
        Me.cbBA_vor1919.AutoSize = True
        Me.cbBA_vor1919.Location = New System.Drawing.Point(7, 37)
        Me.cbBA_vor1919.Name = "cbBA_vor1919"
        Me.cbBA_vor1919.Size = New System.Drawing.Size(68, 17)
        Me.cbBA_vor1919.TabIndex = 18
        Me.cbBA_vor1919.Text = "vor 1919"
        Me.cbBA_vor1919.UseVisualStyleBackColor = True
        '
        'txtBA_sonstiges
        '
        Me.txtBA_sonstiges.Location = New System.Drawing.Point(310, 8)
        Me.txtBA_sonstiges.Name = "txtBA_sonstiges"
        Me.txtBA_sonstiges.Size = New System.Drawing.Size(239, 20)
        Me.txtBA_sonstiges.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(269, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "sonst:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "a) Baualter:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtAT_Aufbau)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.txtAT_kWert)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.txtAT_GesFläche)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.txtAW_AufbauSonstiges)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.chkAW_Aufbau_mehrschichtig)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.chkAW_Aufbau_Holzriegel)
        Me.Panel2.Controls.Add(Me.chkAW_Aufbau_Beton)
        Me.Panel2.Controls.Add(Me.chkAW_Aufbau_ZiegelHohl)
        Me.Panel2.Controls.Add(Me.chkAW_Aufbau_ZeigelVoll)
        Me.Panel2.Controls.Add(Me.chkAW_Aufbau_Stein)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtAW_kWert)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtAW_Fläche)
        Me.Panel2.Controls.Add(Me.txtAW_Dicke)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Location = New System.Drawing.Point(3, 262)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(167, 469)
        Me.Panel2.TabIndex = 48
        '
        'txtAT_Aufbau
        '
        Me.txtAT_Aufbau.Location = New System.Drawing.Point(54, 394)
        Me.txtAT_Aufbau.Multiline = True
        Me.txtAT_Aufbau.Name = "txtAT_Aufbau"
        Me.txtAT_Aufbau.Size = New System.Drawing.Size(88, 67)
        Me.txtAT_Aufbau.TabIndex = 60
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 397)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 13)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Aufbau"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(121, 371)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "W/m²K"
        '
        'txtAT_kWert
        '
        Me.txtAT_kWert.Location = New System.Drawing.Point(54, 368)
        Me.txtAT_kWert.Name = "txtAT_kWert"
        Me.txtAT_kWert.Size = New System.Drawing.Size(61, 20)
        Me.txtAT_kWert.TabIndex = 59
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 371)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 13)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "k-Wert"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(148, 345)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(18, 13)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "m²"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 345)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Gesamtfläche"
        '
        'txtAT_GesFläche
        '
        Me.txtAT_GesFläche.Location = New System.Drawing.Point(81, 342)
        Me.txtAT_GesFläche.Name = "txtAT_GesFläche"
        Me.txtAT_GesFläche.Size = New System.Drawing.Size(61, 20)
        Me.txtAT_GesFläche.TabIndex = 58
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 320)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 16)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "d) Außentüren:"
        '
        'txtAW_AufbauSonstiges
        '
        Me.txtAW_AufbauSonstiges.Location = New System.Drawing.Point(54, 280)
        Me.txtAW_AufbauSonstiges.Name = "txtAW_AufbauSonstiges"
        Me.txtAW_AufbauSonstiges.Size = New System.Drawing.Size(110, 20)
        Me.txtAW_AufbauSonstiges.TabIndex = 27
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 283)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "sonstiges"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 260)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 13)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "mehrschichtig"
        '
        'chkAW_Aufbau_mehrschichtig
        '
        Me.chkAW_Aufbau_mehrschichtig.AutoSize = True
        Me.chkAW_Aufbau_mehrschichtig.Location = New System.Drawing.Point(124, 260)
        Me.chkAW_Aufbau_mehrschichtig.Name = "chkAW_Aufbau_mehrschichtig"
        Me.chkAW_Aufbau_mehrschichtig.Size = New System.Drawing.Size(15, 14)
        Me.chkAW_Aufbau_mehrschichtig.TabIndex = 26
        Me.chkAW_Aufbau_mehrschichtig.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 241)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Holzriegel"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 220)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "Beton"
        '
        'chkAW_Aufbau_Holzriegel
        '
        Me.chkAW_Aufbau_Holzriegel.AutoSize = True
        Me.chkAW_Aufbau_Holzriegel.Location = New System.Drawing.Point(124, 240)
        Me.chkAW_Aufbau_Holzriegel.Name = "chkAW_Aufbau_Holzriegel"
        Me.chkAW_Aufbau_Holzriegel.Size = New System.Drawing.Size(15, 14)
        Me.chkAW_Aufbau_Holzriegel.TabIndex = 25
        Me.chkAW_Aufbau_Holzriegel.UseVisualStyleBackColor = True
        '
        'chkAW_Aufbau_Beton
        '
        Me.chkAW_Aufbau_Beton.AutoSize = True
        Me.chkAW_Aufbau_Beton.Location = New System.Drawing.Point(124, 220)
        Me.chkAW_Aufbau_Beton.Name = "chkAW_Aufbau_Beton"
        Me.chkAW_Aufbau_Beton.Size = New System.Drawing.Size(15, 14)
        Me.chkAW_Aufbau_Beton.TabIndex = 24
        Me.chkAW_Aufbau_Beton.UseVisualStyleBackColor = True
        '
        'chkAW_Aufbau_ZiegelHohl
        '
        Me.chkAW_Aufbau_ZiegelHohl.AutoSize = True
        Me.chkAW_Aufbau_ZiegelHohl.Location = New System.Drawing.Point(124, 200)
        Me.chkAW_Aufbau_ZiegelHohl.Name = "chkAW_Aufbau_ZiegelHohl"
        Me.chkAW_Aufbau_ZiegelHohl.Size = New System.Drawing.Size(15, 14)
        Me.chkAW_Aufbau_ZiegelHohl.TabIndex = 23
        Me.chkAW_Aufbau_ZiegelHohl.UseVisualStyleBackColor = True
        '
        'chkAW_Aufbau_ZeigelVoll
        '
        Me.chkAW_Aufbau_ZeigelVoll.AutoSize = True
        Me.chkAW_Aufbau_ZeigelVoll.Location = New System.Drawing.Point(124, 180)
        Me.chkAW_Aufbau_ZeigelVoll.Name = "chkAW_Aufbau_ZeigelVoll"
        Me.chkAW_Aufbau_ZeigelVoll.Size = New System.Drawing.Size(15, 14)
        Me.chkAW_Aufbau_ZeigelVoll.TabIndex = 22
        Me.chkAW_Aufbau_ZeigelVoll.UseVisualStyleBackColor = True
        '
        'chkAW_Aufbau_Stein
        '
        Me.chkAW_Aufbau_Stein.AutoSize = True
        Me.chkAW_Aufbau_Stein.Location = New System.Drawing.Point(124, 160)
        Me.chkAW_Aufbau_Stein.Name = "chkAW_Aufbau_Stein"
        Me.chkAW_Aufbau_Stein.Size = New System.Drawing.Size(15, 14)
        Me.chkAW_Aufbau_Stein.TabIndex = 21
        Me.chkAW_Aufbau_Stein.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 13)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "Ziegel hohl"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "Ziegel voll"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 161)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Stein"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 16)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Aufbau:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(121, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "W/m²K"
        '
        'txtAW_kWert
        '
        Me.txtAW_kWert.Location = New System.Drawing.Point(54, 113)
        Me.txtAW_kWert.Name = "txtAW_kWert"
        Me.txtAW_kWert.Size = New System.Drawing.Size(62, 20)
        Me.txtAW_kWert.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 116)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "k-Wert"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(144, 87)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(18, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "m²"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Fenster)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 65)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Fläche (ohne"
        '
        'txtAW_Fläche
        '
        Me.txtAW_Fläche.Location = New System.Drawing.Point(54, 84)
        Me.txtAW_Fläche.Name = "txtAW_Fläche"
        Me.txtAW_Fläche.Size = New System.Drawing.Size(85, 20)
        Me.txtAW_Fläche.TabIndex = 19
        '
        'txtAW_Dicke
        '
        Me.txtAW_Dicke.Location = New System.Drawing.Point(54, 36)
        Me.txtAW_Dicke.Name = "txtAW_Dicke"
        Me.txtAW_Dicke.Size = New System.Drawing.Size(85, 20)
        Me.txtAW_Dicke.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(141, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "cm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Dicke"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "b) Außenwand:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtsGF_Aufbau_sonstiges)
        Me.Panel3.Controls.Add(Me.chksGF_Aufbau_MetalGedämmt)
        Me.Panel3.Controls.Add(Me.chksGF_Aufbau_MetalUngedämmt)
        Me.Panel3.Controls.Add(Me.chksGF_Aufbau_Kunststoff)
        Me.Panel3.Controls.Add(Me.chksGF_Aufbau_Holz)
        Me.Panel3.Controls.Add(Me.chksGF_Aufbau_HolzMetal)
        Me.Panel3.Controls.Add(Me.Label68)
        Me.Panel3.Controls.Add(Me.Label69)
        Me.Panel3.Controls.Add(Me.Label70)
        Me.Panel3.Controls.Add(Me.Label71)
        Me.Panel3.Controls.Add(Me.Label72)
        Me.Panel3.Controls.Add(Me.Label73)
        Me.Panel3.Controls.Add(Me.Label74)
        Me.Panel3.Controls.Add(Me.txtsGF_Verglasung_sonstiges)
        Me.Panel3.Controls.Add(Me.Label67)
        Me.Panel3.Controls.Add(Me.Label62)
        Me.Panel3.Controls.Add(Me.Label63)
        Me.Panel3.Controls.Add(Me.Label64)
        Me.Panel3.Controls.Add(Me.Label65)
        Me.Panel3.Controls.Add(Me.Label66)
        Me.Panel3.Controls.Add(Me.chksGF_Verglasung_Wärmeschutz)
        Me.Panel3.Controls.Add(Me.chksGF_Verglasung_Iso3f)
        Me.Panel3.Controls.Add(Me.chksGF_Verglasung_Iso2f)
        Me.Panel3.Controls.Add(Me.chksGF_Verglasung_doppelt)
        Me.Panel3.Controls.Add(Me.chksGF_Verglasung_einfach)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.Label59)
        Me.Panel3.Controls.Add(Me.Label58)
        Me.Panel3.Controls.Add(Me.txtsGF_Einbau)
        Me.Panel3.Controls.Add(Me.txtsGF_kWert)
        Me.Panel3.Controls.Add(Me.txtsGF_GesFläche)
        Me.Panel3.Controls.Add(Me.Label57)
        Me.Panel3.Controls.Add(Me.Label56)
        Me.Panel3.Controls.Add(Me.Label55)
        Me.Panel3.Controls.Add(Me.Label54)
        Me.Panel3.Controls.Add(Me.txtF_Aufbau_sonstiges)
        Me.Panel3.Controls.Add(Me.chkF_Aufbau_MetalGedämmt)
        Me.Panel3.Controls.Add(Me.chkF_Aufbau_MetalUngedämmt)
        Me.Panel3.Controls.Add(Me.chkF_Aufbau_Kunststoff)
        Me.Panel3.Controls.Add(Me.chkF_Aufbau_Holz)
        Me.Panel3.Controls.Add(Me.chkF_Aufbau_HolzMetal)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Controls.Add(Me.Label50)
        Me.Panel3.Controls.Add(Me.Label49)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.txtF_Verglasung_sonstiges)
        Me.Panel3.Controls.Add(Me.chkF_Verglasung_Wärmeschutz)
        Me.Panel3.Controls.Add(Me.chkF_Verglasung_Iso3f)
        Me.Panel3.Controls.Add(Me.chkF_Verglasung_Iso2f)
        Me.Panel3.Controls.Add(Me.chkF_Verglasung_doppelt)
        Me.Panel3.Controls.Add(Me.chkF_Verglasung_einfach)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.txtF_Einbau)
        Me.Panel3.Controls.Add(Me.txtF_FesFläche)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.txtF_kWert)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Location = New System.Drawing.Point(171, 262)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(393, 469)
        Me.Panel3.TabIndex = 49
        '
        'txtsGF_Aufbau_sonstiges
        '
        Me.txtsGF_Aufbau_sonstiges.Location = New System.Drawing.Point(273, 441)
        Me.txtsGF_Aufbau_sonstiges.Name = "txtsGF_Aufbau_sonstiges"
        Me.txtsGF_Aufbau_sonstiges.Size = New System.Drawing.Size(111, 20)
        Me.txtsGF_Aufbau_sonstiges.TabIndex = 57
        '
        'chksGF_Aufbau_MetalGedämmt
        '
        Me.chksGF_Aufbau_MetalGedämmt.AutoSize = True
        Me.chksGF_Aufbau_MetalGedämmt.Location = New System.Drawing.Point(369, 401)
        Me.chksGF_Aufbau_MetalGedämmt.Name = "chksGF_Aufbau_MetalGedämmt"
        Me.chksGF_Aufbau_MetalGedämmt.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Aufbau_MetalGedämmt.TabIndex = 55
        Me.chksGF_Aufbau_MetalGedämmt.UseVisualStyleBackColor = True
        '
        'chksGF_Aufbau_MetalUngedämmt
        '
        Me.chksGF_Aufbau_MetalUngedämmt.AutoSize = True
        Me.chksGF_Aufbau_MetalUngedämmt.Location = New System.Drawing.Point(369, 381)
        Me.chksGF_Aufbau_MetalUngedämmt.Name = "chksGF_Aufbau_MetalUngedämmt"
        Me.chksGF_Aufbau_MetalUngedämmt.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Aufbau_MetalUngedämmt.TabIndex = 54
        Me.chksGF_Aufbau_MetalUngedämmt.UseVisualStyleBackColor = True
        '
        'chksGF_Aufbau_Kunststoff
        '
        Me.chksGF_Aufbau_Kunststoff.AutoSize = True
        Me.chksGF_Aufbau_Kunststoff.Location = New System.Drawing.Point(369, 361)
        Me.chksGF_Aufbau_Kunststoff.Name = "chksGF_Aufbau_Kunststoff"
        Me.chksGF_Aufbau_Kunststoff.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Aufbau_Kunststoff.TabIndex = 53
        Me.chksGF_Aufbau_Kunststoff.UseVisualStyleBackColor = True
        '
        'chksGF_Aufbau_Holz
        '
        Me.chksGF_Aufbau_Holz.AutoSize = True
        Me.chksGF_Aufbau_Holz.Location = New System.Drawing.Point(369, 341)
        Me.chksGF_Aufbau_Holz.Name = "chksGF_Aufbau_Holz"
        Me.chksGF_Aufbau_Holz.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Aufbau_Holz.TabIndex = 52
        Me.chksGF_Aufbau_Holz.UseVisualStyleBackColor = True
        '
        'chksGF_Aufbau_HolzMetal
        '
        Me.chksGF_Aufbau_HolzMetal.AutoSize = True
        Me.chksGF_Aufbau_HolzMetal.Location = New System.Drawing.Point(369, 421)
        Me.chksGF_Aufbau_HolzMetal.Name = "chksGF_Aufbau_HolzMetal"
        Me.chksGF_Aufbau_HolzMetal.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Aufbau_HolzMetal.TabIndex = 56
        Me.chksGF_Aufbau_HolzMetal.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(217, 443)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(51, 13)
        Me.Label68.TabIndex = 100
        Me.Label68.Text = "sonstiges"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(217, 421)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(59, 13)
        Me.Label69.TabIndex = 99
        Me.Label69.Text = "Holz/Metal"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(217, 401)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(85, 13)
        Me.Label70.TabIndex = 98
        Me.Label70.Text = "Metal - dedämmt"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(217, 380)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(97, 13)
        Me.Label71.TabIndex = 97
        Me.Label71.Text = "Metal - ungedämmt"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(217, 360)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(54, 13)
        Me.Label72.TabIndex = 96
        Me.Label72.Text = "Kunststoff"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(217, 340)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(28, 13)
        Me.Label73.TabIndex = 95
        Me.Label73.Text = "Holz"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(206, 320)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(53, 16)
        Me.Label74.TabIndex = 94
        Me.Label74.Text = "Aufbau:"
        '
        'txtsGF_Verglasung_sonstiges
        '
        Me.txtsGF_Verglasung_sonstiges.Location = New System.Drawing.Point(273, 280)
        Me.txtsGF_Verglasung_sonstiges.Name = "txtsGF_Verglasung_sonstiges"
        Me.txtsGF_Verglasung_sonstiges.Size = New System.Drawing.Size(111, 20)
        Me.txtsGF_Verglasung_sonstiges.TabIndex = 51
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(219, 283)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(51, 13)
        Me.Label67.TabIndex = 92
        Me.Label67.Text = "sonstiges"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(219, 258)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(124, 13)
        Me.Label62.TabIndex = 91
        Me.Label62.Text = "Wärmeschutzverglasung"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(219, 239)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(101, 13)
        Me.Label63.TabIndex = 90
        Me.Label63.Text = "Isolierverglasung 3f."
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(219, 219)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(101, 13)
        Me.Label64.TabIndex = 89
        Me.Label64.Text = "Isolierverglasung 2f."
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(219, 199)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(93, 13)
        Me.Label65.TabIndex = 88
        Me.Label65.Text = "Doppelverglasung"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(219, 178)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(95, 13)
        Me.Label66.TabIndex = 87
        Me.Label66.Text = "Einfachverglasung"
        '
        'chksGF_Verglasung_Wärmeschutz
        '
        Me.chksGF_Verglasung_Wärmeschutz.AutoSize = True
        Me.chksGF_Verglasung_Wärmeschutz.Location = New System.Drawing.Point(369, 260)
        Me.chksGF_Verglasung_Wärmeschutz.Name = "chksGF_Verglasung_Wärmeschutz"
        Me.chksGF_Verglasung_Wärmeschutz.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Verglasung_Wärmeschutz.TabIndex = 50
        Me.chksGF_Verglasung_Wärmeschutz.UseVisualStyleBackColor = True
        '
        'chksGF_Verglasung_Iso3f
        '
        Me.chksGF_Verglasung_Iso3f.AutoSize = True
        Me.chksGF_Verglasung_Iso3f.Location = New System.Drawing.Point(369, 240)
        Me.chksGF_Verglasung_Iso3f.Name = "chksGF_Verglasung_Iso3f"
        Me.chksGF_Verglasung_Iso3f.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Verglasung_Iso3f.TabIndex = 49
        Me.chksGF_Verglasung_Iso3f.UseVisualStyleBackColor = True
        '
        'chksGF_Verglasung_Iso2f
        '
        Me.chksGF_Verglasung_Iso2f.AutoSize = True
        Me.chksGF_Verglasung_Iso2f.Location = New System.Drawing.Point(369, 220)
        Me.chksGF_Verglasung_Iso2f.Name = "chksGF_Verglasung_Iso2f"
        Me.chksGF_Verglasung_Iso2f.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Verglasung_Iso2f.TabIndex = 48
        Me.chksGF_Verglasung_Iso2f.UseVisualStyleBackColor = True
        '
        'chksGF_Verglasung_doppelt
        '
        Me.chksGF_Verglasung_doppelt.AutoSize = True
        Me.chksGF_Verglasung_doppelt.Location = New System.Drawing.Point(369, 200)
        Me.chksGF_Verglasung_doppelt.Name = "chksGF_Verglasung_doppelt"
        Me.chksGF_Verglasung_doppelt.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Verglasung_doppelt.TabIndex = 47
        Me.chksGF_Verglasung_doppelt.UseVisualStyleBackColor = True
        '
        'chksGF_Verglasung_einfach
        '
        Me.chksGF_Verglasung_einfach.AutoSize = True
        Me.chksGF_Verglasung_einfach.Location = New System.Drawing.Point(369, 180)
        Me.chksGF_Verglasung_einfach.Name = "chksGF_Verglasung_einfach"
        Me.chksGF_Verglasung_einfach.Size = New System.Drawing.Size(15, 14)
        Me.chksGF_Verglasung_einfach.TabIndex = 46
        Me.chksGF_Verglasung_einfach.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(206, 161)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(63, 13)
        Me.Label61.TabIndex = 81
        Me.Label61.Text = "Verglasung:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(204, 136)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(53, 16)
        Me.Label60.TabIndex = 80
        Me.Label60.Text = "Aufbau:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(349, 65)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(41, 13)
        Me.Label59.TabIndex = 79
        Me.Label59.Text = "W/m²K"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(366, 36)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(18, 13)
        Me.Label58.TabIndex = 78
        Me.Label58.Text = "m²"
        '
        'txtsGF_Einbau
        '
        Me.txtsGF_Einbau.Location = New System.Drawing.Point(282, 88)
        Me.txtsGF_Einbau.Name = "txtsGF_Einbau"
        Me.txtsGF_Einbau.Size = New System.Drawing.Size(99, 20)
        Me.txtsGF_Einbau.TabIndex = 45
        '
        'txtsGF_kWert
        '
        Me.txtsGF_kWert.Location = New System.Drawing.Point(249, 62)
        Me.txtsGF_kWert.Name = "txtsGF_kWert"
        Me.txtsGF_kWert.Size = New System.Drawing.Size(94, 20)
        Me.txtsGF_kWert.TabIndex = 44
        '
        'txtsGF_GesFläche
        '
        Me.txtsGF_GesFläche.Location = New System.Drawing.Point(282, 36)
        Me.txtsGF_GesFläche.Name = "txtsGF_GesFläche"
        Me.txtsGF_GesFläche.Size = New System.Drawing.Size(78, 20)
        Me.txtsGF_GesFläche.TabIndex = 43
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(204, 91)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(76, 13)
        Me.Label57.TabIndex = 74
        Me.Label57.Text = "Einbau im Jahr"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(204, 65)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(39, 13)
        Me.Label56.TabIndex = 73
        Me.Label56.Text = "k-Wert"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(204, 39)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(72, 13)
        Me.Label55.TabIndex = 72
        Me.Label55.Text = "Gesamtfläche"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(204, 14)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(157, 16)
        Me.Label54.TabIndex = 71
        Me.Label54.Text = "sonstige Glasflächen:"
        '
        'txtF_Aufbau_sonstiges
        '
        Me.txtF_Aufbau_sonstiges.Location = New System.Drawing.Point(78, 441)
        Me.txtF_Aufbau_sonstiges.Name = "txtF_Aufbau_sonstiges"
        Me.txtF_Aufbau_sonstiges.Size = New System.Drawing.Size(110, 20)
        Me.txtF_Aufbau_sonstiges.TabIndex = 42
        '
        'chkF_Aufbau_MetalGedämmt
        '
        Me.chkF_Aufbau_MetalGedämmt.AutoSize = True
        Me.chkF_Aufbau_MetalGedämmt.Location = New System.Drawing.Point(173, 401)
        Me.chkF_Aufbau_MetalGedämmt.Name = "chkF_Aufbau_MetalGedämmt"
        Me.chkF_Aufbau_MetalGedämmt.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Aufbau_MetalGedämmt.TabIndex = 40
        Me.chkF_Aufbau_MetalGedämmt.UseVisualStyleBackColor = True
        '
        'chkF_Aufbau_MetalUngedämmt
        '
        Me.chkF_Aufbau_MetalUngedämmt.AutoSize = True
        Me.chkF_Aufbau_MetalUngedämmt.Location = New System.Drawing.Point(173, 381)
        Me.chkF_Aufbau_MetalUngedämmt.Name = "chkF_Aufbau_MetalUngedämmt"
        Me.chkF_Aufbau_MetalUngedämmt.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Aufbau_MetalUngedämmt.TabIndex = 39
        Me.chkF_Aufbau_MetalUngedämmt.UseVisualStyleBackColor = True
        '
        'chkF_Aufbau_Kunststoff
        '
        Me.chkF_Aufbau_Kunststoff.AutoSize = True
        Me.chkF_Aufbau_Kunststoff.Location = New System.Drawing.Point(173, 361)
        Me.chkF_Aufbau_Kunststoff.Name = "chkF_Aufbau_Kunststoff"
        Me.chkF_Aufbau_Kunststoff.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Aufbau_Kunststoff.TabIndex = 38
        Me.chkF_Aufbau_Kunststoff.UseVisualStyleBackColor = True
        '
        'chkF_Aufbau_Holz
        '
        Me.chkF_Aufbau_Holz.AutoSize = True
        Me.chkF_Aufbau_Holz.Location = New System.Drawing.Point(173, 341)
        Me.chkF_Aufbau_Holz.Name = "chkF_Aufbau_Holz"
        Me.chkF_Aufbau_Holz.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Aufbau_Holz.TabIndex = 37
        Me.chkF_Aufbau_Holz.UseVisualStyleBackColor = True
        '
        'chkF_Aufbau_HolzMetal
        '
        Me.chkF_Aufbau_HolzMetal.AutoSize = True
        Me.chkF_Aufbau_HolzMetal.Location = New System.Drawing.Point(173, 421)
        Me.chkF_Aufbau_HolzMetal.Name = "chkF_Aufbau_HolzMetal"
        Me.chkF_Aufbau_HolzMetal.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Aufbau_HolzMetal.TabIndex = 41
        Me.chkF_Aufbau_HolzMetal.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(21, 444)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(51, 13)
        Me.Label53.TabIndex = 64
        Me.Label53.Text = "sonstiges"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(21, 422)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(59, 13)
        Me.Label52.TabIndex = 63
        Me.Label52.Text = "Holz/Metal"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(21, 402)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(85, 13)
        Me.Label51.TabIndex = 62
        Me.Label51.Text = "Metal - dedämmt"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(21, 381)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(97, 13)
        Me.Label50.TabIndex = 61
        Me.Label50.Text = "Metal - ungedämmt"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(21, 361)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(54, 13)
        Me.Label49.TabIndex = 60
        Me.Label49.Text = "Kunststoff"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(21, 341)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(28, 13)
        Me.Label48.TabIndex = 59
        Me.Label48.Text = "Holz"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(10, 320)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(53, 16)
        Me.Label47.TabIndex = 58
        Me.Label47.Text = "Aufbau:"
        '
        'txtF_Verglasung_sonstiges
        '
        Me.txtF_Verglasung_sonstiges.Location = New System.Drawing.Point(78, 280)
        Me.txtF_Verglasung_sonstiges.Name = "txtF_Verglasung_sonstiges"
        Me.txtF_Verglasung_sonstiges.Size = New System.Drawing.Size(111, 20)
        Me.txtF_Verglasung_sonstiges.TabIndex = 36
        '
        'chkF_Verglasung_Wärmeschutz
        '
        Me.chkF_Verglasung_Wärmeschutz.AutoSize = True
        Me.chkF_Verglasung_Wärmeschutz.Location = New System.Drawing.Point(173, 260)
        Me.chkF_Verglasung_Wärmeschutz.Name = "chkF_Verglasung_Wärmeschutz"
        Me.chkF_Verglasung_Wärmeschutz.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Verglasung_Wärmeschutz.TabIndex = 35
        Me.chkF_Verglasung_Wärmeschutz.UseVisualStyleBackColor = True
        '
        'chkF_Verglasung_Iso3f
        '
        Me.chkF_Verglasung_Iso3f.AutoSize = True
        Me.chkF_Verglasung_Iso3f.Location = New System.Drawing.Point(173, 240)
        Me.chkF_Verglasung_Iso3f.Name = "chkF_Verglasung_Iso3f"
        Me.chkF_Verglasung_Iso3f.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Verglasung_Iso3f.TabIndex = 34
        Me.chkF_Verglasung_Iso3f.UseVisualStyleBackColor = True
        '
        'chkF_Verglasung_Iso2f
        '
        Me.chkF_Verglasung_Iso2f.AutoSize = True
        Me.chkF_Verglasung_Iso2f.Location = New System.Drawing.Point(173, 220)
        Me.chkF_Verglasung_Iso2f.Name = "chkF_Verglasung_Iso2f"
        Me.chkF_Verglasung_Iso2f.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Verglasung_Iso2f.TabIndex = 33
        Me.chkF_Verglasung_Iso2f.UseVisualStyleBackColor = True
        '
        'chkF_Verglasung_doppelt
        '
        Me.chkF_Verglasung_doppelt.AutoSize = True
        Me.chkF_Verglasung_doppelt.Location = New System.Drawing.Point(173, 200)
        Me.chkF_Verglasung_doppelt.Name = "chkF_Verglasung_doppelt"
        Me.chkF_Verglasung_doppelt.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Verglasung_doppelt.TabIndex = 32
        Me.chkF_Verglasung_doppelt.UseVisualStyleBackColor = True
        '
        'chkF_Verglasung_einfach
        '
        Me.chkF_Verglasung_einfach.AutoSize = True
        Me.chkF_Verglasung_einfach.Location = New System.Drawing.Point(173, 180)
        Me.chkF_Verglasung_einfach.Name = "chkF_Verglasung_einfach"
        Me.chkF_Verglasung_einfach.Size = New System.Drawing.Size(15, 14)
        Me.chkF_Verglasung_einfach.TabIndex = 31
        Me.chkF_Verglasung_einfach.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(21, 283)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(51, 13)
        Me.Label46.TabIndex = 51
        Me.Label46.Text = "sonstiges"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(21, 259)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(124, 13)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "Wärmeschutzverglasung"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(21, 240)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(101, 13)
        Me.Label44.TabIndex = 49
        Me.Label44.Text = "Isolierverglasung 3f."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 220)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(101, 13)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "Isolierverglasung 2f."
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(21, 200)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 13)
        Me.Label42.TabIndex = 47
        Me.Label42.Text = "Doppelverglasung"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(21, 179)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 13)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "Einfachverglasung"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 160)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(63, 13)
        Me.Label40.TabIndex = 45
        Me.Label40.Text = "Verglasung:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(10, 136)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 16)
        Me.Label39.TabIndex = 44
        Me.Label39.Text = "Aufbau:"
        '
        'txtF_Einbau
        '
        Me.txtF_Einbau.Location = New System.Drawing.Point(88, 88)
        Me.txtF_Einbau.Name = "txtF_Einbau"
        Me.txtF_Einbau.Size = New System.Drawing.Size(100, 20)
        Me.txtF_Einbau.TabIndex = 30
        '
        'txtF_FesFläche
        '
        Me.txtF_FesFläche.Location = New System.Drawing.Point(88, 36)
        Me.txtF_FesFläche.Name = "txtF_FesFläche"
        Me.txtF_FesFläche.Size = New System.Drawing.Size(79, 20)
        Me.txtF_FesFläche.TabIndex = 28
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 91)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(76, 13)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "Einbau im Jahr"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(148, 65)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 13)
        Me.Label37.TabIndex = 41
        Me.Label37.Text = "W/m²K"
        '
        'txtF_kWert
        '
        Me.txtF_kWert.Location = New System.Drawing.Point(55, 62)
        Me.txtF_kWert.Name = "txtF_kWert"
        Me.txtF_kWert.Size = New System.Drawing.Size(90, 20)
        Me.txtF_kWert.TabIndex = 29
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 65)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 13)
        Me.Label36.TabIndex = 39
        Me.Label36.Text = "k-Wert"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(171, 39)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 13)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "m²"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Gesamtfläche"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(10, 14)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 16)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "c) Fenster:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label102)
        Me.Panel4.Controls.Add(Me.Label82)
        Me.Panel4.Controls.Add(Me.Label83)
        Me.Panel4.Controls.Add(Me.txtKDeF_Aufbau)
        Me.Panel4.Controls.Add(Me.txtKDeF_kWert)
        Me.Panel4.Controls.Add(Me.txtKDeF_Fläche)
        Me.Panel4.Controls.Add(Me.Label84)
        Me.Panel4.Controls.Add(Me.Label85)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.Label81)
        Me.Panel4.Controls.Add(Me.Label80)
        Me.Panel4.Controls.Add(Me.txtKD_Aufbau)
        Me.Panel4.Controls.Add(Me.txtKD_kWert)
        Me.Panel4.Controls.Add(Me.txtKD_Fläche)
        Me.Panel4.Controls.Add(Me.Label78)
        Me.Panel4.Controls.Add(Me.Label79)
        Me.Panel4.Controls.Add(Me.Label77)
        Me.Panel4.Controls.Add(Me.Label76)
        Me.Panel4.Controls.Add(Me.Label75)
        Me.Panel4.Location = New System.Drawing.Point(3, 737)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(274, 185)
        Me.Panel4.TabIndex = 50
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(142, 25)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(82, 16)
        Me.Label102.TabIndex = 67
        Me.Label102.Text = "Fußböden:"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(230, 84)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(41, 13)
        Me.Label82.TabIndex = 51
        Me.Label82.Text = "W/m²K"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(243, 59)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(18, 13)
        Me.Label83.TabIndex = 50
        Me.Label83.Text = "m²"
        '
        'txtKDeF_Aufbau
        '
        Me.txtKDeF_Aufbau.Location = New System.Drawing.Point(181, 107)
        Me.txtKDeF_Aufbau.Multiline = True
        Me.txtKDeF_Aufbau.Name = "txtKDeF_Aufbau"
        Me.txtKDeF_Aufbau.Size = New System.Drawing.Size(81, 72)
        Me.txtKDeF_Aufbau.TabIndex = 66
        '
        'txtKDeF_kWert
        '
        Me.txtKDeF_kWert.Location = New System.Drawing.Point(181, 81)
        Me.txtKDeF_kWert.Name = "txtKDeF_kWert"
        Me.txtKDeF_kWert.Size = New System.Drawing.Size(43, 20)
        Me.txtKDeF_kWert.TabIndex = 65
        '
        'txtKDeF_Fläche
        '
        Me.txtKDeF_Fläche.Location = New System.Drawing.Point(181, 56)
        Me.txtKDeF_Fläche.Name = "txtKDeF_Fläche"
        Me.txtKDeF_Fläche.Size = New System.Drawing.Size(59, 20)
        Me.txtKDeF_Fläche.TabIndex = 64
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(142, 110)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(41, 13)
        Me.Label84.TabIndex = 46
        Me.Label84.Text = "Aufbau"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(142, 84)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(39, 13)
        Me.Label85.TabIndex = 45
        Me.Label85.Text = "k-Wert"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(142, 59)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(39, 13)
        Me.Label86.TabIndex = 44
        Me.Label86.Text = "Fläche"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(93, 84)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(41, 13)
        Me.Label81.TabIndex = 41
        Me.Label81.Text = "W/m²K"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(95, 59)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(18, 13)
        Me.Label80.TabIndex = 40
        Me.Label80.Text = "m²"
        '
        'txtKD_Aufbau
        '
        Me.txtKD_Aufbau.Location = New System.Drawing.Point(45, 107)
        Me.txtKD_Aufbau.Multiline = True
        Me.txtKD_Aufbau.Name = "txtKD_Aufbau"
        Me.txtKD_Aufbau.Size = New System.Drawing.Size(85, 72)
        Me.txtKD_Aufbau.TabIndex = 63
        '
        'txtKD_kWert
        '
        Me.txtKD_kWert.Location = New System.Drawing.Point(45, 81)
        Me.txtKD_kWert.Name = "txtKD_kWert"
        Me.txtKD_kWert.Size = New System.Drawing.Size(46, 20)
        Me.txtKD_kWert.TabIndex = 62
        '
        'txtKD_Fläche
        '
        Me.txtKD_Fläche.Location = New System.Drawing.Point(45, 56)
        Me.txtKD_Fläche.Name = "txtKD_Fläche"
        Me.txtKD_Fläche.Size = New System.Drawing.Size(46, 20)
        Me.txtKD_Fläche.TabIndex = 61
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(3, 110)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(41, 13)
        Me.Label78.TabIndex = 36
        Me.Label78.Text = "Aufbau"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(3, 84)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(39, 13)
        Me.Label79.TabIndex = 35
        Me.Label79.Text = "k-Wert"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(3, 59)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(39, 13)
        Me.Label77.TabIndex = 2
        Me.Label77.Text = "Fläche"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(142, 9)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(109, 16)
        Me.Label76.TabIndex = 1
        Me.Label76.Text = "erdanliegende"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(3, 9)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(113, 16)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "e) Kellerdecke:"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label103)
        Me.Panel5.Controls.Add(Me.txtOGDDS_Steig)
        Me.Panel5.Controls.Add(Me.Label99)
        Me.Panel5.Controls.Add(Me.Label87)
        Me.Panel5.Controls.Add(Me.Label88)
        Me.Panel5.Controls.Add(Me.txtOGDDS_Aufbau)
        Me.Panel5.Controls.Add(Me.txtOGDDS_kWert)
        Me.Panel5.Controls.Add(Me.txtOGDDS_Fläche)
        Me.Panel5.Controls.Add(Me.Label89)
        Me.Panel5.Controls.Add(Me.Label90)
        Me.Panel5.Controls.Add(Me.Label91)
        Me.Panel5.Controls.Add(Me.Label92)
        Me.Panel5.Controls.Add(Me.Label93)
        Me.Panel5.Controls.Add(Me.txtOGD_Aufbau)
        Me.Panel5.Controls.Add(Me.txtOGD_kWert)
        Me.Panel5.Controls.Add(Me.txtOGD_Fläche)
        Me.Panel5.Controls.Add(Me.Label94)
        Me.Panel5.Controls.Add(Me.Label95)
        Me.Panel5.Controls.Add(Me.Label96)
        Me.Panel5.Controls.Add(Me.Label97)
        Me.Panel5.Controls.Add(Me.Label98)
        Me.Panel5.Location = New System.Drawing.Point(272, 737)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(291, 185)
        Me.Panel5.TabIndex = 51
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(11, 25)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(117, 16)
        Me.Label103.TabIndex = 77
        Me.Label103.Text = "Geschoßdecke:"
        '
        'txtOGDDS_Steig
        '
        Me.txtOGDDS_Steig.Location = New System.Drawing.Point(189, 30)
        Me.txtOGDDS_Steig.Name = "txtOGDDS_Steig"
        Me.txtOGDDS_Steig.Size = New System.Drawing.Size(53, 20)
        Me.txtOGDDS_Steig.TabIndex = 70
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(148, 33)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(34, 13)
        Me.Label99.TabIndex = 76
        Me.Label99.Text = "Steig."
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(247, 84)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(41, 13)
        Me.Label87.TabIndex = 73
        Me.Label87.Text = "W/m²K"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(248, 59)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(18, 13)
        Me.Label88.TabIndex = 72
        Me.Label88.Text = "m²"
        '
        'txtOGDDS_Aufbau
        '
        Me.txtOGDDS_Aufbau.Location = New System.Drawing.Point(189, 110)
        Me.txtOGDDS_Aufbau.Multiline = True
        Me.txtOGDDS_Aufbau.Name = "txtOGDDS_Aufbau"
        Me.txtOGDDS_Aufbau.Size = New System.Drawing.Size(85, 69)
        Me.txtOGDDS_Aufbau.TabIndex = 73
        '
        'txtOGDDS_kWert
        '
        Me.txtOGDDS_kWert.Location = New System.Drawing.Point(189, 82)
        Me.txtOGDDS_kWert.Name = "txtOGDDS_kWert"
        Me.txtOGDDS_kWert.Size = New System.Drawing.Size(53, 20)
        Me.txtOGDDS_kWert.TabIndex = 72
        '
        'txtOGDDS_Fläche
        '
        Me.txtOGDDS_Fläche.Location = New System.Drawing.Point(189, 56)
        Me.txtOGDDS_Fläche.Name = "txtOGDDS_Fläche"
        Me.txtOGDDS_Fläche.Size = New System.Drawing.Size(53, 20)
        Me.txtOGDDS_Fläche.TabIndex = 71
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(148, 110)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(41, 13)
        Me.Label89.TabIndex = 68
        Me.Label89.Text = "Aufbau"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(148, 84)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(39, 13)
        Me.Label90.TabIndex = 67
        Me.Label90.Text = "k-Wert"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(148, 59)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(39, 13)
        Me.Label91.TabIndex = 66
        Me.Label91.Text = "Fläche"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(101, 84)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(41, 13)
        Me.Label92.TabIndex = 63
        Me.Label92.Text = "W/m²K"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(100, 59)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(18, 13)
        Me.Label93.TabIndex = 62
        Me.Label93.Text = "m²"
        '
        'txtOGD_Aufbau
        '
        Me.txtOGD_Aufbau.Location = New System.Drawing.Point(52, 107)
        Me.txtOGD_Aufbau.Multiline = True
        Me.txtOGD_Aufbau.Name = "txtOGD_Aufbau"
        Me.txtOGD_Aufbau.Size = New System.Drawing.Size(85, 72)
        Me.txtOGD_Aufbau.TabIndex = 69
        '
        'txtOGD_kWert
        '
        Me.txtOGD_kWert.Location = New System.Drawing.Point(52, 81)
        Me.txtOGD_kWert.Name = "txtOGD_kWert"
        Me.txtOGD_kWert.Size = New System.Drawing.Size(46, 20)
        Me.txtOGD_kWert.TabIndex = 68
        '
        'txtOGD_Fläche
        '
        Me.txtOGD_Fläche.Location = New System.Drawing.Point(52, 56)
        Me.txtOGD_Fläche.Name = "txtOGD_Fläche"
        Me.txtOGD_Fläche.Size = New System.Drawing.Size(46, 20)
        Me.txtOGD_Fläche.TabIndex = 67
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(11, 110)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(41, 13)
        Me.Label94.TabIndex = 58
        Me.Label94.Text = "Aufbau"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(11, 84)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(39, 13)
        Me.Label95.TabIndex = 57
        Me.Label95.Text = "k-Wert"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(11, 59)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(39, 13)
        Me.Label96.TabIndex = 56
        Me.Label96.Text = "Fläche"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(148, 9)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(104, 16)
        Me.Label97.TabIndex = 55
        Me.Label97.Text = "Dachschräge:"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(11, 9)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(74, 16)
        Me.Label98.TabIndex = 54
        Me.Label98.Text = "f) oberste"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtSonstiges)
        Me.Panel6.Controls.Add(Me.Label100)
        Me.Panel6.Location = New System.Drawing.Point(3, 922)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(560, 97)
        Me.Panel6.TabIndex = 52
        '
        'txtSonstiges
        '
        Me.txtSonstiges.Location = New System.Drawing.Point(106, 6)
        Me.txtSonstiges.Multiline = True
        Me.txtSonstiges.Name = "txtSonstiges"
        Me.txtSonstiges.Size = New System.Drawing.Size(437, 82)
        Me.txtSonstiges.TabIndex = 74
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(3, 3)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(97, 16)
        Me.Label100.TabIndex = 1
        Me.Label100.Text = "g) sonstiges:"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(479, 1025)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 24)
        Me.cmdOK.TabIndex = 53
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(388, 1025)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 54
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnmerkung.Location = New System.Drawing.Point(344, 91)
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.ReadOnly = True
        Me.txtAnmerkung.Size = New System.Drawing.Size(219, 20)
        Me.txtAnmerkung.TabIndex = 55
        '
        'lblTitel3
        '
        Me.lblTitel3.AutoSize = True
        Me.lblTitel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel3.Location = New System.Drawing.Point(64, 81)
        Me.lblTitel3.Name = "lblTitel3"
        Me.lblTitel3.Size = New System.Drawing.Size(135, 24)
        Me.lblTitel3.TabIndex = 56
        Me.lblTitel3.Text = "BAUKÖRPER"
        Me.lblTitel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbBA_bis1944
        '
        Me.cbBA_bis1944.AutoSize = True
        Me.cbBA_bis1944.Location = New System.Drawing.Point(81, 37)
        Me.cbBA_bis1944.Name = "cbBA_bis1944"
        Me.cbBA_bis1944.Size = New System.Drawing.Size(77, 17)
        Me.cbBA_bis1944.TabIndex = 19
        Me.cbBA_bis1944.Text = "1919-1944"
        Me.cbBA_bis1944.UseVisualStyleBackColor = True
        '
        'cbBA_bis1960
        '
        Me.cbBA_bis1960.AutoSize = True
        Me.cbBA_bis1960.Location = New System.Drawing.Point(164, 37)
        Me.cbBA_bis1960.Name = "cbBA_bis1960"
        Me.cbBA_bis1960.Size = New System.Drawing.Size(77, 17)
        Me.cbBA_bis1960.TabIndex = 57
        Me.cbBA_bis1960.Text = "1945-1960"
        Me.cbBA_bis1960.UseVisualStyleBackColor = True
        '
        'cbBA_bis1974
        '
        Me.cbBA_bis1974.AutoSize = True
        Me.cbBA_bis1974.Location = New System.Drawing.Point(247, 37)
        Me.cbBA_bis1974.Name = "cbBA_bis1974"
        Me.cbBA_bis1974.Size = New System.Drawing.Size(77, 17)
        Me.cbBA_bis1974.TabIndex = 58
        Me.cbBA_bis1974.Text = "1961-1974"
        Me.cbBA_bis1974.UseVisualStyleBackColor = True
        '
        'cbBA_bis1980
        '
        Me.cbBA_bis1980.AutoSize = True
        Me.cbBA_bis1980.Location = New System.Drawing.Point(330, 37)
        Me.cbBA_bis1980.Name = "cbBA_bis1980"
        Me.cbBA_bis1980.Size = New System.Drawing.Size(77, 17)
        Me.cbBA_bis1980.TabIndex = 59
        Me.cbBA_bis1980.Text = "1975-1980"
        Me.cbBA_bis1980.UseVisualStyleBackColor = True
        '
        'cbBA_bis1985
        '
        Me.cbBA_bis1985.AutoSize = True
        Me.cbBA_bis1985.Location = New System.Drawing.Point(413, 37)
        Me.cbBA_bis1985.Name = "cbBA_bis1985"
        Me.cbBA_bis1985.Size = New System.Drawing.Size(77, 17)
        Me.cbBA_bis1985.TabIndex = 60
        Me.cbBA_bis1985.Text = "1981-1985"
        Me.cbBA_bis1985.UseVisualStyleBackColor = True
        '
        'cbBA_ab1985
        '
        Me.cbBA_ab1985.AutoSize = True
        Me.cbBA_ab1985.Location = New System.Drawing.Point(492, 37)
        Me.cbBA_ab1985.Name = "cbBA_ab1985"
        Me.cbBA_ab1985.Size = New System.Drawing.Size(65, 17)
        Me.cbBA_ab1985.TabIndex = 61
        Me.cbBA_ab1985.Text = "ab 1985"
        Me.cbBA_ab1985.UseVisualStyleBackColor = True
        '
        'Uc_GDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblTitel3)
        Me.Controls.Add(Me.txtAnmerkung)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtCodenr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtJahr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtBlattnr)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEBBAbkuerzung)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAnschrift3)
        Me.Controls.Add(Me.txtAnschrift2)
        Me.Controls.Add(Me.txtAnschrift1)
        Me.Controls.Add(Me.lblTitel2)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "Uc_GDB"
        Me.Size = New System.Drawing.Size(571, 1052)
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
