Partial Class uc_GDW
    Inherits uc_GDBBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtWWB_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkWWB_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkWWB_Hallenbad = New System.Windows.Forms.CheckBox()
        Me.chkWWB_Brauchwasser = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.chkZBsA_Rohrbegleitheizung = New System.Windows.Forms.CheckBox()
        Me.txtZBsA_WWzirk_zeitgeschBis = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtZBsA_WWzirk_zeitgeschVon = New System.Windows.Forms.TextBox()
        Me.chkZBsA_WWzirk_Zeitgesch = New System.Windows.Forms.CheckBox()
        Me.chkZBsA_WWzirk_Dauerbetrieb = New System.Windows.Forms.CheckBox()
        Me.chkZBsA_WWzirk_nichtVorhanden = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkZBsA_Wärmerückgew = New System.Windows.Forms.CheckBox()
        Me.chkZBsA_abhängvdHeizung = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtZBsA_Wassertemp = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtZBsA_GesSpInhalt = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.chkZB_sonstiges_Eigene = New System.Windows.Forms.CheckBox()
        Me.chkZB_FW_Eigene = New System.Windows.Forms.CheckBox()
        Me.chkZB_EB_Eigene = New System.Windows.Forms.CheckBox()
        Me.chkZB_GT_Eigene = New System.Windows.Forms.CheckBox()
        Me.chkZB_WWHK_Eigene = New System.Windows.Forms.CheckBox()
        Me.chkZB_ZHK_Eigene = New System.Windows.Forms.CheckBox()
        Me.chkZB_sonstiges_außerhalbHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_FW_außerhalbHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_EB_außerhalbHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_GT_außerhalbHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_WWHK_außerhalbHP = New System.Windows.Forms.CheckBox()
        Me.chkZB_ZHK_außerhalbHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_sonstiges_währendHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_FW_währendHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_EB_währendHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_GT_währendHp = New System.Windows.Forms.CheckBox()
        Me.chkZB_WWHK_währendHP = New System.Windows.Forms.CheckBox()
        Me.chkZB_ZHK_währendHp = New System.Windows.Forms.CheckBox()
        Me.txtZB_zBNr = New System.Windows.Forms.TextBox()
        Me.txtZB_sonstiges = New System.Windows.Forms.TextBox()
        Me.txtZB_sonstigesAnzahl = New System.Windows.Forms.TextBox()
        Me.txtZB_sonstigesLeistung = New System.Windows.Forms.TextBox()
        Me.txtZB_FWInhalt = New System.Windows.Forms.TextBox()
        Me.txtZB_FWAnzahl = New System.Windows.Forms.TextBox()
        Me.txtZB_FWLeistung = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtZB_EBInhalt = New System.Windows.Forms.TextBox()
        Me.txtZB_EBAnzahl = New System.Windows.Forms.TextBox()
        Me.txtZB_EBLeistung = New System.Windows.Forms.TextBox()
        Me.txtZB_GTInhalt = New System.Windows.Forms.TextBox()
        Me.txtZB_GTAnzahl = New System.Windows.Forms.TextBox()
        Me.txtZB_GTLeistung = New System.Windows.Forms.TextBox()
        Me.txtZB_ZHKLeistung = New System.Windows.Forms.TextBox()
        Me.txtZB_WWHKLeistung = New System.Windows.Forms.TextBox()
        Me.txtZB_WWHKInhalt = New System.Windows.Forms.TextBox()
        Me.txtZB_WWHKAnzahl = New System.Windows.Forms.TextBox()
        Me.txtZB_ZHKInhalt = New System.Windows.Forms.TextBox()
        Me.txtZB_ZHKAnzahl = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtDZB_sonstigesGesLeistung = New System.Windows.Forms.TextBox()
        Me.txtDZB_GDGesLeistung = New System.Windows.Forms.TextBox()
        Me.txtDZB_sonstigesAnzahl = New System.Windows.Forms.TextBox()
        Me.txtDZB_GDAnzahl = New System.Windows.Forms.TextBox()
        Me.txtDZB_EKAnzahl = New System.Windows.Forms.TextBox()
        Me.txtDZB_EKGesLeistung = New System.Windows.Forms.TextBox()
        Me.txtDZB_EDGesLeistung = New System.Windows.Forms.TextBox()
        Me.txtDZB_EDAnzahl = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDZB_sonstiges = New System.Windows.Forms.TextBox()
        Me.chkDZB_sonstiges = New System.Windows.Forms.CheckBox()
        Me.chkDZB_GD = New System.Windows.Forms.CheckBox()
        Me.chkDZB_EK = New System.Windows.Forms.CheckBox()
        Me.chkDZB_ED = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtWasserVerbrauch = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtPWVerbrauch = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtPWTemp = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtPW_Heizleistung = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtPW_Energieträger = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtPW_Erzeugung = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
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
        Me.Label55 = New System.Windows.Forms.Label()
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 24)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "GEBÄUDEDATEN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(74, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 39)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "GD-W"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtWWB_sonstiges)
        Me.Panel1.Controls.Add(Me.chkWWB_sonstiges)
        Me.Panel1.Controls.Add(Me.chkWWB_Hallenbad)
        Me.Panel1.Controls.Add(Me.chkWWB_Brauchwasser)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(3, 190)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 110)
        Me.Panel1.TabIndex = 62
        '
        'txtWWB_sonstiges
        '
        Me.txtWWB_sonstiges.Location = New System.Drawing.Point(96, 81)
        Me.txtWWB_sonstiges.Name = "txtWWB_sonstiges"
        Me.txtWWB_sonstiges.Size = New System.Drawing.Size(242, 20)
        Me.txtWWB_sonstiges.TabIndex = 11
        '
        'chkWWB_sonstiges
        '
        Me.chkWWB_sonstiges.AutoSize = True
        Me.chkWWB_sonstiges.Location = New System.Drawing.Point(20, 83)
        Me.chkWWB_sonstiges.Name = "chkWWB_sonstiges"
        Me.chkWWB_sonstiges.Size = New System.Drawing.Size(70, 17)
        Me.chkWWB_sonstiges.TabIndex = 10
        Me.chkWWB_sonstiges.Text = "sonstiges"
        Me.chkWWB_sonstiges.UseVisualStyleBackColor = True
        '
        'chkWWB_Hallenbad
        '
        Me.chkWWB_Hallenbad.AutoSize = True
        Me.chkWWB_Hallenbad.Location = New System.Drawing.Point(20, 60)
        Me.chkWWB_Hallenbad.Name = "chkWWB_Hallenbad"
        Me.chkWWB_Hallenbad.Size = New System.Drawing.Size(74, 17)
        Me.chkWWB_Hallenbad.TabIndex = 9
        Me.chkWWB_Hallenbad.Text = "Hallenbad"
        Me.chkWWB_Hallenbad.UseVisualStyleBackColor = True
        '
        'chkWWB_Brauchwasser
        '
        Me.chkWWB_Brauchwasser.AutoSize = True
        Me.chkWWB_Brauchwasser.Location = New System.Drawing.Point(20, 37)
        Me.chkWWB_Brauchwasser.Name = "chkWWB_Brauchwasser"
        Me.chkWWB_Brauchwasser.Size = New System.Drawing.Size(93, 17)
        Me.chkWWB_Brauchwasser.TabIndex = 8
        Me.chkWWB_Brauchwasser.Text = "Brauchwasser"
        Me.chkWWB_Brauchwasser.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(179, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "I) Warmwasserbereitung:"
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.Label62)
        Me.Panel2.Controls.Add(Me.Label61)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Controls.Add(Me.Label59)
        Me.Panel2.Controls.Add(Me.Label58)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Controls.Add(Me.Label56)
        Me.Panel2.Controls.Add(Me.chkZBsA_Rohrbegleitheizung)
        Me.Panel2.Controls.Add(Me.txtZBsA_WWzirk_zeitgeschBis)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.txtZBsA_WWzirk_zeitgeschVon)
        Me.Panel2.Controls.Add(Me.chkZBsA_WWzirk_Zeitgesch)
        Me.Panel2.Controls.Add(Me.chkZBsA_WWzirk_Dauerbetrieb)
        Me.Panel2.Controls.Add(Me.chkZBsA_WWzirk_nichtVorhanden)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.chkZBsA_Wärmerückgew)
        Me.Panel2.Controls.Add(Me.chkZBsA_abhängvdHeizung)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.txtZBsA_Wassertemp)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.txtZBsA_GesSpInhalt)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.chkZB_sonstiges_Eigene)
        Me.Panel2.Controls.Add(Me.chkZB_FW_Eigene)
        Me.Panel2.Controls.Add(Me.chkZB_EB_Eigene)
        Me.Panel2.Controls.Add(Me.chkZB_GT_Eigene)
        Me.Panel2.Controls.Add(Me.chkZB_WWHK_Eigene)
        Me.Panel2.Controls.Add(Me.chkZB_ZHK_Eigene)
        Me.Panel2.Controls.Add(Me.chkZB_sonstiges_außerhalbHp)
        Me.Panel2.Controls.Add(Me.chkZB_FW_außerhalbHp)
        Me.Panel2.Controls.Add(Me.chkZB_EB_außerhalbHp)
        Me.Panel2.Controls.Add(Me.chkZB_GT_außerhalbHp)
        Me.Panel2.Controls.Add(Me.chkZB_WWHK_außerhalbHP)
        Me.Panel2.Controls.Add(Me.chkZB_ZHK_außerhalbHp)
        Me.Panel2.Controls.Add(Me.chkZB_sonstiges_währendHp)
        Me.Panel2.Controls.Add(Me.chkZB_FW_währendHp)
        Me.Panel2.Controls.Add(Me.chkZB_EB_währendHp)
        Me.Panel2.Controls.Add(Me.chkZB_GT_währendHp)
        Me.Panel2.Controls.Add(Me.chkZB_WWHK_währendHP)
        Me.Panel2.Controls.Add(Me.chkZB_ZHK_währendHp)
        Me.Panel2.Controls.Add(Me.txtZB_zBNr)
        Me.Panel2.Controls.Add(Me.txtZB_sonstiges)
        Me.Panel2.Controls.Add(Me.txtZB_sonstigesAnzahl)
        Me.Panel2.Controls.Add(Me.txtZB_sonstigesLeistung)
        Me.Panel2.Controls.Add(Me.txtZB_FWInhalt)
        Me.Panel2.Controls.Add(Me.txtZB_FWAnzahl)
        Me.Panel2.Controls.Add(Me.txtZB_FWLeistung)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.txtZB_EBInhalt)
        Me.Panel2.Controls.Add(Me.txtZB_EBAnzahl)
        Me.Panel2.Controls.Add(Me.txtZB_EBLeistung)
        Me.Panel2.Controls.Add(Me.txtZB_GTInhalt)
        Me.Panel2.Controls.Add(Me.txtZB_GTAnzahl)
        Me.Panel2.Controls.Add(Me.txtZB_GTLeistung)
        Me.Panel2.Controls.Add(Me.txtZB_ZHKLeistung)
        Me.Panel2.Controls.Add(Me.txtZB_WWHKLeistung)
        Me.Panel2.Controls.Add(Me.txtZB_WWHKInhalt)
        Me.Panel2.Controls.Add(Me.txtZB_WWHKAnzahl)
        Me.Panel2.Controls.Add(Me.txtZB_ZHKInhalt)
        Me.Panel2.Controls.Add(Me.txtZB_ZHKAnzahl)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(3, 301)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(549, 550)
        Me.Panel2.TabIndex = 63
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(17, 177)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(58, 13)
        Me.Label62.TabIndex = 89
        Me.Label62.Text = "Heizkessel"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(17, 135)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(102, 13)
        Me.Label61.TabIndex = 88
        Me.Label61.Text = "des Kessels (GD-H):"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(17, 87)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(37, 13)
        Me.Label60.TabIndex = 87
        Me.Label60.Text = "kessel"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(454, 49)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(87, 13)
        Me.Label59.TabIndex = 86
        Me.Label59.Text = "brauchsmessung"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(374, 49)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(63, 13)
        Me.Label58.TabIndex = 85
        Me.Label58.Text = "Heizperiode"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(303, 49)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(63, 13)
        Me.Label57.TabIndex = 84
        Me.Label57.Text = "Heizperiode"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(241, 49)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(34, 13)
        Me.Label56.TabIndex = 83
        Me.Label56.Text = " (KW)"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkZBsA_Rohrbegleitheizung
        '
        Me.chkZBsA_Rohrbegleitheizung.AutoSize = True
        Me.chkZBsA_Rohrbegleitheizung.Location = New System.Drawing.Point(207, 530)
        Me.chkZBsA_Rohrbegleitheizung.Name = "chkZBsA_Rohrbegleitheizung"
        Me.chkZBsA_Rohrbegleitheizung.Size = New System.Drawing.Size(117, 17)
        Me.chkZBsA_Rohrbegleitheizung.TabIndex = 58
        Me.chkZBsA_Rohrbegleitheizung.Text = "Rohrbegleitheizung"
        Me.chkZBsA_Rohrbegleitheizung.UseVisualStyleBackColor = True
        '
        'txtZBsA_WWzirk_zeitgeschBis
        '
        Me.txtZBsA_WWzirk_zeitgeschBis.Location = New System.Drawing.Point(453, 496)
        Me.txtZBsA_WWzirk_zeitgeschBis.Name = "txtZBsA_WWzirk_zeitgeschBis"
        Me.txtZBsA_WWzirk_zeitgeschBis.Size = New System.Drawing.Size(83, 20)
        Me.txtZBsA_WWzirk_zeitgeschBis.TabIndex = 57
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(427, 499)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 13)
        Me.Label43.TabIndex = 82
        Me.Label43.Text = "bis"
        '
        'txtZBsA_WWzirk_zeitgeschVon
        '
        Me.txtZBsA_WWzirk_zeitgeschVon.Location = New System.Drawing.Point(349, 496)
        Me.txtZBsA_WWzirk_zeitgeschVon.Name = "txtZBsA_WWzirk_zeitgeschVon"
        Me.txtZBsA_WWzirk_zeitgeschVon.Size = New System.Drawing.Size(72, 20)
        Me.txtZBsA_WWzirk_zeitgeschVon.TabIndex = 56
        '
        'chkZBsA_WWzirk_Zeitgesch
        '
        Me.chkZBsA_WWzirk_Zeitgesch.AutoSize = True
        Me.chkZBsA_WWzirk_Zeitgesch.Location = New System.Drawing.Point(232, 498)
        Me.chkZBsA_WWzirk_Zeitgesch.Name = "chkZBsA_WWzirk_Zeitgesch"
        Me.chkZBsA_WWzirk_Zeitgesch.Size = New System.Drawing.Size(112, 17)
        Me.chkZBsA_WWzirk_Zeitgesch.TabIndex = 55
        Me.chkZBsA_WWzirk_Zeitgesch.Text = "zeitgeschaltet von"
        Me.chkZBsA_WWzirk_Zeitgesch.UseVisualStyleBackColor = True
        '
        'chkZBsA_WWzirk_Dauerbetrieb
        '
        Me.chkZBsA_WWzirk_Dauerbetrieb.AutoSize = True
        Me.chkZBsA_WWzirk_Dauerbetrieb.Location = New System.Drawing.Point(232, 475)
        Me.chkZBsA_WWzirk_Dauerbetrieb.Name = "chkZBsA_WWzirk_Dauerbetrieb"
        Me.chkZBsA_WWzirk_Dauerbetrieb.Size = New System.Drawing.Size(87, 17)
        Me.chkZBsA_WWzirk_Dauerbetrieb.TabIndex = 54
        Me.chkZBsA_WWzirk_Dauerbetrieb.Text = "Dauerbetrieb"
        Me.chkZBsA_WWzirk_Dauerbetrieb.UseVisualStyleBackColor = True
        '
        'chkZBsA_WWzirk_nichtVorhanden
        '
        Me.chkZBsA_WWzirk_nichtVorhanden.AutoSize = True
        Me.chkZBsA_WWzirk_nichtVorhanden.Location = New System.Drawing.Point(232, 452)
        Me.chkZBsA_WWzirk_nichtVorhanden.Name = "chkZBsA_WWzirk_nichtVorhanden"
        Me.chkZBsA_WWzirk_nichtVorhanden.Size = New System.Drawing.Size(103, 17)
        Me.chkZBsA_WWzirk_nichtVorhanden.TabIndex = 53
        Me.chkZBsA_WWzirk_nichtVorhanden.Text = "nicht vorhanden"
        Me.chkZBsA_WWzirk_nichtVorhanden.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(204, 427)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(115, 13)
        Me.Label42.TabIndex = 77
        Me.Label42.Text = "Warmwasserzirkulation"
        '
        'chkZBsA_Wärmerückgew
        '
        Me.chkZBsA_Wärmerückgew.AutoSize = True
        Me.chkZBsA_Wärmerückgew.Location = New System.Drawing.Point(6, 530)
        Me.chkZBsA_Wärmerückgew.Name = "chkZBsA_Wärmerückgew"
        Me.chkZBsA_Wärmerückgew.Size = New System.Drawing.Size(133, 17)
        Me.chkZBsA_Wärmerückgew.TabIndex = 52
        Me.chkZBsA_Wärmerückgew.Text = "Wärmerückgewinnung"
        Me.chkZBsA_Wärmerückgew.UseVisualStyleBackColor = True
        '
        'chkZBsA_abhängvdHeizung
        '
        Me.chkZBsA_abhängvdHeizung.AutoSize = True
        Me.chkZBsA_abhängvdHeizung.Location = New System.Drawing.Point(6, 499)
        Me.chkZBsA_abhängvdHeizung.Name = "chkZBsA_abhängvdHeizung"
        Me.chkZBsA_abhängvdHeizung.Size = New System.Drawing.Size(151, 17)
        Me.chkZBsA_abhängvdHeizung.TabIndex = 51
        Me.chkZBsA_abhängvdHeizung.Text = "abhängig von der Heizung"
        Me.chkZBsA_abhängvdHeizung.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(183, 472)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(18, 13)
        Me.Label41.TabIndex = 74
        Me.Label41.Text = "°C"
        '
        'txtZBsA_Wassertemp
        '
        Me.txtZBsA_Wassertemp.Location = New System.Drawing.Point(112, 469)
        Me.txtZBsA_Wassertemp.Name = "txtZBsA_Wassertemp"
        Me.txtZBsA_Wassertemp.Size = New System.Drawing.Size(70, 20)
        Me.txtZBsA_Wassertemp.TabIndex = 50
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(34, 472)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(72, 13)
        Me.Label40.TabIndex = 72
        Me.Label40.Text = "eingestellt auf"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(17, 450)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(93, 13)
        Me.Label39.TabIndex = 71
        Me.Label39.Text = "Wassertemperatur"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(183, 427)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(9, 13)
        Me.Label38.TabIndex = 70
        Me.Label38.Text = "l"
        '
        'txtZBsA_GesSpInhalt
        '
        Me.txtZBsA_GesSpInhalt.Location = New System.Drawing.Point(131, 424)
        Me.txtZBsA_GesSpInhalt.Name = "txtZBsA_GesSpInhalt"
        Me.txtZBsA_GesSpInhalt.Size = New System.Drawing.Size(51, 20)
        Me.txtZBsA_GesSpInhalt.TabIndex = 49
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(17, 427)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(108, 13)
        Me.Label37.TabIndex = 68
        Me.Label37.Text = "Gesamtspeicherinhalt"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(17, 402)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(137, 16)
        Me.Label36.TabIndex = 67
        Me.Label36.Text = "sonstige Angaben:"
        '
        'chkZB_sonstiges_Eigene
        '
        Me.chkZB_sonstiges_Eigene.AutoSize = True
        Me.chkZB_sonstiges_Eigene.Location = New System.Drawing.Point(481, 376)
        Me.chkZB_sonstiges_Eigene.Name = "chkZB_sonstiges_Eigene"
        Me.chkZB_sonstiges_Eigene.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_sonstiges_Eigene.TabIndex = 48
        Me.chkZB_sonstiges_Eigene.UseVisualStyleBackColor = True
        '
        'chkZB_FW_Eigene
        '
        Me.chkZB_FW_Eigene.AutoSize = True
        Me.chkZB_FW_Eigene.Location = New System.Drawing.Point(481, 335)
        Me.chkZB_FW_Eigene.Name = "chkZB_FW_Eigene"
        Me.chkZB_FW_Eigene.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_FW_Eigene.TabIndex = 42
        Me.chkZB_FW_Eigene.UseVisualStyleBackColor = True
        '
        'chkZB_EB_Eigene
        '
        Me.chkZB_EB_Eigene.AutoSize = True
        Me.chkZB_EB_Eigene.Location = New System.Drawing.Point(481, 283)
        Me.chkZB_EB_Eigene.Name = "chkZB_EB_Eigene"
        Me.chkZB_EB_Eigene.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_EB_Eigene.TabIndex = 36
        Me.chkZB_EB_Eigene.UseVisualStyleBackColor = True
        '
        'chkZB_GT_Eigene
        '
        Me.chkZB_GT_Eigene.AutoSize = True
        Me.chkZB_GT_Eigene.Location = New System.Drawing.Point(481, 231)
        Me.chkZB_GT_Eigene.Name = "chkZB_GT_Eigene"
        Me.chkZB_GT_Eigene.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_GT_Eigene.TabIndex = 30
        Me.chkZB_GT_Eigene.UseVisualStyleBackColor = True
        '
        'chkZB_WWHK_Eigene
        '
        Me.chkZB_WWHK_Eigene.AutoSize = True
        Me.chkZB_WWHK_Eigene.Location = New System.Drawing.Point(481, 177)
        Me.chkZB_WWHK_Eigene.Name = "chkZB_WWHK_Eigene"
        Me.chkZB_WWHK_Eigene.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_WWHK_Eigene.TabIndex = 24
        Me.chkZB_WWHK_Eigene.UseVisualStyleBackColor = True
        '
        'chkZB_ZHK_Eigene
        '
        Me.chkZB_ZHK_Eigene.AutoSize = True
        Me.chkZB_ZHK_Eigene.Location = New System.Drawing.Point(481, 90)
        Me.chkZB_ZHK_Eigene.Name = "chkZB_ZHK_Eigene"
        Me.chkZB_ZHK_Eigene.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_ZHK_Eigene.TabIndex = 17
        Me.chkZB_ZHK_Eigene.UseVisualStyleBackColor = True
        '
        'chkZB_sonstiges_außerhalbHp
        '
        Me.chkZB_sonstiges_außerhalbHp.AutoSize = True
        Me.chkZB_sonstiges_außerhalbHp.Location = New System.Drawing.Point(406, 376)
        Me.chkZB_sonstiges_außerhalbHp.Name = "chkZB_sonstiges_außerhalbHp"
        Me.chkZB_sonstiges_außerhalbHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_sonstiges_außerhalbHp.TabIndex = 47
        Me.chkZB_sonstiges_außerhalbHp.UseVisualStyleBackColor = True
        '
        'chkZB_FW_außerhalbHp
        '
        Me.chkZB_FW_außerhalbHp.AutoSize = True
        Me.chkZB_FW_außerhalbHp.Location = New System.Drawing.Point(406, 335)
        Me.chkZB_FW_außerhalbHp.Name = "chkZB_FW_außerhalbHp"
        Me.chkZB_FW_außerhalbHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_FW_außerhalbHp.TabIndex = 41
        Me.chkZB_FW_außerhalbHp.UseVisualStyleBackColor = True
        '
        'chkZB_EB_außerhalbHp
        '
        Me.chkZB_EB_außerhalbHp.AutoSize = True
        Me.chkZB_EB_außerhalbHp.Location = New System.Drawing.Point(406, 283)
        Me.chkZB_EB_außerhalbHp.Name = "chkZB_EB_außerhalbHp"
        Me.chkZB_EB_außerhalbHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_EB_außerhalbHp.TabIndex = 35
        Me.chkZB_EB_außerhalbHp.UseVisualStyleBackColor = True
        '
        'chkZB_GT_außerhalbHp
        '
        Me.chkZB_GT_außerhalbHp.AutoSize = True
        Me.chkZB_GT_außerhalbHp.Location = New System.Drawing.Point(406, 231)
        Me.chkZB_GT_außerhalbHp.Name = "chkZB_GT_außerhalbHp"
        Me.chkZB_GT_außerhalbHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_GT_außerhalbHp.TabIndex = 29
        Me.chkZB_GT_außerhalbHp.UseVisualStyleBackColor = True
        '
        'chkZB_WWHK_außerhalbHP
        '
        Me.chkZB_WWHK_außerhalbHP.AutoSize = True
        Me.chkZB_WWHK_außerhalbHP.Location = New System.Drawing.Point(406, 177)
        Me.chkZB_WWHK_außerhalbHP.Name = "chkZB_WWHK_außerhalbHP"
        Me.chkZB_WWHK_außerhalbHP.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_WWHK_außerhalbHP.TabIndex = 23
        Me.chkZB_WWHK_außerhalbHP.UseVisualStyleBackColor = True
        '
        'chkZB_ZHK_außerhalbHp
        '
        Me.chkZB_ZHK_außerhalbHp.AutoSize = True
        Me.chkZB_ZHK_außerhalbHp.Location = New System.Drawing.Point(406, 90)
        Me.chkZB_ZHK_außerhalbHp.Name = "chkZB_ZHK_außerhalbHp"
        Me.chkZB_ZHK_außerhalbHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_ZHK_außerhalbHp.TabIndex = 16
        Me.chkZB_ZHK_außerhalbHp.UseVisualStyleBackColor = True
        '
        'chkZB_sonstiges_währendHp
        '
        Me.chkZB_sonstiges_währendHp.AutoSize = True
        Me.chkZB_sonstiges_währendHp.Location = New System.Drawing.Point(334, 376)
        Me.chkZB_sonstiges_währendHp.Name = "chkZB_sonstiges_währendHp"
        Me.chkZB_sonstiges_währendHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_sonstiges_währendHp.TabIndex = 46
        Me.chkZB_sonstiges_währendHp.UseVisualStyleBackColor = True
        '
        'chkZB_FW_währendHp
        '
        Me.chkZB_FW_währendHp.AutoSize = True
        Me.chkZB_FW_währendHp.Location = New System.Drawing.Point(334, 335)
        Me.chkZB_FW_währendHp.Name = "chkZB_FW_währendHp"
        Me.chkZB_FW_währendHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_FW_währendHp.TabIndex = 40
        Me.chkZB_FW_währendHp.UseVisualStyleBackColor = True
        '
        'chkZB_EB_währendHp
        '
        Me.chkZB_EB_währendHp.AutoSize = True
        Me.chkZB_EB_währendHp.Location = New System.Drawing.Point(334, 283)
        Me.chkZB_EB_währendHp.Name = "chkZB_EB_währendHp"
        Me.chkZB_EB_währendHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_EB_währendHp.TabIndex = 34
        Me.chkZB_EB_währendHp.UseVisualStyleBackColor = True
        '
        'chkZB_GT_währendHp
        '
        Me.chkZB_GT_währendHp.AutoSize = True
        Me.chkZB_GT_währendHp.Location = New System.Drawing.Point(334, 231)
        Me.chkZB_GT_währendHp.Name = "chkZB_GT_währendHp"
        Me.chkZB_GT_währendHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_GT_währendHp.TabIndex = 28
        Me.chkZB_GT_währendHp.UseVisualStyleBackColor = True
        '
        'chkZB_WWHK_währendHP
        '
        Me.chkZB_WWHK_währendHP.AutoSize = True
        Me.chkZB_WWHK_währendHP.Location = New System.Drawing.Point(334, 177)
        Me.chkZB_WWHK_währendHP.Name = "chkZB_WWHK_währendHP"
        Me.chkZB_WWHK_währendHP.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_WWHK_währendHP.TabIndex = 22
        Me.chkZB_WWHK_währendHP.UseVisualStyleBackColor = True
        '
        'chkZB_ZHK_währendHp
        '
        Me.chkZB_ZHK_währendHp.AutoSize = True
        Me.chkZB_ZHK_währendHp.Location = New System.Drawing.Point(334, 90)
        Me.chkZB_ZHK_währendHp.Name = "chkZB_ZHK_währendHp"
        Me.chkZB_ZHK_währendHp.Size = New System.Drawing.Size(15, 14)
        Me.chkZB_ZHK_währendHp.TabIndex = 15
        Me.chkZB_ZHK_währendHp.UseVisualStyleBackColor = True
        '
        'txtZB_zBNr
        '
        Me.txtZB_zBNr.Location = New System.Drawing.Point(173, 127)
        Me.txtZB_zBNr.Name = "txtZB_zBNr"
        Me.txtZB_zBNr.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_zBNr.TabIndex = 18
        '
        'txtZB_sonstiges
        '
        Me.txtZB_sonstiges.Location = New System.Drawing.Point(71, 370)
        Me.txtZB_sonstiges.Name = "txtZB_sonstiges"
        Me.txtZB_sonstiges.Size = New System.Drawing.Size(96, 20)
        Me.txtZB_sonstiges.TabIndex = 43
        '
        'txtZB_sonstigesAnzahl
        '
        Me.txtZB_sonstigesAnzahl.Location = New System.Drawing.Point(173, 370)
        Me.txtZB_sonstigesAnzahl.Name = "txtZB_sonstigesAnzahl"
        Me.txtZB_sonstigesAnzahl.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_sonstigesAnzahl.TabIndex = 44
        '
        'txtZB_sonstigesLeistung
        '
        Me.txtZB_sonstigesLeistung.Location = New System.Drawing.Point(232, 370)
        Me.txtZB_sonstigesLeistung.Name = "txtZB_sonstigesLeistung"
        Me.txtZB_sonstigesLeistung.Size = New System.Drawing.Size(61, 20)
        Me.txtZB_sonstigesLeistung.TabIndex = 45
        '
        'txtZB_FWInhalt
        '
        Me.txtZB_FWInhalt.Location = New System.Drawing.Point(173, 344)
        Me.txtZB_FWInhalt.Name = "txtZB_FWInhalt"
        Me.txtZB_FWInhalt.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_FWInhalt.TabIndex = 39
        '
        'txtZB_FWAnzahl
        '
        Me.txtZB_FWAnzahl.Location = New System.Drawing.Point(173, 318)
        Me.txtZB_FWAnzahl.Name = "txtZB_FWAnzahl"
        Me.txtZB_FWAnzahl.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_FWAnzahl.TabIndex = 37
        '
        'txtZB_FWLeistung
        '
        Me.txtZB_FWLeistung.Location = New System.Drawing.Point(232, 318)
        Me.txtZB_FWLeistung.Name = "txtZB_FWLeistung"
        Me.txtZB_FWLeistung.Size = New System.Drawing.Size(61, 20)
        Me.txtZB_FWLeistung.TabIndex = 38
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(112, 347)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 13)
        Me.Label34.TabIndex = 38
        Me.Label34.Text = "Inhalt"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(112, 321)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Anzahl"
        '
        'txtZB_EBInhalt
        '
        Me.txtZB_EBInhalt.Location = New System.Drawing.Point(173, 292)
        Me.txtZB_EBInhalt.Name = "txtZB_EBInhalt"
        Me.txtZB_EBInhalt.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_EBInhalt.TabIndex = 33
        '
        'txtZB_EBAnzahl
        '
        Me.txtZB_EBAnzahl.Location = New System.Drawing.Point(173, 266)
        Me.txtZB_EBAnzahl.Name = "txtZB_EBAnzahl"
        Me.txtZB_EBAnzahl.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_EBAnzahl.TabIndex = 31
        '
        'txtZB_EBLeistung
        '
        Me.txtZB_EBLeistung.Location = New System.Drawing.Point(232, 266)
        Me.txtZB_EBLeistung.Name = "txtZB_EBLeistung"
        Me.txtZB_EBLeistung.Size = New System.Drawing.Size(61, 20)
        Me.txtZB_EBLeistung.TabIndex = 32
        '
        'txtZB_GTInhalt
        '
        Me.txtZB_GTInhalt.Location = New System.Drawing.Point(173, 240)
        Me.txtZB_GTInhalt.Name = "txtZB_GTInhalt"
        Me.txtZB_GTInhalt.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_GTInhalt.TabIndex = 27
        '
        'txtZB_GTAnzahl
        '
        Me.txtZB_GTAnzahl.Location = New System.Drawing.Point(173, 214)
        Me.txtZB_GTAnzahl.Name = "txtZB_GTAnzahl"
        Me.txtZB_GTAnzahl.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_GTAnzahl.TabIndex = 25
        '
        'txtZB_GTLeistung
        '
        Me.txtZB_GTLeistung.Location = New System.Drawing.Point(232, 214)
        Me.txtZB_GTLeistung.Name = "txtZB_GTLeistung"
        Me.txtZB_GTLeistung.Size = New System.Drawing.Size(61, 20)
        Me.txtZB_GTLeistung.TabIndex = 26
        '
        'txtZB_ZHKLeistung
        '
        Me.txtZB_ZHKLeistung.Location = New System.Drawing.Point(232, 71)
        Me.txtZB_ZHKLeistung.Name = "txtZB_ZHKLeistung"
        Me.txtZB_ZHKLeistung.Size = New System.Drawing.Size(61, 20)
        Me.txtZB_ZHKLeistung.TabIndex = 13
        '
        'txtZB_WWHKLeistung
        '
        Me.txtZB_WWHKLeistung.Location = New System.Drawing.Point(232, 162)
        Me.txtZB_WWHKLeistung.Name = "txtZB_WWHKLeistung"
        Me.txtZB_WWHKLeistung.Size = New System.Drawing.Size(61, 20)
        Me.txtZB_WWHKLeistung.TabIndex = 20
        '
        'txtZB_WWHKInhalt
        '
        Me.txtZB_WWHKInhalt.Location = New System.Drawing.Point(173, 188)
        Me.txtZB_WWHKInhalt.Name = "txtZB_WWHKInhalt"
        Me.txtZB_WWHKInhalt.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_WWHKInhalt.TabIndex = 21
        '
        'txtZB_WWHKAnzahl
        '
        Me.txtZB_WWHKAnzahl.Location = New System.Drawing.Point(173, 162)
        Me.txtZB_WWHKAnzahl.Name = "txtZB_WWHKAnzahl"
        Me.txtZB_WWHKAnzahl.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_WWHKAnzahl.TabIndex = 19
        '
        'txtZB_ZHKInhalt
        '
        Me.txtZB_ZHKInhalt.Location = New System.Drawing.Point(173, 97)
        Me.txtZB_ZHKInhalt.Name = "txtZB_ZHKInhalt"
        Me.txtZB_ZHKInhalt.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_ZHKInhalt.TabIndex = 14
        '
        'txtZB_ZHKAnzahl
        '
        Me.txtZB_ZHKAnzahl.Location = New System.Drawing.Point(173, 71)
        Me.txtZB_ZHKAnzahl.Name = "txtZB_ZHKAnzahl"
        Me.txtZB_ZHKAnzahl.Size = New System.Drawing.Size(56, 20)
        Me.txtZB_ZHKAnzahl.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(112, 295)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(33, 13)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "Inhalt"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(112, 269)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(39, 13)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "Anzahl"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(112, 243)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 13)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "Inhalt"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(112, 217)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "Anzahl"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(112, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 13)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "Inhalt"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(112, 74)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 13)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "Anzahl"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(112, 191)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 13)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "Inhalt"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(112, 165)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Anzahl"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(449, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 13)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "Eigene Energiever-"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(369, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(72, 13)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "außerhalb der"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(301, 36)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "während der"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(235, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Leistung"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(173, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 21)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Anzahl"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(17, 373)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "sonstiges"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 321)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Fernwärme"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 269)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "E-Boiler"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 217)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Gastherme"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 165)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Warmwasser-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 122)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "zugehörige Blatt-Nr."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Zentralheizungs-"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(188, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "a) zentrale WW-Bereitung:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtDZB_sonstigesGesLeistung)
        Me.Panel3.Controls.Add(Me.txtDZB_GDGesLeistung)
        Me.Panel3.Controls.Add(Me.txtDZB_sonstigesAnzahl)
        Me.Panel3.Controls.Add(Me.txtDZB_GDAnzahl)
        Me.Panel3.Controls.Add(Me.txtDZB_EKAnzahl)
        Me.Panel3.Controls.Add(Me.txtDZB_EKGesLeistung)
        Me.Panel3.Controls.Add(Me.txtDZB_EDGesLeistung)
        Me.Panel3.Controls.Add(Me.txtDZB_EDAnzahl)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtDZB_sonstiges)
        Me.Panel3.Controls.Add(Me.chkDZB_sonstiges)
        Me.Panel3.Controls.Add(Me.chkDZB_GD)
        Me.Panel3.Controls.Add(Me.chkDZB_EK)
        Me.Panel3.Controls.Add(Me.chkDZB_ED)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Location = New System.Drawing.Point(3, 854)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(549, 167)
        Me.Panel3.TabIndex = 64
        '
        'txtDZB_sonstigesGesLeistung
        '
        Me.txtDZB_sonstigesGesLeistung.Location = New System.Drawing.Point(315, 133)
        Me.txtDZB_sonstigesGesLeistung.Name = "txtDZB_sonstigesGesLeistung"
        Me.txtDZB_sonstigesGesLeistung.Size = New System.Drawing.Size(140, 20)
        Me.txtDZB_sonstigesGesLeistung.TabIndex = 71
        '
        'txtDZB_GDGesLeistung
        '
        Me.txtDZB_GDGesLeistung.Location = New System.Drawing.Point(315, 107)
        Me.txtDZB_GDGesLeistung.Name = "txtDZB_GDGesLeistung"
        Me.txtDZB_GDGesLeistung.Size = New System.Drawing.Size(140, 20)
        Me.txtDZB_GDGesLeistung.TabIndex = 67
        '
        'txtDZB_sonstigesAnzahl
        '
        Me.txtDZB_sonstigesAnzahl.Location = New System.Drawing.Point(218, 133)
        Me.txtDZB_sonstigesAnzahl.Name = "txtDZB_sonstigesAnzahl"
        Me.txtDZB_sonstigesAnzahl.Size = New System.Drawing.Size(86, 20)
        Me.txtDZB_sonstigesAnzahl.TabIndex = 70
        '
        'txtDZB_GDAnzahl
        '
        Me.txtDZB_GDAnzahl.Location = New System.Drawing.Point(218, 107)
        Me.txtDZB_GDAnzahl.Name = "txtDZB_GDAnzahl"
        Me.txtDZB_GDAnzahl.Size = New System.Drawing.Size(86, 20)
        Me.txtDZB_GDAnzahl.TabIndex = 66
        '
        'txtDZB_EKAnzahl
        '
        Me.txtDZB_EKAnzahl.Location = New System.Drawing.Point(218, 81)
        Me.txtDZB_EKAnzahl.Name = "txtDZB_EKAnzahl"
        Me.txtDZB_EKAnzahl.Size = New System.Drawing.Size(86, 20)
        Me.txtDZB_EKAnzahl.TabIndex = 63
        '
        'txtDZB_EKGesLeistung
        '
        Me.txtDZB_EKGesLeistung.Location = New System.Drawing.Point(315, 80)
        Me.txtDZB_EKGesLeistung.Name = "txtDZB_EKGesLeistung"
        Me.txtDZB_EKGesLeistung.Size = New System.Drawing.Size(140, 20)
        Me.txtDZB_EKGesLeistung.TabIndex = 64
        '
        'txtDZB_EDGesLeistung
        '
        Me.txtDZB_EDGesLeistung.Location = New System.Drawing.Point(315, 54)
        Me.txtDZB_EDGesLeistung.Name = "txtDZB_EDGesLeistung"
        Me.txtDZB_EDGesLeistung.Size = New System.Drawing.Size(140, 20)
        Me.txtDZB_EDGesLeistung.TabIndex = 61
        '
        'txtDZB_EDAnzahl
        '
        Me.txtDZB_EDAnzahl.Location = New System.Drawing.Point(218, 55)
        Me.txtDZB_EDAnzahl.Name = "txtDZB_EDAnzahl"
        Me.txtDZB_EDAnzahl.Size = New System.Drawing.Size(86, 20)
        Me.txtDZB_EDAnzahl.TabIndex = 60
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(342, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Gesamtleistung"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(240, 34)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Anzahl"
        '
        'txtDZB_sonstiges
        '
        Me.txtDZB_sonstiges.Location = New System.Drawing.Point(82, 134)
        Me.txtDZB_sonstiges.Name = "txtDZB_sonstiges"
        Me.txtDZB_sonstiges.Size = New System.Drawing.Size(127, 20)
        Me.txtDZB_sonstiges.TabIndex = 69
        '
        'chkDZB_sonstiges
        '
        Me.chkDZB_sonstiges.AutoSize = True
        Me.chkDZB_sonstiges.Location = New System.Drawing.Point(6, 136)
        Me.chkDZB_sonstiges.Name = "chkDZB_sonstiges"
        Me.chkDZB_sonstiges.Size = New System.Drawing.Size(70, 17)
        Me.chkDZB_sonstiges.TabIndex = 68
        Me.chkDZB_sonstiges.Text = "sonstiges"
        Me.chkDZB_sonstiges.UseVisualStyleBackColor = True
        '
        'chkDZB_GD
        '
        Me.chkDZB_GD.AutoSize = True
        Me.chkDZB_GD.Location = New System.Drawing.Point(6, 110)
        Me.chkDZB_GD.Name = "chkDZB_GD"
        Me.chkDZB_GD.Size = New System.Drawing.Size(128, 17)
        Me.chkDZB_GD.TabIndex = 65
        Me.chkDZB_GD.Text = "Gas-Durchlauferhitzer"
        Me.chkDZB_GD.UseVisualStyleBackColor = True
        '
        'chkDZB_EK
        '
        Me.chkDZB_EK.AutoSize = True
        Me.chkDZB_EK.Location = New System.Drawing.Point(6, 83)
        Me.chkDZB_EK.Name = "chkDZB_EK"
        Me.chkDZB_EK.Size = New System.Drawing.Size(99, 17)
        Me.chkDZB_EK.TabIndex = 62
        Me.chkDZB_EK.Text = "E-Kleinspeicher"
        Me.chkDZB_EK.UseVisualStyleBackColor = True
        '
        'chkDZB_ED
        '
        Me.chkDZB_ED.AutoSize = True
        Me.chkDZB_ED.Location = New System.Drawing.Point(6, 57)
        Me.chkDZB_ED.Name = "chkDZB_ED"
        Me.chkDZB_ED.Size = New System.Drawing.Size(116, 17)
        Me.chkDZB_ED.TabIndex = 59
        Me.chkDZB_ED.Text = "E-Durchlauferhitzer"
        Me.chkDZB_ED.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(206, 16)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "b) dezentrale WW-Bereitung:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.txtWasserVerbrauch)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Location = New System.Drawing.Point(3, 1014)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(549, 33)
        Me.Panel4.TabIndex = 65
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(461, 12)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "m³/Jahr"
        '
        'txtWasserVerbrauch
        '
        Me.txtWasserVerbrauch.Location = New System.Drawing.Point(276, 9)
        Me.txtWasserVerbrauch.Name = "txtWasserVerbrauch"
        Me.txtWasserVerbrauch.Size = New System.Drawing.Size(179, 20)
        Me.txtWasserVerbrauch.TabIndex = 72
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(146, 12)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(113, 13)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "(Kalt- u. Warmwasser):"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 10)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(147, 16)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "c) Wasserverbrauch"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtPWVerbrauch)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.Label53)
        Me.Panel5.Controls.Add(Me.txtPWTemp)
        Me.Panel5.Controls.Add(Me.Label52)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.txtPW_Heizleistung)
        Me.Panel5.Controls.Add(Me.Label50)
        Me.Panel5.Controls.Add(Me.txtPW_Energieträger)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.txtPW_Erzeugung)
        Me.Panel5.Controls.Add(Me.Label48)
        Me.Panel5.Controls.Add(Me.Label47)
        Me.Panel5.Location = New System.Drawing.Point(3, 1049)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(549, 134)
        Me.Panel5.TabIndex = 66
        '
        'txtPWVerbrauch
        '
        Me.txtPWVerbrauch.Location = New System.Drawing.Point(148, 108)
        Me.txtPWVerbrauch.Name = "txtPWVerbrauch"
        Me.txtPWVerbrauch.Size = New System.Drawing.Size(111, 20)
        Me.txtPWVerbrauch.TabIndex = 77
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(11, 111)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(123, 13)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "Prozesswärmeverbrauch"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(262, 87)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(18, 13)
        Me.Label53.TabIndex = 11
        Me.Label53.Text = "°C"
        '
        'txtPWTemp
        '
        Me.txtPWTemp.Location = New System.Drawing.Point(148, 84)
        Me.txtPWTemp.Name = "txtPWTemp"
        Me.txtPWTemp.Size = New System.Drawing.Size(111, 20)
        Me.txtPWTemp.TabIndex = 76
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(11, 87)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(125, 13)
        Me.Label52.TabIndex = 9
        Me.Label52.Text = "Prozesswärmetemperatur"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(177, 61)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 8
        Me.Label51.Text = "kW"
        '
        'txtPW_Heizleistung
        '
        Me.txtPW_Heizleistung.Location = New System.Drawing.Point(87, 58)
        Me.txtPW_Heizleistung.Name = "txtPW_Heizleistung"
        Me.txtPW_Heizleistung.Size = New System.Drawing.Size(84, 20)
        Me.txtPW_Heizleistung.TabIndex = 75
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(11, 61)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(64, 13)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "Heizleistung"
        '
        'txtPW_Energieträger
        '
        Me.txtPW_Energieträger.Location = New System.Drawing.Point(403, 32)
        Me.txtPW_Energieträger.Name = "txtPW_Energieträger"
        Me.txtPW_Energieträger.Size = New System.Drawing.Size(133, 20)
        Me.txtPW_Energieträger.TabIndex = 74
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(330, 35)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(67, 13)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "Energieträge"
        '
        'txtPW_Erzeugung
        '
        Me.txtPW_Erzeugung.Location = New System.Drawing.Point(151, 32)
        Me.txtPW_Erzeugung.Name = "txtPW_Erzeugung"
        Me.txtPW_Erzeugung.Size = New System.Drawing.Size(173, 20)
        Me.txtPW_Erzeugung.TabIndex = 73
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(11, 35)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(128, 13)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Prozesswärmeerzeugung:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 10)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(130, 16)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "II) Prozesswärme:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(385, 1187)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 78
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(476, 1187)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 24)
        Me.cmdOK.TabIndex = 79
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'txtCodenr
        '
        Me.txtCodenr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtCodenr.Location = New System.Drawing.Point(505, 164)
        Me.txtCodenr.Name = "txtCodenr"
        Me.txtCodenr.ReadOnly = True
        Me.txtCodenr.Size = New System.Drawing.Size(47, 20)
        Me.txtCodenr.TabIndex = 86
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(440, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "CODE-NR."
        '
        'txtJahr
        '
        Me.txtJahr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtJahr.Location = New System.Drawing.Point(390, 164)
        Me.txtJahr.Name = "txtJahr"
        Me.txtJahr.ReadOnly = True
        Me.txtJahr.Size = New System.Drawing.Size(44, 20)
        Me.txtJahr.TabIndex = 85
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(349, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "JAHR"
        '
        'txtBlattnr
        '
        Me.txtBlattnr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtBlattnr.Location = New System.Drawing.Point(302, 164)
        Me.txtBlattnr.Name = "txtBlattnr"
        Me.txtBlattnr.ReadOnly = True
        Me.txtBlattnr.Size = New System.Drawing.Size(41, 20)
        Me.txtBlattnr.TabIndex = 84
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(233, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "BLATT-NR."
        '
        'txtEBBAbkuerzung
        '
        Me.txtEBBAbkuerzung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtEBBAbkuerzung.Location = New System.Drawing.Point(333, 138)
        Me.txtEBBAbkuerzung.Name = "txtEBBAbkuerzung"
        Me.txtEBBAbkuerzung.ReadOnly = True
        Me.txtEBBAbkuerzung.Size = New System.Drawing.Size(219, 20)
        Me.txtEBBAbkuerzung.TabIndex = 83
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(259, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "ABKÜRZUNG"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(259, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 13)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "ENERGIEBUCHHALTUNGSBEREICH-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(259, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "ANSCHRIFT"
        '
        'txtAnschrift3
        '
        Me.txtAnschrift3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift3.Location = New System.Drawing.Point(333, 67)
        Me.txtAnschrift3.Name = "txtAnschrift3"
        Me.txtAnschrift3.ReadOnly = True
        Me.txtAnschrift3.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift3.TabIndex = 82
        '
        'txtAnschrift2
        '
        Me.txtAnschrift2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift2.Location = New System.Drawing.Point(333, 41)
        Me.txtAnschrift2.Name = "txtAnschrift2"
        Me.txtAnschrift2.ReadOnly = True
        Me.txtAnschrift2.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift2.TabIndex = 81
        '
        'txtAnschrift1
        '
        Me.txtAnschrift1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnschrift1.Location = New System.Drawing.Point(333, 16)
        Me.txtAnschrift1.Name = "txtAnschrift1"
        Me.txtAnschrift1.ReadOnly = True
        Me.txtAnschrift1.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift1.TabIndex = 80
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnmerkung.Location = New System.Drawing.Point(333, 93)
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.ReadOnly = True
        Me.txtAnmerkung.Size = New System.Drawing.Size(219, 20)
        Me.txtAnmerkung.TabIndex = 93
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(53, 83)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(161, 24)
        Me.Label55.TabIndex = 94
        Me.Label55.Text = "WARMWASSER"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uc_GDW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label55)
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
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Uc_GDW"
        Me.Size = New System.Drawing.Size(569, 1212)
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
