Partial Class uc_GDWA
    Inherits uc_GDBBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkWV_sonstiges_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_Hallenbad = New System.Windows.Forms.CheckBox()
        Me.chkWV_Regenwss_Sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_Grünanlag = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_Fahrzeug = New System.Windows.Forms.CheckBox()
        Me.chkWV_Oflächgew_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_Waschen = New System.Windows.Forms.CheckBox()
        Me.chkWV_eigQuelle_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_WC = New System.Windows.Forms.CheckBox()
        Me.chkWV_öffentlich_TrinkWAnw = New System.Windows.Forms.CheckBox()
        Me.txtWV_sonstiges2 = New System.Windows.Forms.TextBox()
        Me.chkWV_sonstiges_Hallenbad = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkWV_Regenwss_Hallenbad = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkWV_Oflächgew_Hallenbad = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtWV_sonstiges1 = New System.Windows.Forms.TextBox()
        Me.chkWV_eigQuelle_Hallenbad = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkWV_sonstiges_Grünanlag = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkWV_Regenwss_Grünanlag = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkWV_Oflächgew_Grünanlag = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkWV_eigQuelle_TrinkWAnw = New System.Windows.Forms.CheckBox()
        Me.chkWV_eigQuelle_Grünanlag = New System.Windows.Forms.CheckBox()
        Me.chkWV_sonstiges_WC = New System.Windows.Forms.CheckBox()
        Me.chkWV_Regenwss_WC = New System.Windows.Forms.CheckBox()
        Me.chkWV_eigQuelle_Waschen = New System.Windows.Forms.CheckBox()
        Me.chkWV_sonstiges_Fahrzeug = New System.Windows.Forms.CheckBox()
        Me.chkWV_Oflächgew_WC = New System.Windows.Forms.CheckBox()
        Me.chkWV_Oflächgew_Waschen = New System.Windows.Forms.CheckBox()
        Me.chkWV_Regenwss_Fahrzeug = New System.Windows.Forms.CheckBox()
        Me.chkWV_eigQuelle_WC = New System.Windows.Forms.CheckBox()
        Me.chkWV_Regenwss_Waschen = New System.Windows.Forms.CheckBox()
        Me.chkWV_Oflächgew_Fahrzeug = New System.Windows.Forms.CheckBox()
        Me.chkWV_sonstiges_TrinkWAnw = New System.Windows.Forms.CheckBox()
        Me.chkWV_sonstiges_Waschen = New System.Windows.Forms.CheckBox()
        Me.chkWV_eigQuelle_Fahrzeug = New System.Windows.Forms.CheckBox()
        Me.chkWV_Regenwss_TrinkWAnw = New System.Windows.Forms.CheckBox()
        Me.chkWV_Oflächgew_TrinkWAnw = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtWS_entsorgung_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkWS_entsorgung_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWS_entsorgung_versickerung = New System.Windows.Forms.CheckBox()
        Me.chkWS_entsorgung_RegenWkanal = New System.Windows.Forms.CheckBox()
        Me.chkWS_entsorgung_Mischkanal = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkWS_BrauchWS_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWS_BrauchWS_Öltank = New System.Windows.Forms.CheckBox()
        Me.chkWS_BrauchWS_Zisterne = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtWS_ungefSpeiVol_sonstiges = New System.Windows.Forms.TextBox()
        Me.txtWS_ungefSpeiVol_Öltank = New System.Windows.Forms.TextBox()
        Me.txtWS_ungefSpeiVol_Zisterne = New System.Windows.Forms.TextBox()
        Me.txtWS_Speimögl_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkWS_Speimögl_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWS_Speimögl_Öltank = New System.Windows.Forms.CheckBox()
        Me.chkWS_Speimögl_Zisterne = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.chkWA_AufBerTung_Entionisierung = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkWA_AufBerTungTech_UV = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTungTech_ozon = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTungTech_chlor = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTungTech_physikalisch = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTungTech_chemisch = New System.Windows.Forms.CheckBox()
        Me.txtWA_AnwBereich_Sonstiges = New System.Windows.Forms.TextBox()
        Me.txtWA_AnwBereich_Destillation = New System.Windows.Forms.TextBox()
        Me.txtWA_AnwBereich_Entionisierung = New System.Windows.Forms.TextBox()
        Me.txtWA_AnwBereich_Entkeimung = New System.Windows.Forms.TextBox()
        Me.txtWA_AnwBereich_Entkalkung = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtWA_AufBerTung_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkWA_AufBerTung_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTung_destillation = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTung_Entkeimung = New System.Windows.Forms.CheckBox()
        Me.chkWA_AufBerTung_Entkalkung = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtAW_AWkosten_Kriterium = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.chkAW_AWkosten_pauschaliert = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWkosten_überWasserzins = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtAW_AWvorbehand_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkAW_AWvorbehand_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWvorbehand_Neutralisation = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWvorbehand_Ölabscheider = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWvorbehand_Fettabscheider = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtAW_AWentsorg_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkAW_AWentsorg_Sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWentsorg_Kläranlage_Phos = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWentsorg_Kläranlage_bio = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWentsorg_Kläranlage_mech = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWentsorg_Kläranalage = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWentsorg_Senkgrube = New System.Windows.Forms.CheckBox()
        Me.chkAW_AWentsorg_Kanal = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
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
        Me.txtAnmerkung = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(56, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 24)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "GEBÄUDEDATEN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(74, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 39)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "GD-WA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_sonstiges)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_sonstiges)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_Hallenbad)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_Sonstiges)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_Grünanlag)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_Fahrzeug)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_sonstiges)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_Waschen)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_sonstiges)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_WC)
        Me.Panel1.Controls.Add(Me.chkWV_öffentlich_TrinkWAnw)
        Me.Panel1.Controls.Add(Me.txtWV_sonstiges2)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_Hallenbad)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_Hallenbad)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_Hallenbad)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtWV_sonstiges1)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_Hallenbad)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_Grünanlag)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_Grünanlag)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_Grünanlag)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_TrinkWAnw)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_Grünanlag)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_WC)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_WC)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_Waschen)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_Fahrzeug)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_WC)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_Waschen)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_Fahrzeug)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_WC)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_Waschen)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_Fahrzeug)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_TrinkWAnw)
        Me.Panel1.Controls.Add(Me.chkWV_sonstiges_Waschen)
        Me.Panel1.Controls.Add(Me.chkWV_eigQuelle_Fahrzeug)
        Me.Panel1.Controls.Add(Me.chkWV_Regenwss_TrinkWAnw)
        Me.Panel1.Controls.Add(Me.chkWV_Oflächgew_TrinkWAnw)
        Me.Panel1.Location = New System.Drawing.Point(3, 196)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 279)
        Me.Panel1.TabIndex = 77
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 207)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(74, 13)
        Me.Label48.TabIndex = 53
        Me.Label48.Text = "sammelsystem"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(4, 168)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "gewässer"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(4, 130)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(57, 13)
        Me.Label46.TabIndex = 51
        Me.Label46.Text = "eig. Quelle"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 91)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 13)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "Wasserversorgung"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(404, 43)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 13)
        Me.Label44.TabIndex = 49
        Me.Label44.Text = "Schwimmbad"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(347, 43)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(50, 13)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "reinigung"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(298, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(50, 13)
        Me.Label42.TabIndex = 47
        Me.Label42.Text = "reinigung"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(195, 43)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(52, 13)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "Spühlung"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(114, 43)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(75, 13)
        Me.Label40.TabIndex = 45
        Me.Label40.Text = "anwendungen"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkWV_sonstiges_sonstiges
        '
        Me.chkWV_sonstiges_sonstiges.AutoSize = True
        Me.chkWV_sonstiges_sonstiges.Location = New System.Drawing.Point(511, 237)
        Me.chkWV_sonstiges_sonstiges.Name = "chkWV_sonstiges_sonstiges"
        Me.chkWV_sonstiges_sonstiges.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_sonstiges.TabIndex = 44
        Me.chkWV_sonstiges_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_sonstiges
        '
        Me.chkWV_öffentlich_sonstiges.AutoSize = True
        Me.chkWV_öffentlich_sonstiges.Location = New System.Drawing.Point(511, 78)
        Me.chkWV_öffentlich_sonstiges.Name = "chkWV_öffentlich_sonstiges"
        Me.chkWV_öffentlich_sonstiges.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_sonstiges.TabIndex = 15
        Me.chkWV_öffentlich_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_Hallenbad
        '
        Me.chkWV_öffentlich_Hallenbad.AutoSize = True
        Me.chkWV_öffentlich_Hallenbad.Location = New System.Drawing.Point(440, 78)
        Me.chkWV_öffentlich_Hallenbad.Name = "chkWV_öffentlich_Hallenbad"
        Me.chkWV_öffentlich_Hallenbad.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_Hallenbad.TabIndex = 14
        Me.chkWV_öffentlich_Hallenbad.UseVisualStyleBackColor = True
        '
        'chkWV_Regenwss_Sonstiges
        '
        Me.chkWV_Regenwss_Sonstiges.AutoSize = True
        Me.chkWV_Regenwss_Sonstiges.Location = New System.Drawing.Point(511, 194)
        Me.chkWV_Regenwss_Sonstiges.Name = "chkWV_Regenwss_Sonstiges"
        Me.chkWV_Regenwss_Sonstiges.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_Sonstiges.TabIndex = 36
        Me.chkWV_Regenwss_Sonstiges.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_Grünanlag
        '
        Me.chkWV_öffentlich_Grünanlag.AutoSize = True
        Me.chkWV_öffentlich_Grünanlag.Location = New System.Drawing.Point(372, 78)
        Me.chkWV_öffentlich_Grünanlag.Name = "chkWV_öffentlich_Grünanlag"
        Me.chkWV_öffentlich_Grünanlag.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_Grünanlag.TabIndex = 13
        Me.chkWV_öffentlich_Grünanlag.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_Fahrzeug
        '
        Me.chkWV_öffentlich_Fahrzeug.AutoSize = True
        Me.chkWV_öffentlich_Fahrzeug.Location = New System.Drawing.Point(325, 78)
        Me.chkWV_öffentlich_Fahrzeug.Name = "chkWV_öffentlich_Fahrzeug"
        Me.chkWV_öffentlich_Fahrzeug.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_Fahrzeug.TabIndex = 12
        Me.chkWV_öffentlich_Fahrzeug.UseVisualStyleBackColor = True
        '
        'chkWV_Oflächgew_sonstiges
        '
        Me.chkWV_Oflächgew_sonstiges.AutoSize = True
        Me.chkWV_Oflächgew_sonstiges.Location = New System.Drawing.Point(511, 155)
        Me.chkWV_Oflächgew_sonstiges.Name = "chkWV_Oflächgew_sonstiges"
        Me.chkWV_Oflächgew_sonstiges.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_sonstiges.TabIndex = 29
        Me.chkWV_Oflächgew_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_Waschen
        '
        Me.chkWV_öffentlich_Waschen.AutoSize = True
        Me.chkWV_öffentlich_Waschen.Location = New System.Drawing.Point(264, 78)
        Me.chkWV_öffentlich_Waschen.Name = "chkWV_öffentlich_Waschen"
        Me.chkWV_öffentlich_Waschen.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_Waschen.TabIndex = 11
        Me.chkWV_öffentlich_Waschen.UseVisualStyleBackColor = True
        '
        'chkWV_eigQuelle_sonstiges
        '
        Me.chkWV_eigQuelle_sonstiges.AutoSize = True
        Me.chkWV_eigQuelle_sonstiges.Location = New System.Drawing.Point(511, 117)
        Me.chkWV_eigQuelle_sonstiges.Name = "chkWV_eigQuelle_sonstiges"
        Me.chkWV_eigQuelle_sonstiges.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_sonstiges.TabIndex = 22
        Me.chkWV_eigQuelle_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_WC
        '
        Me.chkWV_öffentlich_WC.AutoSize = True
        Me.chkWV_öffentlich_WC.Location = New System.Drawing.Point(211, 78)
        Me.chkWV_öffentlich_WC.Name = "chkWV_öffentlich_WC"
        Me.chkWV_öffentlich_WC.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_WC.TabIndex = 10
        Me.chkWV_öffentlich_WC.UseVisualStyleBackColor = True
        '
        'chkWV_öffentlich_TrinkWAnw
        '
        Me.chkWV_öffentlich_TrinkWAnw.AutoSize = True
        Me.chkWV_öffentlich_TrinkWAnw.Location = New System.Drawing.Point(145, 78)
        Me.chkWV_öffentlich_TrinkWAnw.Name = "chkWV_öffentlich_TrinkWAnw"
        Me.chkWV_öffentlich_TrinkWAnw.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_öffentlich_TrinkWAnw.TabIndex = 9
        Me.chkWV_öffentlich_TrinkWAnw.UseVisualStyleBackColor = True
        '
        'txtWV_sonstiges2
        '
        Me.txtWV_sonstiges2.Location = New System.Drawing.Point(6, 250)
        Me.txtWV_sonstiges2.Name = "txtWV_sonstiges2"
        Me.txtWV_sonstiges2.Size = New System.Drawing.Size(95, 20)
        Me.txtWV_sonstiges2.TabIndex = 37
        '
        'chkWV_sonstiges_Hallenbad
        '
        Me.chkWV_sonstiges_Hallenbad.AutoSize = True
        Me.chkWV_sonstiges_Hallenbad.Location = New System.Drawing.Point(440, 237)
        Me.chkWV_sonstiges_Hallenbad.Name = "chkWV_sonstiges_Hallenbad"
        Me.chkWV_sonstiges_Hallenbad.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_Hallenbad.TabIndex = 43
        Me.chkWV_sonstiges_Hallenbad.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(3, 232)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 19)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "sonstiges:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 155)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 13)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Oberflächen- "
        '
        'chkWV_Regenwss_Hallenbad
        '
        Me.chkWV_Regenwss_Hallenbad.AutoSize = True
        Me.chkWV_Regenwss_Hallenbad.Location = New System.Drawing.Point(440, 194)
        Me.chkWV_Regenwss_Hallenbad.Name = "chkWV_Regenwss_Hallenbad"
        Me.chkWV_Regenwss_Hallenbad.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_Hallenbad.TabIndex = 35
        Me.chkWV_Regenwss_Hallenbad.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 117)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Hausbrunnen,"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 194)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Regenwasser-"
        '
        'chkWV_Oflächgew_Hallenbad
        '
        Me.chkWV_Oflächgew_Hallenbad.AutoSize = True
        Me.chkWV_Oflächgew_Hallenbad.Location = New System.Drawing.Point(440, 155)
        Me.chkWV_Oflächgew_Hallenbad.Name = "chkWV_Oflächgew_Hallenbad"
        Me.chkWV_Oflächgew_Hallenbad.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_Hallenbad.TabIndex = 28
        Me.chkWV_Oflächgew_Hallenbad.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "öffentliche"
        '
        'txtWV_sonstiges1
        '
        Me.txtWV_sonstiges1.Location = New System.Drawing.Point(486, 52)
        Me.txtWV_sonstiges1.Name = "txtWV_sonstiges1"
        Me.txtWV_sonstiges1.Size = New System.Drawing.Size(56, 20)
        Me.txtWV_sonstiges1.TabIndex = 8
        '
        'chkWV_eigQuelle_Hallenbad
        '
        Me.chkWV_eigQuelle_Hallenbad.AutoSize = True
        Me.chkWV_eigQuelle_Hallenbad.Location = New System.Drawing.Point(440, 117)
        Me.chkWV_eigQuelle_Hallenbad.Name = "chkWV_eigQuelle_Hallenbad"
        Me.chkWV_eigQuelle_Hallenbad.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_Hallenbad.TabIndex = 21
        Me.chkWV_eigQuelle_Hallenbad.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(486, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 19)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "sonstiges:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(410, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Hallenbad,"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(356, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Grün-"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkWV_sonstiges_Grünanlag
        '
        Me.chkWV_sonstiges_Grünanlag.AutoSize = True
        Me.chkWV_sonstiges_Grünanlag.Location = New System.Drawing.Point(372, 237)
        Me.chkWV_sonstiges_Grünanlag.Name = "chkWV_sonstiges_Grünanlag"
        Me.chkWV_sonstiges_Grünanlag.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_Grünanlag.TabIndex = 42
        Me.chkWV_sonstiges_Grünanlag.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(207, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "WC-"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(296, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Fahrzeug-"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkWV_Regenwss_Grünanlag
        '
        Me.chkWV_Regenwss_Grünanlag.AutoSize = True
        Me.chkWV_Regenwss_Grünanlag.Location = New System.Drawing.Point(372, 194)
        Me.chkWV_Regenwss_Grünanlag.Name = "chkWV_Regenwss_Grünanlag"
        Me.chkWV_Regenwss_Grünanlag.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_Grünanlag.TabIndex = 34
        Me.chkWV_Regenwss_Grünanlag.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(241, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Waschen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(119, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Trinkwasser-"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkWV_Oflächgew_Grünanlag
        '
        Me.chkWV_Oflächgew_Grünanlag.AutoSize = True
        Me.chkWV_Oflächgew_Grünanlag.Location = New System.Drawing.Point(372, 155)
        Me.chkWV_Oflächgew_Grünanlag.Name = "chkWV_Oflächgew_Grünanlag"
        Me.chkWV_Oflächgew_Grünanlag.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_Grünanlag.TabIndex = 27
        Me.chkWV_Oflächgew_Grünanlag.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(304, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "a) Wasserversorgung, Verwendungszweck:"
        '
        'chkWV_eigQuelle_TrinkWAnw
        '
        Me.chkWV_eigQuelle_TrinkWAnw.AutoSize = True
        Me.chkWV_eigQuelle_TrinkWAnw.Location = New System.Drawing.Point(145, 117)
        Me.chkWV_eigQuelle_TrinkWAnw.Name = "chkWV_eigQuelle_TrinkWAnw"
        Me.chkWV_eigQuelle_TrinkWAnw.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_TrinkWAnw.TabIndex = 16
        Me.chkWV_eigQuelle_TrinkWAnw.UseVisualStyleBackColor = True
        '
        'chkWV_eigQuelle_Grünanlag
        '
        Me.chkWV_eigQuelle_Grünanlag.AutoSize = True
        Me.chkWV_eigQuelle_Grünanlag.Location = New System.Drawing.Point(372, 117)
        Me.chkWV_eigQuelle_Grünanlag.Name = "chkWV_eigQuelle_Grünanlag"
        Me.chkWV_eigQuelle_Grünanlag.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_Grünanlag.TabIndex = 20
        Me.chkWV_eigQuelle_Grünanlag.UseVisualStyleBackColor = True
        '
        'chkWV_sonstiges_WC
        '
        Me.chkWV_sonstiges_WC.AutoSize = True
        Me.chkWV_sonstiges_WC.Location = New System.Drawing.Point(211, 237)
        Me.chkWV_sonstiges_WC.Name = "chkWV_sonstiges_WC"
        Me.chkWV_sonstiges_WC.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_WC.TabIndex = 39
        Me.chkWV_sonstiges_WC.UseVisualStyleBackColor = True
        '
        'chkWV_Regenwss_WC
        '
        Me.chkWV_Regenwss_WC.AutoSize = True
        Me.chkWV_Regenwss_WC.Location = New System.Drawing.Point(211, 194)
        Me.chkWV_Regenwss_WC.Name = "chkWV_Regenwss_WC"
        Me.chkWV_Regenwss_WC.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_WC.TabIndex = 31
        Me.chkWV_Regenwss_WC.UseVisualStyleBackColor = True
        '
        'chkWV_eigQuelle_Waschen
        '
        Me.chkWV_eigQuelle_Waschen.AutoSize = True
        Me.chkWV_eigQuelle_Waschen.Location = New System.Drawing.Point(264, 117)
        Me.chkWV_eigQuelle_Waschen.Name = "chkWV_eigQuelle_Waschen"
        Me.chkWV_eigQuelle_Waschen.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_Waschen.TabIndex = 18
        Me.chkWV_eigQuelle_Waschen.UseVisualStyleBackColor = True
        '
        'chkWV_sonstiges_Fahrzeug
        '
        Me.chkWV_sonstiges_Fahrzeug.AutoSize = True
        Me.chkWV_sonstiges_Fahrzeug.Location = New System.Drawing.Point(325, 237)
        Me.chkWV_sonstiges_Fahrzeug.Name = "chkWV_sonstiges_Fahrzeug"
        Me.chkWV_sonstiges_Fahrzeug.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_Fahrzeug.TabIndex = 41
        Me.chkWV_sonstiges_Fahrzeug.UseVisualStyleBackColor = True
        '
        'chkWV_Oflächgew_WC
        '
        Me.chkWV_Oflächgew_WC.AutoSize = True
        Me.chkWV_Oflächgew_WC.Location = New System.Drawing.Point(211, 155)
        Me.chkWV_Oflächgew_WC.Name = "chkWV_Oflächgew_WC"
        Me.chkWV_Oflächgew_WC.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_WC.TabIndex = 24
        Me.chkWV_Oflächgew_WC.UseVisualStyleBackColor = True
        '
        'chkWV_Oflächgew_Waschen
        '
        Me.chkWV_Oflächgew_Waschen.AutoSize = True
        Me.chkWV_Oflächgew_Waschen.Location = New System.Drawing.Point(264, 155)
        Me.chkWV_Oflächgew_Waschen.Name = "chkWV_Oflächgew_Waschen"
        Me.chkWV_Oflächgew_Waschen.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_Waschen.TabIndex = 25
        Me.chkWV_Oflächgew_Waschen.UseVisualStyleBackColor = True
        '
        'chkWV_Regenwss_Fahrzeug
        '
        Me.chkWV_Regenwss_Fahrzeug.AutoSize = True
        Me.chkWV_Regenwss_Fahrzeug.Location = New System.Drawing.Point(325, 194)
        Me.chkWV_Regenwss_Fahrzeug.Name = "chkWV_Regenwss_Fahrzeug"
        Me.chkWV_Regenwss_Fahrzeug.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_Fahrzeug.TabIndex = 33
        Me.chkWV_Regenwss_Fahrzeug.UseVisualStyleBackColor = True
        '
        'chkWV_eigQuelle_WC
        '
        Me.chkWV_eigQuelle_WC.AutoSize = True
        Me.chkWV_eigQuelle_WC.Location = New System.Drawing.Point(211, 117)
        Me.chkWV_eigQuelle_WC.Name = "chkWV_eigQuelle_WC"
        Me.chkWV_eigQuelle_WC.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_WC.TabIndex = 17
        Me.chkWV_eigQuelle_WC.UseVisualStyleBackColor = True
        '
        'chkWV_Regenwss_Waschen
        '
        Me.chkWV_Regenwss_Waschen.AutoSize = True
        Me.chkWV_Regenwss_Waschen.Location = New System.Drawing.Point(264, 194)
        Me.chkWV_Regenwss_Waschen.Name = "chkWV_Regenwss_Waschen"
        Me.chkWV_Regenwss_Waschen.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_Waschen.TabIndex = 32
        Me.chkWV_Regenwss_Waschen.UseVisualStyleBackColor = True
        '
        'chkWV_Oflächgew_Fahrzeug
        '
        Me.chkWV_Oflächgew_Fahrzeug.AutoSize = True
        Me.chkWV_Oflächgew_Fahrzeug.Location = New System.Drawing.Point(325, 155)
        Me.chkWV_Oflächgew_Fahrzeug.Name = "chkWV_Oflächgew_Fahrzeug"
        Me.chkWV_Oflächgew_Fahrzeug.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_Fahrzeug.TabIndex = 26
        Me.chkWV_Oflächgew_Fahrzeug.UseVisualStyleBackColor = True
        '
        'chkWV_sonstiges_TrinkWAnw
        '
        Me.chkWV_sonstiges_TrinkWAnw.AutoSize = True
        Me.chkWV_sonstiges_TrinkWAnw.Location = New System.Drawing.Point(145, 237)
        Me.chkWV_sonstiges_TrinkWAnw.Name = "chkWV_sonstiges_TrinkWAnw"
        Me.chkWV_sonstiges_TrinkWAnw.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_TrinkWAnw.TabIndex = 38
        Me.chkWV_sonstiges_TrinkWAnw.UseVisualStyleBackColor = True
        '
        'chkWV_sonstiges_Waschen
        '
        Me.chkWV_sonstiges_Waschen.AutoSize = True
        Me.chkWV_sonstiges_Waschen.Location = New System.Drawing.Point(264, 237)
        Me.chkWV_sonstiges_Waschen.Name = "chkWV_sonstiges_Waschen"
        Me.chkWV_sonstiges_Waschen.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_sonstiges_Waschen.TabIndex = 40
        Me.chkWV_sonstiges_Waschen.UseVisualStyleBackColor = True
        '
        'chkWV_eigQuelle_Fahrzeug
        '
        Me.chkWV_eigQuelle_Fahrzeug.AutoSize = True
        Me.chkWV_eigQuelle_Fahrzeug.Location = New System.Drawing.Point(325, 117)
        Me.chkWV_eigQuelle_Fahrzeug.Name = "chkWV_eigQuelle_Fahrzeug"
        Me.chkWV_eigQuelle_Fahrzeug.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_eigQuelle_Fahrzeug.TabIndex = 19
        Me.chkWV_eigQuelle_Fahrzeug.UseVisualStyleBackColor = True
        '
        'chkWV_Regenwss_TrinkWAnw
        '
        Me.chkWV_Regenwss_TrinkWAnw.AutoSize = True
        Me.chkWV_Regenwss_TrinkWAnw.Location = New System.Drawing.Point(145, 194)
        Me.chkWV_Regenwss_TrinkWAnw.Name = "chkWV_Regenwss_TrinkWAnw"
        Me.chkWV_Regenwss_TrinkWAnw.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Regenwss_TrinkWAnw.TabIndex = 30
        Me.chkWV_Regenwss_TrinkWAnw.UseVisualStyleBackColor = True
        '
        'chkWV_Oflächgew_TrinkWAnw
        '
        Me.chkWV_Oflächgew_TrinkWAnw.AutoSize = True
        Me.chkWV_Oflächgew_TrinkWAnw.Location = New System.Drawing.Point(145, 155)
        Me.chkWV_Oflächgew_TrinkWAnw.Name = "chkWV_Oflächgew_TrinkWAnw"
        Me.chkWV_Oflächgew_TrinkWAnw.Size = New System.Drawing.Size(15, 14)
        Me.chkWV_Oflächgew_TrinkWAnw.TabIndex = 23
        Me.chkWV_Oflächgew_TrinkWAnw.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.txtWS_entsorgung_sonstiges)
        Me.Panel2.Controls.Add(Me.chkWS_entsorgung_sonstiges)
        Me.Panel2.Controls.Add(Me.chkWS_entsorgung_versickerung)
        Me.Panel2.Controls.Add(Me.chkWS_entsorgung_RegenWkanal)
        Me.Panel2.Controls.Add(Me.chkWS_entsorgung_Mischkanal)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.chkWS_BrauchWS_sonstiges)
        Me.Panel2.Controls.Add(Me.chkWS_BrauchWS_Öltank)
        Me.Panel2.Controls.Add(Me.chkWS_BrauchWS_Zisterne)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.txtWS_ungefSpeiVol_sonstiges)
        Me.Panel2.Controls.Add(Me.txtWS_ungefSpeiVol_Öltank)
        Me.Panel2.Controls.Add(Me.txtWS_ungefSpeiVol_Zisterne)
        Me.Panel2.Controls.Add(Me.txtWS_Speimögl_sonstiges)
        Me.Panel2.Controls.Add(Me.chkWS_Speimögl_sonstiges)
        Me.Panel2.Controls.Add(Me.chkWS_Speimögl_Öltank)
        Me.Panel2.Controls.Add(Me.chkWS_Speimögl_Zisterne)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Location = New System.Drawing.Point(3, 481)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(549, 244)
        Me.Panel2.TabIndex = 78
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(167, 53)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(59, 13)
        Me.Label50.TabIndex = 61
        Me.Label50.Text = "Senkgrube"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(13, 122)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(76, 13)
        Me.Label49.TabIndex = 60
        Me.Label49.Text = "derzeit genutzt"
        '
        'txtWS_entsorgung_sonstiges
        '
        Me.txtWS_entsorgung_sonstiges.Location = New System.Drawing.Point(306, 216)
        Me.txtWS_entsorgung_sonstiges.Name = "txtWS_entsorgung_sonstiges"
        Me.txtWS_entsorgung_sonstiges.Size = New System.Drawing.Size(188, 20)
        Me.txtWS_entsorgung_sonstiges.TabIndex = 59
        '
        'chkWS_entsorgung_sonstiges
        '
        Me.chkWS_entsorgung_sonstiges.AutoSize = True
        Me.chkWS_entsorgung_sonstiges.Location = New System.Drawing.Point(227, 218)
        Me.chkWS_entsorgung_sonstiges.Name = "chkWS_entsorgung_sonstiges"
        Me.chkWS_entsorgung_sonstiges.Size = New System.Drawing.Size(73, 17)
        Me.chkWS_entsorgung_sonstiges.TabIndex = 58
        Me.chkWS_entsorgung_sonstiges.Text = "sonstiges:"
        Me.chkWS_entsorgung_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWS_entsorgung_versickerung
        '
        Me.chkWS_entsorgung_versickerung.AutoSize = True
        Me.chkWS_entsorgung_versickerung.Location = New System.Drawing.Point(227, 195)
        Me.chkWS_entsorgung_versickerung.Name = "chkWS_entsorgung_versickerung"
        Me.chkWS_entsorgung_versickerung.Size = New System.Drawing.Size(88, 17)
        Me.chkWS_entsorgung_versickerung.TabIndex = 57
        Me.chkWS_entsorgung_versickerung.Text = "Versickerung"
        Me.chkWS_entsorgung_versickerung.UseVisualStyleBackColor = True
        '
        'chkWS_entsorgung_RegenWkanal
        '
        Me.chkWS_entsorgung_RegenWkanal.AutoSize = True
        Me.chkWS_entsorgung_RegenWkanal.Location = New System.Drawing.Point(227, 172)
        Me.chkWS_entsorgung_RegenWkanal.Name = "chkWS_entsorgung_RegenWkanal"
        Me.chkWS_entsorgung_RegenWkanal.Size = New System.Drawing.Size(117, 17)
        Me.chkWS_entsorgung_RegenWkanal.TabIndex = 56
        Me.chkWS_entsorgung_RegenWkanal.Text = "Regenwasserkanal"
        Me.chkWS_entsorgung_RegenWkanal.UseVisualStyleBackColor = True
        '
        'chkWS_entsorgung_Mischkanal
        '
        Me.chkWS_entsorgung_Mischkanal.AutoSize = True
        Me.chkWS_entsorgung_Mischkanal.Location = New System.Drawing.Point(227, 149)
        Me.chkWS_entsorgung_Mischkanal.Name = "chkWS_entsorgung_Mischkanal"
        Me.chkWS_entsorgung_Mischkanal.Size = New System.Drawing.Size(80, 17)
        Me.chkWS_entsorgung_Mischkanal.TabIndex = 55
        Me.chkWS_entsorgung_Mischkanal.Text = "Mischkanal"
        Me.chkWS_entsorgung_Mischkanal.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 150)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(199, 13)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Derzeitige entsorgung der Regenwässer:"
        '
        'chkWS_BrauchWS_sonstiges
        '
        Me.chkWS_BrauchWS_sonstiges.AutoSize = True
        Me.chkWS_BrauchWS_sonstiges.Location = New System.Drawing.Point(352, 110)
        Me.chkWS_BrauchWS_sonstiges.Name = "chkWS_BrauchWS_sonstiges"
        Me.chkWS_BrauchWS_sonstiges.Size = New System.Drawing.Size(37, 17)
        Me.chkWS_BrauchWS_sonstiges.TabIndex = 54
        Me.chkWS_BrauchWS_sonstiges.Text = "Ja"
        Me.chkWS_BrauchWS_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWS_BrauchWS_Öltank
        '
        Me.chkWS_BrauchWS_Öltank.AutoSize = True
        Me.chkWS_BrauchWS_Öltank.Location = New System.Drawing.Point(257, 110)
        Me.chkWS_BrauchWS_Öltank.Name = "chkWS_BrauchWS_Öltank"
        Me.chkWS_BrauchWS_Öltank.Size = New System.Drawing.Size(37, 17)
        Me.chkWS_BrauchWS_Öltank.TabIndex = 50
        Me.chkWS_BrauchWS_Öltank.Text = "Ja"
        Me.chkWS_BrauchWS_Öltank.UseVisualStyleBackColor = True
        '
        'chkWS_BrauchWS_Zisterne
        '
        Me.chkWS_BrauchWS_Zisterne.AutoSize = True
        Me.chkWS_BrauchWS_Zisterne.Location = New System.Drawing.Point(153, 110)
        Me.chkWS_BrauchWS_Zisterne.Name = "chkWS_BrauchWS_Zisterne"
        Me.chkWS_BrauchWS_Zisterne.Size = New System.Drawing.Size(37, 17)
        Me.chkWS_BrauchWS_Zisterne.TabIndex = 47
        Me.chkWS_BrauchWS_Zisterne.Text = "Ja"
        Me.chkWS_BrauchWS_Zisterne.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(423, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(18, 13)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "m²"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(328, 75)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(18, 13)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "m²"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(224, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(18, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "m²"
        '
        'txtWS_ungefSpeiVol_sonstiges
        '
        Me.txtWS_ungefSpeiVol_sonstiges.Location = New System.Drawing.Point(352, 73)
        Me.txtWS_ungefSpeiVol_sonstiges.Name = "txtWS_ungefSpeiVol_sonstiges"
        Me.txtWS_ungefSpeiVol_sonstiges.Size = New System.Drawing.Size(65, 20)
        Me.txtWS_ungefSpeiVol_sonstiges.TabIndex = 53
        '
        'txtWS_ungefSpeiVol_Öltank
        '
        Me.txtWS_ungefSpeiVol_Öltank.Location = New System.Drawing.Point(257, 73)
        Me.txtWS_ungefSpeiVol_Öltank.Name = "txtWS_ungefSpeiVol_Öltank"
        Me.txtWS_ungefSpeiVol_Öltank.Size = New System.Drawing.Size(65, 20)
        Me.txtWS_ungefSpeiVol_Öltank.TabIndex = 49
        '
        'txtWS_ungefSpeiVol_Zisterne
        '
        Me.txtWS_ungefSpeiVol_Zisterne.AccessibleDescription = ""
        Me.txtWS_ungefSpeiVol_Zisterne.Location = New System.Drawing.Point(153, 73)
        Me.txtWS_ungefSpeiVol_Zisterne.Name = "txtWS_ungefSpeiVol_Zisterne"
        Me.txtWS_ungefSpeiVol_Zisterne.Size = New System.Drawing.Size(65, 20)
        Me.txtWS_ungefSpeiVol_Zisterne.TabIndex = 46
        '
        'txtWS_Speimögl_sonstiges
        '
        Me.txtWS_Speimögl_sonstiges.Location = New System.Drawing.Point(423, 38)
        Me.txtWS_Speimögl_sonstiges.Name = "txtWS_Speimögl_sonstiges"
        Me.txtWS_Speimögl_sonstiges.Size = New System.Drawing.Size(119, 20)
        Me.txtWS_Speimögl_sonstiges.TabIndex = 52
        '
        'chkWS_Speimögl_sonstiges
        '
        Me.chkWS_Speimögl_sonstiges.AutoSize = True
        Me.chkWS_Speimögl_sonstiges.Location = New System.Drawing.Point(350, 40)
        Me.chkWS_Speimögl_sonstiges.Name = "chkWS_Speimögl_sonstiges"
        Me.chkWS_Speimögl_sonstiges.Size = New System.Drawing.Size(73, 17)
        Me.chkWS_Speimögl_sonstiges.TabIndex = 51
        Me.chkWS_Speimögl_sonstiges.Text = "sonstiges:"
        Me.chkWS_Speimögl_sonstiges.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkWS_Speimögl_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWS_Speimögl_Öltank
        '
        Me.chkWS_Speimögl_Öltank.AutoSize = True
        Me.chkWS_Speimögl_Öltank.Location = New System.Drawing.Point(257, 40)
        Me.chkWS_Speimögl_Öltank.Name = "chkWS_Speimögl_Öltank"
        Me.chkWS_Speimögl_Öltank.Size = New System.Drawing.Size(57, 17)
        Me.chkWS_Speimögl_Öltank.TabIndex = 48
        Me.chkWS_Speimögl_Öltank.Text = "Öltank"
        Me.chkWS_Speimögl_Öltank.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkWS_Speimögl_Öltank.UseVisualStyleBackColor = True
        '
        'chkWS_Speimögl_Zisterne
        '
        Me.chkWS_Speimögl_Zisterne.AutoSize = True
        Me.chkWS_Speimögl_Zisterne.Location = New System.Drawing.Point(153, 40)
        Me.chkWS_Speimögl_Zisterne.Name = "chkWS_Speimögl_Zisterne"
        Me.chkWS_Speimögl_Zisterne.Size = New System.Drawing.Size(85, 17)
        Me.chkWS_Speimögl_Zisterne.TabIndex = 45
        Me.chkWS_Speimögl_Zisterne.Text = "Zisterne,      "
        Me.chkWS_Speimögl_Zisterne.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkWS_Speimögl_Zisterne.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(130, 13)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "als Brauchwasserspeicher"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 75)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(122, 13)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "ungef. Speichervolumen"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(13, 41)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 13)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "Speichermöglichkeit:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(353, 16)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "b) Mögliche und bereits genutzte Wasserspeicher:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label54)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTung_Entionisierung)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTungTech_UV)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTungTech_ozon)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTungTech_chlor)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTungTech_physikalisch)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTungTech_chemisch)
        Me.Panel3.Controls.Add(Me.txtWA_AnwBereich_Sonstiges)
        Me.Panel3.Controls.Add(Me.txtWA_AnwBereich_Destillation)
        Me.Panel3.Controls.Add(Me.txtWA_AnwBereich_Entionisierung)
        Me.Panel3.Controls.Add(Me.txtWA_AnwBereich_Entkeimung)
        Me.Panel3.Controls.Add(Me.txtWA_AnwBereich_Entkalkung)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.txtWA_AufBerTung_sonstiges)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTung_sonstiges)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTung_destillation)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTung_Entkeimung)
        Me.Panel3.Controls.Add(Me.chkWA_AufBerTung_Entkalkung)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Location = New System.Drawing.Point(3, 725)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(549, 215)
        Me.Panel3.TabIndex = 79
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(293, 59)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(41, 13)
        Me.Label54.TabIndex = 90
        Me.Label54.Text = "sierung"
        '
        'chkWA_AufBerTung_Entionisierung
        '
        Me.chkWA_AufBerTung_Entionisierung.AutoSize = True
        Me.chkWA_AufBerTung_Entionisierung.Location = New System.Drawing.Point(279, 46)
        Me.chkWA_AufBerTung_Entionisierung.Name = "chkWA_AufBerTung_Entionisierung"
        Me.chkWA_AufBerTung_Entionisierung.Size = New System.Drawing.Size(73, 17)
        Me.chkWA_AufBerTung_Entionisierung.TabIndex = 89
        Me.chkWA_AufBerTung_Entionisierung.Text = "Entioni-    "
        Me.chkWA_AufBerTung_Entionisierung.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkWA_AufBerTung_Entionisierung.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(4, 161)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 13)
        Me.Label53.TabIndex = 88
        Me.Label53.Text = "technik"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(2, 106)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(42, 13)
        Me.Label52.TabIndex = 87
        Me.Label52.Text = "bereich"
        '
        'chkWA_AufBerTungTech_UV
        '
        Me.chkWA_AufBerTungTech_UV.AutoSize = True
        Me.chkWA_AufBerTungTech_UV.Location = New System.Drawing.Point(191, 192)
        Me.chkWA_AufBerTungTech_UV.Name = "chkWA_AufBerTungTech_UV"
        Me.chkWA_AufBerTungTech_UV.Size = New System.Drawing.Size(41, 17)
        Me.chkWA_AufBerTungTech_UV.TabIndex = 78
        Me.chkWA_AufBerTungTech_UV.Text = "UV"
        Me.chkWA_AufBerTungTech_UV.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTungTech_ozon
        '
        Me.chkWA_AufBerTungTech_ozon.AutoSize = True
        Me.chkWA_AufBerTungTech_ozon.Location = New System.Drawing.Point(191, 170)
        Me.chkWA_AufBerTungTech_ozon.Name = "chkWA_AufBerTungTech_ozon"
        Me.chkWA_AufBerTungTech_ozon.Size = New System.Drawing.Size(51, 17)
        Me.chkWA_AufBerTungTech_ozon.TabIndex = 77
        Me.chkWA_AufBerTungTech_ozon.Text = "Ozon"
        Me.chkWA_AufBerTungTech_ozon.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTungTech_chlor
        '
        Me.chkWA_AufBerTungTech_chlor.AutoSize = True
        Me.chkWA_AufBerTungTech_chlor.Location = New System.Drawing.Point(191, 147)
        Me.chkWA_AufBerTungTech_chlor.Name = "chkWA_AufBerTungTech_chlor"
        Me.chkWA_AufBerTungTech_chlor.Size = New System.Drawing.Size(124, 17)
        Me.chkWA_AufBerTungTech_chlor.TabIndex = 76
        Me.chkWA_AufBerTungTech_chlor.Text = "Chlor (verbindungen)"
        Me.chkWA_AufBerTungTech_chlor.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTungTech_physikalisch
        '
        Me.chkWA_AufBerTungTech_physikalisch.AutoSize = True
        Me.chkWA_AufBerTungTech_physikalisch.Location = New System.Drawing.Point(103, 170)
        Me.chkWA_AufBerTungTech_physikalisch.Name = "chkWA_AufBerTungTech_physikalisch"
        Me.chkWA_AufBerTungTech_physikalisch.Size = New System.Drawing.Size(83, 17)
        Me.chkWA_AufBerTungTech_physikalisch.TabIndex = 73
        Me.chkWA_AufBerTungTech_physikalisch.Text = "physikalisch"
        Me.chkWA_AufBerTungTech_physikalisch.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTungTech_chemisch
        '
        Me.chkWA_AufBerTungTech_chemisch.AutoSize = True
        Me.chkWA_AufBerTungTech_chemisch.Location = New System.Drawing.Point(103, 147)
        Me.chkWA_AufBerTungTech_chemisch.Name = "chkWA_AufBerTungTech_chemisch"
        Me.chkWA_AufBerTungTech_chemisch.Size = New System.Drawing.Size(71, 17)
        Me.chkWA_AufBerTungTech_chemisch.TabIndex = 72
        Me.chkWA_AufBerTungTech_chemisch.Text = "chemisch"
        Me.chkWA_AufBerTungTech_chemisch.UseVisualStyleBackColor = True
        '
        'txtWA_AnwBereich_Sonstiges
        '
        Me.txtWA_AnwBereich_Sonstiges.Location = New System.Drawing.Point(443, 90)
        Me.txtWA_AnwBereich_Sonstiges.Multiline = True
        Me.txtWA_AnwBereich_Sonstiges.Name = "txtWA_AnwBereich_Sonstiges"
        Me.txtWA_AnwBereich_Sonstiges.Size = New System.Drawing.Size(99, 46)
        Me.txtWA_AnwBereich_Sonstiges.TabIndex = 85
        '
        'txtWA_AnwBereich_Destillation
        '
        Me.txtWA_AnwBereich_Destillation.Location = New System.Drawing.Point(354, 90)
        Me.txtWA_AnwBereich_Destillation.Multiline = True
        Me.txtWA_AnwBereich_Destillation.Name = "txtWA_AnwBereich_Destillation"
        Me.txtWA_AnwBereich_Destillation.Size = New System.Drawing.Size(83, 46)
        Me.txtWA_AnwBereich_Destillation.TabIndex = 82
        '
        'txtWA_AnwBereich_Entionisierung
        '
        Me.txtWA_AnwBereich_Entionisierung.Location = New System.Drawing.Point(279, 90)
        Me.txtWA_AnwBereich_Entionisierung.Multiline = True
        Me.txtWA_AnwBereich_Entionisierung.Name = "txtWA_AnwBereich_Entionisierung"
        Me.txtWA_AnwBereich_Entionisierung.Size = New System.Drawing.Size(71, 46)
        Me.txtWA_AnwBereich_Entionisierung.TabIndex = 80
        '
        'txtWA_AnwBereich_Entkeimung
        '
        Me.txtWA_AnwBereich_Entkeimung.Location = New System.Drawing.Point(189, 90)
        Me.txtWA_AnwBereich_Entkeimung.Multiline = True
        Me.txtWA_AnwBereich_Entkeimung.Name = "txtWA_AnwBereich_Entkeimung"
        Me.txtWA_AnwBereich_Entkeimung.Size = New System.Drawing.Size(84, 46)
        Me.txtWA_AnwBereich_Entkeimung.TabIndex = 75
        '
        'txtWA_AnwBereich_Entkalkung
        '
        Me.txtWA_AnwBereich_Entkalkung.Location = New System.Drawing.Point(103, 90)
        Me.txtWA_AnwBereich_Entkalkung.Multiline = True
        Me.txtWA_AnwBereich_Entkalkung.Name = "txtWA_AnwBereich_Entkalkung"
        Me.txtWA_AnwBereich_Entkalkung.Size = New System.Drawing.Size(80, 46)
        Me.txtWA_AnwBereich_Entkalkung.TabIndex = 71
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 148)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(75, 13)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "Aufbereitungs-"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(2, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "Anwendungs-"
        '
        'txtWA_AufBerTung_sonstiges
        '
        Me.txtWA_AufBerTung_sonstiges.Location = New System.Drawing.Point(443, 65)
        Me.txtWA_AufBerTung_sonstiges.Name = "txtWA_AufBerTung_sonstiges"
        Me.txtWA_AufBerTung_sonstiges.Size = New System.Drawing.Size(99, 20)
        Me.txtWA_AufBerTung_sonstiges.TabIndex = 84
        '
        'chkWA_AufBerTung_sonstiges
        '
        Me.chkWA_AufBerTung_sonstiges.AutoSize = True
        Me.chkWA_AufBerTung_sonstiges.Location = New System.Drawing.Point(443, 47)
        Me.chkWA_AufBerTung_sonstiges.Name = "chkWA_AufBerTung_sonstiges"
        Me.chkWA_AufBerTung_sonstiges.Size = New System.Drawing.Size(73, 17)
        Me.chkWA_AufBerTung_sonstiges.TabIndex = 83
        Me.chkWA_AufBerTung_sonstiges.Text = "sonstiges:"
        Me.chkWA_AufBerTung_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTung_destillation
        '
        Me.chkWA_AufBerTung_destillation.AutoSize = True
        Me.chkWA_AufBerTung_destillation.Location = New System.Drawing.Point(357, 46)
        Me.chkWA_AufBerTung_destillation.Name = "chkWA_AufBerTung_destillation"
        Me.chkWA_AufBerTung_destillation.Size = New System.Drawing.Size(77, 17)
        Me.chkWA_AufBerTung_destillation.TabIndex = 81
        Me.chkWA_AufBerTung_destillation.Text = "Destillation"
        Me.chkWA_AufBerTung_destillation.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTung_Entkeimung
        '
        Me.chkWA_AufBerTung_Entkeimung.AutoSize = True
        Me.chkWA_AufBerTung_Entkeimung.Location = New System.Drawing.Point(191, 47)
        Me.chkWA_AufBerTung_Entkeimung.Name = "chkWA_AufBerTung_Entkeimung"
        Me.chkWA_AufBerTung_Entkeimung.Size = New System.Drawing.Size(82, 17)
        Me.chkWA_AufBerTung_Entkeimung.TabIndex = 74
        Me.chkWA_AufBerTung_Entkeimung.Text = "Entkeimung"
        Me.chkWA_AufBerTung_Entkeimung.UseVisualStyleBackColor = True
        '
        'chkWA_AufBerTung_Entkalkung
        '
        Me.chkWA_AufBerTung_Entkalkung.AutoSize = True
        Me.chkWA_AufBerTung_Entkalkung.Location = New System.Drawing.Point(103, 47)
        Me.chkWA_AufBerTung_Entkalkung.Name = "chkWA_AufBerTung_Entkalkung"
        Me.chkWA_AufBerTung_Entkalkung.Size = New System.Drawing.Size(80, 17)
        Me.chkWA_AufBerTung_Entkalkung.TabIndex = 70
        Me.chkWA_AufBerTung_Entkalkung.Text = "Entkalkung"
        Me.chkWA_AufBerTung_Entkalkung.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(4, 46)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(97, 13)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Aufbereitungen:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(168, 16)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "c) Wasseraufbereitung:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtAW_AWkosten_Kriterium)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.chkAW_AWkosten_pauschaliert)
        Me.Panel4.Controls.Add(Me.chkAW_AWkosten_überWasserzins)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.txtAW_AWvorbehand_sonstiges)
        Me.Panel4.Controls.Add(Me.chkAW_AWvorbehand_sonstiges)
        Me.Panel4.Controls.Add(Me.chkAW_AWvorbehand_Neutralisation)
        Me.Panel4.Controls.Add(Me.chkAW_AWvorbehand_Ölabscheider)
        Me.Panel4.Controls.Add(Me.chkAW_AWvorbehand_Fettabscheider)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.txtAW_AWentsorg_sonstiges)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Sonstiges)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Kläranlage_Phos)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Kläranlage_bio)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Kläranlage_mech)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Kläranalage)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Senkgrube)
        Me.Panel4.Controls.Add(Me.chkAW_AWentsorg_Kanal)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Location = New System.Drawing.Point(3, 946)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(549, 273)
        Me.Panel4.TabIndex = 80
        '
        'txtAW_AWkosten_Kriterium
        '
        Me.txtAW_AWkosten_Kriterium.Location = New System.Drawing.Point(363, 242)
        Me.txtAW_AWkosten_Kriterium.Name = "txtAW_AWkosten_Kriterium"
        Me.txtAW_AWkosten_Kriterium.Size = New System.Drawing.Size(179, 20)
        Me.txtAW_AWkosten_Kriterium.TabIndex = 101
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(240, 245)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(109, 13)
        Me.Label38.TabIndex = 43
        Me.Label38.Text = "Abrechnungskriterium"
        '
        'chkAW_AWkosten_pauschaliert
        '
        Me.chkAW_AWkosten_pauschaliert.AutoSize = True
        Me.chkAW_AWkosten_pauschaliert.Location = New System.Drawing.Point(191, 225)
        Me.chkAW_AWkosten_pauschaliert.Name = "chkAW_AWkosten_pauschaliert"
        Me.chkAW_AWkosten_pauschaliert.Size = New System.Drawing.Size(86, 17)
        Me.chkAW_AWkosten_pauschaliert.TabIndex = 100
        Me.chkAW_AWkosten_pauschaliert.Text = "pauschaliert:"
        Me.chkAW_AWkosten_pauschaliert.UseVisualStyleBackColor = True
        '
        'chkAW_AWkosten_überWasserzins
        '
        Me.chkAW_AWkosten_überWasserzins.AutoSize = True
        Me.chkAW_AWkosten_überWasserzins.Location = New System.Drawing.Point(191, 202)
        Me.chkAW_AWkosten_überWasserzins.Name = "chkAW_AWkosten_überWasserzins"
        Me.chkAW_AWkosten_überWasserzins.Size = New System.Drawing.Size(125, 17)
        Me.chkAW_AWkosten_überWasserzins.TabIndex = 99
        Me.chkAW_AWkosten_überWasserzins.Text = "über den Wasserzins"
        Me.chkAW_AWkosten_überWasserzins.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(22, 203)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(161, 13)
        Me.Label37.TabIndex = 40
        Me.Label37.Text = "Abwasser-Kostenrechnung:"
        '
        'txtAW_AWvorbehand_sonstiges
        '
        Me.txtAW_AWvorbehand_sonstiges.Location = New System.Drawing.Point(407, 125)
        Me.txtAW_AWvorbehand_sonstiges.Name = "txtAW_AWvorbehand_sonstiges"
        Me.txtAW_AWvorbehand_sonstiges.Size = New System.Drawing.Size(129, 20)
        Me.txtAW_AWvorbehand_sonstiges.TabIndex = 98
        '
        'chkAW_AWvorbehand_sonstiges
        '
        Me.chkAW_AWvorbehand_sonstiges.AutoSize = True
        Me.chkAW_AWvorbehand_sonstiges.Location = New System.Drawing.Point(413, 102)
        Me.chkAW_AWvorbehand_sonstiges.Name = "chkAW_AWvorbehand_sonstiges"
        Me.chkAW_AWvorbehand_sonstiges.Size = New System.Drawing.Size(73, 17)
        Me.chkAW_AWvorbehand_sonstiges.TabIndex = 97
        Me.chkAW_AWvorbehand_sonstiges.Text = "sonstiges:"
        Me.chkAW_AWvorbehand_sonstiges.UseVisualStyleBackColor = True
        '
        'chkAW_AWvorbehand_Neutralisation
        '
        Me.chkAW_AWvorbehand_Neutralisation.AutoSize = True
        Me.chkAW_AWvorbehand_Neutralisation.Location = New System.Drawing.Point(413, 79)
        Me.chkAW_AWvorbehand_Neutralisation.Name = "chkAW_AWvorbehand_Neutralisation"
        Me.chkAW_AWvorbehand_Neutralisation.Size = New System.Drawing.Size(90, 17)
        Me.chkAW_AWvorbehand_Neutralisation.TabIndex = 96
        Me.chkAW_AWvorbehand_Neutralisation.Text = "Neutralisation"
        Me.chkAW_AWvorbehand_Neutralisation.UseVisualStyleBackColor = True
        '
        'chkAW_AWvorbehand_Ölabscheider
        '
        Me.chkAW_AWvorbehand_Ölabscheider.AutoSize = True
        Me.chkAW_AWvorbehand_Ölabscheider.Location = New System.Drawing.Point(413, 56)
        Me.chkAW_AWvorbehand_Ölabscheider.Name = "chkAW_AWvorbehand_Ölabscheider"
        Me.chkAW_AWvorbehand_Ölabscheider.Size = New System.Drawing.Size(88, 17)
        Me.chkAW_AWvorbehand_Ölabscheider.TabIndex = 95
        Me.chkAW_AWvorbehand_Ölabscheider.Text = "Ölabscheider"
        Me.chkAW_AWvorbehand_Ölabscheider.UseVisualStyleBackColor = True
        '
        'chkAW_AWvorbehand_Fettabscheider
        '
        Me.chkAW_AWvorbehand_Fettabscheider.AutoSize = True
        Me.chkAW_AWvorbehand_Fettabscheider.Location = New System.Drawing.Point(413, 33)
        Me.chkAW_AWvorbehand_Fettabscheider.Name = "chkAW_AWvorbehand_Fettabscheider"
        Me.chkAW_AWvorbehand_Fettabscheider.Size = New System.Drawing.Size(96, 17)
        Me.chkAW_AWvorbehand_Fettabscheider.TabIndex = 94
        Me.chkAW_AWvorbehand_Fettabscheider.Text = "Fettabscheider"
        Me.chkAW_AWvorbehand_Fettabscheider.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(256, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(149, 13)
        Me.Label36.TabIndex = 34
        Me.Label36.Text = "Abwasservorbehandlung:"
        '
        'txtAW_AWentsorg_sonstiges
        '
        Me.txtAW_AWentsorg_sonstiges.Location = New System.Drawing.Point(231, 170)
        Me.txtAW_AWentsorg_sonstiges.Name = "txtAW_AWentsorg_sonstiges"
        Me.txtAW_AWentsorg_sonstiges.Size = New System.Drawing.Size(118, 20)
        Me.txtAW_AWentsorg_sonstiges.TabIndex = 93
        '
        'chkAW_AWentsorg_Sonstiges
        '
        Me.chkAW_AWentsorg_Sonstiges.AutoSize = True
        Me.chkAW_AWentsorg_Sonstiges.Location = New System.Drawing.Point(156, 172)
        Me.chkAW_AWentsorg_Sonstiges.Name = "chkAW_AWentsorg_Sonstiges"
        Me.chkAW_AWentsorg_Sonstiges.Size = New System.Drawing.Size(73, 17)
        Me.chkAW_AWentsorg_Sonstiges.TabIndex = 92
        Me.chkAW_AWentsorg_Sonstiges.Text = "sonstiges:"
        Me.chkAW_AWentsorg_Sonstiges.UseVisualStyleBackColor = True
        '
        'chkAW_AWentsorg_Kläranlage_Phos
        '
        Me.chkAW_AWentsorg_Kläranlage_Phos.AutoSize = True
        Me.chkAW_AWentsorg_Kläranlage_Phos.Location = New System.Drawing.Point(192, 149)
        Me.chkAW_AWentsorg_Kläranlage_Phos.Name = "chkAW_AWentsorg_Kläranlage_Phos"
        Me.chkAW_AWentsorg_Kläranlage_Phos.Size = New System.Drawing.Size(157, 17)
        Me.chkAW_AWentsorg_Kläranlage_Phos.TabIndex = 91
        Me.chkAW_AWentsorg_Kläranlage_Phos.Text = "zusätzliche Phosphatfällung"
        Me.chkAW_AWentsorg_Kläranlage_Phos.UseVisualStyleBackColor = True
        '
        'chkAW_AWentsorg_Kläranlage_bio
        '
        Me.chkAW_AWentsorg_Kläranlage_bio.AutoSize = True
        Me.chkAW_AWentsorg_Kläranlage_bio.Location = New System.Drawing.Point(192, 126)
        Me.chkAW_AWentsorg_Kläranlage_bio.Name = "chkAW_AWentsorg_Kläranlage_bio"
        Me.chkAW_AWentsorg_Kläranlage_bio.Size = New System.Drawing.Size(79, 17)
        Me.chkAW_AWentsorg_Kläranlage_bio.TabIndex = 90
        Me.chkAW_AWentsorg_Kläranlage_bio.Text = "biologische"
        Me.chkAW_AWentsorg_Kläranlage_bio.UseVisualStyleBackColor = True
        '
        'chkAW_AWentsorg_Kläranlage_mech
        '
        Me.chkAW_AWentsorg_Kläranlage_mech.AutoSize = True
        Me.chkAW_AWentsorg_Kläranlage_mech.Location = New System.Drawing.Point(192, 103)
        Me.chkAW_AWentsorg_Kläranlage_mech.Name = "chkAW_AWentsorg_Kläranlage_mech"
        Me.chkAW_AWentsorg_Kläranlage_mech.Size = New System.Drawing.Size(89, 17)
        Me.chkAW_AWentsorg_Kläranlage_mech.TabIndex = 89
        Me.chkAW_AWentsorg_Kläranlage_mech.Text = "mechanische"
        Me.chkAW_AWentsorg_Kläranlage_mech.UseVisualStyleBackColor = True
        '
        'chkAW_AWentsorg_Kläranalage
        '
        Me.chkAW_AWentsorg_Kläranalage.AutoSize = True
        Me.chkAW_AWentsorg_Kläranalage.Location = New System.Drawing.Point(156, 80)
        Me.chkAW_AWentsorg_Kläranalage.Name = "chkAW_AWentsorg_Kläranalage"
        Me.chkAW_AWentsorg_Kläranalage.Size = New System.Drawing.Size(111, 17)
        Me.chkAW_AWentsorg_Kläranalage.TabIndex = 88
        Me.chkAW_AWentsorg_Kläranalage.Text = "eigene Kläranlage"
        Me.chkAW_AWentsorg_Kläranalage.UseVisualStyleBackColor = True
        '
        'chkAW_AWentsorg_Senkgrube
        '
        Me.chkAW_AWentsorg_Senkgrube.AutoSize = True
        Me.chkAW_AWentsorg_Senkgrube.Location = New System.Drawing.Point(156, 57)
        Me.chkAW_AWentsorg_Senkgrube.Name = "chkAW_AWentsorg_Senkgrube"
        Me.chkAW_AWentsorg_Senkgrube.Size = New System.Drawing.Size(78, 17)
        Me.chkAW_AWentsorg_Senkgrube.TabIndex = 87
        Me.chkAW_AWentsorg_Senkgrube.Text = "Senkgrube"
        Me.chkAW_AWentsorg_Senkgrube.UseVisualStyleBackColor = True
        '
        'chkAW_AWentsorg_Kanal
        '
        Me.chkAW_AWentsorg_Kanal.AutoSize = True
        Me.chkAW_AWentsorg_Kanal.Location = New System.Drawing.Point(156, 34)
        Me.chkAW_AWentsorg_Kanal.Name = "chkAW_AWentsorg_Kanal"
        Me.chkAW_AWentsorg_Kanal.Size = New System.Drawing.Size(88, 17)
        Me.chkAW_AWentsorg_Kanal.TabIndex = 86
        Me.chkAW_AWentsorg_Kanal.Text = "öffentl. Kanal"
        Me.chkAW_AWentsorg_Kanal.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(22, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(128, 13)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "Abwasserentsorgung:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(98, 16)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "d) Abwasser:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(379, 1218)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 102
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(470, 1218)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 24)
        Me.cmdOK.TabIndex = 103
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'txtCodenr
        '
        Me.txtCodenr.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtCodenr.Location = New System.Drawing.Point(505, 170)
        Me.txtCodenr.Name = "txtCodenr"
        Me.txtCodenr.ReadOnly = True
        Me.txtCodenr.Size = New System.Drawing.Size(47, 20)
        Me.txtCodenr.TabIndex = 110
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(440, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 116
        Me.Label8.Text = "CODE-NR."
        '
        'txtJahr
        '
        Me.txtJahr.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtJahr.Location = New System.Drawing.Point(390, 170)
        Me.txtJahr.Name = "txtJahr"
        Me.txtJahr.ReadOnly = True
        Me.txtJahr.Size = New System.Drawing.Size(44, 20)
        Me.txtJahr.TabIndex = 109
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(349, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "JAHR"
        '
        'txtBlattnr
        '
        Me.txtBlattnr.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtBlattnr.Location = New System.Drawing.Point(302, 170)
        Me.txtBlattnr.Name = "txtBlattnr"
        Me.txtBlattnr.ReadOnly = True
        Me.txtBlattnr.Size = New System.Drawing.Size(41, 20)
        Me.txtBlattnr.TabIndex = 108
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(233, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "BLATT-NR."
        '
        'txtEBBAbkuerzung
        '
        Me.txtEBBAbkuerzung.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtEBBAbkuerzung.Location = New System.Drawing.Point(333, 144)
        Me.txtEBBAbkuerzung.Name = "txtEBBAbkuerzung"
        Me.txtEBBAbkuerzung.ReadOnly = True
        Me.txtEBBAbkuerzung.Size = New System.Drawing.Size(219, 20)
        Me.txtEBBAbkuerzung.TabIndex = 107
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(259, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "ABKÜRZUNG"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(259, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 13)
        Me.Label4.TabIndex = 112
        Me.Label4.Text = "ENERGIEBUCHHALTUNGSBEREICH-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(259, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "ANSCHRIFT"
        '
        'txtAnschrift3
        '
        Me.txtAnschrift3.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift3.Location = New System.Drawing.Point(333, 66)
        Me.txtAnschrift3.Name = "txtAnschrift3"
        Me.txtAnschrift3.ReadOnly = True
        Me.txtAnschrift3.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift3.TabIndex = 106
        '
        'txtAnschrift2
        '
        Me.txtAnschrift2.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift2.Location = New System.Drawing.Point(333, 40)
        Me.txtAnschrift2.Name = "txtAnschrift2"
        Me.txtAnschrift2.ReadOnly = True
        Me.txtAnschrift2.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift2.TabIndex = 105
        '
        'txtAnschrift1
        '
        Me.txtAnschrift1.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnschrift1.Location = New System.Drawing.Point(333, 15)
        Me.txtAnschrift1.Name = "txtAnschrift1"
        Me.txtAnschrift1.ReadOnly = True
        Me.txtAnschrift1.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift1.TabIndex = 104
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.BackColor = Global.TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnmerkung.Location = New System.Drawing.Point(333, 92)
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.ReadOnly = True
        Me.txtAnmerkung.Size = New System.Drawing.Size(219, 20)
        Me.txtAnmerkung.TabIndex = 117
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(97, 82)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(97, 24)
        Me.Label39.TabIndex = 118
        Me.Label39.Text = "WASSER"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Uc_GDWA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtAnmerkung)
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
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Uc_GDWA"
        Me.Size = New System.Drawing.Size(569, 1246)
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
