<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uc_GDH
    Inherits uc_GDBBase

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAnschrift1 = New System.Windows.Forms.TextBox()
        Me.txtAnschrift2 = New System.Windows.Forms.TextBox()
        Me.txtAnschrift3 = New System.Windows.Forms.TextBox()
        Me.txtAnmerkung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEBBAbkuerzung = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBlattnr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtJahr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodenr = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkEnergietr_Gas = New System.Windows.Forms.CheckBox()
        Me.chkEnergietr_Oel = New System.Windows.Forms.CheckBox()
        Me.chkEnergietr_Fernw = New System.Windows.Forms.CheckBox()
        Me.chkEnergietr_Strom = New System.Windows.Forms.CheckBox()
        Me.chkEnergietr_Holz = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEnergietr_Sonst = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtKessel_Fabrikat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtKessel_Typ = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtKessel_Baujahr = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtKessel_Leistung = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtKessel_Anz = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkRegelung_Witterung = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtRegelung_Fabrikat = New System.Windows.Forms.TextBox()
        Me.chkAbgabe_Radiator = New System.Windows.Forms.CheckBox()
        Me.chkAbgabe_Fussbodenh = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtHeizkreise_Anz = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSonstiges = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(75, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "GD-H"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "GEBÄUDEDATEN"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(75, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "HEIZUNG"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "ANSCHRIFT"
        '
        'txtAnschrift1
        '
        Me.txtAnschrift1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift1.Location = New System.Drawing.Point(334, 15)
        Me.txtAnschrift1.Name = "txtAnschrift1"
        Me.txtAnschrift1.ReadOnly = True
        Me.txtAnschrift1.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift1.TabIndex = 30
        '
        'txtAnschrift2
        '
        Me.txtAnschrift2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift2.Location = New System.Drawing.Point(334, 40)
        Me.txtAnschrift2.Name = "txtAnschrift2"
        Me.txtAnschrift2.ReadOnly = True
        Me.txtAnschrift2.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift2.TabIndex = 31
        '
        'txtAnschrift3
        '
        Me.txtAnschrift3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift3.Location = New System.Drawing.Point(334, 66)
        Me.txtAnschrift3.Name = "txtAnschrift3"
        Me.txtAnschrift3.ReadOnly = True
        Me.txtAnschrift3.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift3.TabIndex = 32
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnmerkung.Location = New System.Drawing.Point(334, 91)
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.ReadOnly = True
        Me.txtAnmerkung.Size = New System.Drawing.Size(219, 20)
        Me.txtAnmerkung.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(260, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "ENERGIEBUCHHALTUNGSBEREICH-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(260, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "ABKÜRZUNG"
        '
        'txtEBBAbkuerzung
        '
        Me.txtEBBAbkuerzung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtEBBAbkuerzung.Location = New System.Drawing.Point(334, 130)
        Me.txtEBBAbkuerzung.Name = "txtEBBAbkuerzung"
        Me.txtEBBAbkuerzung.ReadOnly = True
        Me.txtEBBAbkuerzung.Size = New System.Drawing.Size(219, 20)
        Me.txtEBBAbkuerzung.TabIndex = 34
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(234, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "BLATT-NR."
        '
        'txtBlattnr
        '
        Me.txtBlattnr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtBlattnr.Location = New System.Drawing.Point(303, 156)
        Me.txtBlattnr.Name = "txtBlattnr"
        Me.txtBlattnr.ReadOnly = True
        Me.txtBlattnr.Size = New System.Drawing.Size(41, 20)
        Me.txtBlattnr.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(350, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "JAHR"
        '
        'txtJahr
        '
        Me.txtJahr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtJahr.Location = New System.Drawing.Point(391, 156)
        Me.txtJahr.Name = "txtJahr"
        Me.txtJahr.ReadOnly = True
        Me.txtJahr.Size = New System.Drawing.Size(44, 20)
        Me.txtJahr.TabIndex = 36
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(441, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "CODE-NR."
        '
        'txtCodenr
        '
        Me.txtCodenr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtCodenr.Location = New System.Drawing.Point(506, 156)
        Me.txtCodenr.Name = "txtCodenr"
        Me.txtCodenr.ReadOnly = True
        Me.txtCodenr.Size = New System.Drawing.Size(47, 20)
        Me.txtCodenr.TabIndex = 37
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtEnergietr_Sonst)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.chkEnergietr_Holz)
        Me.Panel1.Controls.Add(Me.chkEnergietr_Strom)
        Me.Panel1.Controls.Add(Me.chkEnergietr_Fernw)
        Me.Panel1.Controls.Add(Me.chkEnergietr_Oel)
        Me.Panel1.Controls.Add(Me.chkEnergietr_Gas)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(3, 190)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(558, 100)
        Me.Panel1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "a) Energieträger:"
        '
        'chkEnergietr_Gas
        '
        Me.chkEnergietr_Gas.AutoSize = True
        Me.chkEnergietr_Gas.Location = New System.Drawing.Point(20, 30)
        Me.chkEnergietr_Gas.Name = "chkEnergietr_Gas"
        Me.chkEnergietr_Gas.TabIndex = 0
        Me.chkEnergietr_Gas.Text = "Gas"
        Me.chkEnergietr_Gas.UseVisualStyleBackColor = True
        '
        'chkEnergietr_Oel
        '
        Me.chkEnergietr_Oel.AutoSize = True
        Me.chkEnergietr_Oel.Location = New System.Drawing.Point(110, 30)
        Me.chkEnergietr_Oel.Name = "chkEnergietr_Oel"
        Me.chkEnergietr_Oel.TabIndex = 1
        Me.chkEnergietr_Oel.Text = "Heizöl"
        Me.chkEnergietr_Oel.UseVisualStyleBackColor = True
        '
        'chkEnergietr_Fernw
        '
        Me.chkEnergietr_Fernw.AutoSize = True
        Me.chkEnergietr_Fernw.Location = New System.Drawing.Point(210, 30)
        Me.chkEnergietr_Fernw.Name = "chkEnergietr_Fernw"
        Me.chkEnergietr_Fernw.TabIndex = 2
        Me.chkEnergietr_Fernw.Text = "Fernwärme"
        Me.chkEnergietr_Fernw.UseVisualStyleBackColor = True
        '
        'chkEnergietr_Strom
        '
        Me.chkEnergietr_Strom.AutoSize = True
        Me.chkEnergietr_Strom.Location = New System.Drawing.Point(330, 30)
        Me.chkEnergietr_Strom.Name = "chkEnergietr_Strom"
        Me.chkEnergietr_Strom.TabIndex = 3
        Me.chkEnergietr_Strom.Text = "Strom"
        Me.chkEnergietr_Strom.UseVisualStyleBackColor = True
        '
        'chkEnergietr_Holz
        '
        Me.chkEnergietr_Holz.AutoSize = True
        Me.chkEnergietr_Holz.Location = New System.Drawing.Point(420, 30)
        Me.chkEnergietr_Holz.Name = "chkEnergietr_Holz"
        Me.chkEnergietr_Holz.TabIndex = 4
        Me.chkEnergietr_Holz.Text = "Holz / Biomasse"
        Me.chkEnergietr_Holz.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Sonstige:"
        '
        'txtEnergietr_Sonst
        '
        Me.txtEnergietr_Sonst.Location = New System.Drawing.Point(120, 63)
        Me.txtEnergietr_Sonst.Name = "txtEnergietr_Sonst"
        Me.txtEnergietr_Sonst.Size = New System.Drawing.Size(420, 20)
        Me.txtEnergietr_Sonst.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtKessel_Anz)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.txtKessel_Leistung)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txtKessel_Baujahr)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtKessel_Typ)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtKessel_Fabrikat)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(3, 296)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(558, 120)
        Me.Panel2.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "b) Wärmeerzeuger (Kessel):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Fabrikat:"
        '
        'txtKessel_Fabrikat
        '
        Me.txtKessel_Fabrikat.Location = New System.Drawing.Point(120, 29)
        Me.txtKessel_Fabrikat.Name = "txtKessel_Fabrikat"
        Me.txtKessel_Fabrikat.Size = New System.Drawing.Size(420, 20)
        Me.txtKessel_Fabrikat.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Typ:"
        '
        'txtKessel_Typ
        '
        Me.txtKessel_Typ.Location = New System.Drawing.Point(120, 55)
        Me.txtKessel_Typ.Name = "txtKessel_Typ"
        Me.txtKessel_Typ.Size = New System.Drawing.Size(420, 20)
        Me.txtKessel_Typ.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Baujahr:"
        '
        'txtKessel_Baujahr
        '
        Me.txtKessel_Baujahr.Location = New System.Drawing.Point(120, 81)
        Me.txtKessel_Baujahr.Name = "txtKessel_Baujahr"
        Me.txtKessel_Baujahr.Size = New System.Drawing.Size(70, 20)
        Me.txtKessel_Baujahr.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(205, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Leistung [kW]:"
        '
        'txtKessel_Leistung
        '
        Me.txtKessel_Leistung.Location = New System.Drawing.Point(290, 81)
        Me.txtKessel_Leistung.Name = "txtKessel_Leistung"
        Me.txtKessel_Leistung.Size = New System.Drawing.Size(80, 20)
        Me.txtKessel_Leistung.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(390, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Anzahl:"
        '
        'txtKessel_Anz
        '
        Me.txtKessel_Anz.Location = New System.Drawing.Point(440, 81)
        Me.txtKessel_Anz.Name = "txtKessel_Anz"
        Me.txtKessel_Anz.Size = New System.Drawing.Size(100, 20)
        Me.txtKessel_Anz.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtHeizkreise_Anz)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.chkAbgabe_Fussbodenh)
        Me.Panel3.Controls.Add(Me.chkAbgabe_Radiator)
        Me.Panel3.Controls.Add(Me.txtRegelung_Fabrikat)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.chkRegelung_Witterung)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(3, 422)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(558, 120)
        Me.Panel3.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "c) Regelung und Wärmeabgabe:"
        '
        'chkRegelung_Witterung
        '
        Me.chkRegelung_Witterung.AutoSize = True
        Me.chkRegelung_Witterung.Location = New System.Drawing.Point(20, 30)
        Me.chkRegelung_Witterung.Name = "chkRegelung_Witterung"
        Me.chkRegelung_Witterung.TabIndex = 0
        Me.chkRegelung_Witterung.Text = "witterungsgeführte Regelung"
        Me.chkRegelung_Witterung.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(235, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Fabrikat Regelung:"
        '
        'txtRegelung_Fabrikat
        '
        Me.txtRegelung_Fabrikat.Location = New System.Drawing.Point(340, 29)
        Me.txtRegelung_Fabrikat.Name = "txtRegelung_Fabrikat"
        Me.txtRegelung_Fabrikat.Size = New System.Drawing.Size(200, 20)
        Me.txtRegelung_Fabrikat.TabIndex = 1
        '
        'chkAbgabe_Radiator
        '
        Me.chkAbgabe_Radiator.AutoSize = True
        Me.chkAbgabe_Radiator.Location = New System.Drawing.Point(20, 58)
        Me.chkAbgabe_Radiator.Name = "chkAbgabe_Radiator"
        Me.chkAbgabe_Radiator.TabIndex = 2
        Me.chkAbgabe_Radiator.Text = "Radiatoren / Heizkörper"
        Me.chkAbgabe_Radiator.UseVisualStyleBackColor = True
        '
        'chkAbgabe_Fussbodenh
        '
        Me.chkAbgabe_Fussbodenh.AutoSize = True
        Me.chkAbgabe_Fussbodenh.Location = New System.Drawing.Point(235, 58)
        Me.chkAbgabe_Fussbodenh.Name = "chkAbgabe_Fussbodenh"
        Me.chkAbgabe_Fussbodenh.TabIndex = 3
        Me.chkAbgabe_Fussbodenh.Text = "Fußbodenheizung"
        Me.chkAbgabe_Fussbodenh.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(17, 88)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "Anzahl Heizkreise:"
        '
        'txtHeizkreise_Anz
        '
        Me.txtHeizkreise_Anz.Location = New System.Drawing.Point(120, 85)
        Me.txtHeizkreise_Anz.Name = "txtHeizkreise_Anz"
        Me.txtHeizkreise_Anz.Size = New System.Drawing.Size(70, 20)
        Me.txtHeizkreise_Anz.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 551)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "Sonstiges:"
        '
        'txtSonstiges
        '
        Me.txtSonstiges.Location = New System.Drawing.Point(123, 548)
        Me.txtSonstiges.Multiline = True
        Me.txtSonstiges.Name = "txtSonstiges"
        Me.txtSonstiges.Size = New System.Drawing.Size(438, 60)
        Me.txtSonstiges.TabIndex = 3
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(386, 620)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 38
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(488, 620)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 24)
        Me.cmdOK.TabIndex = 39
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Uc_GDH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtSonstiges)
        Me.Controls.Add(Me.Label21)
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
        Me.Controls.Add(Me.txtAnmerkung)
        Me.Controls.Add(Me.txtAnschrift3)
        Me.Controls.Add(Me.txtAnschrift2)
        Me.Controls.Add(Me.txtAnschrift1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Uc_GDH"
        Me.Size = New System.Drawing.Size(566, 655)
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAnschrift1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnschrift2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnschrift3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnmerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEBBAbkuerzung As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBlattnr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJahr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCodenr As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkEnergietr_Gas As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnergietr_Oel As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnergietr_Fernw As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnergietr_Strom As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnergietr_Holz As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEnergietr_Sonst As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtKessel_Fabrikat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtKessel_Typ As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtKessel_Baujahr As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtKessel_Leistung As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtKessel_Anz As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkRegelung_Witterung As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRegelung_Fabrikat As System.Windows.Forms.TextBox
    Friend WithEvents chkAbgabe_Radiator As System.Windows.Forms.CheckBox
    Friend WithEvents chkAbgabe_Fussbodenh As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtHeizkreise_Anz As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSonstiges As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button

End Class
